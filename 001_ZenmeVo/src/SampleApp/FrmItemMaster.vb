' Item master rows in tblItem_Master are edited by registering each input control against its
' column on a clsMain helper and then passing that helper to CreateClsMainObject1 under the form
' key. Toolbar clicks and function keys go to shared handlers with the same key. When the helper
' raises Begin_Add or End_ADD, the form puts focus on the item code box and resets both combo
' boxes to their first entry.
Imports UsrRegister.modRegister
Imports UsrRegister.modRegister.enmReportNameDic
Imports ZenmeVo.ModMain
Namespace ZenmeVo
Public Class FrmItemMaster
    ''' <summary>
    ''' Declared without a type, so it holds an Object, which is why GetUserRight receives
    ''' CInt(iFormKey).
    ''' </summary>
    Dim iFormKey = 201
    Private WithEvents MainTool As New clsMain
    Dim sQry As String
    Private Sub FrmItemMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        ' The user's rights on this form are what the toolbar commands check.
        clsMn.GetUserRight(CInt(iFormKey))
    End Sub

    Private Sub FrmItemMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(iFormKey)
    End Sub

    Private Sub FrmItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' In the Keys enumeration this range covers Divide and F1 through F12; Escape is added
            ' separately.
            If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then
                getFunctionKey(e, iFormKey)
            End If
            ' Enter is turned into Tab so it moves focus to the next control.
            If e.KeyCode = Keys.Enter Then
                SendKeys.Send(vbTab)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmItemMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sLblTitel As String

        Try

            With MainTool
                ' Each Add ties a tblItem_Master column to the control that shows it, with its SQL
                ' type. Item_Code, set below as the key, has no control of its own.
                .Add("tblItem_Master", "Item_Name", SqlDbType.VarChar, txtItem_Name, True, True, True, True, 0, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Code_No", SqlDbType.VarChar, txtItem_Code_No, True, True, True, True, 0, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Unit", SqlDbType.VarChar, cmbUnit, False, True, True, True, 2, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Type", SqlDbType.Int, cmbItem_Type, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Prise", SqlDbType.Int, txtPrise11, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Max_Qty", SqlDbType.Int, txtMaxQty, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblItem_Master", "Item_Min_Qty", SqlDbType.Int, txtMinQty, False, True, True, False, 0, "", "", "", "", True)
                .MainTblNm = "tblItem_Master"
                .PkNm = "Item_Code"
                .AddDeleteCheck("tblItem_Master", "Item_Code", 3)
                .FormConectionType = 3
                .SearchQry = " select *  From tblItem_Master"
                .ToolBar = TL


            End With
            ' Registration follows the With block, so the helper is passed on only after every
            ' column, the key, the delete check and the toolbar are set.
            CreateClsMainObject1(iFormKey, MainTool)

            ' The caption read here is reused for the label, the heading and the window title.
            sLblTitel = GetCode2Name(" Select Field_Text From tblField_Setting Where Field_Name ='Item_Name'", 3, "Item Name")
            lblItem_Name.Text = sLblTitel & " :"
            lblHeading.Text = sLblTitel
            Me.Text = sLblTitel & "(Item Name)"
            ' Called directly so the form opens in the same state as when an Add begins.
            MainTool_Begin_Add()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add
        Try
            txtItem_Code_No.Select()
            ' Setting SelectedIndex to 0 on an empty list would throw, hence the count check.
            If cmbUnit.Items.Count > 0 Then
                cmbUnit.SelectedIndex = 0
            End If
            If cmbItem_Type.Items.Count > 0 Then
                cmbItem_Type.SelectedIndex = 0
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the Begin_Add reset, so the next entry starts from the same defaults.
    ''' </summary>
    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        Try
            txtItem_Code_No.Select()
            If cmbUnit.Items.Count > 0 Then
                cmbUnit.SelectedIndex = 0
            End If
            If cmbItem_Type.Items.Count > 0 Then
                cmbItem_Type.SelectedIndex = 0
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ' The clicked item's name selects the command, which is then run for this form's key.
        Call ToolClickHandel(e.ClickedItem.Name, iFormKey)
    End Sub
End Class
End Namespace
