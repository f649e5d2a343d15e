' Saves and updates records for data-entry forms and adds columns to grids, working through a
' caller-supplied object by late binding. InsertDataSave and UpdateData ask that object for a SQL
' string, run it through the ModConnection routine that clsComp.pDataBase_Type selects (0 or 1),
' show a message box on success and refresh the object's navigator. The three Add methods read the
' settings for one column from obj.Item(i) and append that column to the grid. Each method sends
' exceptions to ErrorLogWrite instead of letting them propagate.
Namespace SampleApp
Class clsDataManipulation
    ''' <summary>
    ''' Holds the statement last built by obj and is shared by both save methods, which is why
    ''' UpdateData blanks it after the audit write.
    ''' </summary>
    Dim sQry As String
    Dim sQry1 As String
    Public Function InsertDataSave(ByVal obj As Object, ByVal Frm As Form) As Boolean
        ' The result becomes True only when the execute call reports success. An exception or an
        ' empty statement leaves it False.
        InsertDataSave = False
        Try

            'Condition to call MakeInsertString Methos of multiple form.
            sQry = obj.MakeInsertString()
            ' An empty string exits early, returning False and skipping FillNaviGator.
            If sQry = "" Then Exit Function
            ' With a pDataBase_Type other than 0 or 1 no statement runs and the result stays
            ' False, but FillNaviGator still runs below.
            If clsComp.pDataBase_Type = 0 Then
                If ModConnection.ExicuteNoneQuery(sQry, obj.FormConectionType) = True Then
                    ' The controls are cleared only after a successful execute, so a failed save
                    ' keeps what the user entered.
                    obj.ClearControll(Frm)
                    MsgBox("Data Saved")
                    InsertDataSave = True
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If ModConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType) = True Then
                    obj.ClearControll(Frm)
                    MsgBox("Data Saved")
                    InsertDataSave = True
                End If
            End If
            ' Runs whether or not the save succeeded, but not after the early exit or an
            ' exception.
            obj.FillNaviGator()
        Catch ex As Exception
            ' Logs the method and declaring type names together with the exception details.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try
    End Function
    Public Function UpdateData(ByVal obj As Object, ByVal Frm As Form) As Boolean
        UpdateData = False
        Try


            'Checking if Audit functionality is enabled for this form or not
            If bln_Is_Audit_Require = True Then

                'fn to make string to add in audit table
                sQry = obj.Make_Audit_String()
                If sQry <> "" Then

                    If clsComp.pDataBase_Type = 0 Then
                        ModConnection.ExicuteNoneQuery(sQry, obj.FormConectionType)

                    ElseIf clsComp.pDataBase_Type = 1 Then
                        ModConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType)
                    End If
                End If

                'blanking the sQuery which is used for Audit
                sQry = ""
            End If


            'Updating data on primary table
            sQry = obj.MakeUpdateString()
            ' On an empty update string the method returns False, but any audit row has already
            ' been written.
            If sQry = "" Then Exit Function
            If clsComp.pDataBase_Type = 0 Then
                If ModConnection.ExicuteNoneQuery(sQry, obj.FormConectionType) = True Then

                    ' Unlike InsertDataSave, the form's controls are left as they are after an
                    ' update.
                    MsgBox("Data Updated")
                    UpdateData = True
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If ModConnection.ExicuteNoneQuery_Access(sQry, obj.FormConectionType) = True Then

                    MsgBox("Data Updated")
                    UpdateData = True
                End If
            End If

            obj.FillNaviGator()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' i indexes obj.Item. If the index is bad or a property is missing, the exception is logged
    ''' and the grid gets no column.
    ''' </summary>
    Sub AddTextCol(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim dtgCol As DataGridViewTextBoxColumn
            dtgCol = New DataGridViewTextBoxColumn
            With dtgCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth
            End With
            Grd.Columns.AddRange(dtgCol)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Sub AddComboCol(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim dsComboCol As DataSet
            Dim dtgComboCol As DataGridViewComboBoxColumn
            dtgComboCol = New DataGridViewComboBoxColumn

            With dtgComboCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth
                dtgComboCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            End With

            ' A lookup table takes precedence over pCmbList. If both are empty, the combo column
            ' has no items.
            If obj.Item(i).pCmbTabelNm <> "" Then

                Dim SqlQuery As String
                dsComboCol = New DataSet
                ' The names are joined without quoting. For example, value member ID, display
                ' member Name and table Dept give " Select ID, Name From Dept".
                SqlQuery = " Select " & obj.Item(i).pCmbValueMember & ", " & obj.Item(i).pCmbDisplayMember & " From " & obj.Item(i).pCmbTabelNm
                dsComboCol = FillDataTable(SqlQuery, obj.Item(i).pCmbTabelNm, dsComboCol, 3)

                If dsComboCol.Tables.Count > 0 Then
                    With dtgComboCol
                        ' Column 0 of the result is the value member and column 1 the display
                        ' member, following the SELECT order. The cell binds to the display
                        ' column's name.
                        .DataPropertyName = dsComboCol.Tables(0).Columns(1).ColumnName.ToString
                        .DataSource = dsComboCol.Tables(0)
                        .ValueMember = dsComboCol.Tables(0).Columns(0).ColumnName.ToString
                        .DisplayMember = dsComboCol.Tables(0).Columns(1).ColumnName.ToString
                    End With
                End If
            ElseIf obj.Item(i).pCmbList <> "" Then
                Dim List() As String
                ' "Yes,No" gives the items Yes and No. Split does not trim, so any spaces around
                ' the commas stay in the items.
                List = Split(obj.Item(i).pCmbList, ",")
                Dim j As Integer
                For j = 0 To List.Length - 1
                    dtgComboCol.Items.AddRange(New String() {List(j)})
                Next
            End If

            Grd.Columns.AddRange(dtgComboCol)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Sub AddCheckBox(ByVal i As Integer, ByVal obj As Object, ByVal Grd As DataGridView)
        Try
            Dim dtgCol As DataGridViewCheckBoxColumn
            dtgCol = New DataGridViewCheckBoxColumn

            With dtgCol
                .Name = obj.Item(i).pFldName
                .HeaderText = obj.Item(i).pColHeaderText
                .Width = obj.Item(i).pColWidth
            End With
            Grd.Columns.AddRange(dtgCol)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Sub ExportListView()

    End Sub
End Class
End Namespace
