' Fills the report form's filter controls. FillComboBox reads
' blnActive_Report_Filter_Fill_From_Slip_Entry to choose the source for each name filter. When it
' is set, the filter takes the distinct values already recorded in View_Slip_ALL; otherwise it
' takes every row of the matching master table. It then loads fixed lists, optional auto-complete
' text boxes and, when blnActive_Malty_Filter_In_Reports is set, DataSet-bound multi-select lists,
' reusing the shared sQry field for each query. Fill_Combo_Run_Time rebinds only the Field03 combo
' for one report. In both methods any exception jumps straight to ErrorLogWrite, so controls after
' the failing step stay unfilled.
Imports UsrRegister
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand
Imports System.Reflection.MethodBase
Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

#Region "Function"

#Region "Combo Function"

    ''' <summary>
    ''' The filter-source choice is repeated per combo. FillCombo_Distinct receives only a name
    ''' column, while FillCombo_New also receives the code column from the master table. The user
    ''' combo and the fixed-list combos do not depend on the flag.
    ''' </summary>
    Private Sub FillComboBox()
        Try

            ' A slip-based fill offers only names that occur in saved slips. A master-based fill
            ' also lists names that no slip uses yet.
            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmbItem_Name, "View_Slip_ALL", "Item_Name", " Item_Name Is Not NULL ", DB.Comp, False, True, "Item_Name")
            Else
                FillCombo_New(cmbItem_Name, "tblItem_Master", "Item_Name", "Item_Code", " Item_Name Is Not NULL ", DB.Comp, False, True, "Item_Name")
            End If
            ' The text is assigned after the fill, so each name combo starts out showing ALL. The
            ' same pattern repeats for every combo below.
            cmbItem_Name.Text = "ALL"

            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmbVehicleName, "View_Slip_ALL", "Vehicle_No", " Vehicle_No Is Not NULL ", DB.Comp, False, True, "Vehicle_No")
            Else
                FillCombo_New(cmbVehicleName, "tblVehicle_Master", "Vehicle_No", "Vehicle_Code", " Vehicle_No Is Not NULL ", DB.Comp, False, True, "Vehicle_No")
            End If
            cmbVehicleName.Text = "ALL"

            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmbParty_Name, "View_Slip_ALL", "Party_Name", " Party_Name Is Not NULL ", DB.Comp, False, True, "Party_Name")
            Else
                FillCombo_New(cmbParty_Name, "tblParty_Master", "Party_Name", "Party_Code", " Party_Name Is Not NULL ", DB.Comp, False, True, "Party_Name")
            End If
            cmbParty_Name.Text = "ALL"


            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmbSupplier, "View_Slip_ALL", "Supplier_Name", " Supplier_Name Is Not NULL ", DB.Comp, False, True, "Supplier_Name")
            Else
                FillCombo_New(cmbSupplier, "tblSupplier_Master", "Supplier_Name", "Supplier_Code", " Supplier_Name Is Not NULL ", DB.Comp, False, True, "Supplier_Name")
            End If
            cmbSupplier.Text = "ALL"

            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmb_Field01_Name, "View_Slip_ALL", "Field01_Name", " Field01_Name Is Not NULL ", DB.Comp, False, True, "Field01_Name")
            Else
                FillCombo_New(cmb_Field01_Name, "tblField01", "Field01_Name", "Field01_Code", " Field01_Name Is Not NULL ", DB.Comp, False, True, "Field01_Name")
            End If
            cmb_Field01_Name.Text = "ALL"

            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmb_Field02_Name, "View_Slip_ALL", "Field02_Name", " Field02_Name Is Not NULL ", DB.Comp, False, True, "Field02_Name")
            Else
                FillCombo_New(cmb_Field02_Name, "tblField02", "Field02_Name", "Field02_Code", " Field02_Name Is Not NULL ", DB.Comp, False, True, "Field02_Name")
            End If
            cmb_Field02_Name.Text = "ALL"

            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                FillCombo_Distinct(cmb_Field03_Name, "View_Slip_ALL", "Field03_Name", " Field03_Name Is Not NULL ", DB.Comp, False, True, "Field03_Name")
            Else
                FillCombo_New(cmb_Field03_Name, "tblField03", "Field03_Name", "Field03_Code", " Field03_Name Is Not NULL ", DB.Comp, False, True, "Field03_Name")
            End If
            cmb_Field03_Name.Text = "ALL"

            ' Users always come from tblUser_Master with an empty condition, whatever the
            ' slip-entry flag says.
            FillCombo_New(cmbUserName, "tblUser_Master", "UsrName", "UsrCode", "", DB.Comp, False, True, "UsrName")
            cmbUserName.Text = "ALL"

            ' When the in/out facility is off, cmbInOut_Type is left untouched here.
            If blnActive_InOut_Entry_Facility = True Then
                Fill_In_Out_Type(cmbInOut_Type, True, False)
            End If

            ' Items are Complete, Pending, then ALL, so index 2 selects ALL. Reordering these Add
            ' calls changes the default selection.
            cmb_Ticket_Status.Items.Clear()
            cmb_Ticket_Status.Items.Add(Ticket_Type.Complete)
            cmb_Ticket_Status.Items.Add(Ticket_Type.Pending)
            cmb_Ticket_Status.Items.Add("ALL")
            cmb_Ticket_Status.SelectedIndex = 2


            ' The same layout applies: Cash, Credit/On Ac, ALL, with index 2 selecting ALL.
            cmbPayment_Mode.Items.Clear()
            cmbPayment_Mode.Items.Add("Cash")
            cmbPayment_Mode.Items.Add("Credit/On Ac")
            cmbPayment_Mode.Items.Add("ALL")
            cmbPayment_Mode.SelectedIndex = 2

            ' There are five date kinds, and index 0 starts the filter on Gross_Date.
            cmbDate_type.Items.Clear()
            cmbDate_type.Items.Add(Date_Type.Gross_Date)
            cmbDate_type.Items.Add(Date_Type.Tare_Date)
            cmbDate_type.Items.Add(Date_Type.Net_Date)
            cmbDate_type.Items.Add(Date_Type.Entry_Date)
            cmbDate_type.Items.Add(Date_Type.Payment_Date)
            cmbDate_type.SelectedIndex = 0

            ' There are three time kinds, and index 0 starts on Gross_Time.
            cmbTime_type.Items.Clear()
            cmbTime_type.Items.Add(Time_Type.Gross_Time)
            cmbTime_type.Items.Add(Time_Type.Tare_Time)
            cmbTime_type.Items.Add(Time_Type.Net_Time)
            cmbTime_type.SelectedIndex = 0

            ' Here ALL is added first, so index 0 selects ALL, unlike the ticket and payment
            ' combos above.
            cmbDiesel_In_Out_Type.Items.Clear()
            cmbDiesel_In_Out_Type.Items.Add("ALL")
            cmbDiesel_In_Out_Type.Items.Add("In")
            cmbDiesel_In_Out_Type.Items.Add("Out")

            cmbDiesel_In_Out_Type.SelectedIndex = 0

            ' The setting is read with a default of "0", so auto-complete is on only when the
            ' stored value equals 1. Each text box is filled only if its visibility flag is set,
            ' always from distinct values in View_Slip_ALL.
            If GetSettingValues("Active_Text_Field_Auto_Complete", "0") = 1 Then
                If bln_Pcs_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtPcs, " Select Distinct Pcs From View_Slip_ALL ")
                End If
                If bln_Field04_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField04, " Select Distinct Field04_Name From View_Slip_ALL ")
                End If
                If bln_Field05_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField05, " Select Distinct Field05_Name From View_Slip_ALL ")
                End If
                If bln_Field06_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField06, " Select Distinct Field06_Name From View_Slip_ALL ")
                End If
            End If

            ' Each list is bound to the first table of the DataSet returned by FillDataTable.
            ' ValueMember and DisplayMember name the columns the query selects, so renaming a
            ' column in a query also requires changing these two assignments.
            If blnActive_Malty_Filter_In_Reports = True Then
                Dim Ds_PartyMaster As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    ' The slip query drops empty names with <> '' and groups on both name and
                    ' code. A party name stored in slips under two different codes therefore
                    ' appears twice. The master query applies no such filter.
                    sQry = " Select Distinct Party_Name, Party_code From View_Slip_ALL Where Party_Name <> '' Order By Party_Name "
                Else
                    sQry = " Select Party_code, Party_Name From tblParty_Master Order By Party_Name "
                End If
                ' The returned DataSet replaces the empty one just created. Tables(0) is then
                ' read, so the method relies on FillDataTable returning at least one table.
                Ds_PartyMaster = FillDataTable(sQry, "tbl", Ds_PartyMaster, 3, True)
                Lst_Party.DataSource = Ds_PartyMaster.Tables(0)
                Lst_Party.ValueMember = "Party_code"
                Lst_Party.DisplayMember = "Party_Name"


                Dim Ds_SupplierMaster As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    ' Supplier values come with their real codes from the slip view, just as party
                    ' values do.
                    sQry = " Select Distinct Supplier_Name, Supplier_Code From View_Slip_ALL Where Supplier_Name <> '' Order By Supplier_Name "
                Else
                    sQry = " Select Supplier_Code, Supplier_Name From tblSupplier_Master Order By Supplier_Name "
                End If
                Ds_SupplierMaster = FillDataTable(sQry, "tbl", Ds_SupplierMaster, 3, True)
                Lst_Supp.DataSource = Ds_SupplierMaster.Tables(0)
                Lst_Supp.ValueMember = "Supplier_Code"
                Lst_Supp.DisplayMember = "Supplier_Name"

                Dim Ds_ProductMaster As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    ' Item values from slips also carry their real codes, unlike the vehicle and
                    ' field lists below.
                    sQry = " Select Distinct Item_Name, Item_Code From View_Slip_ALL Where Item_Name <> '' Order By Item_Name "
                Else
                    sQry = " Select Item_Code, Item_Name From tblItem_Master Order By Item_Name "
                End If
                Ds_ProductMaster = FillDataTable(sQry, "tbl", Ds_ProductMaster, 3, True)
                Lst_Product.DataSource = Ds_ProductMaster.Tables(0)
                Lst_Product.ValueMember = "Item_Code"
                Lst_Product.DisplayMember = "Item_Name"


                Dim Ds_VehicleNo As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    ' In slip mode the code is the constant 0, so every vehicle row has value 0
                    ' and only the displayed number tells rows apart. Selections from this list
                    ' can be matched by name only.
                    sQry = " Select Distinct Vehicle_No, 0 as Vehicle_Code From View_Slip_ALL Where Vehicle_No <> '' Order By Vehicle_No "
                Else
                    sQry = " Select Vehicle_Code, Vehicle_No From tblVehicle_Master Order By Vehicle_No "
                End If
                Ds_VehicleNo = FillDataTable(sQry, "tbl", Ds_VehicleNo, 3, True)
                Lst_Vehicle.DataSource = Ds_VehicleNo.Tables(0)
                Lst_Vehicle.ValueMember = "Vehicle_Code"
                Lst_Vehicle.DisplayMember = "Vehicle_No"


                Dim Ds_Field01 As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    ' Field01 through Field03 follow the vehicle pattern: in slip mode every value
                    ' is 0, and in master mode the real code is used.
                    sQry = " Select Distinct Field01_Name, 0 as Field01_Code From View_Slip_ALL Where Field01_Name <> '' Order By Field01_Name "
                Else
                    sQry = " Select Field01_Code, Field01_Name From tblField01 Order By Field01_Name "
                End If
                Ds_Field01 = FillDataTable(sQry, "tbl", Ds_Field01, 3, True)
                Lst_Field01.DataSource = Ds_Field01.Tables(0)
                Lst_Field01.ValueMember = "Field01_Code"
                Lst_Field01.DisplayMember = "Field01_Name"

                Dim Ds_Field02 As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    sQry = " Select Distinct Field02_Name, 0 as Field02_Code From View_Slip_ALL Where Field02_Name <> '' Order By Field02_Name "
                Else
                    sQry = " Select Field02_Code, Field02_Name From tblField02 Order By Field02_Name "
                End If
                Ds_Field02 = FillDataTable(sQry, "tbl", Ds_Field02, 3, True)
                Lst_Field02.DataSource = Ds_Field02.Tables(0)
                Lst_Field02.ValueMember = "Field02_Code"
                Lst_Field02.DisplayMember = "Field02_Name"

                Dim Ds_Field03 As New DataSet
                If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                    sQry = " Select Distinct Field03_Name, 0 as Field03_Code From View_Slip_ALL Where Field03_Name <> '' Order By Field03_Name "
                Else
                    sQry = " Select Field03_Code, Field03_Name From tblField03 Order By Field03_Name "
                End If
                Ds_Field03 = FillDataTable(sQry, "tbl", Ds_Field03, 3, True)
                Lst_Field03.DataSource = Ds_Field03.Tables(0)
                Lst_Field03.ValueMember = "Field03_Code"
                Lst_Field03.DisplayMember = "Field03_Name"

                ' The user list, like the user combo, is always read from tblUser_Master.
                Dim Ds_User_Master As New DataSet
                sQry = " Select UsrCode, UsrName From tblUser_Master Order By UsrName "
                Ds_User_Master = FillDataTable(sQry, "tbl", Ds_User_Master, 3, True)
                Lst_User.DataSource = Ds_User_Master.Tables(0)
                Lst_User.ValueMember = "UsrCode"
                Lst_User.DisplayMember = "UsrName"
            End If

        Catch ex As Exception
            ' GetCurrentMethod comes from the imported System.Reflection.MethodBase, so the log
            ' records "FillComboBox" along with the form name.
            ErrorLogWrite(GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Rebinds the Field03 combo through FillComboManualy with an explicit default entry. This is
    ''' done only when the current report is the Field03 master report.
    ''' </summary>
    Private Sub Fill_Combo_Run_Time()
        Try
            ' The array is one row of two strings, name "ALL" and value 0 (converted to "0"), and
            ' is handed to FillComboManualy as the default entry.
            Dim strDefaultComboValues(,) As String = {{"ALL", 0}}

            ' The binding is cleared before the report check, so it is reset for every report, and
            ' only the Field03 master report rebinds it.
            cmb_Field03_Name.DataSource = Nothing
            If sReportName = Rep_Field03_Master Then
                FillComboManualy(cmb_Field03_Name, "tblField03", "Field03_Name", "Field03_Code", "", strDefaultComboValues, DB.Comp)
                ' Selects the item whose value is 0, the value paired with "ALL" in
                ' strDefaultComboValues.
                cmb_Field03_Name.SelectedValue = 0
            End If

        Catch ex As Exception
            ' The log records "Fill_Combo_Run_Time" and the form name. A failure leaves the combo
            ' unbound because its DataSource was already cleared.
            ErrorLogWrite(GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

End Class
End Namespace
