Imports UsrRegister


Namespace ZenmeVo
Module ModMain

    ''' <summary>
    ''' Holds the form registry under key "1" and the handler object of each open form under its
    ''' form key as a string.
    ''' </summary>
    Public objFormCol As New UsrRegister.clsFormCollection

    Public objDataMani As New clsDataManipulation
    Public clsComp As New clsCompanyVariable
    ''' <summary>
    ''' Key of the form that toolbar commands act on.
    ''' </summary>
    Public FormKey As Integer
    Dim sQry As String


    Private iFrmNo As Integer = 1
    'Menu Cls Obj
    Public clsMn As New clsMenu

    ''' <summary>
    ''' Builds the registry of form class names, keys and display flags, then stores it in
    ''' objFormCol under iFormKey.
    ''' </summary>
    Sub StartMainFillForm(ByVal iFormKey As Short)
        Try
            Dim clsMn As New clsMain
            With clsMn
                .AddForm("FrmServerSetting", 101, False, True)
                .AddForm("FrmCompanyMaster", 102, False, True)

                .AddForm("FrmSystemSetting", 103, True)
                .AddForm("FrmUserMaster", 104, True)
                .AddForm("FrmSMS_Email_Setting", 105, True)
                .AddForm("FrmCCTV_Setting", 106, True)

                .AddForm("FrmItemMaster", 201, True)
                .AddForm("FrmPartyMaster", 202, True)
                .AddForm("FrmVehicleMaster", 205, True)
                .AddForm("FrmComport_Setup", 206, True)
                .AddForm("FrmFiledSetting", 208, True)
                .AddForm("FrmField01", 209, True)
                .AddForm("FrmField02", 210, True)
                .AddForm("FrmField03", 211, True)
                .AddForm("FrmSupplier", 212, True)
                .AddForm("FrmWB", 213, True)

                .AddForm("FrmSlipEntry", 301, True)
                .AddForm("FrmSlipEntry_Multi_WB", 302, True)
                .AddForm("FrmSlip_InOut_Entry", 303, True)
                .AddForm("FrmSlip_Entry_Axle", 304, True)
                .AddForm("FrmBatch_Weighment", 305, True)
                .AddForm("FrmSlip_Multi_Product_Entry", 306, True)
                .AddForm("FrmSlipEntry_VPS", 307, True)
                .AddForm("FrmMetalEntry", 308, True)


                .AddForm("FrmMenuMst", 401, True)
                .AddForm("FrmHelpEntry", 402, True)
                .AddForm("FrmDefaultEntry", 404, False, True)

                .AddForm("FrmAnalysisReports", 504, True)
                .AddForm("FrmQuery_Report", 505, True)

                .AddForm("FrmExportSAPData", 604, False, True)

                .AddForm("FrmDelete_Slip_Data", 607, True)
                .AddForm("FrmChange_User_Password", 608, True)
                .AddForm("FrmPhoto_Viewer", 609, True)
                .AddForm("FrmTicket_Serach", 610, True)
                .AddForm("FrmData_Export", 611, True)
                .AddForm("FrmEvent_Log", 612, True)
                .AddForm("FrmTicket_Edit", 615, True)
                .AddForm("FrmHelp_Code", 616, True)
                .AddForm("FrmDatabase_Bakup_Config", 617, True)
                ' FrmInOut_Entry, FrmSub_Wt_Photo_Viewer and FrmVoucher_Entry are each registered
                ' under two keys, so the same form class opens under either key.
                .AddForm("FrmInOut_Entry", 618, True)
                .AddForm("FrmInOut_Entry", 619, True)

                .AddForm("FrmSub_Wt_Photo_Viewer", 621, True)
                .AddForm("FrmSub_Wt_Photo_Viewer", 622, True)

                .AddForm("FrmDispatch", 624, True)
                .AddForm("FrmOffline_Upload_Data", 625, True)


                .AddForm("FrmAccountSetting", 901, True)
                .AddForm("FrmBankMaster", 902, True)
                .AddForm("FrmYear_Master", 903, True)
                .AddForm("FrmVoucher_Entry", 904, True)
                .AddForm("FrmVoucher_Entry", 905, True)
                .AddForm("FrmGST_Invoice", 906, True)
                .AddForm("FrmRate_Master", 907, True)

                ' Keys 71 and 72 lie below the 100 range used by the other groups.
                .AddForm("FrmWeb_Rep_Setting", 71, True)
                .AddForm("FrmImport_Master_From_Web", 72, True)
            End With
            CreateClsMainObject1(CStr(iFormKey), clsMn)
            clsMn = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try
    End Sub


    Sub CreateClsMainObject1(ByVal iFormKey As String, ByVal obj As Object)
        Try
            objFormCol.Add(obj, iFormKey)
            iFrmNo += 1
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try
    End Sub
    Public Sub CloseForm(ByVal iFormKey As String)
        Try
            Dim clsMain_Obj As Object
            clsMain_Obj = objFormCol(CStr(FormKey))
            If Not clsMain_Obj Is Nothing Then
                clsMain_Obj.Interface_Clear()
            End If

            ' Toolbar Exit calls this and then closes the form, whose FormClosing calls it again:
            ' the entry is removed only while it is there.
            If objFormCol(iFormKey) IsNot Nothing Then objFormCol.Remove(iFormKey)
            objDataMani.ToolButtonEnableDisable("TLTrue", 0, 0, clsMain_Obj)
            ' Setting PkVal back to 0 makes Delete and record positioning treat no record as
            ' selected.
            MDI.StatusBar.Items("KeyNm").Text = "Pk Nm :"
            MDI.StatusBar.Items("PkVal").Text = 0
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try
    End Sub
    Public Sub FormShow(ByVal iFormKey As Integer)
        Try
            Dim frm As Form

            frm = GetForm(iFormKey)

            ' GetForm builds a new instance just to compare names; if a child with that name is
            ' already open it is brought forward instead, and the new instance is dropped.
            For Each form_name As Form In MDI.MdiChildren
                If frm IsNot Nothing AndAlso frm.Name = form_name.Name Then
                    form_name.BringToFront()
                    Exit Sub
                End If
            Next

            frm = Nothing
            Dim obj As Object
            obj = objFormCol(CStr(iFormKey))
            ' Any entry left under this key is removed before the new instance opens.
            If obj Is Nothing Then
            Else
                objFormCol.Remove(CStr(iFormKey))
            End If

            MDI.StatusBar.Items("RecordMode").Text = "       "
            Dim frmN As Form
            frmN = GetForm(iFormKey)
            If frmN Is Nothing Then
                MsgBox("Form Not Found")
            Else
                ' The icon is optional; the form keeps its own icon when the file is missing.
                If System.IO.File.Exists(Application.StartupPath & "\Form Icon\Acc.ico") = True Then
                    frmN.Icon = New Drawing.Icon((Application.StartupPath & "\Form Icon\Acc.ico"))
                End If
                ' The registry is read from key "1", so StartMainFillForm must have been called
                ' with 1 before any form is shown.
                If objFormCol("1").FormItem(iFormKey).pIsMdi = True Then
                    frmN.MdiParent = MDI
                    ' FormKey is set only for MDI children; toolbar commands use it to find the
                    ' handler object in objFormCol.
                    FormKey = iFormKey
                    frmN.Show()
                Else
                    If objFormCol("1").FormItem(iFormKey).pIsModel = True Then
                        ' ShowDialog blocks until the dialog closes, so the event log line below
                        ' is written only after that.
                        frmN.ShowDialog()
                        ' A dialog is not disposed by closing it: left to the finalizer, Mono lets go
                        ' of the message boxes it owned off the UI thread and the program ends.
                        frmN.Dispose()
                    Else
                        frmN.Show()
                    End If

                End If

                If blnActive_Event_Log_Facility_For_This_PC = True Then
                    Event_Log_Write("Form Opened : " & frmN.Text & ".")
                End If

            End If

        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new form instance by reflection from its registered name; it returns Nothing for
    ''' an unregistered key or a failed creation.
    ''' </summary>
    Function GetForm(ByVal iFormKey As Integer) As Form
        Dim Frm As Form = Nothing
        Try
            If objFormCol("1").FormItem(iFormKey) Is Nothing Then
                Return Nothing
            End If

            Dim FrmNm As Object
            FrmNm = objFormCol("1").FormItem(iFormKey).pFormNm
            If FrmNm Is Nothing Then
            Else
                ' iDefaultFormKey holds the key only while the instance is constructed and goes
                ' back to 0 afterwards.
                iDefaultFormKey = objFormCol("1").FormItem(iFormKey).pFormKey
                Dim FormName As String
                ' The registered name must match a class in the ZenmeVo namespace of the entry
                ' assembly; otherwise the error is logged and Nothing is returned.
                FormName = "ZenmeVo." & FrmNm.ToString

                Dim handle As System.Runtime.Remoting.ObjectHandle
                handle = Activator.CreateInstanceFrom( _
                    System.Reflection.Assembly.GetEntryAssembly.CodeBase, _
                    FormName)
                Dim o As Object = handle.Unwrap
                Frm = o
                handle = Nothing
                FormName = Nothing
                iDefaultFormKey = 0
            End If
            FrmNm = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try
        Return Frm
    End Function
    Sub ToolClickHandel(ByVal e As Object, Optional ByVal iFormKey As Short = 0)
        Dim msg As String = ""
        Try
            Dim Var As Form
            Dim CFrm As New Form
            Var = MDI.ActiveMdiChild
            If Not Var Is Nothing Then
                If Var.IsMdiChild = True Then
                    CFrm = MDI.ActiveMdiChild
                End If
            Else
                CFrm = Nothing
            End If
            ' With no active MDI child, a nonzero iFormKey creates the form from get_Form_Obj and
            ' makes it the target of the command.
            If CFrm Is Nothing And iFormKey <> 0 Then
                CFrm = get_Form_Obj(iFormKey)
                FormKey = iFormKey
            End If

            Var = Nothing
            ' Without a target form only TLExit does anything, and it ends the application; every
            ' other command is ignored.
            If CFrm Is Nothing Then
                Select Case e.ToString
                    Case "TLExit"
                    Case Else
                        Exit Sub
                End Select
                If e.ToString = "TLExit" Then
                    Application.Exit()
                End If
                Exit Sub
            Else
                ' Search opens a modal dialog, so the wait cursor is kept off for it.
                If e.ToString <> "TLSearch" Then
                    Application.UseWaitCursor = True
                End If

                ' DoEvents lets the progress bar repaint before the command starts its work.
                Application.DoEvents()
                MDI.StatusBar.Items("ToolStripProgressBar").Visible = True
                Application.DoEvents()
            End If

            Dim objClsMnObj As Object
            objClsMnObj = objFormCol(CStr(FormKey))

            ' A form without a handler object registered under FormKey cannot take toolbar
            ' commands, so the busy indicators are cleared and nothing runs.
            If objClsMnObj Is Nothing Then
                Application.UseWaitCursor = False
                MDI.StatusBar.Items("ToolStripProgressBar").Visible = False
                Exit Sub
            End If
            Select Case e.ToString
                Case "TLAdd"
                    Command = ArCommand.ArCommandAdd
                    If Not CheckUserRight(ArCommand.ArCommandAdd) Then
                        msg = "You Have No Right to Add "
                        GoTo Handel_Exit
                    End If

                    objClsMnObj.On_Begin_Add()
                    ' On_Begin_Add can set HandelCancelEvent to stop the add; it is reset here so
                    ' the next command starts uncancelled.
                    If HandelCancelEvent = True Then
                        HandelCancelEvent = False
                        GoTo Handel_Exit
                    End If


                    objClsMnObj.ClearControll(CFrm)

                    MDI.StatusBar.Items("PkVal").Text = 0
                    objClsMnObj.On_End_Add()

                Case "TLSearch"
                    Command = ArCommand.ArCommandEdit
                    If Not CheckUserRight(ArCommand.ArCommandEdit) Then
                        msg = "You Have No Right to Edit "
                        GoTo Handel_Exit
                    End If

                    FrmFormHelp.iFormKey = FormKey
                    FrmFormHelp.iConType = objClsMnObj.FormConectionType
                    FrmFormHelp.ShowDialog()

                    ' PkVal holds the key of the current record, and 0 means none; the record is
                    ' loaded only if a nonzero key is there after the dialog closes.
                    If Val(MDI.StatusBar.Items("PkVal").Text) <> 0 Then
                        objClsMnObj.RecordCuruntPosition(CFrm, Val(MDI.StatusBar.Items("PkVal").Text))
                    End If

                    objClsMnObj.On_After_Record_Moved()


                Case "TLSave"
                    ' Command carries over from the previous toolbar click, so Save inserts after
                    ' Add or Delete and updates after a search or any record move.
                    If Command = ArCommand.ArCommandAdd Then
                        If Not CheckUserRight(ArCommand.ArCommandAdd) Then
                            msg = "You Have No Right to Add "
                            GoTo Handel_Exit
                        End If
                        objClsMnObj.On_Begin_Save()
                        If HandelCancelEvent = True Then
                            HandelCancelEvent = False
                            GoTo Handel_Exit
                        End If

                        ' If the insert fails, the form keeps its entered data and the mode is not
                        ' changed.
                        If objDataMani.InsertDataSave(objClsMnObj, CFrm) = False Then
                            ' A refused insert (empty or duplicate field) has set the cancel flag.
                            HandelCancelEvent = False
                            GoTo Handel_Exit
                        End If
                        If HandelCancelEvent = True Then
                            HandelCancelEvent = False
                            GoTo Handel_Exit
                        End If

                        Command = ArCommand.ArCommandAdd
                        objClsMnObj.On_End_Save()
                        MDI.StatusBar.Items("PkVal").Text = 0
                        ' After a successful insert the form is cleared through the Add path, so
                        ' the next record starts in Add mode without a separate click.
                        ToolClickHandel("TLAdd")

                    ElseIf Command = ArCommand.ArCommandEdit Then
                        If Not CheckUserRight(ArCommand.ArCommandEdit) Then
                            msg = "You Have No Right to Edit "
                            GoTo Handel_Exit
                        End If

                        objClsMnObj.On_Begin_Edit()

                        If HandelCancelEvent = True Then
                            HandelCancelEvent = False
                            GoTo Handel_Exit
                        End If

                        objDataMani.UpdateData(objClsMnObj, CFrm)

                        objClsMnObj.On_End_Save()

                    End If
                Case "TLDelete"
                    ' The order is selection, then rights, then confirmation, so the user is never
                    ' asked to confirm a delete that would be refused.
                    If Val(MDI.StatusBar.Items("PkVal").Text) = 0 Then
                        MsgBox("Please Select Record For Deletion.")
                        GoTo Handel_Exit
                    End If

                    If Not CheckUserRight(ArCommand.ArCommandDelete) Then
                        msg = "You Have No Right to Delete "
                        GoTo Handel_Exit
                    End If

                    If MsgBox("Are You Sure To Delete ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        GoTo Handel_Exit
                    End If

                    Command = ArCommand.ArCommandDelete

                    objClsMnObj.On_Begin_Delete()
                    If HandelCancelEvent = True Then
                        HandelCancelEvent = False
                        GoTo Handel_Exit
                    End If

                    objClsMnObj.DeleteRecord(CFrm)
                    objClsMnObj.On_End_Delete()

                    objClsMnObj.ClearControll(CFrm)
                    ' After deletion the fields are cleared and the position is recalculated, and
                    ' the form returns to Add mode.
                    objClsMnObj.GetRecordPos(CFrm, "TLDelete", , objClsMnObj)
                    Command = ArCommand.ArCommandAdd
                    msg = "Record Delete Successfully"

                Case "TLFirst"
                    objClsMnObj.RecordMoveFirst(CFrm, objClsMnObj)
                    objClsMnObj.On_After_Record_Moved()
                    Command = ArCommand.ArCommandEdit
                Case "TLPrivious"
                    objClsMnObj.RecordMovePrivious(CFrm, objClsMnObj)
                    objClsMnObj.On_After_Record_Moved()
                    Command = ArCommand.ArCommandEdit
                Case "TLNext"

                    Command = ArCommand.ArCommandEdit
                    objClsMnObj.RecordMoveNext(CFrm, objClsMnObj)
                    objClsMnObj.On_After_Record_Moved()
                Case "TLLast"

                    objClsMnObj.RecordMoveLast(CFrm, objClsMnObj)
                    objClsMnObj.On_After_Record_Moved()
                    Command = ArCommand.ArCommandEdit
                Case "TLCurPos"

                    If Not Val(MDI.StatusBar.Items("PkVal").Text) = 0 Then
                        objClsMnObj.RecordCuruntPosition(CFrm, Val(MDI.StatusBar.Items("PkVal").Text), objClsMnObj)
                    End If
                    objClsMnObj.On_After_Record_Moved()
                Case "TLExit"
                    ' Declining leaves the form open and Command unchanged.
                    If MsgBox("Do You Want to Close " & CFrm.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        CloseForm(FormKey)
                        FormExit(CFrm)
                        Command = ArCommand.ArCommandNone
                    End If

            End Select

            ' The record mode label is updated only when a command completes; the early exits
            ' through Handel_Exit leave the previous label.
            If Command = ArCommand.ArCommandAdd Then
                MDI.StatusBar.Items("RecordMode").Text = "Add Record"
            ElseIf Command = ArCommand.ArCommandEdit Then
                MDI.StatusBar.Items("RecordMode").Text = "Edit Record"
            ElseIf Command = ArCommand.ArCommandNone Then
                MDI.StatusBar.Items("RecordMode").Text = "Record Mode"
            End If

            MDI.StatusBar.Items("ToolStripProgressBar").Visible = False
            Application.UseWaitCursor = False
' Normal completion also falls through to this label, so the cursor and progress bar are reset on
' every path that does not throw, and any message is shown only after that.
Handel_Exit:

            MDI.StatusBar.Items("ToolStripProgressBar").Visible = False
            Application.UseWaitCursor = False
            objClsMnObj = Nothing

            If Not msg = "" Then
                MsgBox(msg)
            End If

        Catch ex As Exception
            MDI.StatusBar.Items("ToolStripProgressBar").Visible = False
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only the keys listed here produce a form; any other key returns Nothing.
    ''' </summary>
    Private Function get_Form_Obj(ByVal iFormKey As Short) As Form
        Dim Frm As Form = Nothing

        If iFormKey = 101 Then
            Frm = New FrmServerSetting

        ElseIf iFormKey = 102 Then
            Frm = New FrmCompanyMaster

        ElseIf iFormKey = 101 Then
            Frm = New FrmServerSetting

        ElseIf iFormKey = 106 Then
            Frm = New FrmUserMaster

        ElseIf iFormKey = 201 Then
            Frm = New FrmItemMaster
        ElseIf iFormKey = 202 Then
            Frm = New FrmPartyMaster
        ElseIf iFormKey = 205 Then
            Frm = New FrmVehicleMaster
        ElseIf iFormKey = 206 Then
            Frm = New FrmComport_Setup
        ElseIf iFormKey = 208 Then
            Frm = New FrmFiledSetting
        ElseIf iFormKey = 209 Then
            Frm = New FrmField01
        ElseIf iFormKey = 210 Then
            Frm = New FrmField02
        ElseIf iFormKey = 211 Then
            Frm = New FrmField03
        ElseIf iFormKey = 212 Then
            Frm = New FrmSupplier
        ElseIf iFormKey = 213 Then
            Frm = New FrmWB

        ElseIf iFormKey = 301 Then
            Frm = New FrmSlipEntry

        ElseIf iFormKey = 504 Then
            Frm = New FrmAnalysisReports

        ElseIf iFormKey = 604 Then
            Frm = New FrmExportSAPData

        ElseIf iFormKey = 607 Then
            Frm = New FrmDelete_Slip_Data
        ElseIf iFormKey = 608 Then
            Frm = New FrmChange_User_Password
        ElseIf iFormKey = 609 Then
            Frm = New FrmPhoto_Viewer
        ElseIf iFormKey = 610 Then
            Frm = New FrmTicket_Serach
        ElseIf iFormKey = 617 Then
            Frm = New FrmDatabase_Bakup_Config
        ElseIf iFormKey = 620 Then
            Frm = FrmUpdate_Resource_File

        End If

        ' Rights are fetched for the key whether or not a form was built.
        clsMn.GetUserRight(iFormKey)
        Return Frm
    End Function
End Module
End Namespace
