' Handles two jobs of the slip entry form: turning a deduction percentage into a rounded deduction
' weight when Enter is pressed, and running up to four live RTSP camera views through VLC
' controls. The camera path depends on shared state in a set order. Get_RTSP_VLC_Path fills
' sRTSP_VLC_Path, and Get_VLC_Control builds the four controls only if that folder exists, then
' sets bln_VLC_Valid. Login_RTSP starts playback only when bln_VLC_Valid is true, and the four
' double-click handlers share btn4_view's text as the one-view or four-view switch.
Imports UsrRegister
Imports System.IO
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Imports Vlc.DotNet
Imports Vlc.DotNet.Forms
Imports Vlc.DotNet.Core
Imports Vlc.DotNet.Core.Interops
Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Private Sub txtDeduction_Per_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDeduction_Per.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Runs only when both boxes hold something usable; a lone "." is turned away because
            ' CDbl cannot convert it.
            If txtNetWt.Text <> "" And Val(txtNetWt.Text) > 0 And txtDeduction_Per.Text <> "" And txtDeduction_Per.Text <> "." Then
                ' The deduction is kept in whole hundredths of the weight: net 12345 at 2.5 gives
                ' 30862.5, Math.Round rounds the half to even for 30862, and the division below
                ' shows 308.62.
                Dim dDeduction As Double = Math.Round(CDbl(txtNetWt.Text) * CDbl(txtDeduction_Per.Text), 0)
                ' Reset first so a zero or negative result leaves 0 in the box and skips both the
                ' rounding and Check_Deduction_Weight.
                txtDeduction_Wt.Text = 0
                If dDeduction > 0 Then
                    txtDeduction_Wt.Text = dDeduction / 100
                    If blnActive_Round_Deduction Then
                        ' 0, 1 or 2 mean decimal places, so 308.62 becomes 308.6 with 1; 5 and 10
                        ' mean a whole-number step; any other value keeps the two-decimal weight
                        ' and only gets the formatting below.
                        If iRound_Deduction_Weight = 0 Or iRound_Deduction_Weight = 1 Or iRound_Deduction_Weight = 2 Then
                            txtDeduction_Wt.Text = Math.Round(CDbl(txtDeduction_Wt.Text), iRound_Deduction_Weight)
                        ElseIf iRound_Deduction_Weight = 5 Or iRound_Deduction_Weight = 10 Then
                            Dim iWeight As Integer = CInt(Int(txtDeduction_Wt.Text))
                            Dim iRemainder As Integer = iWeight Mod iRound_Deduction_Weight
                            If iRemainder = 0 Then
                                txtDeduction_Wt.Text = iWeight
                            Else
                                ' Step 5 or 10 works on the whole part only. It rounds up to the
                                ' next multiple of the step unless the value is already one.
                                ' Example: 308.62 becomes 308, which gives 310 with step 5 or 10,
                                ' and 303 gives 305 with step 5. 300 stays 300.
                                txtDeduction_Wt.Text = iWeight - iRemainder + iRound_Deduction_Weight
                            End If
                        End If
                        ' Formatting with sFormat runs after every rounding mode, including
                        ' unlisted ones, and is skipped when the result is 0 so the box keeps a
                        ' bare 0.
                        If txtDeduction_Wt.Text <> "" And Not CDbl(txtDeduction_Wt.Text) = 0 Then txtDeduction_Wt.Text = Format(CDbl(txtDeduction_Wt.Text), sFormat)
                    End If
                    ' Called only when the computed deduction is above zero, after the box holds
                    ' its final rounded and formatted value.
                    Check_Deduction_Weight()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the status message for the MDI status bar. It starts as "MSG :- " and is replaced by
    ''' the blank-link message when an active camera has an empty link. If bln_VLC_Valid is false it
    ''' returns "MSG :- " at once, without touching the cameras, the status bar or bln_Login_Status.
    ''' </summary>
    Public Function Login_RTSP(ByVal VLC1 As VlcControl, ByVal VLC2 As VlcControl, ByVal VLC3 As VlcControl, ByVal VLC4 As VlcControl) As String
        Login_RTSP = ""
        Try
            Dim objAPPSetting As New clsApplicationSetting
            Dim RTSPPath As String
            RTSPPath = "rtsp://192.168.1.171:554/Streaming/Channels/101?transportmode=unicast&profile=Profile_1"
            Login_RTSP = "MSG :- "
            If bln_VLC_Valid = False Then Exit Function
            If bln_Active_First_Camera Then
                ' Each active camera reads its own key in sSection_Name, with a built-in link
                ' passed as the default value; cameras whose flag is off are neither read nor
                ' started.
                RTSPPath = objAPPSetting.INIRead("", sSection_Name, "RTSPCamera_Link1", "rtsp://192.168.1.171:554/Streaming/Channels/101?transportmode=unicast&profile=Profile_1")
                ' The message is set, and an empty link is not passed to New Uri, so the later
                ' cameras still start and bln_Login_Status is still set.
                If RTSPPath = "" Then Login_RTSP = "CCTV RTSP Link Field Should Not Blank Allow."
                ' Aspect ratio is taken from the control's pixel size at this moment, so a 203 by
                ' 223 control gets "203:223".
                VLC1.Video.AspectRatio = VLC1.Width.ToString + ":" + VLC1.Height.ToString
                If RTSPPath <> "" Then
                    VLC1.SetMedia(New Uri(RTSPPath))
                    VLC1.Play()
                End If
            End If
            If bln_Active_Second_Camera Then
                RTSPPath = objAPPSetting.INIRead("", sSection_Name, "RTSPCamera_Link2", "rtsp://192.168.1.172:554/Streaming/Channels/101?transportmode=unicast&profile=Profile_1")
                If RTSPPath = "" Then Login_RTSP = "CCTV RTSP Link Field Should Not Blank Allow."
                VLC2.Video.AspectRatio = VLC2.Width.ToString + ":" + VLC2.Height.ToString
                If RTSPPath <> "" Then
                    VLC2.SetMedia(New Uri(RTSPPath))
                    VLC2.Play()
                End If
            End If
            If bln_Active_Third_Camera Then
                RTSPPath = objAPPSetting.INIRead("", sSection_Name, "RTSPCamera_Link3", "rtsp://192.168.1.173:554/Streaming/Channels/101?transportmode=unicast&profile=Profile_1")
                If RTSPPath = "" Then Login_RTSP = "CCTV RTSP Link Field Should Not Blank Allow."
                VLC3.Video.AspectRatio = VLC3.Width.ToString + ":" + VLC3.Height.ToString
                If RTSPPath <> "" Then
                    VLC3.SetMedia(New Uri(RTSPPath))
                    VLC3.Play()
                End If
            End If
            If bln_Active_Four_Camera Then
                RTSPPath = objAPPSetting.INIRead("", sSection_Name, "RTSPCamera_Link4", "rtsp://192.168.1.174:554/Streaming/Channels/101?transportmode=unicast&profile=Profile_1")
                If RTSPPath = "" Then Login_RTSP = "CCTV RTSP Link Field Should Not Blank Allow."
                VLC4.Video.AspectRatio = VLC4.Width.ToString + ":" + VLC4.Height.ToString
                If RTSPPath <> "" Then
                    VLC4.SetMedia(New Uri(RTSPPath))
                    VLC4.Play()
                End If
            End If
            ' Login_RTSP is never empty at this point, so the message goes to the event log
            ' whenever the per-PC log flag is on.
            If Login_RTSP <> "" Then If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write(Login_RTSP)
            ' Set even when some links were blank; it is skipped only by the early exit above or
            ' by an exception.
            bln_Login_Status = True
            MDI.StatusBar.Items("MSG").Text = Login_RTSP
            objAPPSetting = Nothing
        Catch ex As Exception
            ' Failures such as a malformed link rejected by New Uri land here, leaving
            ' bln_Login_Status and the status bar unchanged and returning whatever message was
            ' built so far.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.Information, True)
        End Try
    End Function
    ''' <summary>
    ''' Toggles between one enlarged view and the 2x2 grid, using btn4_view's text as the shared
    ''' mode flag. "4 View" enlarges this control at the grid's top-left corner (844, 41) and brings
    ''' it to the front, and "1 View" shrinks it back to quad size. Any other button text does
    ''' nothing.
    ''' </summary>
    Private Sub VlcControl1_DoubleClick(sender As System.Object, e As System.EventArgs)
        If btn4_view.Text = "4 View" Then
            VlcControl1.Top = 41
            VlcControl1.Left = 844
            VlcControl1.Width = i1_View_Width
            VlcControl1.Height = i1_View_Height
            VlcControl1.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            VlcControl1.Width = i4_View_Width
            VlcControl1.Height = i4_View_Height
            VlcControl1.Top = 41
            VlcControl1.Left = 844
            btn4_view.Text = "4 View"
        End If

    End Sub
    ''' <summary>
    ''' Same toggle as VlcControl1; when restoring, this control goes back to its grid cell at
    ''' (1053, 41), where Get_VLC_Control placed it.
    ''' </summary>
    Private Sub VlcControl2_DoubleClick(sender As System.Object, e As System.EventArgs)
        If btn4_view.Text = "4 View" Then
            VlcControl2.Top = 41
            VlcControl2.Left = 844
            VlcControl2.Width = i1_View_Width
            VlcControl2.Height = i1_View_Height
            VlcControl2.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            VlcControl2.Width = i4_View_Width
            VlcControl2.Height = i4_View_Height
            VlcControl2.Top = 41
            VlcControl2.Left = 1053
            btn4_view.Text = "4 View"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle; restoring puts this control back at its grid cell (844, 270).
    ''' </summary>
    Private Sub VlcControl3_DoubleClick(sender As System.Object, e As System.EventArgs)
        If btn4_view.Text = "4 View" Then
            VlcControl3.Top = 41
            VlcControl3.Left = 844
            VlcControl3.Width = i1_View_Width
            VlcControl3.Height = i1_View_Height
            VlcControl3.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            VlcControl3.Width = i4_View_Width
            VlcControl3.Height = i4_View_Height
            VlcControl3.Top = 270
            VlcControl3.Left = 844
            btn4_view.Text = "4 View"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle; restoring puts this control back at its grid cell (1053, 270).
    ''' </summary>
    Private Sub VlcControl4_DoubleClick(sender As System.Object, e As System.EventArgs)
        If btn4_view.Text = "4 View" Then
            VlcControl4.Top = 41
            VlcControl4.Left = 844
            VlcControl4.Width = i1_View_Width
            VlcControl4.Height = i1_View_Height
            VlcControl4.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            VlcControl4.Width = i4_View_Width
            VlcControl4.Height = i4_View_Height
            VlcControl4.Top = 270
            VlcControl4.Left = 1053
            btn4_view.Text = "4 View"
        End If
    End Sub
    ''' <summary>
    ''' Resolves the VLC native library folder and caches it in sRTSP_VLC_Path; once that is set,
    ''' later calls return it without reading the INI. The folder is lib\win-x86 for a 32-bit
    ''' process (IntPtr.Size 4) and lib\win-x64 otherwise. Any exception is swallowed and an empty
    ''' string is returned.
    ''' </summary>
    Private Function Get_RTSP_VLC_Path() As String
        Get_RTSP_VLC_Path = ""
        Try
            If sRTSP_VLC_Path = "" Then
                If Debugger.IsAttached Then
                    Dim ObjApp As New clsApplicationSetting
                    ' Under a debugger the startup folder is not used. The base folder comes from
                    ' the vlc_path_debugger key, and the operator is prompted to store it while
                    ' the key is empty.
                    If ObjApp.INIRead("", sSection_Name, "vlc_path_debugger", "") = "" Then ObjApp.INIWrite("", sSection_Name, "vlc_path_debugger", InputBox("Enter vlc folder path", "Enter vlc folder path"))
                    sRTSP_VLC_Path = ObjApp.INIRead("", sSection_Name, "vlc_path_debugger", "") + "\" + Path.Combine("lib", If(IntPtr.Size = 4, "win-x86", "win-x64"))
                    ObjApp = Nothing
                Else
                    ' Normal runs expect the library beside the executable, e.g. StartupPath +
                    ' "\lib\win-x64" in a 64-bit process. They fall back to the same INI key and
                    ' prompt only when that folder does not exist.
                    sRTSP_VLC_Path = Application.StartupPath + "\" + Path.Combine("lib", If(IntPtr.Size = 4, "win-x86", "win-x64"))
                    If Not Directory.Exists(sRTSP_VLC_Path) Then
                        Dim ObjApp As New clsApplicationSetting
                        If ObjApp.INIRead("", sSection_Name, "vlc_path_debugger", "") = "" Then ObjApp.INIWrite("", sSection_Name, "vlc_path_debugger", InputBox("Enter vlc folder path", "Enter vlc folder path"))
                        sRTSP_VLC_Path = ObjApp.INIRead("", sSection_Name, "vlc_path_debugger", "") + "\" + Path.Combine("lib", If(IntPtr.Size = 4, "win-x86", "win-x64"))
                        ObjApp = Nothing
                    End If
                End If
            End If
            Get_RTSP_VLC_Path = sRTSP_VLC_Path
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shared by all four controls; it points VLC at sRTSP_VLC_Path only when that folder exists
    ''' and otherwise leaves the event's directory unset.
    ''' </summary>
    Private Sub VlcControl_VlcLibDirectoryNeeded(ByVal sender As Object, ByVal e As Vlc.DotNet.Forms.VlcLibDirectoryNeededEventArgs)
        Try
            If Directory.Exists(sRTSP_VLC_Path) Then e.VlcLibDirectory = New IO.DirectoryInfo(sRTSP_VLC_Path)

        Catch ex As Exception
            MessageBox.Show("RTSP File Nor Found..")

        End Try

    End Sub
    ''' <summary>
    ''' Builds the four VLC controls in code, so they exist only when the library folder exists; on
    ''' success bln_VLC_Valid becomes true, which Login_RTSP checks before playing anything.
    ''' Controls for inactive cameras are still created but hidden.
    ''' </summary>
    Private Sub Get_VLC_Control()

        Dim VLC_PATH As String = ""
        Try
            ' Reads the cached folder directly, so Get_RTSP_VLC_Path must have run first; an empty
            ' value fails Directory.Exists and no controls are made.
            VLC_PATH = sRTSP_VLC_Path
            Me.SuspendLayout()
            If Directory.Exists(VLC_PATH) Then


                'VlcControl1
                Me.VlcControl1 = New Vlc.DotNet.Forms.VlcControl()
                Me.VlcControl1.BackColor = System.Drawing.Color.Black
                ' The four controls form a 2x2 grid of 203 by 223 cells at x 844 and 1053, y 41
                ' and 270; the double-click handlers restore to these same positions.
                Me.VlcControl1.Location = New System.Drawing.Point(844, 41)
                Me.VlcControl1.Name = "VlcControl1"
                Me.VlcControl1.Size = New System.Drawing.Size(203, 223)
                Me.VlcControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
                Me.VlcControl1.Spu = -1
                Me.VlcControl1.TabIndex = 43
                Me.VlcControl1.Text = "VlcControl1"
                ' Left empty so the library folder is supplied through the VlcLibDirectoryNeeded
                ' handler attached below.
                Me.VlcControl1.VlcLibDirectory = Nothing
                Me.VlcControl1.VlcMediaplayerOptions = Nothing
                Me.Controls.Add(VlcControl1)
                ' ActiveControl is reassigned for each control, so VlcControl4 ends up active.
                Me.ActiveControl = VlcControl1
                If bln_Active_First_Camera = False Then VlcControl1.Visible = False 'CCTV Camera 1 OFF
                ' Handlers are attached before BeginInit/EndInit so the folder handler is in place
                ' when initialization completes.
                AddHandler VlcControl1.VlcLibDirectoryNeeded, AddressOf VlcControl_VlcLibDirectoryNeeded
                AddHandler VlcControl1.DoubleClick, AddressOf VlcControl1_DoubleClick 'For Full Screen or Restore VLC screen for Operator Click'
                CType(Me.VlcControl1, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.VlcControl1, System.ComponentModel.ISupportInitialize).EndInit()


                'VlcControl2
                Me.VlcControl2 = New Vlc.DotNet.Forms.VlcControl()
                Me.VlcControl2.BackColor = System.Drawing.Color.Black
                Me.VlcControl2.Location = New System.Drawing.Point(1053, 41)
                Me.VlcControl2.Name = "VlcControl2"
                Me.VlcControl2.Size = New System.Drawing.Size(203, 223)
                Me.VlcControl2.ImeMode = System.Windows.Forms.ImeMode.NoControl
                Me.VlcControl2.Spu = -1
                Me.VlcControl2.TabIndex = 44
                Me.VlcControl2.Text = "VlcControl2"
                Me.VlcControl2.VlcLibDirectory = Nothing
                Me.VlcControl2.VlcMediaplayerOptions = Nothing
                Me.Controls.Add(VlcControl2)
                Me.ActiveControl = VlcControl2
                If bln_Active_Second_Camera = False Then VlcControl2.Visible = False
                AddHandler VlcControl2.VlcLibDirectoryNeeded, AddressOf VlcControl_VlcLibDirectoryNeeded
                AddHandler VlcControl2.DoubleClick, AddressOf VlcControl2_DoubleClick 'For Full Screen or Restore VLC screen for Operator Click'
                CType(Me.VlcControl2, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.VlcControl2, System.ComponentModel.ISupportInitialize).EndInit()

                'VlcControl3
                Me.VlcControl3 = New Vlc.DotNet.Forms.VlcControl()
                Me.VlcControl3.BackColor = System.Drawing.Color.Black
                Me.VlcControl3.Location = New System.Drawing.Point(844, 270)
                Me.VlcControl3.Name = "VlcControl3"
                Me.VlcControl3.Size = New System.Drawing.Size(203, 223)
                Me.VlcControl3.ImeMode = System.Windows.Forms.ImeMode.NoControl
                Me.VlcControl3.Spu = -1
                Me.VlcControl3.TabIndex = 45
                Me.VlcControl3.Text = "VlcControl3"
                Me.VlcControl3.VlcLibDirectory = Nothing
                Me.VlcControl3.VlcMediaplayerOptions = Nothing
                Me.Controls.Add(VlcControl3)
                Me.ActiveControl = VlcControl3
                If bln_Active_Third_Camera = False Then VlcControl3.Visible = False
                AddHandler VlcControl3.VlcLibDirectoryNeeded, AddressOf VlcControl_VlcLibDirectoryNeeded
                AddHandler VlcControl3.DoubleClick, AddressOf VlcControl3_DoubleClick 'For Full Screen or Restore VLC screen for Operator Click'
                CType(Me.VlcControl3, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.VlcControl3, System.ComponentModel.ISupportInitialize).EndInit()

                'VlcControl4
                Me.VlcControl4 = New Vlc.DotNet.Forms.VlcControl()
                Me.VlcControl4.BackColor = System.Drawing.Color.Black
                Me.VlcControl4.Location = New System.Drawing.Point(1053, 270)
                Me.VlcControl4.Name = "VlcControl4"
                Me.VlcControl4.Size = New System.Drawing.Size(203, 223)
                Me.VlcControl4.ImeMode = System.Windows.Forms.ImeMode.NoControl
                Me.VlcControl4.Spu = -1
                Me.VlcControl4.TabIndex = 46
                Me.VlcControl4.Text = "VlcControl4"
                Me.VlcControl4.VlcLibDirectory = Nothing
                Me.VlcControl4.VlcMediaplayerOptions = Nothing
                Me.Controls.Add(VlcControl4)
                Me.ActiveControl = VlcControl4
                If bln_Active_Four_Camera = False Then VlcControl4.Visible = False
                AddHandler VlcControl4.VlcLibDirectoryNeeded, AddressOf VlcControl_VlcLibDirectoryNeeded
                AddHandler VlcControl4.DoubleClick, AddressOf VlcControl4_DoubleClick 'For Full Screen or Restore VLC screen for Operator Click'
                CType(Me.VlcControl4, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.VlcControl4, System.ComponentModel.ISupportInitialize).EndInit()
                ' Set only after all four controls are built; an exception partway through skips
                ' it.
                bln_VLC_Valid = True
            Else
                ' With no library folder no controls are created, bln_VLC_Valid is not set here,
                ' and Login_RTSP will not start any camera.
                MsgBox("Check Your VLC File Path")
            End If
            Me.ResumeLayout()
        Catch ex As Exception
            ' Repeated here because the exception skips the ResumeLayout above, which would
            ' otherwise leave the form's layout suspended.
            Me.ResumeLayout()
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.Information, True)
            MDI.StatusBar.Items("MSG").Text = "Check Your VLC File Path"
        End Try
    End Sub
End Class
End Namespace
