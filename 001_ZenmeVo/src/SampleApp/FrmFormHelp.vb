' A lookup dialog that finds the help definition for iFormKey in the shared tblHelp table, runs
' its query and lets the user pick a row. On load the stored query runs once so the column names
' can be read. It then runs again with every column cast to text (CONVERT for pDataBase_Type 0,
' Cstr for 1), which lets the DataView row filters from the search box and the search button apply
' Like to any column. Picking a row writes its key column value to the MDI status bar item "PkVal"
' and to FieldHelpVal, then closes the form.
Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace ZenmeVo
Public Class FrmFormHelp
    Dim Ds As New DataSet
    Dim Dv As DataView
    Dim i As Integer
    Dim Sqry As String
    Dim TmpStr As String
    Dim strSub As String
    Dim FieldType As String
    ''' <summary>
    ''' Column names of the loaded result, filled on load; FillCombo and the search-box filter both
    ''' read it.
    ''' </summary>
    Dim Arr(0) As String
    ''' <summary>
    ''' Set by the caller before the form loads; GetHelpData matches it against the FormKey column
    ''' of tblHelp.
    ''' </summary>
    Public iFormKey As Integer
    Public iConType As Integer
    Public blnIs_Ticket_Complete As Boolean
    Dim sHelpQry As String
    Dim sTblNm As String
    Dim sPkNm As String
    Dim sFormName As String
    Dim sFormText As String
    ''' <summary>
    ''' Holds the FieldHelpVal that was in place before load reset it to zero.
    ''' </summary>
    Dim OldFieldHelpVal As Integer

    Private Sub FrmFormHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        sHelpQry = ""
        sTblNm = ""
        sPkNm = ""
        sFormName = ""
        sFormText = ""
        GridColumnChange = False
    End Sub

    Private Sub FrmFormHelp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter does nothing at form level; Escape goes through the same path as a
            ' double-click, so it also takes the current row before closing.
            If e.KeyCode = Keys.Enter Then
            ElseIf e.KeyCode = Keys.Escape Then
                Grd_DoubleClick(0, e)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmFormHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If cmdField.Items.Count > 0 Then cmdField.SelectedIndex = 0
            If cmbCondition.Items.Count > 0 Then cmbCondition.SelectedIndex = 0
            OldFieldHelpVal = FieldHelpVal
            ' Reset so that FieldHelpVal stays zero unless a row is actually picked.
            FieldHelpVal = 0
            GetHelpData()

            ' Empty when no tblHelp row matched iFormKey, or when the matched HelpQry was blank or
            ' null.
            If sHelpQry = "" Then
                MsgBox(" Form Help Not Found........", vbInformation)
                Me.Close()
                Exit Sub
            End If
            Me.Text = sFormName
            ' This first fill only supplies the column names for the text-cast query built below.
            Call FillGrid(sHelpQry)
            strSub = ""

            If Ds.Tables.Count = 0 Then
                Exit Sub
            End If

            ' Sized to the column count, so a three-column result gives Arr(0) to Arr(2).
            ReDim Arr(Ds.Tables(0).Columns.Count - 1)

            If clsComp.pDataBase_Type = 0 Then

                'Generate the Sql Qry for the DataSet 
                For i = 0 To Ds.Tables(0).Columns.Count - 1
                    If strSub = "" Then
                        ' For a column Code this yields " CONVERT(VARCHAR(100), Code) AS Code ",
                        ' so each value becomes text of at most 100 characters.
                        strSub = " CONVERT(VARCHAR(100), " & Ds.Tables(0).Columns(i).ColumnName & ") AS " & Ds.Tables(0).Columns(i).ColumnName.ToString & " "
                    Else
                        strSub = strSub & " , CONVERT(VARCHAR(100), " & Ds.Tables(0).Columns(i).ColumnName & ") AS " & Ds.Tables(0).Columns(i).ColumnName.ToString & " "
                    End If
                    Arr(i) = Ds.Tables(0).Columns(i).ColumnName
                Next

            ElseIf clsComp.pDataBase_Type = 1 Then

                'Generate the Sql Qry for the DataSet 
                For i = 0 To Ds.Tables(0).Columns.Count - 1
                    If strSub = "" Then
                        ' Access-style cast with a bracketed alias, so Code yields " Cstr(Code) As
                        ' [Code]".
                        strSub = " Cstr(" & Ds.Tables(0).Columns(i).ColumnName & ") As [" & Ds.Tables(0).Columns(i).ColumnName & "]"
                    Else
                        strSub = strSub & " , Cstr(" & Ds.Tables(0).Columns(i).ColumnName & ") As [" & Ds.Tables(0).Columns(i).ColumnName & "]"
                    End If
                    Arr(i) = Ds.Tables(0).Columns(i).ColumnName
                Next

            End If

            ' strSub stays empty when pDataBase_Type is neither 0 nor 1, so the grid keeps the
            ' first result and the combo keeps its design-time items.
            If strSub <> "" Then
                TmpStr = ""
                ' Everything from the first whole word "From" (any case) to the end is kept, so the text-cast
                ' column list replaces the original select list. For example, "Select Code, Name
                ' From tblItem Where Active = 1" gives "From tblItem Where Active = 1".
                TmpStr = Mid(sHelpQry, Regex.Match(sHelpQry, "\bFrom\b", RegexOptions.IgnoreCase).Index + 1, Len(sHelpQry))
                ' Builds, for example, " select  CONVERT(VARCHAR(100), Code) AS Code  From tblItem
                ' Where Active = 1".
                strSub = " select " & strSub & " " & TmpStr
                FillGrid(strSub)
                ' Runs after the second fill so the field combo lists the names stored in Arr.
                FillCombo()
            End If

            Grd.DataSource = Dv

            'Clear The TextBox.
            txtFieldValue.Clear()
            txtSearchValue.Clear()
            txtSearchValue.Select()

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Scans tblHelp in order and stops at the first FormKey equal to iFormKey; appending "" turns
    ''' DBNull cells into empty strings.
    ''' </summary>
    Private Sub GetHelpData()
        Try
            'Fill FreForm Help Information
            Dim i As Integer

            sHelpQry = ""
            sFormName = ""
            sFormText = ""
            sTblNm = ""
            sPkNm = ""

            If DsGlobalMaster.Tables("tblHelp").Rows.Count > 0 Then
                For i = 0 To DsGlobalMaster.Tables("tblHelp").Rows.Count - 1
                    ' Val reads only the leading number of FormKey, and non-numeric text gives 0.
                    If iFormKey = Val(DsGlobalMaster.Tables("tblHelp").Rows(i).Item("FormKey")) Then
                        sHelpQry = DsGlobalMaster.Tables("tblHelp").Rows(i).Item("HelpQry") & ""
                        sFormName = DsGlobalMaster.Tables("tblHelp").Rows(i).Item("FormName") & ""
                        sFormText = DsGlobalMaster.Tables("tblHelp").Rows(i).Item("FormName") & ""
                        sTblNm = DsGlobalMaster.Tables("tblHelp").Rows(i).Item("HelpTableName") & ""
                        sPkNm = DsGlobalMaster.Tables("tblHelp").Rows(i).Item("HelpPkNm") & ""
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the tables and reloads through FillDataTable using iConType; Dv is replaced only when
    ''' a table comes back, otherwise the previous view stays.
    ''' </summary>
    Private Sub FillGrid(ByVal sQry As String)
        Try
            Ds.Tables.Clear()

            Ds = FillDataTable(sQry, "Tbl", Ds, iConType)

            If Ds.Tables.Count > 0 Then Dv = New DataView(Ds.Tables(0))
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FillCombo()
        Try
            cmdField.Items.Clear()
            cmdField.Text = ""
            For i = 0 To Arr.Length - 1
                ' Empty names are skipped so the combo lists only real columns.
                If Arr(i) <> "" Then cmdField.Items.Add(Arr(i))
            Next
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Try
            ' The pick needs at least two grid rows; with fewer, PkVal is cleared and the form
            ' closes without setting FieldHelpVal.
            If Grd.RowCount > 1 Then
                ' sPkNm (HelpPkNm from tblHelp) names the grid column whose value is passed back.
                If IsDBNull(Grd(sPkNm, Grd.CurrentCell.RowIndex).Value) = False Then
                    MDI.StatusBar.Items.Item("PkVal").Text = 0
                    MDI.StatusBar.Items.Item("PkVal").Text = Grd(sPkNm, Grd.CurrentCell.RowIndex).Value
                    FieldHelpVal = Grd(sPkNm, Grd.CurrentCell.RowIndex).Value
                End If
            Else
                MDI.StatusBar.Items.Item("PkVal").Text = 0
                MDI.StatusBar.Items.Item("PkVal").Text = ""
            End If
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
            ' The form closes even when reading the row fails, so the caller always regains
            ' control.
            Me.Close()
        End Try
    End Sub

    Private Sub Grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter in the grid picks the current row in the same way as a double-click.
                Grd_DoubleClick(0, e)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub txtSearchValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchValue.KeyDown
        Try
            ' Enter or Down moves focus from the search box into the grid so a row can be chosen
            ' by keyboard.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Grd.Select()
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one OR filter over every column, so typing ab with type 0 gives "Code Like '%ab%' OR
    ''' Name Like '%ab%'"; this works because each column was cast to text on load.
    ''' </summary>
    Private Sub txtSearchValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchValue.TextChanged
        Try
            Dim strLike As String = String.Empty
            If clsComp.pDataBase_Type = 0 Then
                strLike = "%"
            ElseIf clsComp.pDataBase_Type = 1 Then
                strLike = "*"
            End If
            strSub = ""
            For i = 0 To Arr.Length - 1
                If Arr(i) <> "" Then
                    If strSub = "" Then
                        ' Single quotes are doubled so typed text cannot end the filter's string
                        ' literal.
                        strSub = Arr(i) & " Like '" & strLike & txtSearchValue.Text.Replace("'", "''") & strLike & "'"
                    Else
                        strSub = strSub & " OR " & Arr(i) & " Like '" & strLike & txtSearchValue.Text.Replace("'", "''") & strLike & "'"
                    End If
                End If
            Next
            ' With no column names strSub is empty, and an empty RowFilter shows every row.
            Dv.RowFilter = strSub
            Grd.DataSource = Dv
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Nothing is filtered unless a field, a value and a condition are all given.
            If cmdField.Text <> "" And txtFieldValue.Text <> "" And cmbCondition.Text <> "" Then
                strSub = ""
                If cmbCondition.Text = "=" Then
                    strSub = cmdField.Text & " = '" & txtFieldValue.Text.Replace("'", "''") & "'"
                ElseIf cmbCondition.Text = "=>" Then
                    ' Val keeps only the leading number of the typed value, so "12abc" gives 12.
                    strSub = cmdField.Text & " >= '" & Val(txtFieldValue.Text) & "'"
                ElseIf cmbCondition.Text = "=<" Then
                    strSub = cmdField.Text & " <= '" & Val(txtFieldValue.Text) & "'"
                ElseIf cmbCondition.Text = "<>" Then
                    strSub = cmdField.Text & " <> '" & txtFieldValue.Text.Replace("'", "''") & "'"
                ElseIf cmbCondition.Text = "Like" Then
                    ' The wildcard here is always %, whatever the database type.
                    strSub = cmdField.Text & " Like '%" & txtFieldValue.Text.Replace("'", "''") & "%'"
                End If
                'Generate the Sql Qry for the DataView 
                If strSub <> "" Then
                    Dv.RowFilter = strSub
                    Grd.DataSource = Dv
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

End Class
End Namespace
