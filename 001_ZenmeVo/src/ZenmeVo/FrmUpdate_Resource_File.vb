' Loads the entries of a language .resx file into an editable grid, lets the user translate,
' delete and filter them, then rewrites the file from the grid and restarts the application. Load
' chooses the file from iLanguage_Type. If that file is missing or empty, it lists the Hindi keys
' with blank translations and creates an empty target file for Save to write into. Load also fills
' the shared dt, dv and Arr, which the search handler depends on, so searching only works once
' Load has completed.
Imports System.Resources
Imports UsrRegister
Namespace ZenmeVo
Public Class FrmUpdate_Resource_File

    ''' <summary>
    ''' Form identifier for the rights lookup. Activated copies it into the global FormKey each time
    ''' the form gains focus.
    ''' </summary>
    Private iFormKey = 620
    Private WithEvents MainTool As New clsMain
    Dim sQry As String
    Dim clsApp As New clsApplicationSetting
    Dim sres_File As String
    Dim dt As New DataTable
    ''' <summary>
    ''' Grid column names, resized in Load. The search handler builds one Like clause per name.
    ''' </summary>
    Dim Arr(0) As String
    Dim dv As DataView
    Private Sub FrmUpdate_Resource_File_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
    End Sub

    Private Sub FrmUpdate_Resource_File_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        clsApp = Nothing
    End Sub

    ''' <summary>
    ''' Escape goes through the close confirmation and F10 runs the full save-and-restart path.
    ''' </summary>
    Private Sub FrmUpdate_Resource_File_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                btnClose_Click(Nothing, Nothing)
                Exit Sub
            ElseIf e.KeyCode = Keys.F10 Then
                btnSave_Click(Nothing, Nothing)
                Exit Sub
            End If
        Catch ex As Exception
            Call UsrRegister.ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Errr, True)
        End Try
    End Sub

    Private Sub FrmUpdate_Resource_File_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Height follows the MDI parent, and the form is centred horizontally 10 pixels from
            ' the top.
            Me.Height = (MDI.Height - 110)
            Me.Location = New Point((MDI.Width - Me.Width) / 2, 10)
            ' Editable holds "1" for every row read from a file. Rows the user adds in the grid
            ' get DBNull there, which CellEnter uses to decide which cells are editable.
            dt.Columns.Add("Sr_No")
            dt.Columns.Add("Label_Name")
            dt.Columns.Add("Label_In_Other_Language")
            dt.Columns.Add("Editable")

            ' 1 is Hindi, 2 Arabic and 3 Gujarati. For 0, Load exits before binding, so sres_File
            ' stays empty and Save does nothing. Any other value leaves sres_File empty, so the
            ' Exists test below fails and the Hindi fallback is taken.
            If iLanguage_Type = 1 Then
                sres_File = Application.StartupPath & "\Resource\Resource-Hindi.resx"
            ElseIf iLanguage_Type = 0 Then
                Exit Sub
            ElseIf iLanguage_Type = 3 Then
                sres_File = Application.StartupPath & "\Resource\Resource-Gujarati.resx"
            ElseIf iLanguage_Type = 2 Then
                sres_File = Application.StartupPath & "\Resource\Resource-Ar.resx"
            End If

            Dim reader As ResXResourceReader
            ' In the fallback, keys come from the Hindi file and every translation cell is blank.
            If Not System.IO.File.Exists(sres_File) OrElse (New System.IO.FileInfo(sres_File)).Length = 0 Then
                sres_File = Application.StartupPath & "\Resource\Resource-Hindi.resx"
                reader = New ResXResourceReader(sres_File)
                Dim en As IDictionaryEnumerator = reader.GetEnumerator()

                Dim Cnt As Integer = 0
                Dim rec As DictionaryEntry
                Dim hEnumerator3 As IDictionaryEnumerator = reader.GetEnumerator()
                While hEnumerator3.MoveNext()
                    rec = DirectCast(hEnumerator3.Current, DictionaryEntry)
                    Cnt += 1
                    ' A blank translation means Save skips this key until the user fills it in.
                    dt.Rows.Add(Cnt, rec.Key.ToString(), "", 1)
                End While

                If iLanguage_Type = 3 Then
                    ' The handle is closed at once so the writer can open the file later.
                    ' Retargeting sres_File makes Save write the new language instead of
                    ' overwriting Hindi.
                    System.IO.File.Create(Application.StartupPath & "\Resource\Resource-Gujarati.resx").Close()
                    sres_File = Application.StartupPath & "\Resource\Resource-Gujarati.resx"
                    FileClose()
                ElseIf iLanguage_Type = 2 Then
                    System.IO.File.Create(Application.StartupPath & "\Resource\Resource-Ar.resx").Close()
                    sres_File = Application.StartupPath & "\Resource\Resource-Ar.resx"
                    FileClose()
                End If

            Else
                reader = New ResXResourceReader(sres_File)
                Dim hEnumerator As IDictionaryEnumerator = reader.GetEnumerator()
                Dim v As DictionaryEntry
                Dim Cnt As Integer = 0
                Dim hEnumerator2 As IDictionaryEnumerator = reader.GetEnumerator()
                While hEnumerator2.MoveNext()
                    v = DirectCast(hEnumerator2.Current, DictionaryEntry)
                    ' Cnt gives a 1-based serial number in enumeration order, for example 1, 2, 3
                    ' for three entries.
                    Cnt += 1
                    dt.Rows.Add(Cnt, v.Key.ToString(), v.Value.ToString(), 1)
                End While
            End If

            GrdFld.DataSource = dt
            dv = New DataView(dt)
            ' The DataView filter treats these grid column names as column names, which includes
            ' the hidden Editable column.
            ReDim Arr(GrdFld.Columns.Count - 1)
            For ICntr As Integer = 0 To GrdFld.Columns.Count - 1
                Arr(ICntr) = GrdFld.Columns(ICntr).Name.ToString()
            Next

            ' These indexes assume the DataTable column order: serial, key, translation, Editable.
            GrdFld.Columns(0).Width = 50
            GrdFld.Columns(1).Width = 160
            GrdFld.Columns(2).Width = 265
            GrdFld.Columns(3).Visible = False

            reader.Close()

            If iLanguage_Type <> 0 Then
                ' Localises the form's own captions when a language other than 0 is active.
                ModLanguage.get_Literals(Me, True, "0")
            End If

        Catch ex As Exception
            Call UsrRegister.ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Errr, True)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            If sres_File = "" Then Exit Sub
            ' Clearing the box re-runs the filter with an empty pattern, which matches every row,
            ' so each grid row is visited below.
            txtSearchValue.Clear()
            ' The writer replaces the whole file with the grid contents, so rows removed with
            ' Button1 vanish from the file only at this point.
            Using wr As ResXResourceWriter = New ResXResourceWriter(sres_File)
            For ICnt As Integer = 0 To GrdFld.Rows.Count - 1

                ' Skips the grid's new-row placeholder (serial Nothing) and any row with a blank
                ' key or translation. Convert.ToString turns Nothing into an empty string.
                If GrdFld.Rows(ICnt).Cells(0).Value Is Nothing Or Convert.ToString(GrdFld.Rows(ICnt).Cells(1).Value) = "" Or Convert.ToString(GrdFld.Rows(ICnt).Cells(2).Value) = "" Then Continue For
                wr.AddResource(GrdFld.Rows(ICnt).Cells(1).Value, GrdFld.Rows(ICnt).Cells(2).Value)
            Next
            wr.Generate()
            MsgBox("Data Save Successfully..")
            wr.Close()
            End Using

            ' Ends and restarts the application so the edited resources are reloaded. Under a
            ' debugger it only exits.
            RunApplicationEnd()

            If Debugger.IsAttached Then
                Application.Exit()
            Else
                Application.Restart()
            End If

        Catch ex As Exception
            Call UsrRegister.ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Errr, True)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Try
            If MsgBox(" Do You Want To Close Reosurce File.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Catch ex As Exception
            Call UsrRegister.ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Errr, True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current row after confirmation. The file itself is unchanged until Save.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try

            If GrdFld.RowCount <= 0 Then Exit Sub
            Dim iRowIndex As Integer = GrdFld.CurrentCell.RowIndex
            If MsgBox("Are You Sure Want To Delete Field ( " & GrdFld.CurrentRow.Cells(1).Value.ToString & ")", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                GrdFld.Rows.RemoveAt(iRowIndex)
            End If

        Catch ex As Exception
            Call UsrRegister.ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Errr, True)
        End Try
    End Sub

    Private Sub GrdFld_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdFld.CellEnter
        ' DBNull marks a row typed in by the user, so its serial and key stay editable. "1" locks
        ' the serial and key of file entries, leaving only the translation editable.
        If IsDBNull(GrdFld.CurrentRow.Cells(3).Value) Then
            GrdFld.CurrentRow.Cells(0).ReadOnly = False
            GrdFld.CurrentRow.Cells(1).ReadOnly = False
        ElseIf GrdFld.CurrentRow.Cells(3).Value = "1" Then
            GrdFld.CurrentRow.Cells(0).ReadOnly = True
            GrdFld.CurrentRow.Cells(1).ReadOnly = True
        Else
            GrdFld.CurrentRow.Cells(0).ReadOnly = False
            GrdFld.CurrentRow.Cells(1).ReadOnly = False
        End If

    End Sub

    Private Sub txtSearchValue_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearchValue.TextChanged
        Try
            If GrdFld.RowCount <= 0 Then Exit Sub
            Dim sSearchData As String
            Dim sSrchCrit As String = String.Empty
            ' Chooses the wildcard by database type. DataView filters accept both * and %.
            If clsComp.pDataBase_Type = 0 Then
                sSrchCrit = "%"
            ElseIf clsComp.pDataBase_Type = 1 Then
                sSrchCrit = "*"
            ElseIf clsComp.pDataBase_Type = 2 Then
                sSrchCrit = "%"
            End If

            sSearchData = ""
            For i As Integer = 0 To Arr.Length - 1
                If sSearchData = "" Then
                    ' Builds one case-insensitive Like clause per column, joined with OR, with
                    ' single quotes doubled. For example, "ab" with type 0 gives "Sr_No Like
                    ' '%ab%' OR Label_Name Like '%ab%' OR ...".
                    If Arr(i) <> "" Then sSearchData = Arr(i) & " Like '" & sSrchCrit & Replace(txtSearchValue.Text, "'", "''") & sSrchCrit & "'"
                Else
                    If Arr(i) <> "" Then sSearchData = sSearchData & " OR " & Arr(i) & " Like '" & sSrchCrit & Replace(txtSearchValue.Text, "'", "''") & sSrchCrit & "'"
                End If
            Next
            dv.RowFilter = sSearchData
            ' Once a search has run, the grid is bound to dv instead of dt.
            GrdFld.DataSource = dv
        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.Errr, True)
        End Try

    End Sub
End Class
End Namespace
