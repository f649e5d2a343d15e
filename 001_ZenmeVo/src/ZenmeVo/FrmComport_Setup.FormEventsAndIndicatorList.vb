Imports UsrRegister
Imports UsrRegister.clsConnection

Namespace ZenmeVo
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form regains focus, so FormKey and the two calls keyed by iFormKey are
    ''' re-applied when the user switches back from another open form.
    ''' </summary>
    Private Sub FrmComport_Setup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = CInt(iFormKey)
        clsMn.GetUserRight(CInt(iFormKey))
        clsMn.Tool_True_False(False)
    End Sub

    Private Sub FrmComport_Setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In the Keys enumeration this range is Divide plus F1 through F12. Those keys and Escape
        ' go to getFunctionKey, and every other key passes through untouched.
        If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then getFunctionKey(e)
        ' Enter is turned into a Tab, so it moves focus to the next control. e.Handled is not set,
        ' so the Enter key itself still reaches the focused control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send(vbTab)
    End Sub

    ''' <summary>
    ''' Closes the test connection so no tick reads after the form has gone. The toolbar's Exit has
    ''' already called CloseForm; closing by the window's box has not.
    ''' </summary>
    Private Sub FrmComport_Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The empty Catch swallows any error here, so closing the form is never blocked by the
        ' port or the form collection.
        Try
            ' The timer is stopped before the port closes, so no tick can run between the port
            ' closing and the form going away.
            Timer1.Enabled = False
            If Com1.IsOpen Then Com1.ClosePort(False)
            ' The objFormCol check keeps CloseForm from running again when the toolbar's Exit has
            ' already removed this key.
            If objFormCol(CStr(iFormKey)) IsNot Nothing Then CloseForm(iFormKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds each tblComPort_Setup column to its control, fills the lists (the combo index is the
    ''' stored Parity, StopBits, Flow_Control and Weighing_Type value) and starts a new record.
    ''' </summary>
    Private Sub FrmComport_Setup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad is cleared both at the end of the Try and in the Catch, so it never stays
            ' True after Load.
            blnLoad = True
            ' The item order is the stored number: Parity None=0, Odd=1, Even=2, Mark=3, Space=4.
            ' The Parity, StopBits and flow-control lists follow the numeric order of the
            ' System.IO.Ports Parity, StopBits and Handshake enums, so inserting an item shifts
            ' every stored value.
            cmbParity.Items.Clear() : cmbParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
            cmbStopBits.Items.Clear() : cmbStopBits.Items.AddRange(New Object() {"None", "One", "Two", "OnePointFive"})
            cmbFlow_Control.Items.Clear() : cmbFlow_Control.Items.AddRange(New Object() {"None", "XOnXOff", "RequestToSend", "RequestToSendXOnXOff"})
            ' Index 1, Variable String Length, is the only choice for which
            ' cmbWeighing_Type_SelectedIndexChanged shows btnFlexy_Setting.
            cmbWeighing_Type.Items.Clear() : cmbWeighing_Type.Items.AddRange(New Object() {"Fixed String Length", "Variable String Length"})

            With MainTool
                .Add("tblComPort_Setup", "Comp_Description", SqlDbType.VarChar, txtDescription, True, True, True, True, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Port_Name", SqlDbType.VarChar, txtPort_Name, False, True, True, False, 0, "", "", "", "", True)
                ' The combos passed 2 (baud rate, data bits) are the ones the load-from-list
                ' handler sets by Text. The combos passed 1 are the ones it sets by SelectedIndex.
                .Add("tblComPort_Setup", "Buad_Rate", SqlDbType.Int, CmbBuad_Rate, False, True, True, False, 2, "", "", "", "", True)
                .Add("tblComPort_Setup", "Data_Bit", SqlDbType.Int, cmbData_Bit, False, True, True, False, 2, "", "", "", "", True)
                .Add("tblComPort_Setup", "Parity", SqlDbType.Int, cmbParity, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblComPort_Setup", "StopBits", SqlDbType.Int, cmbStopBits, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblComPort_Setup", "Flow_Control", SqlDbType.Int, cmbFlow_Control, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblComPort_Setup", "Dtr_Enable", SqlDbType.Bit, chkDtr_Enable, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Weighing_Type", SqlDbType.Int, cmbWeighing_Type, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblComPort_Setup", "Char_Start_From", SqlDbType.Int, txtStartFrom, False, True, True, True, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Char_Len", SqlDbType.Int, txtChar_Len, False, True, True, True, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Total_String_Len", SqlDbType.Int, txtTotal_String_Len, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "sChar_Format", SqlDbType.VarChar, txtFormat, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Start_Char", SqlDbType.VarChar, txt_String_Starting_Value, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Is_Reverse_String", SqlDbType.Bit, chk_Is_Reverse_String, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Is_Decimal_Point", SqlDbType.Bit, chkIsDecimal_Point_In_String, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Decimal_Point_In_String", SqlDbType.Int, txtDecimal_Point_In_String, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "TM_Interval", SqlDbType.Int, txtRefresh_Rate, False, True, True, False, 0, "", "", "", "", True)
                ' Indicator_Type is bound to a text box, not to the option buttons.
                ' After_Record_Moved and the load-from-list handler set opsRS232 or opsEthernet
                ' from its value, 0 or 1.
                .Add("tblComPort_Setup", "Indicator_Type", SqlDbType.Int, txtRs232_Ethernet, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Indicator_IP", SqlDbType.VarChar, txtIP, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Indicator_Port", SqlDbType.Int, txtPort_IP, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "IP_User_Name", SqlDbType.VarChar, txtIP_User_Name, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "IsChar_Replace", SqlDbType.Bit, chkIsChar_Replace, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "OldReplace_Char", SqlDbType.VarChar, txtOldReplace_Char, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "NewReplace_char", SqlDbType.VarChar, txtNewReplace_Char, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "IsQuery_Indicator", SqlDbType.Bit, chkIsQuery_Indicator, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Is_Selected", SqlDbType.Bit, chkIs_Selected, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "SrNo", SqlDbType.Int, txtSrNo, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "PrintSize", SqlDbType.Int, txtPrintSize, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblComPort_Setup", "Company_Type", SqlDbType.Int, txtCompany_Type, False, True, True, False, 0, "", "", "", "", True)
                ' The key column alone has the three middle flags False, and it is named as PkNm
                ' below.
                .Add("tblComPort_Setup", "ComPort_Setup_Code", SqlDbType.Int, txtComCode, False, False, False, False, 0, "", "", "", "", True)
                .MainTblNm = "tblComPort_Setup"
                .PkNm = "ComPort_Setup_Code"
                .FormConectionType = 3
                .SearchQry = " Select * From tblComPort_Setup"
                .ToolBar = TL
            End With
            ' MainTool must be fully configured before it is handed to CreateClsMainObject1 with
            ' the form key, because the TLAdd click below acts through that object.
            CreateClsMainObject1(iFormKey, MainTool)

            ' Both indicator combos are filled from DB.Local here, whereas the import handler
            ' refills them from DB.MainDB.
            FillCombo(cmbLocal_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Local, "")
            FillCombo(cmbExport_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Local, "")
            ' The label shows the INI value only as it was at load. The import rewrites that INI
            ' entry and then closes the form rather than updating the label.
            lblSelected_Indicator.Text = "Local Weight Indicator is : " & clsApp.INIRead("", sSection_Name, "Local_Indicator_Name", "")
            GetSerialPort_Names()
            Fill_XML_Import_Indicator_File_List()
            blnLoad = False

            ' The simulated Add runs after blnLoad is cleared, so the form opens on a blank new
            ' record.
            ToolClickHandel("TLAdd", iFormKey)
            If iLanguage_Type <> Language_Type.English Then get_Literals(Me, False, "0")
        Catch ex As Exception
            blnLoad = False
            ' The error is logged, and the form stays open with whatever lists were filled before
            ' the failure.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the serial ports present now; a port added later needs the form reopened.
    ''' </summary>
    Private Sub GetSerialPort_Names()
        lstCompPort.Items.Clear()
        For Each s As String In My.Computer.Ports.SerialPortNames
            lstCompPort.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' A record shown from search or navigation selects its RS232 / Ethernet option from the stored
    ''' Indicator_Type.
    ''' </summary>
    Private Sub MainTool_After_Record_Moved() Handles MainTool.After_Record_Moved
        ' Val gives 0 for empty or non-numeric text, so only a value of exactly 1 selects
        ' Ethernet. For example, "2" or "" both select RS232.
        If Val(txtRs232_Ethernet.Text) = 1 Then opsEthernet.Checked = True Else opsRS232.Checked = True
    End Sub

End Class

''' <summary>
''' Pick list of the indicator settings already saved (tblComPort_Setup), to copy one into the
''' setup form. The caller reads sIndicator_Name and Ds_Ind_List after the dialog closes.
''' </summary>
Public Class FrmList_Of_Indicator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays "" when Ok is pressed with nothing selected. The caller compares it with each
    ''' Comp_Description, so normally no field is copied.
    ''' </summary>
    Public sIndicator_Name As String = ""
    ''' <summary>
    ''' Holds every saved row after Load, so the caller can copy the chosen row's fields without
    ''' running another query.
    ''' </summary>
    Public Ds_Ind_List As New DataSet
    Friend WithEvents lstIndicator As New ListBox
    Friend WithEvents btnOk As New Button

    Public Sub New()
        Me.Text = "List Of Weight Indicator"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 300)
        ' The controls are created and placed in the constructor, so no designer file is involved.
        lstIndicator.Name = "lstIndicator" : lstIndicator.SetBounds(10, 10, 310, 240)
        btnOk.Name = "btnOk" : btnOk.Text = "&Ok" : btnOk.SetBounds(235, 260, 85, 30)
        Me.Controls.AddRange(New Control() {lstIndicator, btnOk})
        ' AcceptButton makes Enter act as Ok, which closes the dialog with the current selection.
        Me.AcceptButton = btnOk
    End Sub

    Private Sub FrmList_Of_Indicator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ordering by Comp_Description keeps the list alphabetical. The list holds only the text,
        ' and the caller finds the row again by matching the description.
        Ds_Ind_List = clsConnection.FillDataTable(" Select * From tblComPort_Setup Order By Comp_Description", "tbl", Ds_Ind_List, 3, True)
        lstIndicator.Items.Clear()
        For Each Row As DataRow In Ds_Ind_List.Tables(0).Rows
            lstIndicator.Items.Add(Row("Comp_Description").ToString)
        Next
    End Sub

    ''' <summary>
    ''' The button and a double-click on the list share this handler, so double-clicking a name
    ''' picks it and closes the dialog in one step.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click, lstIndicator.DoubleClick
        If lstIndicator.SelectedItem IsNot Nothing Then sIndicator_Name = lstIndicator.SelectedItem.ToString
        Me.Close()
    End Sub
End Class
End Namespace
