Imports UsrRegister
Imports System.Data.SqlClient
Imports System.Reflection

Namespace ZenmeVo
''' <summary>
''' Edits the user defined fields of the weighment entry (tblUDF_Master): name, data type, help
''' list, visibility, order and formula. Opened from System Setting behind today's password.
''' </summary>
Public Class FrmUDF_Setting

    ''' <summary>
    ''' These names serve as the select list on load, as the DataRow column names read on save, and,
    ''' with "@" prefixed to each trimmed name, as the insert parameter names. A column added here
    ''' must also get its placeholder in the insert text in btnSave_Click.
    ''' </summary>
    Private Const UDF_COLUMNS As String = "UDF_ID, UDF_Name, UDF_DataType, Field_Length, Default_Value, Decimal_Value, IsAuto_Increment, " &
                                          "IsAllow_Blank, IsWith_HelpList, IsVisible, IsMendetory, IsRead_Only, IsFocus_Require, Seq_No, UDF_ID_Prefix, UDF_Formula"
    ''' <summary>
    ''' This table is bound to grdUDF. It keeps rows marked Deleted until AcceptChanges after a
    ''' save, so every loop over it must skip those rows.
    ''' </summary>
    Private DtUDF As DataTable

    Private Sub FrmUDF_Setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Ds As New DataSet
            ' Rows come in Seq_No order. That is the order the grid shows them, and the order save
            ' inserts them in.
            Ds = clsConnection.FillDataTable(" Select " & UDF_COLUMNS & " From tblUDF_Master Order By Seq_No ", "tblUDF", Ds, 3, True)
            DtUDF = Ds.Tables("tblUDF")
            grdUDF.DataSource = DtUDF

            ' The data type is one of the FieldData_Type names the weighment entry builds its fields from.
            Dim iIndex As Integer = grdUDF.Columns("UDF_DataType").Index
            ' The generated text column is removed, and a combo bound to the same field is
            ' inserted at the same index, so the column order stays the same.
            grdUDF.Columns.RemoveAt(iIndex)
            Dim colType As New DataGridViewComboBoxColumn
            colType.Name = "UDF_DataType"
            colType.HeaderText = "UDF_DataType"
            colType.DataPropertyName = "UDF_DataType"
            colType.Items.AddRange([Enum].GetNames(GetType(FieldData_Type)))
            grdUDF.Columns.Insert(iIndex, colType)
            ' UDF_ID is the key. btnAdd_Click computes it, and save writes it into UDF_Code and
            ' UDF_ID_With_Prefix, so it is not typed by hand.
            grdUDF.Columns("UDF_ID").ReadOnly = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub FrmUDF_Setting_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the Close button handler, so both ways of closing run the same code.
        If e.KeyCode = Keys.Escape Then btnClose_Click(0, EventArgs.Empty)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ' The new ID is one above the highest live ID: IDs 1, 2 and 5 give 6, and an empty
            ' table gives 1. Deleted rows are skipped because reading a field of a Deleted DataRow
            ' throws.
            Dim iID As Integer = 1
            For Each oRow As DataRow In DtUDF.Rows
                If oRow.RowState <> DataRowState.Deleted AndAlso Val(oRow("UDF_ID").ToString) >= iID Then iID = Val(oRow("UDF_ID").ToString) + 1
            Next
            Dim oNew As DataRow = DtUDF.NewRow()
            oNew("UDF_ID") = iID
            oNew("UDF_Name") = "Field" & iID
            ' New fields start as the Text member of FieldData_Type, stored by its name as the
            ' combo lists it.
            oNew("UDF_DataType") = FieldData_Type.Text.ToString
            oNew("Field_Length") = 50
            oNew("Default_Value") = ""
            oNew("Decimal_Value") = 0
            oNew("IsAuto_Increment") = False
            oNew("IsAllow_Blank") = True
            oNew("IsWith_HelpList") = False
            oNew("IsVisible") = True
            oNew("IsMendetory") = False
            oNew("IsRead_Only") = False
            oNew("IsFocus_Require") = False
            ' Seq_No starts equal to the new ID, so the field sorts after every field whose Seq_No
            ' is lower.
            oNew("Seq_No") = iID
            oNew("UDF_ID_Prefix") = ""
            oNew("UDF_Formula") = ""
            ' The row only exists in DtUDF; nothing reaches tblUDF_Master until Save.
            DtUDF.Rows.Add(oNew)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If grdUDF.CurrentRow Is Nothing Then Exit Sub
            If MsgBox("Are You Sure To Delete Field " & grdUDF.CurrentRow.Cells("UDF_Name").Value.ToString & " ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Removing a bound grid row deletes its DataRow. A loaded row stays in DtUDF as
            ' Deleted, which save skips, and a row added since loading is dropped outright.
            grdUDF.Rows.Remove(grdUDF.CurrentRow)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid back: the old definitions are removed and every row shown is inserted.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Commits the cell still being edited into DtUDF, or its value would be missed by the
            ' loop below.
            grdUDF.EndEdit()
            ' The whole table is rewritten: if the delete reports failure, nothing is inserted.
            If clsConnection.ExicuteNoneQuery(" Delete From tblUDF_Master ", 3, True) = False Then Exit Sub
            For Each oRow As DataRow In DtUDF.Rows
                If oRow.RowState = DataRowState.Deleted Then Continue For
                ' A row whose name is cleared to blank is dropped on save rather than stored
                ' nameless.
                If oRow("UDF_Name").ToString.Trim = "" Then Continue For
                Dim Cmd As New SqlCommand(" Insert Into tblUDF_Master ( UDF_Code, " & UDF_COLUMNS & ", UDF_ID_With_Prefix, CoCode, YearID, UserID, EntryDate ) Values " &
                                          " ( @UDF_ID, @UDF_ID, @UDF_Name, @UDF_DataType, @Field_Length, @Default_Value, @Decimal_Value, @IsAuto_Increment, " &
                                          " @IsAllow_Blank, @IsWith_HelpList, @IsVisible, @IsMendetory, @IsRead_Only, @IsFocus_Require, @Seq_No, @UDF_ID_Prefix, @UDF_Formula, " &
                                          " @UDF_ID_With_Prefix, @CoCode, @YearID, @UserID, @EntryDate ) ")
                For Each sCol As String In UDF_COLUMNS.Split(","c)
                    sCol = sCol.Trim
                    ' A DBNull cell is stored as the default from Nothing_Value instead.
                    Cmd.Parameters.AddWithValue("@" & sCol, IIf(IsDBNull(oRow(sCol)), Nothing_Value(sCol), oRow(sCol)))
                Next
                ' The prefix is joined to the ID: prefix "F" with ID 3 gives "F3", and an empty
                ' prefix gives "3".
                Cmd.Parameters.AddWithValue("@UDF_ID_With_Prefix", oRow("UDF_ID_Prefix").ToString & oRow("UDF_ID").ToString)
                Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                Cmd.Parameters.AddWithValue("@YearID", YearID)
                Cmd.Parameters.AddWithValue("@UserID", UserID)
                Cmd.Parameters.AddWithValue("@EntryDate", Now)
                clsConnection.Excute_SP(Cmd, 3, True)
                Cmd = Nothing
            Next
            ' Drops the Deleted rows and marks the rest unchanged, so the next add and save see
            ' only what is now stored.
            DtUDF.AcceptChanges()
            MsgBox("UDF Setting Saved Successfully.")
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Value stored for an empty cell: False for the Is* switches, 0 for numbers, "" for text.
    ''' </summary>
    Private Function Nothing_Value(ByVal sCol As String) As Object
        ' This covers every Is* switch in UDF_COLUMNS.
        If sCol.StartsWith("Is") Then Return False
        If sCol = "Field_Length" Or sCol = "Decimal_Value" Or sCol = "Seq_No" Or sCol = "UDF_ID" Then Return 0
        Return ""
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
