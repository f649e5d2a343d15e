' Shows a form where the user browses three groups of CCTV settings through a tree and saves them.
' Load builds the tree, refreshes values and shows the general group. Selecting a node swaps which
' group box is visible. Saving resets the audit counters and clears a shared failure flag, then
' runs Setting_Save. SaveSetting_Local_CCTV writes one setting at a time as an insert or update
' against the cached DW_Setting_Data, and raises that flag on any failure. Only when the save
' succeeds are the settings reloaded and the application restarted.
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports ZenmeVo.ModVehicleDetection
Imports NPOI.XSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports System.Drawing.Imaging
Imports ZenmeVo.ModSMS_Email
Imports UsrRegister
Imports UsrRegister.ModCRM_Call
Imports System.Reflection

Namespace ZenmeVo
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by SaveSetting_Local_CCTV when a write returns False or throws. btnSave_Click resets it
    ''' before Setting_Save and checks it afterwards, so a single failed row keeps the form open
    ''' instead of restarting.
    ''' </summary>
    Private blnSetting_Write_Failed As Boolean

    ''' <summary>
    ''' Each activation re-registers this form's key, reloads the user's rights for it and calls
    ''' Tool_True_False(False). btnClose_Click calls it with True before closing.
    ''' </summary>
    Private Sub FrmCCTV_Setting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        clsMn.GetUserRight(iFormKey)
        clsMn.Tool_True_False(False)
    End Sub

    ''' <summary>
    ''' Clears the open flag and drops the shared setting tables. Any exception is swallowed, so
    ''' closing always proceeds.
    ''' </summary>
    Private Sub FrmCCTV_Setting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            bln_Is_System_Setting_Open = False
            DsTmp = Nothing
            DwTmp = Nothing

            Ds_Setting_Data = Nothing
            DW_Setting_Data = Nothing

            clsApp = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmCCTV_Setting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Codes 111 to 123 are Keys.Divide and F1 to F12. Escape is also passed to getFunctionKey
        ' before it closes the form below.
        If (e.KeyCode >= 111 And e.KeyCode <= 123) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control as Tab would.
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            btnClose_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub FrmCCTV_Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bln_Is_System_Setting_Open = True

            ' The tree must exist before Visible_Filter runs. Passing Sett_General_Setting makes
            ' the general group the first page shown.
            Create_TreeView()
            Setting_Refresh()
            Visible_Filter(Sett_General_Setting)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' DoEvents lets the progress control paint before the save blocks the UI thread.
            Pr.Visible = True : Application.DoEvents()

            Application.DoEvents()
            btnSave.Enabled = False
            btnClose.Enabled = False

            ' Audit counters start fresh for each save batch.
            iAudit_Pk_Main = 0
            iAudit_Sr_No = 1
            iAudit_Old_Value = ""

            blnSetting_Write_Failed = False
            ' A False return or a raised failure flag restores the buttons and leaves the form
            ' open so the user can retry.
            If Setting_Save() = False Or blnSetting_Write_Failed Then
                Pr.Visible = False
                btnSave.Enabled = True
                btnClose.Enabled = True
                Exit Sub
            End If

            ' After a successful write, settings are reloaded and the program ends. Under a
            ' debugger it exits rather than restarting, because a restart would detach the
            ' debugger.
            Get_CCTV_Loading_Setting()
            If blnActive_Event_Log_Facility_For_This_PC Then
                Event_Log_Write("Changed CCTV Setting and Load Again.")
            End If

            ServerStatus = False

            Pr.Visible = False
            RunApplicationEnd()
            If Debugger.IsAttached Then
                Application.Exit()
            Else
                Application.Restart()
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
            Pr.Visible = False
            btnSave.Enabled = True
            btnClose.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' ToolTip2 acts as a changed marker. "0" or "" skips the write unless blnSave_All_Setting is
    ''' set, and the default "1" always writes.
    ''' </summary>
    Private Sub SaveSetting_Local_CCTV(ByVal SettingName As String, ByVal SettingValue As String, ByVal iSettingType As Integer, Optional ByVal ToolTip2 As String = "1")
        Try

            If (ToolTip2 = "0" Or ToolTip2 = "") And Not blnSave_All_Setting Then
                Exit Sub
            End If

            sQry = ""
            iAudit_Old_Value = ""

            ' The cached rows decide between insert and update. For example, a name with no match
            ' gives Count 0, so a row is inserted with CoCode, UserID and today's date wrapped in
            ' DFStart/DFEnd. Quotes are doubled in the literals.
            DW_Setting_Data.RowFilter = " SettingName = '" & Trim(SettingName) & "' "
            If DW_Setting_Data.Count = 0 Then
                sQry = " Insert Into tblCCTV_Setting ( SettingName, SettingValue, SettingType, CoCode, UserID, EntryDate) " & _
                        "Values ('" & Replace(SettingName, "'", "''") & "', '" & Replace(SettingValue, "'", "''") & "', " & iSettingType & ", " & CoCode & ",  " & UserID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
            Else
                ' The previous value is kept for the audit trail, with a null value becoming "".
                iAudit_Old_Value = IIf(IsDBNull(DW_Setting_Data(0)("SettingValue")), "", DW_Setting_Data(0)("SettingValue"))
                ' An update trims the new value, but an insert stores it untrimmed.
                sQry = " Update tblCCTV_Setting Set SettingValue = '" & Replace(Trim(SettingValue), "'", "''") & "' " & _
                       "Where SettingName ='" & Replace(SettingName, "'", "''") & "' "
            End If

            ' The filter is cleared so later lookups see every cached row.
            DW_Setting_Data.RowFilter = ""

            ' The audit entry below is written even when this query fails.
            If sQry <> "" AndAlso clsConnection.ExicuteNoneQuery(sQry, 3) = False Then blnSetting_Write_Failed = True
            Wait(2)

            Audit_Trail_Save_Setting("System Setting", SettingName, iAudit_Old_Value, SettingValue)

        Catch ex As Exception
            blnSetting_Write_Failed = True
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the cached DwTmp, not the database. An empty table or a missing name returns
    ''' DefaultVal, so GetSetting_Local_CCTV("X") gives "0". An exception returns "".
    ''' </summary>
    Private Function GetSetting_Local_CCTV(ByVal SettingName As String, Optional ByVal DefaultVal As String = "0") As String
        GetSetting_Local_CCTV = ""
        Try
            If DwTmp.Count > 0 Then
                DwTmp.RowFilter = " SettingName='" & SettingName & "' "
                If DwTmp.Count > 0 Then
                    GetSetting_Local_CCTV = DwTmp(0)("SettingValue")
                Else
                    GetSetting_Local_CCTV = DefaultVal
                End If
                DwTmp.RowFilter = ""
            Else
                GetSetting_Local_CCTV = DefaultVal
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            DsTmp = Nothing
            DwTmp = Nothing
            clsMn.Tool_True_False(True)

            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Node keys and text both equal the Sett_ constants, so TrvReports_AfterSelect can pass node
    ''' text straight to Visible_Filter. Image 8 marks the root, and children show image 5 normally
    ''' and 6 when selected.
    ''' </summary>
    Private Sub Create_TreeView()
        Try
            With TrvReports
                .Nodes.Clear()
                .ImageList = ImgList

                .Nodes.Add("Setting", "Setting", 8, 8)
                .Nodes(0).Nodes.Add(Sett_General_Setting, Sett_General_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_CCTV_Setting, Sett_CCTV_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_Other_Setting, Sett_Other_Setting, 5, 6)

                .ExpandAll()
            End With

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            Visible_Filter(TrvReports.SelectedNode.Text.ToString)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' All three groups are hidden first, so only one is ever visible. Text that matches no
    ''' constant falls back to the general group. Selecting the root "Setting" therefore shows the
    ''' general group while the label reads "Setting".
    ''' </summary>
    Private Sub Visible_Filter(ByVal sSelecetdSetting As String)
        Try

            grpGeneral_Setting.Visible = False
            GrpCCTV.Visible = False
            grpOtherSetting.Visible = False

            Dim grpSelectedSetting As GroupBox
            grpSelectedSetting = grpGeneral_Setting
            If Sett_General_Setting = sSelecetdSetting Then
                grpSelectedSetting = grpGeneral_Setting
            ElseIf Sett_CCTV_Setting = sSelecetdSetting Then
                grpSelectedSetting = GrpCCTV
            ElseIf Sett_Other_Setting = sSelecetdSetting Then
                grpSelectedSetting = grpOtherSetting
            End If

            grpSelectedSetting.Visible = True
            grpSelectedSetting.BringToFront()
            ' The group caption is blanked because lblSetting already shows the setting name.
            grpSelectedSetting.Text = ""

            lblSetting.Text = sSelecetdSetting
            lblSetting.BringToFront()

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
