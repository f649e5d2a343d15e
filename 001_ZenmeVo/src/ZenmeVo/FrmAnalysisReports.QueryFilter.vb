' Builds the SQL text for whichever report the form has selected, using the current state of its
' filter controls, and returns it for the caller to run. Get_Query_With_Filter picks one branch by
' sReportName. The master-list reports read one table, narrowed only by a multi-select list from
' Get_Multy_Filter. The slip reports build an And-joined Where clause from combo boxes, date and
' time pickers, the ticket range, free-text boxes and ticket status. Column lists and date
' expressions depend on clsComp.pDataBase_Type, the ModVariable feature flags and the per-field
' visibility flags, so the form's controls and these flags must be set before the call.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Math
Imports UsrRegister.ModVariable
Imports ZenmeVo.loadFormPermission

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a complete Select statement as a string. If sReportName matches none of the
    ''' branches, nothing is assigned to nQryStr and the empty string comes back. The caller has to
    ''' treat an empty result as "no query" rather than run it.
    ''' </summary>
    Private Function Get_Query_With_Filter() As String
        ' Setting the return value first means any exception caught below also yields an empty
        ' string, because the later assignment from nQryStr is skipped.
        Get_Query_With_Filter = ""
        Try
            Dim nQryStr As String = ""
            ' Every branch grows this string with the same idiom: IIf(nQryCondition = "", "",
            ' nQryCondition & " And ") & clause. That adds " And " only when something is already
            ' there. For example, "" plus " X = 1 " gives " X = 1 ", and adding " Y = 2 " then
            ' gives " X = 1  And  Y = 2 ". It is wrapped in " Where " only at the end.
            Dim nQryCondition As String = ""
            If sReportName = Rep_Party_Master Then
                ' Master lists are narrowed only when the combo is left at "ALL", the field is
                ' visible and multi-filtering is switched on. A single specific value chosen in
                ' the combo adds no condition here, so the full table is listed. VB's And
                ' evaluates all three operands; there is no short-circuit.
                If cmbParty_Name.Text = "ALL" And bln_Party_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Party")

                    ' An empty result from Get_Multy_Filter means nothing was picked, and the
                    ' query then has no Where at all. A non-empty result is inserted verbatim
                    ' between the In parentheses.
                    If myFilterStr <> "" Then
                        nQryCondition = " Party_Name  In ( " & myFilterStr & " ) "
                    End If
                End If

                ' The Where keyword is added only when a condition exists. So an unfiltered run
                ' reads " Select ... From tblParty_Master  Order By Party_Name ", and a filtered
                ' one inserts " Where  Party_Name  In ( ... ) " before the Order By.
                nQryStr = " Select Party_Code, Party_Code_No, Party_Name, Party_Add1  as Address1, Party_Add2 as Address2, Party_City  as City_Name,  Party_Phone AS Phone_No, Party_Website As Website, Party_Mobile As Mobile_No, Party_Email As Email  From tblParty_Master " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Party_Name "

            ElseIf sReportName = Rep_Supplier_Master Then

                ' Same gating as the party list, with "Supp" as the key passed to
                ' Get_Multy_Filter. Each master report passes its own key, and these keys must
                ' match whatever Get_Multy_Filter expects.
                If cmbSupplier.Text = "ALL" And bln_Supplier_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Supp")

                    If myFilterStr <> "" Then
                        nQryCondition = " Supplier_Name In ( " & myFilterStr & " ) "
                    End If
                End If

                nQryStr = " Select Supplier_Code, Supplier_Code_No, Supplier_Name, Supplier_Add1  as Address1, Supplier_Add2 as Address2, Supplier_City  as City_Name,  Supplier_Phone AS Phone_No, Supplier_Website As Website, Supplier_Mobile As Mobile_No, Supplier_Email As Email  From tblSupplier_Master " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Supplier_Name "

            ElseIf sReportName = Rep_Item_Master Then

                If cmbItem_Name.Text = "ALL" And bln_Item_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Product")

                    If myFilterStr <> "" Then
                        nQryCondition = " Item_Name In ( " & myFilterStr & " ) "
                    End If
                End If

                ' The source column Item_Prise is exposed to the report under the alias Price, so
                ' report layouts bind to Price and not to the table's column name.
                nQryStr = " Select Item_Code, Item_Code_No, Item_Name, Item_Unit, Item_Prise as Price   From tblItem_Master " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Item_Name "

            ElseIf sReportName = Rep_Vehicle_Master Then

                If cmbVehicleName.Text = "ALL" And bln_Vehicle_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Vehicle")

                    If myFilterStr <> "" Then
                        ' nQryCondition is still empty at this point, so the join idiom produces
                        ' the same text as the plain assignment used in the sibling branches.
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " Vehicle_No In ( " & myFilterStr & " ) "
                    End If
                End If

                nQryStr = " Select Vehicle_Code, Vehicle_No, Driver_Name   From tblVehicle_Master " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Vehicle_No "

            ElseIf sReportName = Rep_Field01_Master Then

                If cmb_Field01_Name.Text = "ALL" And bln_Field01_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Field01")

                    If myFilterStr <> "" Then
                        nQryCondition = " Field01_Name In ( " & myFilterStr & " ) "
                    End If
                End If

                ' The three generic master tables tblField01 to tblField03 share the same Code_No
                ' and Remarks column layout, and each is ordered by its own name column.
                nQryStr = " Select Field01_Code, Field01_Name, Code_No, Remarks  From tblField01 " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Field01_Name "

            ElseIf sReportName = Rep_Field02_Master Then

                If cmb_Field02_Name.Text = "ALL" And bln_Field02_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Field02")

                    If myFilterStr <> "" Then
                        nQryCondition = " Field02_Name In ( " & myFilterStr & " ) "
                    End If
                End If

                nQryStr = " Select Field02_Code, Field02_Name, Code_No, Remarks   From tblField02 " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Field02_Name "

            ElseIf sReportName = Rep_Field03_Master Then

                If cmb_Field03_Name.Text = "ALL" And bln_Field03_IsVisible And blnActive_Malty_Filter_In_Reports Then
                    Dim myFilterStr As String = Get_Multy_Filter("Field03")

                    If myFilterStr <> "" Then
                        nQryCondition = " Field03_Name In ( " & myFilterStr & " ) "
                    End If
                End If

                nQryStr = " Select Field03_Code, Field03_Name, Code_No, Remarks  From tblField03 " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Field03_Name "

            ElseIf sReportName = Rep_Multi_Wt_Slip_Register_Report Then

                ' Picks the expression that renders Net_Date as text for the [Net Date] column.
                ' Type 0 uses CONVERT, type 1 uses Format, and type 2 uses To_Date. Only these
                ' three values of pDataBase_Type set it.
                Dim myDateFormat As String = ""
                If clsComp.pDataBase_Type = 0 Then
                    myDateFormat = "CONVERT(Varchar(10), Net_Date, 103)"
                ElseIf clsComp.pDataBase_Type = 1 Then
                    myDateFormat = "Format(Net_Date, 'dd/MM/yyyy')"
                ElseIf clsComp.pDataBase_Type = 2 Then
                    myDateFormat = "To_Date(Net_Date, 'YYYY/MM/DD')"
                End If

                ' The deletion flag always seeds the condition, so every later clause in this
                ' branch gets an " And " prefix. Type 2 databases compare against
                ' ModVariable.FalseValue instead of the literal 0.
                nQryCondition = " A.Is_Deleted = " & IIf(clsComp.pDataBase_Type = 2, UsrRegister.ModVariable.FalseValue, 0)

                ' Doubling single quotes keeps a name containing an apostrophe inside its literal.
                ' For example, O'Neil becomes ' A.Party_Name = 'O''Neil' '. A combo left at "ALL"
                ' adds no clause.
                If cmbParty_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Party_Name = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                If cmbSupplier.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Supplier_Name = '" & Replace(cmbSupplier.Text, "'", "''") & "' "
                ' This report filters the item on the sub-weight row B, not on the slip's own
                ' item. A ticket with no tblSlip_Sub_Wt row has a null B.Item_Name, so it drops
                ' out whenever an item is chosen.
                If cmbItem_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " B.Item_Name = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "

                If cmbVehicleName.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Vehicle_No = '" & Replace(cmbVehicleName.Text, "'", "''") & "' "

                ' A date range applies only when the From picker is ticked. The To picker's own
                ' Checked state is not read. Both ends are inclusive, because the code uses >= and
                ' <=.
                If DtpFrom.Checked = True Then

                    ' cmbDate_type selects the column by position: 0 is GrossDate, 1 is TareDate,
                    ' 2 is Net_Date and 3 is EntryDate. Reordering the combo's items would
                    ' silently switch which date is filtered.
                    If cmbDate_type.SelectedIndex = 2 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Net_Date  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Net_Date  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 0 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.GrossDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.GrossDate  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 1 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.TareDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.TareDate  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 3 Then
                        ' Only EntryDate is passed through a dialect-specific expression before it
                        ' is compared. Type 0 uses Convert with style 111, type 1 uses DateValue
                        ' and type 2 uses To_Date. The other three date columns are compared as
                        ' stored.
                        If clsComp.pDataBase_Type = 0 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " Convert(varchar(10), A.EntryDate, 111) >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And Convert(varchar(10), A.EntryDate, 111) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        ElseIf clsComp.pDataBase_Type = 1 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " DateValue(A.EntryDate)  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And DateValue(A.EntryDate) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        ElseIf clsComp.pDataBase_Type = 2 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " To_Date(A.EntryDate,'YYYY/MM/DD')  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And To_Date(A.EntryDate,'YYYY/MM/DD') <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        End If
                    End If
                End If

                ' The Left Join returns one row per sub-weight of a ticket. A ticket without
                ' sub-weights still appears once, with null B columns. Party, supplier, item and
                ' vehicle columns are included only when visible, and each takes its bracketed
                ' header from the matching label text.
                nQryStr = "Select A.Ticket_No " & _
                            IIf(bln_Party_IsVisible, ", A.Party_Name as [" & sParty_Text & "] ", "") & " " & _
                            IIf(bln_Supplier_IsVisible, ", A.Supplier_Name as [" & sSupplier_Text & "] ", "") & " " & _
                            IIf(bln_Item_IsVisible, ", A.Item_Name as [" & sItem_Text & "] ", "") & " " & _
                            IIf(bln_Vehicle_IsVisible, ", A.Vehicle_No as [" & sVehicle_Text & "] ", "") & " " & _
                            ",B.Item_Name as [Sub Item Name],B.GrossWt,B.TareWt,B.NetWt,  " & myDateFormat & "  As [Net Date]" & _
                            " From View_Slip_ALL As A Left Join tblSlip_Sub_Wt As B On (A.Ticket_No =B.Ticket_No) " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By A.Ticket_No "

            ElseIf sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Deleted_Slip_Register Then

                ' Three slip-register variants share this branch. Only the deleted register seeds
                ' the condition with the true flag (TrueValue on type 2, otherwise 1). The other
                ' two keep only non-deleted slips.
                If sReportName = Rep_Deleted_Slip_Register Then
                    nQryCondition = " A.Is_Deleted =" & IIf(clsComp.pDataBase_Type = 2, UsrRegister.ModVariable.TrueValue, 1)
                Else
                    nQryCondition = " A.Is_Deleted = " & IIf(clsComp.pDataBase_Type = 2, UsrRegister.ModVariable.FalseValue, 0)
                End If

                ' Each combo set to a specific value adds an exact, quote-escaped equality on the
                ' view column. These tests run before the multi-filter block, which looks only at
                ' combos still at "ALL", so a field never gets both kinds of filter.
                If cmbParty_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Party_Name = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                If cmbSupplier.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Supplier_Name = '" & Replace(cmbSupplier.Text, "'", "''") & "' "
                If cmbItem_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Item_Name = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "

                If cmbVehicleName.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Vehicle_No = '" & Replace(cmbVehicleName.Text, "'", "''") & "' "
                If cmb_Field01_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field01_Name = '" & Replace(cmb_Field01_Name.Text, "'", "''") & "' "
                If cmb_Field02_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field02_Name = '" & Replace(cmb_Field02_Name.Text, "'", "''") & "' "
                If cmb_Field03_Name.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field03_Name = '" & Replace(cmb_Field03_Name.Text, "'", "''") & "' "

                ' The user filter uses the combo's SelectedValue, which is inserted unquoted. The
                ' column is therefore compared as a number, unlike the name fields, which are
                ' compared as quoted text.
                If cmbUserName.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.UserId  =  " & cmbUserName.SelectedValue & " "

                ' Wb_Id is matched against the combo's visible text, quoted and quote-escaped, not
                ' against a SelectedValue.
                If cmbWB_Type.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Wb_Id =  '" & Replace(cmbWB_Type.Text, "'", "''") & "' "

                ' The In/Out type filter is considered only when that facility is enabled. When it
                ' is off, cmbInOut_Type is ignored even if it holds a specific value.
                If blnActive_InOut_Entry_Facility Then
                    If cmbInOut_Type.Text <> "ALL" Then nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.InOut_Type_Code =  " & cmbInOut_Type.SelectedValue & " "
                End If

                ' Every multi-filter below needs its combo at "ALL" and, except for users, the
                ' field to be visible. Each non-empty list is appended as another And-joined In
                ' clause, so several lists narrow the result together.
                If blnActive_Malty_Filter_In_Reports Then

                    If cmbParty_Name.Text = "ALL" And bln_Party_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Party")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Party_Name  In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmbSupplier.Text = "ALL" And bln_Supplier_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Supp")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Supplier_Name In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmbItem_Name.Text = "ALL" And bln_Item_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Product")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Item_Name In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmbVehicleName.Text = "ALL" And bln_Vehicle_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Vehicle")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Vehicle_No In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmb_Field01_Name.Text = "ALL" And bln_Field01_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Field01")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field01_Name In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmb_Field02_Name.Text = "ALL" And bln_Field02_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Field02")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field02_Name In ( " & myFilterStr & " ) "
                        End If
                    End If

                    If cmb_Field03_Name.Text = "ALL" And bln_Field03_IsVisible Then
                        Dim myFilterStr As String = Get_Multy_Filter("Field03")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field03_Name In ( " & myFilterStr & " ) "
                        End If
                    End If


                    ' Unlike the other fields, the user multi-filter does not check a visibility
                    ' flag. It depends only on cmbUserName being "ALL" and on
                    ' Get_Multy_Filter("User") returning a list.
                    If cmbUserName.Text = "ALL" Then
                        Dim myFilterStr As String = Get_Multy_Filter("User")

                        If myFilterStr <> "" Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.UserId In ( " & myFilterStr & " ) "
                        End If
                    End If

                End If

                ' When both the date and time pickers are ticked, the date and time are merged
                ' into one timestamp bound on the _T columns. The column is chosen by
                ' cmbDate_type, and cmbTime_type is ignored. For example, the from-value becomes
                ' DFStart, the date in DateFormatStore, a space and 08:00:00, then DFEnd.
                If DtpFrom.Checked = True And DtpFrom_Time.Checked = True Then

                    If cmbDate_type.SelectedIndex = 0 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.GrossDate_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.GrossDate_T  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 1 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.TareDate_T >= " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.TareDate_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 2 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Net_Date_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.Net_Date_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                    ElseIf cmbDate_type.SelectedIndex = 3 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.EntryDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.EntryDate <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                    End If

                Else

                    ' This is reached when the date and time are not both ticked. A ticked date
                    ' alone restricts whole days, using the same column choice and EntryDate
                    ' handling as the multi-weight register above.
                    If DtpFrom.Checked = True Then
                        If cmbDate_type.SelectedIndex = 2 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Net_Date  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Net_Date  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        ElseIf cmbDate_type.SelectedIndex = 0 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.GrossDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.GrossDate  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        ElseIf cmbDate_type.SelectedIndex = 1 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.TareDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.TareDate  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                        ElseIf cmbDate_type.SelectedIndex = 3 Then

                            If clsComp.pDataBase_Type = 0 Then
                                nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " Convert(varchar(10), A.EntryDate, 111) >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And Convert(varchar(10), A.EntryDate, 111) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf clsComp.pDataBase_Type = 1 Then
                                nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " DateValue(A.EntryDate)  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And DateValue(A.EntryDate) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf clsComp.pDataBase_Type = 2 Then
                                nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " To_Date(A.EntryDate,'YYYY/MM/DD')  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And To_Date(A.EntryDate,'YYYY/MM/DD') <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            End If

                        End If
                    End If

                    ' With the time picker ticked, the time is filtered separately as a
                    ' time-of-day window on every day. It compares 'HH:mm:ss' text, which orders
                    ' correctly because the values are zero-padded 24-hour times. A window like
                    ' 22:00:00 to 06:00:00 matches no row, because no value can be both >=
                    ' 22:00:00 and <= 06:00:00.
                    If DtpFrom_Time.Checked = True Then
                        If cmbTime_type.SelectedIndex = 0 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.GrossTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.GrossTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                        ElseIf cmbTime_type.SelectedIndex = 1 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.TareTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.TareTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                        ElseIf cmbTime_type.SelectedIndex = 2 Then
                            nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Net_Time >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.Net_Time  <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                        End If
                    End If

                End If

                ' Both boxes must be filled; if only one is filled, no range is applied. Val reads
                ' only the leading numeric part, so "100" and "150x" give A.Ticket_No >= 100 And
                ' A.Ticket_No <= 150. A non-numeric entry becomes 0.
                If txtFromSlipNo.Text <> "" And txtToSlipNo.Text <> "" Then
                    nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Ticket_No  >=  " & Val(txtFromSlipNo.Text) & " And A.Ticket_No <= " & Val(txtToSlipNo.Text) & " "
                End If

                ' Fields 04 to 06 are free-text boxes. Any non-empty entry adds an exact,
                ' quote-escaped equality, and there is no partial match.
                If txtField04.Text <> "" Then

                    nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field04_Name =  '" & Replace(txtField04.Text, "'", "''") & "' "


                End If

                If txtField05.Text <> "" Then

                    nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field05_Name =  '" & Replace(txtField05.Text, "'", "''") & "' "

                End If

                If txtField06.Text <> "" Then

                    nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Field06_Name =  '" & Replace(txtField06.Text, "'", "''") & "' "

                End If

                ' Pcs is compared as a quoted text literal, even though the entry is a count.
                If txtPcs.Text <> "" Then
                    nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.Pcs =  '" & Replace(txtPcs.Text, "'", "''") & "' "
                End If

                ' Ticket status index 0 keeps slips with a non-zero net weight, and index 1 keeps
                ' slips whose net weight is zero. Other indices, or the text "ALL", add nothing.
                If cmb_Ticket_Status.Text <> "ALL" Then
                    If cmb_Ticket_Status.SelectedIndex = 0 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.NetWt <> 0"
                    ElseIf cmb_Ticket_Status.SelectedIndex = 1 Then
                        nQryCondition = IIf(nQryCondition = "", "", nQryCondition & " And ") & " A.NetWt = 0"
                    End If
                End If

                ' The customized register builds its select list from up to eight configured
                ' slots. Each slot with a non-empty sF#_Nm contributes
                ' Get_Customize_Slip_Field_Lable of its value plus a comma. SlipCode always comes
                ' last, so it absorbs the trailing comma even when no slot is set.
                If sReportName = Rep_Slip_Register_Cus Then
                    ' The view is aliased A so that the shared conditions, which all use the A.
                    ' prefix, apply here. For type 2 the AS keyword is left out before the alias,
                    ' and the sort uses the unqualified Ticket_No.
                    nQryStr = " Select  " & _
                                IIf(sF0_Nm = "", "", Get_Customize_Slip_Field_Lable(sF0_Val1) & ", ") & " " & _
                                IIf(sF1_Nm = "", "", Get_Customize_Slip_Field_Lable(sF1_Val1) & ", ") & " " & _
                                IIf(sF2_Nm = "", "", Get_Customize_Slip_Field_Lable(sF2_Val1) & ", ") & " " & _
                                IIf(sF3_Nm = "", "", Get_Customize_Slip_Field_Lable(sF3_Val1) & ", ") & " " & _
                                IIf(sF4_Nm = "", "", Get_Customize_Slip_Field_Lable(sF4_Val1) & ", ") & " " & _
                                IIf(sF5_Nm = "", "", Get_Customize_Slip_Field_Lable(sF5_Val1) & ", ") & " " & _
                                IIf(sF6_Nm = "", "", Get_Customize_Slip_Field_Lable(sF6_Val1) & ", ") & " " & _
                                IIf(sF7_Nm = "", "", Get_Customize_Slip_Field_Lable(sF7_Val1) & ", ") & " " & _
                                " SlipCode " & _
                                " From View_Slip_ALL " & _
                              IIf(clsComp.pDataBase_Type = 2, "", " AS ") & " A " & _
                                IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Ticket_No "
                Else
                    ' With user-defined fields enabled, the view is joined to View_UDF and twice
                    ' to tblUser_Master. Every column is therefore prefixed with A to avoid
                    ' ambiguity with B, U1 and U2.
                    If blnActive_UDF_Field Then

                        Dim myDateFormat As String = ""
                        Dim myDateFormat_T As String = ""

                        ' The gross and tare dates are turned into text separately for each
                        ' dialect, in the same three ways as the Net_Date expression above, but
                        ' qualified with A because of the joins.
                        If clsComp.pDataBase_Type = 0 Then
                            myDateFormat = "CONVERT(Varchar(10), A.GrossDate, 103)"
                            myDateFormat_T = "CONVERT(Varchar(10), A.TareDate, 103)"
                        ElseIf clsComp.pDataBase_Type = 1 Then
                            myDateFormat = "Format(A.GrossDate, 'dd/MM/yyyy')"
                            myDateFormat_T = "Format(A.TareDate, 'dd/MM/yyyy')"
                        ElseIf clsComp.pDataBase_Type = 2 Then
                            myDateFormat = "To_Date(A.GrossDate, 'YYYY/MM/DD')"
                            myDateFormat_T = "To_Date(A.TareDate, 'YYYY/MM/DD')"
                        End If

                        ' Each feature flag adds its columns in pairs or singly, in a fixed order
                        ' ahead of the labelled fields. B.* then appends every View_UDF column,
                        ' and U1 and U2 supply the user names for OP1 and OP2. The parentheses
                        ' group the three Left Joins from left to right.
                        nQryStr = " Select A.Ticket_No, " & _
                                   " A.GrossWt As [GrossWt], " & _
                                   " A.TareWt As [TareWt], " & _
                                   " A.NetWt, " & _
                                   " " & myDateFormat & " as [GrossDate], " & _
                                   " A.GrossTime As [GrossTime], " & _
                                   " " & myDateFormat_T & " as [TareDate], " & _
                                   " A.TareTime As [TareTime] " & _
                                  IIf(ModVariable.blnActive_Bardan_Weight_Deduction_Facility, ", A.Deduction_wt ", "") & _
                              " " & IIf(ModVariable.blnActive_Bardan_Weight_Deduction_Facility, ", A.Final_Weight_After_Deduction ", "") & _
                              " " & IIf(ModVariable.blnActive_Price_And_Amount_Facility, ", A.Amount ", "") & _
                              " " & IIf(ModVariable.blnActive_Price_And_Amount_Facility, ", A.Price ", "") & _
                              " " & IIf(ModVariable.blnActive_Supplier_Wt_Facility, ", A.Supplier_Wt ", "") & _
                              " " & IIf(ModVariable.blnActive_Supplier_Wt_Facility, ", A.Supplier_Wt_Diffrent ", "") & _
                              " " & IIf(ModVariable.blnActive_Generate_Ticket_Referance_No, ", A.Daily_Ref_Ticket_No ", "") & _
                              " " & IIf(bln_Party_IsVisible, ", A.Party_Name as [" & sParty_Text & "] ", "") & _
                              " " & IIf(bln_Supplier_IsVisible, ", A.Supplier_Name as [" & sSupplier_Text & "] ", "") & _
                              " " & IIf(bln_Item_IsVisible, ", A.Item_Name as [" & sItem_Text & "] ", "") & _
                              " " & IIf(bln_Vehicle_IsVisible, ", A.Vehicle_No as [" & sVehicle_Text & "] ", "") & _
                              " " & IIf(bln_Field01_IsVisible, ", A.Field01_Name as [" & sField01_Text & "] ", "") & _
                              " " & IIf(bln_Field02_IsVisible, ", A.Field02_Name as [" & sField02_Text & "] ", "") & _
                              " " & IIf(bln_Field03_IsVisible, ", A.Field03_Name as [" & sField03_Text & "] ", "") & _
                              " " & IIf(bln_Field04_IsVisible, ", A.Field04_Name as [" & sField04_Text & "] ", "") & _
                              " " & IIf(bln_Field05_IsVisible, ", A.Field05_Name as [" & sField05_Text & "] ", "") & _
                              " " & IIf(bln_Field06_IsVisible, ", A.Field06_Name as [" & sField06_Text & "] ", "") & _
                              " " & IIf(bln_Pcs_IsVisible, ", A.Pcs as [" & sPcsText & "] ", "") & _
                              " " & IIf(bln_Charges_IsVisible, ", A.Charges as [" & sCharges_Text & "] ", "") & _
                              IIf(blnActive_Check_Vehicle_Tare_Tolerance, ", A.Tolerance_Remark ", "") & _
                              " , A.Wb_Id, A.Wb_Id2, U1.UsrName  As [User1], U2.UsrName As [User2], B.* " & _
                              " From (((View_Slip_ALL As A " & _
                              " Left Join View_UDF As B On(A.Ticket_No = B.UDF_Ticket_No)) " & _
                              " Left Join tblUser_Master As U1 On(A.OP1 = U1.UsrCode)) " & _
                              " Left Join tblUser_Master As U2 On(A.OP2 = U2.UsrCode)) " & _
                              " " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By A.Ticket_No "
                    Else

                        Dim myDateFormat As String = ""
                        Dim myDateFormat_T As String = ""

                        ' Without the joins, the only source is View_Slip_ALL aliased A, so
                        ' unqualified column names resolve to it and still match the A.-prefixed
                        ' conditions.
                        If clsComp.pDataBase_Type = 0 Then
                            myDateFormat = "CONVERT(Varchar(10), GrossDate, 103)"
                            myDateFormat_T = "CONVERT(Varchar(10), TareDate, 103)"
                        ElseIf clsComp.pDataBase_Type = 1 Then
                            myDateFormat = "Format(GrossDate, 'dd/MM/yyyy')"
                            myDateFormat_T = "Format(TareDate, 'dd/MM/yyyy')"
                        ElseIf clsComp.pDataBase_Type = 2 Then
                            myDateFormat = "To_Date(GrossDate, 'YYYY/MM/DD')"
                            myDateFormat_T = "To_Date(TareDate, 'YYYY/MM/DD')"
                        End If


                        ' This list mirrors the UDF variant without B.* and User2. User1 comes
                        ' from a correlated subquery on A.Op1 rather than a join, so it is null
                        ' when no user row matches.
                        nQryStr = " Select Ticket_No, " & _
                                  " GrossWt As [GrossWt], " & _
                                  " TareWt As [TareWt], " & _
                                  " NetWt, " & _
                                  " " & myDateFormat & " as [GrossDate], " & _
                                  " GrossTime As [GrossTime], " & _
                                  " " & myDateFormat_T & " as [TareDate], " & _
                                  " TareTime As [TareTime] " & _
                                 IIf(ModVariable.blnActive_Bardan_Weight_Deduction_Facility, ", Deduction_wt ", "") & _
                              " " & IIf(ModVariable.blnActive_Bardan_Weight_Deduction_Facility, ", Final_Weight_After_Deduction ", "") & _
                              " " & IIf(ModVariable.blnActive_Price_And_Amount_Facility, ", Amount ", "") & _
                              " " & IIf(ModVariable.blnActive_Price_And_Amount_Facility, ", Price ", "") & _
                              " " & IIf(ModVariable.blnActive_Supplier_Wt_Facility, ", Supplier_Wt ", "") & _
                              " " & IIf(ModVariable.blnActive_Supplier_Wt_Facility, ", Supplier_Wt_Diffrent ", "") & _
                              " " & IIf(ModVariable.blnActive_Generate_Ticket_Referance_No, ", Daily_Ref_Ticket_No ", "") & _
                              " " & IIf(bln_Party_IsVisible, ", Party_Name as [" & sParty_Text & "] ", "") & _
                              " " & IIf(bln_Supplier_IsVisible, ", Supplier_Name as [" & sSupplier_Text & "] ", "") & _
                              " " & IIf(bln_Item_IsVisible, ", Item_Name as [" & sItem_Text & "] ", "") & _
                              " " & IIf(bln_Vehicle_IsVisible, ", Vehicle_No as [" & sVehicle_Text & "] ", "") & _
                              " " & IIf(bln_Field01_IsVisible, ", Field01_Name as [" & sField01_Text & "] ", "") & _
                              " " & IIf(bln_Field02_IsVisible, ", Field02_Name as [" & sField02_Text & "] ", "") & _
                              " " & IIf(bln_Field03_IsVisible, ", Field03_Name as [" & sField03_Text & "] ", "") & _
                              " " & IIf(bln_Field04_IsVisible, ", Field04_Name as [" & sField04_Text & "] ", "") & _
                              " " & IIf(bln_Field05_IsVisible, ", Field05_Name as [" & sField05_Text & "] ", "") & _
                              " " & IIf(bln_Field06_IsVisible, ", Field06_Name as [" & sField06_Text & "] ", "") & _
                              " " & IIf(bln_Pcs_IsVisible, ", Pcs as [" & sPcsText & "] ", "") & _
                              " " & IIf(bln_Charges_IsVisible, ", Charges as [" & sCharges_Text & "] ", "") & _
                              IIf(blnActive_Check_Vehicle_Tare_Tolerance, ", Tolerance_Remark ", "") & _
                              " , Wb_Id, Wb_Id2, " & _
                              " (Select U1.UsrName From tblUser_Master As U1 Where (U1.UsrCode = A.Op1)) as User1 " & _
                              " From View_Slip_ALL A " & _
                              " " & IIf(nQryCondition = "", "", " Where " & nQryCondition) & " Order By Ticket_No "

                    End If
                End If

            End If

            ' This is reached only when no exception occurred. The text is returned as built and
            ' is not executed here.
            Get_Query_With_Filter = nQryStr

        Catch ex As Exception
            ' Any failure while building the query is reported to the user in a message box. The
            ' function then returns the empty string set at its start.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Function

End Class
End Namespace
