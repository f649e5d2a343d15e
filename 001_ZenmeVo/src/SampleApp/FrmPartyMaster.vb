' A party-master entry form: on load it fills the party-type combo, maps each text box and the
' combo to a column of tblParty_Master on a clsMain instance, sets that instance's table, key
' column and search query, and hands it to CreateClsMainObject1 under this form's key. Activation
' sets the shared FormKey and loads the user's rights. Toolbar clicks and function keys are
' forwarded with the same key, and closing the form calls CloseForm with it. After setup the form
' starts in add mode with focus on the code box.
Imports System.Data.SqlClient
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine

Namespace ZenmeVo
Public Class FrmPartyMaster
    ''' <summary>
    ''' Declared without a type, so it holds an Object; each use converts it with CInt, CShort or
    ''' CStr, and the value 202 identifies this form in every shared call.
    ''' </summary>
    Private iFormKey = 202
    ''' <summary>
    ''' WithEvents lets the Begin_Add and End_ADD handlers below subscribe to this instance.
    ''' </summary>
    Private WithEvents MainTool As New clsMain
    Dim sQry As String

    Private Sub FrmPartyMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = CInt(iFormKey)
        ' The user's rights on this form are what the toolbar commands check.
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmPartyMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(CStr(iFormKey))
    End Sub

    Private Sub FrmPartyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The range Divide through F12 is numeric-pad divide plus F1 to F12; those keys and Escape
        ' go to the shared handler with this form's key.
        If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, CShort(iFormKey))
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so that pressing Enter moves focus to the next control.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub FrmPartyMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The combo is filled before it is mapped, so End_ADD has items to select.
            FillCombo(cmbParty_Type, "tblParty_Type_Master", "Type_Name", "Party_Type_Code", "", DB.Comp, "")

            With MainTool
                ' Only Party_Name and Party_Code_No pass True as the eighth argument; every other
                ' column passes False.
                .Add("tblParty_Master", "Party_Name", SqlDbType.VarChar, txtParty_Name, True, True, True, True, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Code_No", SqlDbType.VarChar, txtParty_Code_No, False, True, True, True, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Add1", SqlDbType.VarChar, txtAdd1, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Add2", SqlDbType.Char, txtAdd2, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_City", SqlDbType.Char, txtCity, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Phone", SqlDbType.Char, txtPhone, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Website", SqlDbType.Char, txtWebsite, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Email", SqlDbType.Char, txtEmail, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Mobile", SqlDbType.Char, txtMobile, False, True, True, False, 0, "", "", "", "", True)
                ' Party_Type is an Int column bound to the combo rather than to a text box.
                .Add("tblParty_Master", "Party_Type", SqlDbType.Int, cmbParty_Type, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Vat_No", SqlDbType.Char, txtVatNo, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblParty_Master", "Party_Charge", SqlDbType.Int, txtcharge, False, True, True, False, 0, "", "", "", "", True)

                .MainTblNm = "tblParty_Master"
                .PkNm = "Party_Code"
                .FormConectionType = 3

                .SearchQry = " select *  From tblParty_Master"

                .ToolBar = TL
            End With
            CreateClsMainObject1(CStr(iFormKey), MainTool)

            Dim sTxt As String
            ' The caption comes from tblField_Setting, falling back to "Party Name". With
            ' Field_Text "Supplier", the label reads "Supplier :" and the title "Supplier(Party
            ' Name)".
            sTxt = GetCode2Name(" Select Field_Text From tblField_Setting Where Field_Name ='Party_Name'", 3, "Party Name")
            lblParty_Name.Text = sTxt & " :"
            lblHeading.Text = sTxt
            Me.Text = sTxt & "(" & "Party Name" & ")"

            ' Called directly so that the form opens in the same state as at the start of an add.
            MainTool_Begin_Add()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add
        Try
            txtParty_Code_No.Select()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        txtParty_Code_No.Select()
        ' Setting SelectedIndex to 0 on an empty combo would throw, so the first type is chosen
        ' only when the combo has items.
        If cmbParty_Type.Items.Count > 0 Then
            cmbParty_Type.SelectedIndex = 0
        End If
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ' The clicked item's Name, not its text, is what the shared handler receives.
        ToolClickHandel(e.ClickedItem.Name, CShort(iFormKey))
    End Sub

End Class
End Namespace
