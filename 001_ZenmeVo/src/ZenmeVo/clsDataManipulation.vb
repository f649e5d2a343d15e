Imports UsrRegister
Namespace ZenmeVo
Public Class clsDataManipulation
    ''' <summary>
    ''' Holds the most recent statement built by InsertDataSave or UpdateData, so each call
    ''' overwrites it; AddComboCol declares its own local of the same name and leaves this field
    ''' untouched.
    ''' </summary>
    Dim sQry As String
    Dim sQry1 As String

    ''' <summary>
    ''' Builds an insert statement through the late-bound obj and runs it on the executor chosen by
    ''' clsComp.pDataBase_Type: 0 or 2 uses ExicuteNoneQuery, 1 uses ExicuteNoneQuery_Access, and
    ''' any other value runs nothing and returns False. Returns True only after a successful
    ''' execute; any exception is logged and the flag as it stood is returned, so a failure inside
    ''' FillNaviGator after a successful save still returns True.
    ''' </summary>
    Public Function InsertDataSave(ByVal obj As Object, Frm As Form) As Boolean
        Dim Is_done As Boolean = False
        Try
            sQry = obj.MakeInsertString()
            ' An empty statement skips execution and the navigator refresh entirely.
            If sQry <> "" Then
                If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then

                    If clsConnection.ExicuteNoneQuery(sQry, obj.FormConectionType, True) Then
                        ' The form's controls are cleared only on success, so a failed save keeps
                        ' the user's input on screen.
                        obj.ClearControll(Frm)
                        MsgBox("Data Saved")
                        Is_done = True
                    End If

                ElseIf clsComp.pDataBase_Type = 1 Then

                    If clsConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType, True) Then
                        obj.ClearControll(Frm)
                        MsgBox("Data Saved")
                        Is_done = True
                    End If
                End If

                ' Runs whenever a statement was built, even if the execute failed or the type
                ' matched no branch.
                obj.FillNaviGator()
            End If

        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
        Return Is_done
    End Function
    ''' <summary>
    ''' Runs the optional audit statement first, then the update, both on the executor chosen by
    ''' clsComp.pDataBase_Type. The audit's result is ignored, so the update proceeds even when the
    ''' audit insert fails. Returns True only if the update itself succeeds.
    ''' </summary>
    Public Function UpdateData(ByVal obj As Object, Frm As Form) As Boolean
        Dim Is_update As Boolean = False
        Try

            If bln_Is_Audit_Require = True Then

                sQry = obj.Make_Audit_String
                If sQry <> "" Then

                    If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then

                        clsConnection.ExicuteNoneQuery(sQry, obj.FormConectionType, True)

                    ElseIf clsComp.pDataBase_Type = 1 Then

                        clsConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType, True)
                    End If
                End If
                ' Reset so a blank audit string can never be carried into the update check below.
                sQry = ""
            End If
            sQry = obj.MakeUpdateString()
            If sQry <> "" Then
                If clsComp.pDataBase_Type = 0 Or clsComp.pDataBase_Type = 2 Then

                    If clsConnection.ExicuteNoneQuery(sQry, obj.FormConectionType, True) Then
                        MsgBox("Data Updated")
                        Is_update = True
                    End If

                ElseIf clsComp.pDataBase_Type = 1 Then
                    If clsConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType, True) Then
                        MsgBox("Data Updated")
                        Is_update = True
                    End If
                End If

                obj.FillNaviGator()
            End If

        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
        Return Is_update
    End Function

    ''' <summary>
    ''' Sets the Enabled state of the four navigation buttons on Obj.ToolBar for the action named in
    ''' BType; Pos and MaxPos are zero-based, with MaxPos the last record index. Example: BType
    ''' "TLNext" with Pos 4 and MaxPos 4 disables Next and Last and enables First and Previous. A
    ''' Nothing Obj or an unlisted BType changes nothing.
    ''' </summary>
    Public Sub ToolButtonEnableDisable(ByVal BType As String, Optional MaxPos As Integer = 0, Optional Pos As Integer = 0, Optional Obj As Object = Nothing)
        Try
            Dim _ToolStrip As New ToolStrip
            If Not Obj Is Nothing Then
                ' Buttons are found by item name, so a toolbar missing any of these names yields
                ' Nothing and the resulting exception is caught and logged, leaving the remaining
                ' buttons as they were.
                _ToolStrip = Obj.ToolBar
                Select Case BType
                    Case "TLFirst"
                        _ToolStrip.Items("TLFirst").Enabled = False
                        _ToolStrip.Items("TLPrivious").Enabled = False
                        _ToolStrip.Items("TLNext").Enabled = True
                        _ToolStrip.Items("TLLast").Enabled = True
                    Case "TLPrivious"
                        ' Moving back to index 0 reaches the first record, so First and Previous
                        ' are turned off; Next and Last are always re-enabled after a backward
                        ' move.
                        If Pos = 0 Then
                            _ToolStrip.Items("TLFirst").Enabled = False
                            _ToolStrip.Items("TLPrivious").Enabled = False
                        Else
                            _ToolStrip.Items("TLFirst").Enabled = True
                            _ToolStrip.Items("TLPrivious").Enabled = True
                        End If


                        _ToolStrip.Items("TLNext").Enabled = True
                        _ToolStrip.Items("TLLast").Enabled = True
                    Case "TLNext"
                        If Pos = MaxPos Then
                            _ToolStrip.Items("TLNext").Enabled = False
                            _ToolStrip.Items("TLLast").Enabled = False
                        Else
                            _ToolStrip.Items("TLLast").Enabled = True
                            _ToolStrip.Items("TLNext").Enabled = True
                        End If

                        _ToolStrip.Items("TLFirst").Enabled = True
                        _ToolStrip.Items("TLPrivious").Enabled = True
                    Case "TLLast"
                        _ToolStrip.Items("TLFirst").Enabled = True
                        _ToolStrip.Items("TLPrivious").Enabled = True
                        _ToolStrip.Items("TLNext").Enabled = False
                        _ToolStrip.Items("TLLast").Enabled = False
                    Case "TLAdd"

                    Case "TLSave"

                    Case "TLFalse"
                        _ToolStrip.Items("TLFirst").Enabled = False
                        _ToolStrip.Items("TLPrivious").Enabled = False
                        _ToolStrip.Items("TLNext").Enabled = False
                        _ToolStrip.Items("TLLast").Enabled = False

                    Case "TLTrue"
                        _ToolStrip.Items("TLFirst").Enabled = True
                        _ToolStrip.Items("TLPrivious").Enabled = True
                        _ToolStrip.Items("TLNext").Enabled = True
                        _ToolStrip.Items("TLLast").Enabled = True
                End Select
            End If

            _ToolStrip = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a text column described by the i-th entry of obj's late-bound Item collection, taking
    ''' its name, header and width from that entry.
    ''' </summary>
    Public Sub AddTextCol(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim txtCol As New DataGridViewTextBoxColumn
            With txtCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth
            End With
            Grd.Columns.AddRange(txtCol)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a combo column whose choices come either from a database table, when pCmbTabelNm is
    ''' set, or from the comma-separated pCmbList; the table takes precedence and the list is then
    ''' ignored.
    ''' </summary>
    Public Sub AddComboCol(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim txtCol As New DataGridViewComboBoxColumn
            With txtCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth  'Increase Width According your Title Length
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                If obj.Item(i).pCmbTabelNm <> "" Then
                    Dim ds As New DataSet
                    ' Value member is selected first and display member second, which is why
                    ' Columns(0) becomes ValueMember and Columns(1) becomes DisplayMember below.
                    Dim sQry As String = " Select " & obj.Item(i).pCmbValueMember & ", " & obj.Item(i).pCmbDisplayMember & " From " & obj.Item(i).pCmbTabelNm
                    ds = clsConnection.FillDataTable(sQry, obj.Item(i).pCmbTabelNm, ds, 3)
                    ' With no table returned, the column is still added but has no data source and
                    ' no items.
                    If ds.Tables.Count > 0 Then
                        ' Binds the cell to the grid data column named like the display field, so
                        ' the bound value must match the display text.
                        .DataPropertyName = ds.Tables(0).Columns(1).ColumnName.ToString
                        .DataSource = ds.Tables(0)
                        .ValueMember = ds.Tables(0).Columns(0).ColumnName.ToString
                        .DisplayMember = ds.Tables(0).Columns(1).ColumnName.ToString
                    End If
                Else
                    If obj.Item(i).pCmbList <> "" Then
                        ' Split does not trim, so "A, B" yields the items "A" and " B"; a trailing
                        ' comma adds an empty item.
                        Dim str() As String = Split(obj.Item(i).pCmbList, ",")
                        Dim k As Integer
                        For k = 0 To str.Length - 1
                            .Items.AddRange(New String() {str(k)})
                        Next
                    End If

                End If
            End With
            Grd.Columns.AddRange(txtCol)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Same as AddTextCol but adds a check box column; errors in any of these column builders are
    ''' logged and the column is not added.
    ''' </summary>
    Public Sub AddCheckBox(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim chkCol As New DataGridViewCheckBoxColumn
            With chkCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth
            End With
            Grd.Columns.AddRange(chkCol)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
    End Sub
    Public Sub ExportListView()

    End Sub
End Class
End Namespace
