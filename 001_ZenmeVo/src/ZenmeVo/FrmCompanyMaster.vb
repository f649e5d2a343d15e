Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' Form for viewing and editing rows of tblCompany. All rows are loaded into Ds, and the current
''' one is tracked by the index iPos. A row is shown by filtering Dw on its CoCode, and every
''' toolbar button and shortcut key ends up in Navigatore.
''' </summary>
Public Class FrmCompanyMaster

    ''' <summary>
    ''' Copied into the shared FormKey each time the form is activated, and handed to FrmFormHelp
    ''' before a search. Both therefore see this form's key.
    ''' </summary>
    Private iFormKey = 102       '---Composing Control Bit Setting Form Key
    Private sQry As String       '---Compone Qry to Action
    ''' <summary>
    ''' Holds the single table "tbl" that FillDs refills. GetRecordPosition indexes its rows
    ''' directly, while FillText reads them through Dw.
    ''' </summary>
    Private Ds As New DataSet    '--Dataset
    Private Dw As DataView       '--Data View 
    ''' <summary>
    ''' Zero-based index into Ds.Tables("tbl"). GetRecordPosition keeps it between 0 and Rows.Count
    ''' - 1.
    ''' </summary>
    Private iPos As Integer      '--Record Posision 
    ''' <summary>
    ''' CoCode of the row at iPos, as set by GetRecordPosition. FillText then receives it to pick
    ''' which row to display.
    ''' </summary>
    Private iPkVal As Integer    '--Postion Find Private Key Value
    ''' <summary>
    ''' Runs on every activation, not just the first, so FormKey points back to this form whenever
    ''' focus returns to it. Tool_True_False is called with False here and with True only on a
    ''' confirmed exit.
    ''' </summary>
    Private Sub FrmCompanyMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        clsMn.Tool_True_False(False)
    End Sub

    Private Sub FrmCompanyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys.Divide through Keys.F12 covers the numeric-pad divide key and F1 to F12. Because
        ' And binds tighter than Or, Escape is accepted on its own, outside that range.
        If e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12 Or e.KeyCode = Keys.Escape Then
            getFormFunctionKey(e)
        ElseIf e.Control = True And (e.KeyCode = Keys.S Or e.KeyCode = Keys.A Or e.KeyCode = Keys.E Or e.KeyCode = Keys.D Or e.KeyCode = Keys.X Or e.KeyCode = Keys.P Or e.KeyCode = Keys.N Or e.KeyCode = Keys.F Or e.KeyCode = Keys.L) Then
            getFormFunctionKey(e)
        End If
        ' Sending a Tab makes Enter move focus to the next control in tab order.
        If e.KeyCode = Keys.Enter Then SendKeys.Send(vbTab)
    End Sub

    Private Sub FrmCompanyMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A True result from Check_Validity_New ends the application.
            If Check_Validity_New() Then Application.Exit()
            ' AddRecord first clears the fields and fetches the next code. FillDs then loads the
            ' rows, and TLFirst overwrites the blank form with the first row in Edit mode.
            AddRecord()
            FillDs()
            Navigatore("TLFirst")
            If iLanguage_Type Then get_Literals(Me, True, "0")   ' Language based Literals setting
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the insert or update branch is reached. Every failed check shows a
    ''' message and returns False, so Navigatore then skips AddRecord.
    ''' </summary>
    Private Function SaveRecord() As Boolean
        SaveRecord = False
        Try
            ' The duplicate-name query excludes the record's own CoCode, so re-saving an unchanged
            ' record passes. For example, editing CoCode 1 named "Alpha" looks for CompName =
            ' 'Alpha' And CoCode <> 1, which matches only if another row also uses "Alpha". Val of
            ' an empty code gives 0.
            sQry = "Select * From tblCompany Where CompName = '" & txtCompanyName.Text.Trim & "' And CoCode <> " & Val(txtCoCode.Text.Trim)
            ' Any matching row counts as a duplicate, and that check runs before the empty-field
            ' checks.
            If RecordExist(sQry, 2, True) > 0 Then
                MsgBox("Company Exist ...")
            Else
                If Me.txtCompanyName.Text = "" Then
                    MsgBox("Enter Company Name.")
                ElseIf Me.txtPlantID.Text = "" Then
                    MsgBox("Enter Plant Name.")
                Else
                    If Command = ArCommand.ArCommandAdd Then
                        ' CoCode comes from the text box, which AddRecord filled from GetMaxCode.
                        ' EntryDate is the current time formatted with DateFormatStore and wrapped
                        ' in DFStart and DFEnd.
                        sQry = "Insert Into tblCompany (CoCode, CompShortName, CompName, CompAdd1, CompAdd2, CompCity," _
                            & " CompFax, CompWebsite,  CompTel, CompEmail, RegKey, PlantID, No_Of_WB, EntryDate ) Values(  " _
                            & Val(txtCoCode.Text.Trim) & ", '" & txtCompanyShortName.Text.Trim & "', '" & txtCompanyName.Text.Trim & "', " _
                            & " '" & txtAdd1.Text.Trim & "', '" & txtAdd2.Text.Trim & "', '" & txtCity.Text.Trim & "', '" & txtPlantID.Text.Trim & "', " _
                            & " '" & txtWebsite.Text.Trim & "', '" & txtTelephone.Text.Trim & "', '" & txtEmail.Text.Trim & "', '" & txtRegKey.Text.Trim & "', " _
                            & " '" & txtPlantID.Text.Trim & "', " & Val(txtNo_Of_WB.Text.Trim) & ", " & DFStart & Format(Now, DateFormatStore) & DFEnd & ") "

                        ExicuteNoneQuery(sQry, 2, True)
                    ElseIf Command = ArCommand.ArCommandEdit Then
                        ' The update is keyed on CoCode alone, so the code in the text box must
                        ' match an existing row or no row changes.
                        sQry = "Update tblCompany Set  CompShortName ='" & txtCompanyShortName.Text.Trim & "', CompName ='" & txtCompanyName.Text.Trim & "', " _
                         & " CompAdd1 ='" & txtAdd1.Text.Trim & "', CompAdd2 ='" & txtAdd2.Text.Trim & "', CompCity = '" & txtCity.Text.Trim & "', " _
                         & " CompFax ='" & txtPlantID.Text.Trim & "', CompWebsite ='" & txtWebsite.Text.Trim & "', " _
                         & " CompTel ='" & txtTelephone.Text.Trim & "', CompEmail ='" & txtEmail.Text.Trim & "', " _
                         & " PlantID ='" & txtPlantID.Text.Trim & "', " _
                         & " No_Of_WB = " & Val(txtNo_Of_WB.Text.Trim) & ", " _
                         & " RegKey ='" & txtRegKey.Text.Trim & "' " _
                         & " Where CoCode = " & Val(txtCoCode.Text.Trim)

                        ExicuteNoneQuery(sQry, 2, True)
                    End If
                    ' The saved values are pushed into shared state: CoCode, the MDI title,
                    ' company name, registration key and plant ID. Code elsewhere then works with
                    ' this company.
                    SaveRecord = True
                    '---Assign Company Code 
                    CoCode = Val(txtCoCode.Text)

                    clsComp.pCompNm = Me.txtCompanyName.Text
                    Set_MDI_Title()

                    sComp_Name = Me.txtCompanyName.Text
                    sReg_Key_WB = txtRegKey.Text.Trim
                    sReg_Key_WB = txtRegKey.Text
                    sComp_PlantID = Me.txtPlantID.Text

                    MsgBox("Data Save")
                    ' Reloading lets navigation and FillText see the inserted or changed row. iPos
                    ' is not reset.
                    FillDs()
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Function

    ''' <summary>
    ''' Each toolbar item name is passed unchanged to Navigatore, so item names must match its Case
    ''' labels exactly.
    ''' </summary>
    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        Select Case e.ClickedItem.Name
            Case "TLAdd" : Navigatore("TLAdd")
            Case "TLSearch" : Navigatore("TLSearch")
            Case "TLSave" : Navigatore("TLSave")
            Case "TLDelete" : Navigatore("TLDelete")
            Case "TLFirst" : Navigatore("TLFirst")
            Case "TLPrivious" : Navigatore("TLPrivious")
            Case "TLNext" : Navigatore("TLNext")
            Case "TLLast" : Navigatore("TLLast")
            Case "TLExit" : Navigatore("TLExit")
        End Select
    End Sub


    ''' <summary>
    ''' Single dispatcher for toolbar clicks and shortcut keys. After the chosen action, the status
    ''' bar shows Add or Edit mode, unless the action exits early.
    ''' </summary>
    Private Sub Navigatore(ByVal e As Object)
        Try
            Select Case e.ToString
                Case "TLAdd"
                    ' Adding is blocked in practice. Only a message is shown and the data is
                    ' reloaded.
                    MsgBox("don't create new company, rename demo company name to customer company name.")
                    FillDs()
                Case "TLSearch"
                    ' Edit mode is set before the dialog opens, so it stays in Edit even if
                    ' nothing is chosen.
                    Command = ArCommand.ArCommandEdit '---- Set after Fill Search Record 
                    ' With no company connection string the sub leaves here, skipping the
                    ' status-bar update below.
                    If clsConnection.ConStrComp <> "" Then
                        FrmFormHelp.iFormKey = iFormKey
                        FrmFormHelp.iConType = 2
                        FrmFormHelp.ShowDialog()
                        ' FrmFormHelp reports the chosen key through the "PkVal" status-bar item.
                        ' A value of 0 means nothing was chosen and the form stays as it was.
                        If Val(MDI.StatusBar.Items.Item("PkVal").Text) <> 0 Then
                            GetRecordPosition("TLCurPos", Val(MDI.StatusBar.Items.Item("PkVal").Text)) : FillText(iPkVal)
                        End If
                    Else
                        Exit Sub
                    End If
                Case "TLSave"
                    ' Runs before SaveRecord so apostrophes never reach the SQL text. The text
                    ' boxes themselves are changed too, for example "O'Neil" becomes "O Neil".
                    ReplaceQuata()
                    ' After a successful Add, the form is cleared with a fresh code for the next
                    ' entry. After an Edit it keeps the saved values.
                    If SaveRecord() Then If Command = ArCommand.ArCommandAdd Then AddRecord()
                Case "TLDelete"
                    MsgBox("don't delete company, rename demo company name to customer company name.")
                Case "TLFirst"
                    Command = ArCommand.ArCommandEdit '---- Set after Fill Search Record 
                    GetRecordPosition("TLFirst") : FillText(iPkVal)
                Case "TLPrivious"
                    Command = ArCommand.ArCommandEdit '---- Set after Fill Search Record 
                    GetRecordPosition("TLPrivious") : FillText(iPkVal)
                Case "TLNext"
                    Command = ArCommand.ArCommandEdit '---- Set after Fill Search Record 
                    GetRecordPosition("TLNext") : FillText(iPkVal)
                Case "TLLast"
                    Command = ArCommand.ArCommandEdit '---- Set after Fill Search Record 
                    GetRecordPosition("TLLast") : FillText(iPkVal)
                Case "TLExit"
                    If MsgBox("Do You Want to Close Company Master..", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The data objects are released only when the user confirms. Answering No
                        ' leaves the form fully usable.
                        Ds = Nothing : Dw = Nothing
                        clsMn.Tool_True_False(True)
                        Me.Close()
                    End If
            End Select
            ' ---------------- Change Command Mode In Status Bar
            If Command = ArCommand.ArCommandAdd Then
                MDI.StatusBar.Items("RecordMode").Text = "Add Record"
            ElseIf Command = ArCommand.ArCommandEdit Then
                MDI.StatusBar.Items("RecordMode").Text = "Edit Record"
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the tables and reloads every tblCompany row into "tbl". Dw is rebuilt each time
    ''' because the old view refers to the table that was just removed.
    ''' </summary>
    Private Sub FillDs()
        Try
            Ds.Tables.Clear()
            sQry = " Select * From tblCompany "
            Ds = FillDataTable(sQry, "tbl", Ds, 2, True)
            Dw = New DataView(Ds.Tables("tbl"))
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the row whose CoCode equals iPk. If none matches, the fields keep their current text.
    ''' The filter stays on Dw afterwards. The first three columns are converted implicitly, while
    ''' the rest go through ToString, so a null there becomes empty text.
    ''' </summary>
    Private Sub FillText(ByVal iPk As Integer)
        Try
            Dw.RowFilter = " CoCode  = " & iPk & ""
            If Dw.Count > 0 Then
                txtCoCode.Text = Dw.Item(0).Item("CoCode")
                Me.txtCompanyShortName.Text = Dw.Item(0).Item("CompShortName")
                Me.txtCompanyName.Text = Dw.Item(0).Item("CompName")
                Me.txtCity.Text = Dw.Item(0).Item("CompCity").ToString
                Me.txtTelephone.Text = Dw.Item(0).Item("CompTel").ToString
                Me.txtWebsite.Text = Dw.Item(0).Item("CompWebSite").ToString
                Me.txtEmail.Text = Dw.Item(0).Item("CompEmail").ToString
                Me.txtAdd1.Text = Dw.Item(0).Item("CompAdd1").ToString
                Me.txtAdd2.Text = Dw.Item(0).Item("CompAdd2").ToString
                Me.txtPlantID.Text = Dw.Item(0).Item("PlantID").ToString
                Me.txtNo_Of_WB.Text = Dw.Item(0).Item("No_Of_WB").ToString
                Me.txtRegKey.Text = Dw.Item(0).Item("RegKey").ToString
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces each apostrophe with a space in every field SaveRecord writes as text.
    ''' </summary>
    Private Sub ReplaceQuata()
        Try
            Me.txtCompanyShortName.Text = Replace(Me.txtCompanyShortName.Text, "'", " ")
            Me.txtCompanyName.Text = Replace(Me.txtCompanyName.Text, "'", " ")
            Me.txtAdd1.Text = Replace(Me.txtAdd1.Text, "'", " ")
            Me.txtAdd2.Text = Replace(Me.txtAdd2.Text, "'", " ")
            Me.txtCity.Text = Replace(Me.txtCity.Text, "'", " ")
            Me.txtEmail.Text = Replace(Me.txtEmail.Text, "'", " ")
            Me.txtWebsite.Text = Replace(Me.txtWebsite.Text, "'", " ")
            Me.txtTelephone.Text = Replace(Me.txtTelephone.Text, "'", " ")
            Me.txtRegKey.Text = Replace(Me.txtRegKey.Text, "'", " ")
            Me.txtPlantID.Text = Replace(Me.txtPlantID.Text, "'", " ")
            Me.txtNo_Of_WB.Text = Replace(Me.txtNo_Of_WB.Text, "'", " ")
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try

    End Sub

    ''' <summary>
    ''' Empties every field, then fills the code with the value GetMaxCode returns for CoCode in
    ''' tblCompany. Focus goes to the short name so typing can start at once.
    ''' </summary>
    Private Sub AddRecord()
        Try
            txtCoCode.Clear()
            Me.txtCompanyShortName.Clear()
            Me.txtCompanyName.Clear()
            Me.txtAdd1.Clear()
            Me.txtAdd2.Clear()
            Me.txtCity.Clear()
            Me.txtEmail.Clear()
            Me.txtWebsite.Clear()
            Me.txtTelephone.Clear()
            Me.txtRegKey.Clear()
            Me.txtPlantID.Clear()
            Me.txtNo_Of_WB.Clear()

            txtCoCode.Text = GetMaxCode("CoCode", "tblCompany", "", 2, "0")
            Me.txtCompanyShortName.Select()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when Command is ArCommandDelete. The execute call is chosen by database type: SQL
    ''' Server and Oracle use ExicuteNoneQuery, and Access uses ExicuteNoneQuery_Access. It returns
    ''' True whenever that branch finishes without an exception, even if the execute call reports
    ''' failure.
    ''' </summary>
    Private Function DeleteRecord() As Boolean
        DeleteRecord = False
        Try
            If Command = ArCommand.ArCommandDelete Then
                sQry = " Delete From tblCompany where CoCode = " & Val(txtCoCode.Text.Trim)
                If clsComp.pDataBase_Type = DataBase_Type.SQL_Server Or clsComp.pDataBase_Type = DataBase_Type.Oracle Then
                    If ExicuteNoneQuery(sQry, 2, True) Then MsgBox(" Company Deleted ")
                ElseIf clsComp.pDataBase_Type = DataBase_Type.ACCESS Then
                    If ExicuteNoneQuery_Access(sQry, 2, True) Then MsgBox(" Company Deleted ")
                End If

                DeleteRecord = True : Exit Function
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Function

    ''' <summary>
    ''' Moves iPos for the given button, enables all four navigation buttons, then disables the ones
    ''' at the edge just reached. Finally it stores that row's CoCode in iPkVal. For example, with 3
    ''' rows and iPos = 2, TLNext gives 3, which is clamped back to 2. Next and Previous clamp
    ''' instead of disabling buttons.
    ''' </summary>
    Private Sub GetRecordPosition(ByVal BType As String, Optional ByVal iPk As Integer = 0)
        Try
            ' With an empty table, iPos and the buttons are left untouched.
            If Ds.Tables("tbl").Rows.Count > 0 Then
                TL.Items("TLFirst").Enabled = True
                TL.Items("TLPrivious").Enabled = True
                TL.Items("TLNext").Enabled = True
                TL.Items("TLLast").Enabled = True
                If BType = "TLFirst" Then
                    iPos = 0
                    TL.Items("TLFirst").Enabled = False
                    TL.Items("TLPrivious").Enabled = False
                ElseIf BType = "TLNext" Then
                    iPos += 1
                    If iPos > Ds.Tables("tbl").Rows.Count - 1 Then
                        iPos = Ds.Tables("tbl").Rows.Count - 1
                    End If
                ElseIf BType = "TLPrivious" Then
                    iPos -= 1
                    If iPos < 0 Then
                        iPos = 0
                    End If
                ElseIf BType = "TLLast" Then
                    iPos = Ds.Tables("tbl").Rows.Count - 1
                    TL.Items("TLNext").Enabled = False
                    TL.Items("TLLast").Enabled = False
                ElseIf BType = "TLCurPos" Then
                    Dim i As Integer
                    For i = 0 To Ds.Tables("tbl").Rows.Count - 1
                        ' Linear search comparing iPk with each CoCode as a number. If no row
                        ' matches, iPos keeps its previous value and that row is shown instead.
                        If iPk = CDbl(Ds.Tables("tbl").Rows(i)("CoCode").ToString) Then iPos = i : Exit For
                    Next
                    TL.Items("TLNext").Enabled = False
                    TL.Items("TLLast").Enabled = False
                End If
            End If
            '---- Try for Allow Row Count Greter Zero But Not Allowed 
            Try
                iPkVal = Val(Ds.Tables("tbl").Rows.Item(iPos).Item("CoCode"))
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub


    ''' <summary>
    ''' Maps keys to toolbar actions: F2 Add, F3 Search, F6 First, F7 Previous, F8 Next, F9 Last,
    ''' F10 Save and Escape Exit, with Ctrl letters alongside. e is typed Object, so KeyCode and
    ''' control are resolved late-bound at run time.
    ''' </summary>
    Private Sub getFormFunctionKey(ByVal e As Object)
        Try
            Select Case e.KeyCode
                Case Keys.F2, e.control = True And Keys.A : Navigatore("TLAdd")
                Case Keys.F3, e.control = True And Keys.E : Navigatore("TLSearch")
                Case e.control = True And Keys.D : Navigatore("TLDelete")
                Case Keys.F6, e.control = True And Keys.F : Navigatore("TLFirst")
                Case Keys.F7, e.control = True And Keys.P : Navigatore("TLPrivious")
                Case Keys.F8, e.control = True And Keys.N : Navigatore("TLNext")
                Case Keys.F9, e.control = True And Keys.L : Navigatore("TLLast")
                Case Keys.F10, e.control = True And Keys.S : Navigatore("TLSave")
                Case Keys.Escape, e.control = True And Keys.X : Navigatore("TLExit")
            End Select
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, "", BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared iLicense_Type to 3 before calling Check_License, so the check runs in that
    ''' license mode. The boxes report its Boolean result.
    ''' </summary>
    Private Sub btnTest_Reg_Key_Click(sender As Object, e As EventArgs) Handles btnTest_Reg_Key.Click

        iLicense_Type = 3

        If iLicense_Type = 3 Then
            If Check_License() = True Then ' Activate Registration Key 
                MsgBox("License Activate Successfully.")
            Else
                MsgBox("Reg-Key License Failed.")
            End If
        Else
            MsgBox("Please Set Reg-Key License.")
        End If
    End Sub

    Private Sub btnGenerate_File_Click(sender As Object, e As EventArgs) Handles btnGenerate_File.Click
        Generate_Company_Detail_File()
    End Sub

    ''' <summary>
    ''' Writes a short text summary of the company shown on screen into the application's startup
    ''' folder, then opens that folder.
    ''' </summary>
    Private Sub Generate_Company_Detail_File()
        Try
            Dim sFileName As String = ""
            ' The name is the date as yyyyMMdd, a dash, then the company name split on invalid
            ' file-name characters and rejoined with "_". For example, "A/B Ltd" becomes "A_B
            ' Ltd". Saving twice on one day reuses the same file.
            sFileName = Application.StartupPath & "\" & Now.Date.ToString("yyyyMMdd") & "-" & String.Join("_", txtCompanyName.Text.Split(System.IO.Path.GetInvalidFileNameChars())) & ".txt"

            Dim fs As System.IO.FileStream = Nothing
            ' An empty file is created only if none exists. The writer below opens it in overwrite
            ' mode anyway.
            If Not System.IO.File.Exists(sFileName) Then
                fs = System.IO.File.Create(sFileName)
                fs.Flush()
                fs.Close()
            End If
            fs = Nothing
            If System.IO.File.Exists(sFileName) Then

                ' Passing False means any earlier content is replaced, not appended to.
                Using sw As New System.IO.StreamWriter(sFileName, False)
                    sw.Write("")
                    ' Six lines are written from the current text boxes, plus the current date and
                    ' time. Unsaved edits on screen are included.
                    Dim sInputStr As String = " Company Name = " & txtCompanyName.Text & vbCrLf &
                                     " PlantID = " & txtPlantID.Text & vbCrLf &
                                      " No Of Weighbridge = " & txtNo_Of_WB.Text & vbCrLf &
                                      " City = " & txtCity.Text & vbCrLf &
                                       " Date = " & Date.Now & vbCrLf &
                                       " Address = " & txtAdd1.Text
                    sw.Write(sInputStr)

                    sw.Flush()
                    sw.Close()
                    sInputStr = Nothing
                End Using

            End If
            ' Explorer opens on the startup folder so the user can find the file. This runs after
            ' the write.
            Process.Start("explorer.exe", Application.StartupPath)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Err, False)
        End Try
    End Sub

End Class
End Namespace
