' Maintains vehicle records (party, vehicle number, driver name and tare weight) in
' tblVehicle_Master through a clsMain instance. On load the party list is filled, each column is
' mapped to its control, the table, key and search query are set, and the object is registered
' under this form's key. Toolbar clicks and function keys then go to shared handlers with that
' key, while the add events move focus.
#Region " Imports "


#End Region
Namespace ZenmeVo
Public Class FrmVehicleMaster

#Region "Variables"

    ''' <summary>
    ''' Form identifier passed to the rights lookup, close, function-key and toolbar handlers.
    ''' </summary>
    Private iFormKey = 205

    Dim WithEvents MainTool As New clsMain()

    Dim sQry As String

#End Region

#Region "Form Function"

    Private Sub FrmVehicleMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Set on every activation, not only at load, so FormKey matches this form whenever it
        ' regains focus.
        FormKey = iFormKey
        ' The user's rights on this form are what the toolbar commands check.
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmVehicleMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(iFormKey)
    End Sub

    Private Sub FrmVehicleMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Keys 112 to 123 are F1 to F12, and 111 is the numpad divide key.
        If (e.KeyCode >= 111 And e.KeyCode <= 123) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, iFormKey)
        End If

        If e.KeyCode = Keys.Enter Then
            ' Turns Enter into Tab so data entry moves to the next control.
            System.Windows.Forms.SendKeys.Send(vbTab)
        End If

    End Sub

    Private Sub FrmVehicleMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sFormName As String
        Call FillCombo(cmbParty, "tblParty_Master", "Party_Name", "Party_Code", "", DB.Comp, "")
        With MainTool
            ' Each Add maps one column to a control with its SQL type.
            .Add("tblVehicle_Master", "Party_Code", SqlDbType.Int, cmbParty, False, True, True, True, 0, "", "", "", "", True)
            .Add("tblVehicle_Master", "Vehicle_No", SqlDbType.VarChar, txtVehicle_No, False, True, True, True, 0, "", "", "", "", True)
            .Add("tblVehicle_Master", "Driver_Name", SqlDbType.VarChar, txtDriver_Name, False, True, True, False, 0, "", "", "", "", True)
            .Add("tblVehicle_Master", "TareWeight", SqlDbType.Decimal, txtTareWt, False, True, True, False, 0, "", "", "", "", True)

            .MainTblNm = "tblVehicle_Master"
            .PkNm = "Vehicle_Code"
            .FormConectionType = 3
            .SearchQry = " select * from tblVehicle_Master"
            .ToolBar = TL

        End With

        Call CreateClsMainObject1(iFormKey, MainTool)

        ' The Vehicle_No caption is read from tblField_Setting and reused for the label, heading
        ' and window title.
        sFormName = GetCode2Name(" Select Field_Text From tblField_Setting Where Field_Name ='Vehicle_No'", 3, "Vehicle_No")
        lblVehicle_No.Text = sFormName & " :"

        lblHeading.Text = sFormName
        Me.Text = sFormName & "(Vehicle)"
        ' Called directly so the cursor starts in the vehicle number box.
        MainTool_Begin_Add()
    End Sub

#End Region

#Region " Mainclass Handeling "

    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add
        Try
            txtVehicle_No.Select()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        ' Guarded because an empty party list has no index 0.
        If cmbParty.Items.Count > 0 Then cmbParty.SelectedIndex = 0
        txtVehicle_No.Select()
    End Sub

#End Region

#Region "Toolbar Control"

    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ToolClickHandel(e.ClickedItem.Name, iFormKey)
    End Sub

#End Region

End Class
End Namespace
