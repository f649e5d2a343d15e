Imports System.Reflection

Namespace ZenmeVo
''' <summary>
''' Master of tblSupplier_Master (key 212): the suppliers the weighment entry offers, with the
''' address, mobile and e-mail that the supplier report, SMS and e-mail read.
''' </summary>
Public Class FrmSupplier
    ''' <summary>
    ''' 212 is the key this form uses with the shared helpers for rights, function keys, toolbar
    ''' clicks and closing, so they all act on this form.
    ''' </summary>
    Private iFormKey As Short = 212
    Private WithEvents MainTool As New clsMain

    Private Sub FrmSupplier_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The shared FormKey is set again on each activation, so the shared handlers target this
        ' form after the user switches back from another open form.
        FormKey = iFormKey
        ' The user's rights on this form are what the toolbar commands check.
        clsMn.GetUserRight(iFormKey)
    End Sub

    Private Sub FrmSupplier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(iFormKey)
    End Sub

    Private Sub FrmSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In the Keys enumeration, the range from Divide to F12 includes F1 to F12. These keys and
        ' Escape go to the shared function-key handler with this form's key.
        If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, iFormKey)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter becomes a Tab, so pressing it moves focus to the next control.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub FrmSupplier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With MainTool
                ' Supplier_Name is the only field passed True as the fifth and eighth arguments.
                ' Every other field passes the same flags and differs only in column and control.
                .Add("tblSupplier_Master", "Supplier_Name", SqlDbType.VarChar, txtSupplier_Name, True, True, True, True, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Code_No", SqlDbType.VarChar, txtSupplier_Code_No, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Add1", SqlDbType.VarChar, txtAdd1, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Add2", SqlDbType.VarChar, txtAdd2, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_City", SqlDbType.VarChar, txtCity, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Phone", SqlDbType.VarChar, txtPhone, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Mobile", SqlDbType.VarChar, txtMobile, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Email", SqlDbType.VarChar, txtEmail, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblSupplier_Master", "Supplier_Website", SqlDbType.VarChar, txtWebsite, False, True, True, False, 0, "", "", "", "", True)
                ' The table, key column, search query and toolbar are set after the fields and
                ' before CreateClsMainObject1 registers MainTool under this form's key.
                .MainTblNm = "tblSupplier_Master"
                .PkNm = "Supplier_Code"
                .FormConectionType = 3
                .SearchQry = " Select * From tblSupplier_Master"
                .ToolBar = TL
            End With
            CreateClsMainObject1(iFormKey, MainTool)

            ' The caption the field setting gives the supplier names the label, heading and window.
            Dim sTxt As String = GetCode2Name(" Select Field_Text From tblField_Setting Where Field_Name ='Supplier_Name'", 3, "Supplier Name")
            lblSupplier_Name.Text = sTxt & " :"
            lblHeading.Text = sTxt
            Me.Text = sTxt & "(Supplier Name)"
            ' Called once at load so the first entry starts in the code box.
            MainTool_Begin_Add()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both the start and the end of an add, so focus returns to the code box each time.
    ''' </summary>
    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add, MainTool.End_ADD
        txtSupplier_Code_No.Select()
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ' The clicked item's name and this form's key choose the command the shared handler runs.
        ToolClickHandel(e.ClickedItem.Name, iFormKey)
    End Sub
End Class
End Namespace
