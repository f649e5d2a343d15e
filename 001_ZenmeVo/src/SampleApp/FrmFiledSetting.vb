' A Windows Forms editor for the rows of tblField_Setting: at load the grid is filled in SrNo
' order, the user edits each field's text, visible and mandatory flags, and Save checks the grid
' before rewriting the table. Saving deletes every setting row and inserts one per grid row that
' has a Field_Name, all in one batch. It then renames six fixed tblMenu entries from the texts
' given to matching field names. The IsCheck_From_Master value has no column; it travels in each
' row's Tag from Fill_Grid to Save_Data. A successful save ends the whole application.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Reflection.Assembly
Namespace ZenmeVo
Public Class FrmFiledSetting

    Dim iFormKey = 208
    Dim WithEvents MainTool As New clsMain
    Dim sQry As String

    ''' <summary>
    ''' Grid column indexes used by loading, checking and saving alike, so they must match the
    ''' column order of the grid's designer layout.
    ''' </summary>
    Const colSrNo As Integer = 0
    Const colField_Name As Integer = 1
    Const colField_Text As Integer = 2
    Const colIsVisible As Integer = 3
    Const colIsMendetory As Integer = 4

    Private Sub FrmFiledSetting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FrmFiledSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Key code 13 is Enter, which is turned into a Tab to move to the next control; 27 is
            ' Escape, which closes the form.
            If e.KeyCode = 13 Then
                SendKeys.Send(vbTab)
            ElseIf e.KeyCode = 27 Then
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors here and in the other handlers are passed to ErrorLogWrite with the method
            ' and form name instead of being rethrown.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmFiledSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fill_Grid runs once, at load, so it always adds rows to a grid that has no data rows
            ' yet.
            Call Fill_Grid()
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub Fill_Grid()
        Try

            Dim holstylewrangler As DataGridViewCellStyle
            Dim ds As New DataSet
            Dim l, i As Integer
            sQry = " select *  From tblField_Setting ORder By SrNo"
            ' The result set is read back from the DataSet under the table name tblFld.
            ds = FillDataTable(sQry, "tblFld", ds, 3)
            ' An empty settings table adds no rows, leaving the grid blank.
            If ds.Tables("tblFld").Rows.Count > 0 Then
                With GrdFld
                    For l = 0 To ds.Tables("tblFld").Rows.Count - 1
                        ' Rows.Add puts the new row at index l, so the following cell writes land
                        ' on that row.
                        .Rows.Add()
                        ' SrNo is stored as text here; the save check reads it back through Val.
                        .Item(colSrNo, l).Value = ds.Tables("tblFld").Rows(l)("SrNo").ToString
                        .Item(colField_Name, l).Value = ds.Tables("tblFld").Rows(l)("Field_Name")
                        .Item(colField_Text, l).Value = ds.Tables("tblFld").Rows(l)("Field_Text")
                        .Item(colIsVisible, l).Value = ds.Tables("tblFld").Rows(l)("IsVisible")
                        .Item(colIsMendetory, l).Value = ds.Tables("tblFld").Rows(l)("IsMendetory")
                        ' No column shows IsCheck_From_Master: the row keeps it for Save_Data (False where it had none).
                        .Rows(l).Tag = IIf(IsDBNull(ds.Tables("tblFld").Rows(l)("IsCheck_From_Master")), False, ds.Tables("tblFld").Rows(l)("IsCheck_From_Master"))
                    Next
                End With
            End If

            ds = Nothing


            holstylewrangler = New DataGridViewCellStyle()
            holstylewrangler.BackColor = Color.LightBlue

            ' The six field names whose texts rename menu items in Save_Data get a light blue name
            ' cell, and every name cell gets red text.
            For i = 0 To GrdFld.RowCount - 1
                If GrdFld.Item(colField_Name, i).Value = "Party_Name" _
                        Or GrdFld.Item(colField_Name, i).Value = "Item_Name" _
                              Or GrdFld.Item(colField_Name, i).Value = "Vehicle_No" _
                                    Or GrdFld.Item(colField_Name, i).Value = "Field01_Name" _
                                          Or GrdFld.Item(colField_Name, i).Value = "Field02_Name" _
                                                Or GrdFld.Item(colField_Name, i).Value = "Field03_Name" Then

                    GrdFld.Item(colField_Name, i).Style.BackColor = Color.LightBlue

                End If
                GrdFld.Item(colField_Name, i).Style.ForeColor = Color.Red


            Next

        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes the grid back to the database and ends the application; btnOk_Click calls it only
    ''' after all its checks pass.
    ''' </summary>
    Private Sub Save_Data()

        Dim strIns As String = " Insert Into tblField_Setting (Field_Code,  SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, UserID, EntryDate) Values  "
        Dim strRowsValue As String = ""
        Dim strAllRowValue As String = ""
        Dim strName As String = ""
        ' These defaults stay as menu captions when no grid row has the matching field name.
        Dim strPartyName As String = "Party_Name"
        Dim strVehicleName As String = "Vehicle_No"
        Dim stritemName As String = "Item_Name"
        Dim FldName01 As String = "Field01_Name"
        Dim FldName02 As String = "Field02_Name"
        Dim FldName03 As String = "Field03_Name"
        Dim l As Integer
        ' Deleting first means the table ends up holding exactly the named grid rows, with fresh
        ' keys from GetKey.
        sQry = " Delete From tblField_Setting "
        For l = 0 To GrdFld.Rows.Count - 1
            strRowsValue = ""
            strName = GrdFld.Item(colField_Text, l).Value

            ' Dots and apostrophes in the text become spaces, so "Party'Nm" is stored as "Party
            ' Nm".
            strName = Replace(strName, ".", " ")
            strName = Replace(strName, "'", " ")
            'Query To Insert Row Data:  
            If GrdFld.Item(colField_Name, l).Value <> "" Then
                ' Each flag is stored as TrueValue or FalseValue, the date is today's, formatted
                ' with DateFormatStore between DFStart and DFEnd, and quotes inside SrNo are
                ' doubled.
                strRowsValue = " ( " & GetKey("GetKey", 3) & ", '" & Replace(GrdFld.Item(colSrNo, l).Value & "", "'", "''") & "', '" _
                                    & GrdFld.Item(colField_Name, l).Value & "','" & strName & "', " _
                                       & " '" & IIf(GrdFld.Item(colIsVisible, l).Value = True, TrueValue, FalseValue) & "', '" _
                                           & IIf(GrdFld.Item(colIsMendetory, l).Value = True, TrueValue, FalseValue) _
                                           & "', '" & IIf(GrdFld.Rows(l).Tag = True, TrueValue, FalseValue) _
                                              & "', " & " " & CoCode & "," & YearID & ", '" & UserID & "', " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ")"

                ' The first row gets no separator, so two rows give "Insert ... (r1)  ;  Insert
                ' ... (r2)".
                strAllRowValue = strAllRowValue & IIf(strAllRowValue = "", "", "  ;  ") & strIns & strRowsValue
            End If

            'get row value from dtGrid:
            If GrdFld.Item(colField_Name, l).Value = "Party_Name" Then strPartyName = strName
            If GrdFld.Item(colField_Name, l).Value = "Item_Name" Then stritemName = strName
            If GrdFld.Item(colField_Name, l).Value = "Vehicle_No" Then strVehicleName = strName
            ' Either the short name Field01 or the long name Field01_Name counts for the first
            ' custom field caption; the next two lines do the same for Field02 and Field03.
            If GrdFld.Item(colField_Name, l).Value = "Field01" Or GrdFld.Item(colField_Name, l).Value = "Field01_Name" Then FldName01 = strName
            If GrdFld.Item(colField_Name, l).Value = "Field02" Or GrdFld.Item(colField_Name, l).Value = "Field02_Name" Then FldName02 = strName
            If GrdFld.Item(colField_Name, l).Value = "Field03" Or GrdFld.Item(colField_Name, l).Value = "Field03_Name" Then FldName03 = strName

        Next
        ' With no named rows the batch is just the delete, which empties the table.
        sQry = sQry & "  ;  " & strAllRowValue
        ' A pDataBase_Type of 0 runs the batch through ExicuteNoneQuery and 1 through
        ' ExicuteNoneQuery_Access; any other value runs nothing.
        If clsComp.pDataBase_Type = 0 Then
            Call ExicuteNoneQuery(sQry, 3)
        ElseIf clsComp.pDataBase_Type = 1 Then
            Call ExicuteNoneQuery_Access(sQry, 3)
        End If

        ' A text still equal to the placeholder Field01_Name or Field_Name1 gives the plain
        ' caption Field01.
        If FldName01 = "Field_Name1" Or FldName01 = "Field01_Name" Then FldName01 = "Field01"
        If FldName02 = "Field_Name2" Or FldName02 = "Field02_Name" Then FldName02 = "Field02"
        If FldName03 = "Field_Name3" Or FldName03 = "Field03_Name" Then FldName03 = "Field03"

        ' Menu keys 209 to 211 take the custom field captions; 202, 201 and 205 take the party,
        ' item and vehicle texts.
        sQry = " Update tblMenu Set MnName = '" & FldName01 & "' Where  MnKey = 209  ;  "
        sQry = sQry & " Update tblMenu Set MnName = '" & FldName02 & "' Where  MnKey = 210  ;  "
        sQry = sQry & " Update tblMenu Set MnName = '" & FldName03 & "' Where  MnKey = 211  ;  "

        sQry = sQry & " Update tblMenu Set MnName = '" & strPartyName & "' Where  MnKey = 202  ;  "
        sQry = sQry & " Update tblMenu Set MnName = '" & stritemName & "' Where  MnKey = 201  ;  "
        sQry = sQry & " Update tblMenu Set MnName = '" & strVehicleName & "' Where  MnKey = 205  ;  "

        If clsComp.pDataBase_Type = 0 Then
            Call ExicuteNoneQuery(sQry, 2)
        ElseIf clsComp.pDataBase_Type = 1 Then
            Call ExicuteNoneQuery_Access(sQry, 2)
        End If

        MsgBox("Data Save")
        ' RunApplicationEnd and End stop the program here, so the form's Close call after
        ' Save_Data is not reached once a save finishes.
        Call RunApplicationEnd()
        End
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim i As Integer
        Dim strValue As String
        Dim Rowval As Integer
        Dim k As Integer
        Dim j As Short
        Try
            ' Each row with a Field_Name must have a text with no dot and no space inside it; "
            ' Party" passes because it is trimmed before the space check, while "Party Name"
            ' fails.
            For i = 0 To GrdFld.Rows.Count - 1
                If GrdFld.Item(colField_Name, i).Value <> "" Then
                    ' A Nothing cell equals "" in this comparison, so an empty cell is caught here
                    ' before ToString is called on it below.
                    If GrdFld.Item(colField_Text, i).Value = "" Then
                        MsgBox(" Please Enter Field Text, Blank Field Not Allow")
                        Exit Sub
                    ElseIf InStr(GrdFld.Item(colField_Text, i).Value.ToString, ".", CompareMethod.Text) > 0 Then
                        MsgBox(" Please Enter Field Text, '.' Field Not Allow")
                        Exit Sub
                    ElseIf InStr(Trim(GrdFld.Item(colField_Text, i).Value.ToString), " ", CompareMethod.Text) > 0 Then
                        MsgBox(" Please Enter Field Text, Space Not Allow")
                        Exit Sub
                    End If

                End If
            Next
            'Don't allow blank Sr. No.
            For Rowval = 0 To GrdFld.Rows.Count - 2
                If Val(GrdFld.Item(colSrNo, Rowval).Value) = 0 Then
                    MsgBox(" Please Enter Sr No, Blank Not Allow")
                    Exit Sub
                End If
            Next
            'Don't allow duplicate Field Text
            strValue = ""
            ' Each named row's trimmed text is compared with every other row's text, unnamed rows
            ' included, and k <> j keeps a row from matching itself.
            For k = 0 To GrdFld.Rows.Count - 1
                If GrdFld.Item(colField_Name, k).Value <> "" Then
                    strValue = Trim(GrdFld.Item(colField_Text, k).Value)
                    For j = 0 To GrdFld.Rows.Count - 1
                        If strValue = Trim(GrdFld.Item(colField_Text, j).Value) And k <> j Then
                            MsgBox(" Please Enter Diffrent Field Text, Duplicate Field Text Not Allow")
                            Exit Sub
                        End If
                    Next
                End If
            Next

            Call Save_Data()
            Me.Close()
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Sub


    ''' <summary>
    ''' Removes the current row; any error raised by the removal is ignored.
    ''' </summary>
    Private Sub btnDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            Dim row As DataGridViewRow
            row = GrdFld.CurrentRow

            GrdFld.Rows.Remove(row)
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
