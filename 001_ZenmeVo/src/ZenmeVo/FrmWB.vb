' Runs the entry form for tblWB records. On load it counts the table's rows, and below 20 it maps
' two text boxes to tblWB columns on a clsMain instance, registers it with ModMain under this
' form's key and starts in add mode. Activation passes the key to ModMain and clsMn and turns the
' main toolbar off; closing turns it back on. Toolbar clicks and function keys go to shared
' handlers.
Imports UsrRegister
Imports UserControlLibrery

Namespace ZenmeVo
Public Class FrmWB
    Private iFormKey = 213
    Private WithEvents MainTool As New clsMain
    Dim sQry As String
    Private Sub FrmWB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ModMain.FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
        clsMn.Tool_True_False(False)
    End Sub

    Private Sub FrmWB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The main toolbar, switched off while this form is active, is switched on again.
        clsMn.Tool_True_False(True)
    End Sub

    Private Sub FrmWB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key from Divide to F12 in the Keys enum, plus Escape, goes to getFunctionKey.
        If (e.KeyCode >= System.Windows.Forms.Keys.Divide And e.KeyCode <= System.Windows.Forms.Keys.F12) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter becomes Tab, so focus moves to the next control.
            SendKeys.Send(vbTab)
        End If
    End Sub


    Private Sub FrmWB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sQry = " Select Count(*) AS Cnt From tblWB"
        ' At 20 or more rows the message appears and loading stops, leaving MainTool unconfigured
        ' and unregistered.
        If clsConnection.RecordExist(sQry, 3, True) >= 20 Then
            MsgBox("Trail Version Allow Only 100 Record. For More Entry Yoy have to Full Version.")
            Exit Sub
        End If

        With MainTool
            .Add("tblWB", "WB_Name", SqlDbType.VarChar, txtWB_Name, True, True, True, True, 0, "", "", "", "", True)
            .Add("tblWB", "WB_Remark", SqlDbType.VarChar, txtWB_Remark, False, True, True, False, 0, "", "", "", "", True)
            .MainTblNm = "tblWB"
            .PkNm = "WB_Code"
            .FormConectionType = 3
            .SearchQry = " Select * From tblWB"
            .ToolBar = TL
        End With
        ModMain.CreateClsMainObject1(iFormKey, MainTool)

        ' Acts as an Add click, so the form opens ready for a new record.
        ModMain.ToolClickHandel("TLAdd", iFormKey)
        txtWB_Name.Focus()
        '''''''''''''''' Language Use ''''''''''''
        If iLanguage_Type <> 0 Then
            get_Literals(Me, False, "0")
        End If
    End Sub

    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add
        Try
            txtWB_Name.Focus()
        Catch ex As Exception
            ' Errors are logged with this method and form name, not rethrown.
            Call ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, CType(0, BtMsgType), True)
        End Try
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ModMain.ToolClickHandel(e.ClickedItem.Name, 0)
    End Sub

End Class
End Namespace
