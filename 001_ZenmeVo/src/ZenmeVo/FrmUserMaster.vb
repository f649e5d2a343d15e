Namespace ZenmeVo
''' <summary>
''' User master (key 104): the users of tblUser_Master through the toolbar (clsMain), with what the
''' login reads of them (name, password, type, ticket edit/delete/print and manual weight flags,
''' the date the password counts from) and their rights: per menu form in tblUser_Right (read by
''' clsUser.GetUserRight and clsMenu.Menu_Enable), per analysis report in tblUser_Report_Right (read
''' by FrmAnalysisReports) and, through FrmQuery_Reports_Rights, per query report.
''' </summary>
Public Class FrmUserMaster
    Private iFormKey As Integer = 104
    ''' <summary>
    ''' The toolbar object saves, deletes and moves through tblUser_Master. Its End_ADD,
    ''' After_Record_Moved, Begin_Edit, End_Save and End_Delete events keep the rights grid and
    ''' report tree in step with the record shown.
    ''' </summary>
    Private WithEvents MainTool As New clsMain
    ' The password of the record shown, to date a changed one.
    Private sPassword As String = ""

    Private Sub FrmUserMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Publishes this form's key as the active one and loads the logged-in user's rights for
        ' it, each time the form gets focus.
        ModMain.FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
    End Sub

    Private Sub FrmUserMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(iFormKey)
    End Sub

    Private Sub FrmUserMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys.Divide up to Keys.F12 takes in F1 to F12; these keys and Escape are passed to the
        ' shared function-key handler with this form's key.
        If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, iFormKey)
        End If
    End Sub

    Private Sub FrmUserMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With MainTool
                ' Each Add ties a tblUser_Master column of the given SQL type to its control, for
                ' the toolbar to load and save.
                .Add("tblUser_Master", "UsrName", SqlDbType.VarChar, txtUsrName, True, True, True, True, 0, "", "", "", "", True)
                ' The password is stored as typed (trimmed), as the login and Change User Password compare it.
                .Add("tblUser_Master", "UsrPassword", SqlDbType.VarChar, txtUsrPassword, False, True, True, False, 0, "", "", "", "", False)
                .Add("tblUser_Master", "User_Desription", SqlDbType.VarChar, txtUser_Desription, False, True, True, False, 0, "", "", "", "", True)
                ' 0 Administrator (every right), 1 User (the rights below).
                .Add("tblUser_Master", "UsrType", SqlDbType.Int, cmbUsrType, False, True, True, False, 1, "", "", "", "", True)
                .Add("tblUser_Master", "Password_Auto_Expire", SqlDbType.DateTime, dtpPassword_Auto_Expire, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblUser_Master", "Active_Edit", SqlDbType.Bit, chkActive_Edit, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblUser_Master", "Active_Delete", SqlDbType.Bit, chkActive_Delete, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblUser_Master", "Active_Print", SqlDbType.Bit, chkActive_Print, False, True, True, False, 0, "", "", "", "", True)
                .Add("tblUser_Master", "Active_Manual_Weight_Entry", SqlDbType.Bit, chkActive_Manual_Weight_Entry, False, True, True, False, 0, "", "", "", "", True)
                .MainTblNm = "tblUser_Master"
                ' UsrCode is the key the toolbar reports back as PkVal. The save and delete
                ' handlers use it as the user code for the rights tables.
                .PkNm = "UsrCode"
                .FormConectionType = 3
                .SearchQry = " Select * From tblUser_Master"
                .ToolBar = MDI.TL
            End With
            CreateClsMainObject1(iFormKey, MainTool)

            ' The forms of the menu (as Menu_Enable matches them by key) and the analysis reports
            ' (the tree FrmAnalysisReports builds, by the same texts).
            Dim Ds As New DataSet
            ' Rows whose MnSubOf is 'None' and menu forms flagged off for user rights are left
            ' out. The "&" accelerator marks are removed, so each grid row holds the FormKey and a
            ' plain form name.
            Ds = clsConnection.FillDataTable(" Select MnKey, MnName From tblMenu Where MnSubOf <> 'None' And MnShowFormInUserRight <> 0 Order By MnKey ", "tbl", Ds, 2, True)
            For Each Row As DataRow In Ds.Tables(0).Rows
                dgvRights.Rows.Add(Row("MnKey"), Row("MnName").ToString.Replace("&", ""))
            Next
            ' A form that is never shown builds its report tree, and the nodes are cloned with
            ' their children, since a node cannot sit in two trees. Using disposes that form
            ' afterwards.
            Using oReports As New FrmAnalysisReports
                oReports.Set_Lable_Text()
                oReports.Create_TreeView()
                For Each oNode As TreeNode In oReports.TrvReports.Nodes
                    trvReport_Right.Nodes.Add(CType(oNode.Clone, TreeNode))
                Next
            End Using
            trvReport_Right.ExpandAll()
            If trvReport_Right.Nodes.Count > 0 Then trvReport_Right.Nodes(0).EnsureVisible()

            ' The form opens ready for a new user.
            MDI.StatusBar.Items("PkVal").Text = 0
            MainTool_End_ADD()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        ' Index 1 is User, so a new user starts without the administrator type.
        cmbUsrType.SelectedIndex = 1
        ' An empty stored password means any password typed counts as changed.
        sPassword = ""
        Show_Rights(0)
        txtUsrName.Select()
    End Sub

    Private Sub MainTool_After_Record_Moved() Handles MainTool.After_Record_Moved
        ' The loaded password is kept, so Begin_Edit can tell whether it was changed.
        sPassword = txtUsrPassword.Text
        Show_Rights(Val(MDI.StatusBar.Items("PkVal").Text))
    End Sub

    Private Sub MainTool_Begin_Edit() Handles MainTool.Begin_Edit
        ' A password that differs from the loaded one restarts the date the password counts from
        ' at today.
        If txtUsrPassword.Text.Trim <> sPassword.Trim Then dtpPassword_Auto_Expire.Value = Now.Date
    End Sub

    ''' <summary>
    ''' Ticks the rights the user holds (none for 0).
    ''' </summary>
    Private Sub Show_Rights(ByVal iUsrCode As Integer)
        Try
            ' One DataView is refiltered per form row. A form with no stored row, or a DBNull
            ' right, shows unticked: a row with RightEdit 1 and RightAdd 0 ticks only Edit among
            ' those two.
            Dim Dv As New DataView(ModSlip_Sql.Get_Table(" Select * From tblUser_Right Where UsrRightUsrCode = @User_Code And CoCode = @CoCode ", "@User_Code", iUsrCode, "@CoCode", CoCode))
            For Each Row As DataGridViewRow In dgvRights.Rows
                Dv.RowFilter = "FormKey = " & Val(Row.Cells("FormKey").Value)
                For Each sRight As String In {"RightAdd", "RightEdit", "RightDelete", "RightView"}
                    Row.Cells(sRight).Value = Dv.Count > 0 AndAlso Not IsDBNull(Dv(0)(sRight)) AndAlso CBool(Dv(0)(sRight))
                Next
            Next

            Dv = New DataView(ModSlip_Sql.Get_Table(" Select * From tblUser_Report_Right Where User_Code = @User_Code And CoCode = @CoCode ", "@User_Code", iUsrCode, "@CoCode", CoCode))
            For Each oParent As TreeNode In trvReport_Right.Nodes
                ' Single quotes are doubled for the filter literal, so "A's" becomes 'A''s'. A
                ' group shows ticked when any stored row names it as parent.
                Dv.RowFilter = "Parent_Reports = '" & oParent.Text.Replace("'", "''") & "'"
                ' Setting Checked here raises AfterCheck with Action Unknown, which
                ' trvReport_Right_AfterCheck skips, so the group does not overwrite its reports'
                ' own states.
                oParent.Checked = Dv.Count > 0
                For Each oNode As TreeNode In oParent.Nodes
                    Dv.RowFilter = "Parent_Reports = '" & oParent.Text.Replace("'", "''") & "' And Reports_Name = '" & oNode.Text.Replace("'", "''") & "'"
                    oNode.Checked = Dv.Count > 0
                Next
            Next
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' After the user's row is saved (MainTool.PkVal is its code), its rights are written again.
    ''' </summary>
    Private Sub MainTool_End_Save() Handles MainTool.End_Save
        Try
            Dim iUsrCode As Integer = MainTool.PkVal
            ' If no row exists under that code, the rights are left as they are.
            If User_Exists(iUsrCode) = False Then Exit Sub
            dgvRights.EndEdit()
            ' Rights are replaced rather than updated: everything for this user and company is
            ' deleted, then the ticked entries are inserted again.
            Delete_Rights(iUsrCode)
            For Each Row As DataGridViewRow In dgvRights.Rows
                Dim blnRight() As Boolean = {CBool(Row.Cells("RightAdd").Value), CBool(Row.Cells("RightEdit").Value), CBool(Row.Cells("RightDelete").Value), CBool(Row.Cells("RightView").Value)}
                ' Forms with no right ticked get no row; Show_Rights shows a missing row as all
                ' unticked anyway.
                If Array.IndexOf(blnRight, True) < 0 Then Continue For
                Run(" Insert Into tblUser_Right (UsrRightCode, UsrRightUsrCode, UsrRightFormName, FormKey, RightAdd, RightEdit, RightDelete, RightView, CoCode, YearID, UserID, EntryDate) " &
                         " Values (@Code, @User_Code, @Name, @FormKey, @RightAdd, @RightEdit, @RightDelete, @RightView, @CoCode, @YearID, @UserID, @EntryDate) ",
                    iUsrCode, "@Name", Row.Cells("Form_Name").Value.ToString, "@FormKey", CInt(Row.Cells("FormKey").Value),
                    "@RightAdd", blnRight(0), "@RightEdit", blnRight(1), "@RightDelete", blnRight(2), "@RightView", blnRight(3))
            Next
            For Each oParent As TreeNode In trvReport_Right.Nodes
                ' The group node is walked along with its reports. A ticked group is stored with
                ' Reports_Name and Parent_Reports both equal to its own text.
                For Each oNode As TreeNode In {oParent}.Concat(oParent.Nodes.Cast(Of TreeNode))
                    If oNode.Checked Then
                        Run(" Insert Into tblUser_Report_Right (User_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, CoCode, YearID, UserID, EntryDate) " &
                                 " Values (@Code, @User_Code, @Name, @Parent, @CoCode, @YearID, @UserID, @EntryDate) ",
                            iUsrCode, "@Name", oNode.Text, "@Parent", oParent.Text)
                    End If
                Next
            Next
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_End_Delete() Handles MainTool.End_Delete
        Try
            Dim iUsrCode As Integer = MainTool.PkVal
            ' The user row still exists, so the delete did not happen and the rights are kept.
            If User_Exists(iUsrCode) Then Exit Sub
            Delete_Rights(iUsrCode)
            ' The toolbar goes back to Add after a delete.
            Show_Rights(0)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Function User_Exists(ByVal iUsrCode As Integer) As Boolean
        Return ModSlip_Sql.Get_Table(" Select UsrCode From tblUser_Master Where UsrCode = @User_Code ", "@User_Code", iUsrCode).Rows.Count > 0
    End Function

    Private Sub Delete_Rights(ByVal iUsrCode As Integer)
        ' Both tables are cleared in one batch that shares the same @User_Code and @CoCode values.
        Run(" Delete From tblUser_Right Where UsrRightUsrCode = @User_Code And CoCode = @CoCode ; " &
            " Delete From tblUser_Report_Right Where User_Code = @User_Code And CoCode = @CoCode ", iUsrCode)
    End Sub

    ''' <summary>
    ''' Runs a statement (ModSlip_Sql) with the user's code, a new key, the company, year, entry user
    ''' and date, and the further name/value pairs given.
    ''' </summary>
    Private Sub Run(ByVal sSql As String, ByVal iUsrCode As Integer, ParamArray NameValue() As Object)
        ' A new key is fetched only for statements that use @Code, so Delete_Rights takes none.
        Dim oKey As Object = If(sSql.Contains("@Code"), clsConnection.GetKey("GetKey", 3, True), 0)
        ' The common pairs come first, then the caller's pairs. The entry date is stored without
        ' the time.
        ModSlip_Sql.Execute_Sql(sSql, {"@Code", oKey, "@User_Code", iUsrCode, "@CoCode", CoCode, "@YearID", YearID, "@UserID", UserID, "@EntryDate", Now.Date}.Concat(NameValue).ToArray)
    End Sub

    Private Sub trvReport_Right_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvReport_Right.AfterCheck
        ' A group ticked or cleared by the user takes its reports with it.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        For Each oNode As TreeNode In e.Node.Nodes
            oNode.Checked = e.Node.Checked
        Next
    End Sub

    Private Sub btnQuery_Report_Right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery_Report_Right.Click
        ' Query report rights are stored against a saved user code, so a new unsaved user (PkVal
        ' 0) is refused.
        If Val(MDI.StatusBar.Items("PkVal").Text) = 0 Then
            MsgBox("Please Select User For Query Report Rights.")
            Exit Sub
        End If
        Using oRights As New FrmQuery_Reports_Rights
            oRights.iRep_User_Code = Val(MDI.StatusBar.Items("PkVal").Text)
            oRights.ShowDialog()
        End Using
    End Sub
End Class
End Namespace
