' Keeps one collection of per-form objects keyed by form-key strings and drives the application's
' forms through it. StartMainFillForm stores a clsMain of form descriptors (name, numeric key, two
' flags) under the key it is given. GetForm and FormShow read descriptors from the entry under key
' "1", so StartMainFillForm(1) has to run before any form is shown. ToolClickHandel turns toolbar
' names into calls on the object stored under a form's key. The shared Command mode, the
' HandelCancelEvent veto flag and FrmSlipEntry's status bar items carry state from one toolbar
' command to the next.
Imports UsrRegister
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb


Namespace SampleApp
Module ModMain

    '*******************************Developer defined variable**********************************

    Private sQry As String
    ''' <summary>
    ''' Increased by one on each CreateClsMainObject1 call; its starting value is 1.
    ''' </summary>
    Private iFrmNo As Integer = 1           'temp variable 
    ''' <summary>
    ''' Read by CloseForm to find the object to clear, and by the TLSearch command, which passes it
    ''' to FrmFormHelp.
    ''' </summary>
    Public FormKey As Integer             'This variable is storing Key defined form Key

    '*************************** ** Used Class and variable  main **************************
    Public clsMn As New clsMenu()
    ''' <summary>
    ''' Entries are keyed by form-key strings; the entry under "1" holds the clsMain descriptor
    ''' registry that GetForm and FormShow consult.
    ''' </summary>
    Public objFormCol As New clsFormCollection()
    Public objDataMani As New clsDataManipulation()
    Public clsComp As New clsCompanyVariable()

    '*************************Application Defined subs and Functions**************************

    Public Sub StartMainFillForm(ByVal iFormKey As Short)
        Try
            Dim clas As New clsMain()
            With clas
                .AddForm("FrmSystemSetting", 103, True, False, Nothing)
                .AddForm("FrmUserMaster", 104, True, False, Nothing)
                .AddForm("FrmItemMaster", 201, True, False, Nothing)
                .AddForm("FrmPartyMaster", 202, True, False, Nothing)
                .AddForm("FrmVehicleMaster", 205, True, False, Nothing)
                .AddForm("FrmComport_Setup", 206, True, False, Nothing)
                .AddForm("FrmFiledSetting", 208, True, False, Nothing)
                .AddForm("FrmSlipEntry", 301, True, False, Nothing)
                .AddForm("FrmAnalysisReports", 504, True, False, Nothing)
                .AddForm("FrmExportSAPData", 604, False, True, Nothing)
                .AddForm("FrmDelete_Slip_Data", 607, True, False, Nothing)
            End With
            'Code for creating Class Object
            CreateClsMainObject1(CStr(iFormKey), clas)
            ' Only the local reference is dropped; the collection still holds the registry object.
            clas = Nothing
        Catch ex As Exception
            ' Failures are logged through ErrorLogWrite and not rethrown, so the caller carries on
            ' without a registry.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    Public Sub StartMain()
        Try
            ' Sets the regional date format before any form is opened.
            SetRegionalSetting("dd/MM/yyyy")
            ' The trailing backslash lets report file names be appended directly.
            ReportPath = Application.StartupPath & "\Reports\"

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the object as Object, so callers can store any per-form object under its key string.
    ''' </summary>
    Public Sub CreateClsMainObject1(ByVal iFormKey As String, ByVal obj As Object)
        Try
            'This code is for creating the class object and added to the collection 
            objFormCol.Add(obj, iFormKey)
            iFrmNo = iFrmNo + 1
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the form registered under iFormKey. It first drops any object stored under that form's
    ''' own key, creates a fresh instance through GetForm, then places it by the descriptor flags:
    ''' as an MDI child of FrmSlipEntry, or else as a modal dialog or a modeless window.
    ''' </summary>
    Public Sub FormShow(ByVal iFormKey As Integer)
        Try
            Dim frm As Form
            Dim objMainToBeLoadedClass As Object

            ' For FormShow(201) this looks up the entry "201", not the registry under "1".
            objMainToBeLoadedClass = objFormCol.Item(CStr(iFormKey))
            If Not objMainToBeLoadedClass Is Nothing Then
                objFormCol.Remove(CStr(iFormKey))
            End If
            frm = GetForm(iFormKey)
            If frm Is Nothing Then
                MsgBox("Form Not Found")
                Exit Sub
            End If

            ' pIsMdi is checked first, so pIsModel only matters for non-MDI forms.
            If objFormCol.Item("1").FormItem(iFormKey).pIsMdi = True Then
                frm.MdiParent = FrmSlipEntry
                frm.Show()
            Else
                If objFormCol.Item("1").FormItem(iFormKey).pIsModel = True Then
                    frm.ShowDialog()
                Else
                    frm.Show()
                End If
            End If
            ' For a modal form this line runs only after the dialog has closed.
            FrmSlipEntry.StatusBar.Items("RecordMode").Text = "       "
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Runs Interface_Clear on the object found under FormKey, removes the entry under iFormKey,
    ''' then resets the status bar key name and value to their defaults.
    ''' </summary>
    Public Sub CloseForm(ByVal iFormKey As String)
        Try
            Dim objMainGen As Object
            objMainGen = objFormCol.Item(CStr(FormKey))
            If Not objMainGen Is Nothing Then
                objMainGen.Interface_Clear()
            End If
            objFormCol.Remove(iFormKey)

            FrmSlipEntry.StatusBar.Items("KeyNm").Text = "Pk Nm :"
            FrmSlipEntry.StatusBar.Items("PkVal").Text = "0"
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing when the key has no descriptor or when creation throws, because the function
    ''' value is never assigned on those paths.
    ''' </summary>
    Public Function GetForm(ByVal iFormKey As Integer) As Form
        Try
            Dim obj As Object
            Dim strGen As String
            Dim hGen As Runtime.Remoting.ObjectHandle
            Dim frmGen As Form

            If objFormCol.Item("1").FormItem(iFormKey) Is Nothing Then
                Return Nothing
            End If

            obj = objFormCol.Item("1").FormItem(iFormKey).pFormNm
            If Not obj Is Nothing Then
                ' iDefaultFormKey holds the descriptor's key only while the instance is being
                ' created; it is set back to 0 right after.
                iDefaultFormKey = objFormCol.Item("1").FormItem(iFormKey).pFormKey
                ' For key 201 the type name becomes "SampleApp.FrmItemMaster", which is created
                ' from the entry assembly's file.
                strGen = "SampleApp." & obj.ToString
                hGen = Activator.CreateInstanceFrom(Reflection.Assembly.GetEntryAssembly.CodeBase, strGen)
                frmGen = hGen.Unwrap
                hGen = Nothing
                strGen = Nothing
                GetForm = frmGen
                iDefaultFormKey = 0
            End If
            obj = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Runs one toolbar command, named by e.ToString(), against the object stored under iFormKey
    ''' and the form matched to that key. Keys without a branch below, such as 301 or 607, leave frm
    ''' as the blank Form created here.
    ''' </summary>
    Public Sub ToolClickHandel(ByVal e As Object, ByVal iFormKey As Short)
        Try
            Dim obj As Object
            Dim sMsg As String = ""
            Dim frm As New Form

            If iFormKey = 104 Then
                frm = FrmUserMaster
            ElseIf iFormKey = 103 Then
                frm = FrmSystemSetting
            ElseIf iFormKey = 201 Then
                frm = FrmItemMaster
            ElseIf iFormKey = 202 Then
                frm = FrmPartyMaster
            ElseIf iFormKey = 205 Then
                frm = FrmVehicleMaster
            ElseIf iFormKey = 206 Then
                frm = FrmComport_Setup
            ElseIf iFormKey = 208 Then
                frm = FrmFiledSetting
            ElseIf iFormKey = 504 Then
                frm = FrmAnalysisReports
            ElseIf iFormKey = 604 Then
                frm = FrmExportSAPData
            End If


            ' Every command except TLSearch turns on the wait cursor.
            If (e.ToString <> "TLSearch") Then
                Application.UseWaitCursor = True
            End If

            ' The DoEvents calls let the UI repaint, so the progress bar shows before the command
            ' runs.
            Application.DoEvents()
            FrmSlipEntry.StatusBar.Items("ToolStripProgressBar").Visible = True
            Application.DoEvents()

            obj = objFormCol.Item(CStr(iFormKey))

            ' With no object under this key, no command runs and only the cleanup at FinishCommand
            ' happens.
            If obj Is Nothing Then
                'Not Required....
            Else
                Select Case e.ToString()
                    Case "TLAdd"
                        Command = ArCommand.ArCommandAdd

                        ' An On_Begin_ hook can set HandelCancelEvent to veto the command. The
                        ' flag is cleared before the jump so the next command is not cancelled
                        ' too, and the jump skips the record-mode label update.
                        obj.On_Begin_Add()
                        If HandelCancelEvent Then
                            HandelCancelEvent = False
                            GoTo FinishCommand
                        End If
                        obj.ClearControll(frm)


                        FrmSlipEntry.StatusBar.Items("PkVal").Text = 0
                        obj.On_End_Add()

                    Case "TLSearch"
                        Command = ArCommand.ArCommandEdit
                        FrmFormHelp.iFormKey = FormKey
                        FrmFormHelp.iConType = obj.FormConectionType
                        FrmFormHelp.ShowDialog()
                        ' PkVal holds the primary key picked in the help form; 0 means none was
                        ' picked, so the record is not repositioned.
                        If Val(FrmSlipEntry.StatusBar.Items("PkVal").Text) <> 0 Then
                            obj.RecordCuruntPosition(frm, Val(FrmSlipEntry.StatusBar.Items("PkVal").Text))
                        End If
                        obj.On_After_Record_Moved()

                    Case "TLSave"
                        ' Save acts on the mode left by the previous command: Add inserts and Edit
                        ' updates. Under ArCommandNone, set after TLExit, Save does nothing.
                        If Command = ArCommand.ArCommandAdd Then
                            obj.On_Begin_Save()
                            If HandelCancelEvent Then
                                HandelCancelEvent = False
                                GoTo FinishCommand
                            End If
                            objDataMani.InsertDataSave(obj, frm)
                            ' InsertDataSave can also set the veto flag, which stops the command
                            ' before On_End_Save.
                            If HandelCancelEvent Then
                                HandelCancelEvent = False
                                GoTo FinishCommand
                            End If
                            Command = ArCommand.ArCommandAdd
                            obj.On_End_Save()

                            ' Resetting PkVal to 0 leaves no selected key, so a following Save
                            ' inserts a new record.
                            FrmSlipEntry.StatusBar.Items("PkVal").Text = 0


                        ElseIf Command = ArCommand.ArCommandEdit Then
                            obj.On_Begin_Edit()
                            ' In this one-line If, both the reset and the jump run only when the
                            ' flag is set.
                            If HandelCancelEvent Then HandelCancelEvent = False : GoTo FinishCommand

                            objDataMani.UpdateData(obj, frm)
                            obj.On_End_Save()
                        End If

                    Case "TLDelete"
                        Command = ArCommand.ArCommandDelete

                        obj.On_Begin_Delete()
                        If HandelCancelEvent Then
                            HandelCancelEvent = False
                            GoTo FinishCommand
                        End If

                        obj.DeleteRecord(frm)
                        obj.On_End_Delete()
                        obj.ClearControll(frm)
                        ' After the delete and clearing, GetRecordPos is called with "TLDelete" to
                        ' set the record position.
                        obj.GetRecordPos(frm, "TLDelete", , obj)

                        'Assigned command =addcommand so pressing save button saves record as new record
                        Command = ArCommand.ArCommandAdd
                        ' The message is shown only after cleanup at FinishCommand, so the
                        ' progress bar is hidden first.
                        sMsg = "Record Delete Successfully"

                    Case "TLFirst"
                        obj.RecordMoveFirst(frm, obj)
                        obj.On_After_Record_Moved()
                        ' Any navigation switches to Edit, so the next Save updates the record now
                        ' shown.
                        Command = ArCommand.ArCommandEdit

                    Case "TLPrivious"
                        obj.RecordMovePrivious(frm, obj)
                        obj.On_After_Record_Moved()
                        Command = ArCommand.ArCommandEdit

                    Case "TLNext"
                        Command = ArCommand.ArCommandEdit
                        obj.RecordMoveNext(frm, obj)
                        obj.On_After_Record_Moved()

                    Case "TLLast"
                        obj.RecordMoveLast(frm, obj)
                        obj.On_After_Record_Moved()
                        Command = ArCommand.ArCommandEdit

                    Case "TLCurPos"
                        If Val(FrmSlipEntry.StatusBar.Items("PkVal").Text) <> 0 Then
                            obj.RecordCuruntPosition(frm, Val(FrmSlipEntry.StatusBar.Items("PkVal").Text), obj)
                        End If
                        obj.On_After_Record_Moved()

                    Case "TLExit"
                        ' FormExit runs and the mode becomes None only when the user answers Yes.
                        If MsgBox("Do You Want to Close " & frm.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            FormExit(frm)
                            Command = ArCommand.ArCommandNone
                        End If
                End Select

                ' Writes the current mode to the status bar; a vetoed command skips this, so the
                ' label keeps its previous text.
                If Command = ArCommand.ArCommandAdd Then
                    FrmSlipEntry.StatusBar.Items("RecordMode").Text = "Add Record"
                ElseIf Command = ArCommand.ArCommandEdit Then
                    FrmSlipEntry.StatusBar.Items("RecordMode").Text = "Edit Record"
                ElseIf Command = ArCommand.ArCommandNone Then
                    FrmSlipEntry.StatusBar.Items("RecordMode").Text = "Record Mode"
                End If

                FrmSlipEntry.StatusBar.Items("ToolStripProgressBar").Visible = False
                Application.UseWaitCursor = False

            End If
' Reached both after a normal run and through the veto jumps, so a cancelled command also hides
' the progress bar and resets the cursor.
FinishCommand:
            FrmSlipEntry.StatusBar.Items("ToolStripProgressBar").Visible = False
            Application.UseWaitCursor = False
            obj = Nothing

            If sMsg <> "" Then
                MsgBox(sMsg)
            End If

        Catch ex As Exception
            ' On an exception the progress bar is hidden before the error is logged.
            FrmSlipEntry.StatusBar.Items("ToolStripProgressBar").Visible = False
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

End Module
End Namespace
