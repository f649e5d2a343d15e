Imports UsrRegister
Imports System.IO
Imports System.Reflection

Namespace ZenmeVo
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the stored CCTV settings: tblCCTV_Setting rows for this company and the INI keys
    ''' Setting_Save writes, with the same defaults ModCCTV uses when it reads them.
    ''' </summary>
    Private Function Setting_Refresh() As Boolean
        ' Returns True only when every step below finishes. The Load handler ignores the result,
        ' and an exception is logged, leaving whatever controls were already filled as they are.
        Setting_Refresh = False
        Try
            ' DsTmp and DwTmp are rebuilt before any lookup, because GetSetting_Local_CCTV filters
            ' DwTmp and would otherwise read stale rows or a view released by Close.
            DsTmp = New DataSet
            sQry = " Select * From tblCCTV_Setting Where CoCode = " & CoCode & ""
            DsTmp = clsConnection.FillDataTable(sQry, "tbl", DsTmp, 3, True)
            DwTmp = New DataView(DsTmp.Tables("tbl"))

            ' Database flags use Val(...) <> 0, so any non-zero number such as "1" or "2" checks
            ' the box. Text Val cannot read, for example "yes", gives 0 and leaves it unchecked.
            chkEnable_Photo_Viewer.Checked = Val(GetSetting_Local_CCTV("Enable_Photo_Viewer", "0")) <> 0
            chkCompress_Image_File.Checked = Val(GetSetting_Local_CCTV("Compress_Image_File", "0")) <> 0
            chkActive_Image_Capture_Mandatory_CAM1.Checked = Val(GetSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM1", "0")) <> 0
            chkActive_Image_Capture_Mandatory_CAM2.Checked = Val(GetSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM2", "0")) <> 0
            chkActive_Image_Capture_Mandatory_CAM3.Checked = Val(GetSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM3", "0")) <> 0
            chkActive_Image_Capture_Mandatory_CAM4.Checked = Val(GetSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM4", "0")) <> 0
            ' Snap_Delay is shown as stored text without Val, so a stored value is displayed
            ' exactly as it is, digits or not.
            txtSnap_Delay.Text = GetSetting_Local_CCTV("Snap_Delay", "150000")
            chkActive_Vehicle_Image_Attached_On_Email.Checked = Val(GetSetting_Local_CCTV("Active_Vehicle_Image_Attached_On_Email", "0")) <> 0
            chkActive_Vehicle_Both_Image_Attached_On_Email.Checked = Val(GetSetting_Local_CCTV("Active_Vehicle_Both_Image_Attached_On_Email", "0")) <> 0

            ' Everything in this block comes from the INI section sSection_Name, not
            ' tblCCTV_Setting, so CoCode plays no part in these values.
            With clsApp
                ' INI flags here use = 1 rather than <> 0, so a stored "2" leaves these boxes
                ' unchecked. The database flags above and Is_CCTV_Enable below would treat "2" as
                ' checked.
                chkActive_Cam1_Crop_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_Cam1_Crop_Facility", "0")) = 1
                chkActive_Cam2_Crop_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_Cam2_Crop_Facility", "0")) = 1
                chkActive_Cam3_Crop_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_Cam3_Crop_Facility", "0")) = 1
                chkActive_Cam4_Crop_Facility.Checked = Val(.INIRead("", sSection_Name, "Active_Cam4_Crop_Facility", "0")) = 1
                chkCompress_Cam1_Crop_Image.Checked = Val(.INIRead("", sSection_Name, "Compress_Cam1_Crop_Image", "0")) = 1
                chkCompress_Cam2_Crop_Image.Checked = Val(.INIRead("", sSection_Name, "Compress_Cam2_Crop_Image", "0")) = 1
                chkCompress_Cam3_Crop_Image.Checked = Val(.INIRead("", sSection_Name, "Compress_Cam3_Crop_Image", "0")) = 1
                chkCompress_Cam4_Crop_Image.Checked = Val(.INIRead("", sSection_Name, "Compress_Cam4_Crop_Image", "0")) = 1

                ' A missing key counts as 1. Any value that is neither IP_Camera nor RTSP,
                ' including 0 or unreadable text, selects DVR. When this changes a radio button's
                ' state, Show_Connection_Type runs and shows the matching settings group.
                Select Case Val(.INIRead("", sSection_Name, "CCTV_Connection_Type", "1"))
                    Case CCTV_Connectivity_Type.IP_Camera
                        OpsIP_Camera.Checked = True
                    Case CCTV_Connectivity_Type.RTSP
                        opsRTSP.Checked = True
                    Case Else
                        OpsDVR.Checked = True
                End Select

                ' Each INIRead default here is the same value btnRestore_Default_Click puts back.
                ' Keep the two lists in step when one changes.
                txtDVR_IP.Text = .INIRead("", sSection_Name, "DVR_IP", "192.168.1.250")
                txtDVR_Port.Text = .INIRead("", sSection_Name, "DVR_Port", "8000")
                txtDVR_User_Name.Text = .INIRead("", sSection_Name, "DVR_User_Name", "admin")
                txtDVR_Password.Text = .INIRead("", sSection_Name, "DVR_Password", "12345")
                chkActive_First_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_First_Camera", "0")) = 1
                chkActive_Second_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Second_Camera", "0")) = 1
                chkActive_Third_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Third_Camera", "0")) = 1
                chkActive_Four_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Four_Camera", "0")) = 1
                ' Channel numbers pass through Val before display, so stored text such as "3a" is
                ' shown as 3 and a non-numeric entry is shown as 0.
                txtChanel_No_1.Text = Val(.INIRead("", sSection_Name, "Chanel_No_1", "1"))
                txtChanel_No_2.Text = Val(.INIRead("", sSection_Name, "Chanel_No_2", "2"))
                txtChanel_No_3.Text = Val(.INIRead("", sSection_Name, "Chanel_No_3", "3"))
                txtChanel_No_4.Text = Val(.INIRead("", sSection_Name, "Chanel_No_4", "4"))

                ' Unlike its neighbours, this flag uses <> 0, matching the database flags.
                chkIs_CCTV_Enable.Checked = Val(.INIRead("", sSection_Name, "Is_CCTV_Enable", "0")) <> 0
                txtCCTV_File_Path.Text = .INIRead("", sSection_Name, "CCTV_File_Path", "")
                ' Defaults to "1", so with no key the date-wise folder option starts checked. It
                ' is the only checkbox here whose missing key turns it on.
                chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Checked = Val(.INIRead("", sSection_Name, "Active_Auto_Store_Image_File_In_Date_Wise_Folder", "1")) <> 0

                chkActive_First_IP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_First_IP_Camera", "0")) = 1
                chkActive_Second_IP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Second_IP_Camera", "0")) = 1
                chkActive_Third_IP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Third_IP_Camera", "0")) = 1
                chkActive_Four_IP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Four_IP_Camera", "0")) = 1
                txtIPCamera_IP1.Text = .INIRead("", sSection_Name, "IPCamera_IP1", "192.168.1.250")
                txtIPCamera_IP2.Text = .INIRead("", sSection_Name, "IPCamera_IP2", "192.168.1.251")
                txtIPCamera_IP3.Text = .INIRead("", sSection_Name, "IPCamera_IP3", "192.168.1.252")
                txtIPCamera_IP4.Text = .INIRead("", sSection_Name, "IPCamera_IP4", "192.168.1.253")
                txtIPCamera_Port1.Text = .INIRead("", sSection_Name, "IPCamera_Port1", "8000")
                txtIPCamera_Port2.Text = .INIRead("", sSection_Name, "IPCamera_Port2", "8000")
                txtIPCamera_Port3.Text = .INIRead("", sSection_Name, "IPCamera_Port3", "8000")
                txtIPCamera_Port4.Text = .INIRead("", sSection_Name, "IPCamera_Port4", "8000")
                txtIPCamera_User1.Text = .INIRead("", sSection_Name, "IPCamera_User1", "admin")
                txtIPCamera_User2.Text = .INIRead("", sSection_Name, "IPCamera_User2", "admin")
                txtIPCamera_User3.Text = .INIRead("", sSection_Name, "IPCamera_User3", "admin")
                txtIPCamera_User4.Text = .INIRead("", sSection_Name, "IPCamera_User4", "admin")
                txtIPCamera_Pass1.Text = .INIRead("", sSection_Name, "IPCamera_Pass1", "12345")
                txtIPCamera_Pass2.Text = .INIRead("", sSection_Name, "IPCamera_Pass2", "12345")
                txtIPCamera_Pass3.Text = .INIRead("", sSection_Name, "IPCamera_Pass3", "12345")
                txtIPCamera_Pass4.Text = .INIRead("", sSection_Name, "IPCamera_Pass4", "12345")

                chkActive_First_RTSP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_First_RTSP_Camera", "0")) = 1
                chkActive_Second_RTSP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Second_RTSP_Camera", "0")) = 1
                chkActive_Third_RTSP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Third_RTSP_Camera", "0")) = 1
                chkActive_Four_RTSP_Camera.Checked = Val(.INIRead("", sSection_Name, "Active_Four_RTSP_Camera", "0")) = 1
                ' RTSP links default to empty text, so a camera with no link shows a blank box
                ' rather than a sample address.
                txtRTSPCamera_Link1.Text = .INIRead("", sSection_Name, "RTSPCamera_Link1", "")
                txtRTSPCamera_Link2.Text = .INIRead("", sSection_Name, "RTSPCamera_Link2", "")
                txtRTSPCamera_Link3.Text = .INIRead("", sSection_Name, "RTSPCamera_Link3", "")
                txtRTSPCamera_Link4.Text = .INIRead("", sSection_Name, "RTSPCamera_Link4", "")
            End With

            ' Reached only when every read above succeeded. After an exception lblCCTV_License
            ' keeps its earlier text and the function returns False.
            Show_CCTV_License()
            Setting_Refresh = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function

    Private Sub Show_CCTV_License()
        ' The label follows Is_CCTV_License_Enable only when this runs, which is at refresh and
        ' after btnActive_CCTV_Click.
        lblCCTV_License.Text = IIf(Is_CCTV_License_Enable, "Active", "Not Active")
    End Sub

    ''' <summary>
    ''' Any of the three CheckedChanged events recomputes all three groups from the current button
    ''' states, so the order in which the events fire does not change the result.
    ''' </summary>
    Private Sub Show_Connection_Type(sender As Object, e As EventArgs) Handles OpsDVR.CheckedChanged, OpsIP_Camera.CheckedChanged, opsRTSP.CheckedChanged
        grpDVR_Setting.Visible = OpsDVR.Checked
        GrpIPCamera_Setting.Visible = OpsIP_Camera.Checked
        grpRTSP_Camera_Setting.Visible = opsRTSP.Checked
    End Sub

#Region "Changed Setting Flags"
    ' A control whose ToolTip2 text is "1" is written by Setting_Save.
    Private Sub All_CheckBox_Click(sender As System.Object, e As System.EventArgs) Handles chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Click,
            chkActive_Cam1_Crop_Facility.Click, chkActive_Cam2_Crop_Facility.Click, chkActive_Cam3_Crop_Facility.Click, chkActive_Cam4_Crop_Facility.Click,
            chkActive_First_Camera.Click, chkActive_Second_Camera.Click, chkActive_Third_Camera.Click, chkActive_Four_Camera.Click,
            chkActive_First_IP_Camera.Click, chkActive_Second_IP_Camera.Click, chkActive_Third_IP_Camera.Click, chkActive_Four_IP_Camera.Click,
            chkActive_First_RTSP_Camera.Click, chkActive_Second_RTSP_Camera.Click, chkActive_Third_RTSP_Camera.Click, chkActive_Four_RTSP_Camera.Click,
            chkActive_Image_Capture_Mandatory_CAM1.Click, chkActive_Image_Capture_Mandatory_CAM2.Click, chkActive_Image_Capture_Mandatory_CAM3.Click,
            chkActive_Image_Capture_Mandatory_CAM4.Click, chkActive_Vehicle_Both_Image_Attached_On_Email.Click, chkActive_Vehicle_Image_Attached_On_Email.Click,
            chkCompress_Cam1_Crop_Image.Click, chkCompress_Cam2_Crop_Image.Click, chkCompress_Cam3_Crop_Image.Click, chkCompress_Cam4_Crop_Image.Click,
            chkCompress_Image_File.Click, chkEnable_Photo_Viewer.Click, chkIs_CCTV_Enable.Click

        ' Click fires for user clicks but not when code sets Checked. Setting_Refresh and Restore
        ' Default therefore never mark a box, and only boxes the user touched get the "1" flag
        ' that tells Setting_Save to write them.
        Dim ochk As CheckBox = sender : ToolTip2.SetToolTip(ochk, "1") : ochk = Nothing
    End Sub

    Private Sub AllTextbox_Validated(sender As System.Object, e As System.EventArgs) Handles txtCCTV_File_Path.Validated, txtSnap_Delay.Validated,
            txtChanel_No_1.Validated, txtChanel_No_2.Validated, txtChanel_No_3.Validated, txtChanel_No_4.Validated,
            txtDVR_IP.Validated, txtDVR_Password.Validated, txtDVR_Port.Validated, txtDVR_User_Name.Validated,
            txtIPCamera_IP1.Validated, txtIPCamera_IP2.Validated, txtIPCamera_IP3.Validated, txtIPCamera_IP4.Validated,
            txtIPCamera_Pass1.Validated, txtIPCamera_Pass2.Validated, txtIPCamera_Pass3.Validated, txtIPCamera_Pass4.Validated,
            txtIPCamera_Port1.Validated, txtIPCamera_Port2.Validated, txtIPCamera_Port3.Validated, txtIPCamera_Port4.Validated,
            txtIPCamera_User1.Validated, txtIPCamera_User2.Validated, txtIPCamera_User3.Validated, txtIPCamera_User4.Validated,
            txtRTSPCamera_Link1.Validated, txtRTSPCamera_Link2.Validated, txtRTSPCamera_Link3.Validated, txtRTSPCamera_Link4.Validated

        ' Validated fires when focus leaves the box, whether or not the text changed. Merely
        ' tabbing through a textbox marks it for saving.
        Dim otxt As Control = sender : ToolTip2.SetToolTip(otxt, "1") : otxt = Nothing
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked. At Load, Setting_Refresh sets this box
    ''' before it reads chkIs_CCTV_Enable, so the test below sees that box's designer state. The
    ''' tblMenu update happens at once, not at Save, and Close does not undo it.
    ''' </summary>
    Private Sub chkEnable_Photo_Viewer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnable_Photo_Viewer.CheckedChanged
        Try
            ' The photo viewer menu (609) is shown in user rights only while CCTV is enabled.
            If chkIs_CCTV_Enable.Checked = True Then
                Dim Cmd As New SqlClient.SqlCommand(" Update tblMenu Set MnShowFormInUserRight = @MnShowFormInUserRight Where MnKey = 609 ")
                ' CheckState converts to 0 for Unchecked, 1 for Checked and 2 for Indeterminate.
                ' Any failure of this update is dropped without logging.
                Cmd.Parameters.AddWithValue("@MnShowFormInUserRight", CInt(chkEnable_Photo_Viewer.CheckState))
                clsConnection.Excute_SP(Cmd, 3, False)
                Cmd = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnCCTV_Browse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCCTV_Browse.Click
        Try
            Dim oFD As New FolderBrowserDialog
            ' Browsing starts from the current path when one is set. Otherwise the dialog uses its
            ' own starting folder.
            If txtCCTV_File_Path.Text <> "" Then oFD.SelectedPath = txtCCTV_File_Path.Text
            If oFD.ShowDialog() = DialogResult.OK Then
                txtCCTV_File_Path.Text = oFD.SelectedPath
                ' Setting Text from code raises no Validated event, so the path is marked for
                ' saving here by hand. Cancelling the dialog leaves both the text and the flag
                ' unchanged.
                ToolTip2.SetToolTip(txtCCTV_File_Path, "1")
            End If
            oFD = Nothing
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the vendor's registration code through the CCTV licence routine, which alone decides
    ''' whether CCTV is licensed.
    ''' </summary>
    Private Sub btnActive_CCTV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActive_CCTV.Click
        Try
            CCTV_License_Checking_3_12("Active")
            ' The label is refreshed whether or not activation succeeded, so it always shows the
            ' licence state after the attempt.
            Show_CCTV_License()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Puts back the values ModCCTV uses when nothing is stored; the next Save writes them all.
    ''' </summary>
    Private Sub btnRestore_Default_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore_Default.Click
        Try
            ' Answering No changes nothing. Yes changes only the controls; tblCCTV_Setting and the
            ' INI file stay untouched until Save, and closing the form instead discards the reset.
            If MsgBox("Are You Sure To Restore Default CCTV Setting ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Unchecking this box raises its CheckedChanged. When chkIs_CCTV_Enable is checked,
            ' tblMenu is updated immediately, before any Save. chkIs_CCTV_Enable itself is not
            ' reset by this routine.
            chkEnable_Photo_Viewer.Checked = False
            chkCompress_Image_File.Checked = False
            ' These assignments raise CheckedChanged but not Click, so no box receives the "1"
            ' tooltip flag. blnSave_All_Setting, set at the end, is what makes Setting_Save write
            ' them.
            For Each ochk As CheckBox In New CheckBox() {chkActive_Image_Capture_Mandatory_CAM1, chkActive_Image_Capture_Mandatory_CAM2,
                                                        chkActive_Image_Capture_Mandatory_CAM3, chkActive_Image_Capture_Mandatory_CAM4,
                                                        chkActive_Vehicle_Image_Attached_On_Email, chkActive_Vehicle_Both_Image_Attached_On_Email,
                                                        chkActive_Cam1_Crop_Facility, chkActive_Cam2_Crop_Facility, chkActive_Cam3_Crop_Facility, chkActive_Cam4_Crop_Facility,
                                                        chkCompress_Cam1_Crop_Image, chkCompress_Cam2_Crop_Image, chkCompress_Cam3_Crop_Image, chkCompress_Cam4_Crop_Image,
                                                        chkActive_First_Camera, chkActive_Second_Camera, chkActive_Third_Camera, chkActive_Four_Camera,
                                                        chkActive_First_IP_Camera, chkActive_Second_IP_Camera, chkActive_Third_IP_Camera, chkActive_Four_IP_Camera,
                                                        chkActive_First_RTSP_Camera, chkActive_Second_RTSP_Camera, chkActive_Third_RTSP_Camera, chkActive_Four_RTSP_Camera}
                ochk.Checked = False
            Next
            txtSnap_Delay.Text = "150000"
            ' Checking DVR raises CheckedChanged, so Show_Connection_Type switches the visible
            ' group to the DVR settings.
            OpsDVR.Checked = True
            txtDVR_IP.Text = "192.168.1.250" : txtDVR_Port.Text = "8000" : txtDVR_User_Name.Text = "admin" : txtDVR_Password.Text = "12345"
            txtChanel_No_1.Text = "1" : txtChanel_No_2.Text = "2" : txtChanel_No_3.Text = "3" : txtChanel_No_4.Text = "4"
            txtCCTV_File_Path.Text = ""
            chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.Checked = True
            txtIPCamera_IP1.Text = "192.168.1.250" : txtIPCamera_IP2.Text = "192.168.1.251" : txtIPCamera_IP3.Text = "192.168.1.252" : txtIPCamera_IP4.Text = "192.168.1.253"
            For Each otxt As Control In New Control() {txtIPCamera_Port1, txtIPCamera_Port2, txtIPCamera_Port3, txtIPCamera_Port4}
                otxt.Text = "8000"
            Next
            For Each otxt As Control In New Control() {txtIPCamera_User1, txtIPCamera_User2, txtIPCamera_User3, txtIPCamera_User4}
                otxt.Text = "admin"
            Next
            For Each otxt As Control In New Control() {txtIPCamera_Pass1, txtIPCamera_Pass2, txtIPCamera_Pass3, txtIPCamera_Pass4}
                otxt.Text = "12345"
            Next
            txtRTSPCamera_Link1.Text = "" : txtRTSPCamera_Link2.Text = "" : txtRTSPCamera_Link3.Text = "" : txtRTSPCamera_Link4.Text = ""
            ' Set last, so an exception earlier in the reset leaves it False. Setting_Save then
            ' writes only the controls the user marked. Once True, it stays True for the rest of
            ' the form's life.
            blnSave_All_Setting = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSetCam1CropArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCam1CropArea.Click
        ' The camera number picks both the snapshot file, "t1.jpg", and the INI key,
        ' "CAM1_Crop_Location".
        Set_Crop_Area(1)
    End Sub

    Private Sub btnSetCam2CropArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCam2CropArea.Click
        Set_Crop_Area(2)
    End Sub

    Private Sub btnSetCam3CropArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCam3CropArea.Click
        Set_Crop_Area(3)
    End Sub

    Private Sub btnSetCam4CropArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCam4CropArea.Click
        Set_Crop_Area(4)
    End Sub

    ''' <summary>
    ''' Shows the camera's last snapshot (or an image file the user picks) at full size; the corners
    ''' clicked on it are stored as CAMn_Crop_Location in the form LoadImageCropingAreaLocation reads,
    ''' "x,y~x,y~...", in image pixels.
    ''' </summary>
    Private Sub Set_Crop_Area(ByVal iCam As Integer)
        Try
            ' For camera 2 the snapshot path is sCCTV_Folder_Path_Temp followed by "t2.jpg". Only
            ' when that file is missing is the user asked for an image, and cancelling exits
            ' before any window opens.
            Dim sImage As String = sCCTV_Folder_Path_Temp & "t" & iCam & ".jpg"
            If File.Exists(sImage) = False Then
                Dim oFD As New OpenFileDialog
                oFD.Title = "Select Camera " & iCam & " Image."
                oFD.Filter = "Image Files (*.jpg;*.jpeg;*.bmp;*.png)|*.jpg;*.jpeg;*.bmp;*.png"
                If oFD.ShowDialog() <> DialogResult.OK Then Exit Sub
                sImage = oFD.FileName
            End If
            Dim bmp As Bitmap
            ' The image is copied into a new Bitmap and the loaded one disposed at once.
            ' Image.FromFile keeps its file locked until disposal, so the snapshot file stays free
            ' while the crop window is open.
            Using img As Image = Image.FromFile(sImage)
                bmp = New Bitmap(img)
            End Using
            ' The saved points are loaded first, so new clicks extend the existing outline. Clear
            ' empties the list to start a new one.
            Dim lstPoint As List(Of Point) = LoadImageCropingAreaLocation(clsApp.INIRead("", sSection_Name, "CAM" & iCam & "_Crop_Location", ""))

            Dim frm As New Form
            frm.Text = "Camera " & iCam & " Crop Area"
            frm.Size = New Size(900, 700)
            frm.StartPosition = FormStartPosition.CenterParent
            Dim pnlImage As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
            ' AutoSize at location (0,0) shows the image at full size inside a scrolling panel.
            ' MouseClick locations are then already image pixel coordinates, the form in which
            ' they are stored.
            Dim picImage As New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(0, 0)}
            Dim pnlButton As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
            Dim btnOk As New Button With {.Text = "Ok", .Location = New Point(8, 6), .Size = New Size(100, 28), .DialogResult = DialogResult.OK}
            Dim btnClear As New Button With {.Text = "Clear", .Location = New Point(116, 6), .Size = New Size(100, 28)}
            Dim btnCancel As New Button With {.Text = "Cancel", .Location = New Point(224, 6), .Size = New Size(100, 28), .DialogResult = DialogResult.Cancel}
            ' The handlers share lstPoint through the closure. Each click appends one point and
            ' repaints, so points form the outline in click order.
            AddHandler picImage.MouseClick, Sub(s As Object, ev As MouseEventArgs)
                                                lstPoint.Add(ev.Location)
                                                picImage.Invalidate()
                                            End Sub
            AddHandler picImage.Paint, Sub(s As Object, ev As PaintEventArgs)
                                           ' DrawPolygon needs at least two points and joins the
                                           ' last point back to the first. Each point also gets a
                                           ' 5 by 5 square centred on it, from X-2 to X+2.
                                           If lstPoint.Count > 1 Then ev.Graphics.DrawPolygon(Pens.Red, lstPoint.ToArray())
                                           For Each pt As Point In lstPoint
                                               ev.Graphics.FillRectangle(Brushes.Red, pt.X - 2, pt.Y - 2, 5, 5)
                                           Next
                                       End Sub
            ' Clear has no DialogResult, so clicking it keeps the window open and only empties the
            ' outline.
            AddHandler btnClear.Click, Sub(s As Object, ev As EventArgs)
                                           lstPoint.Clear()
                                           picImage.Invalidate()
                                       End Sub
            pnlImage.Controls.Add(picImage)
            pnlButton.Controls.AddRange(New Control() {btnOk, btnClear, btnCancel})
            frm.Controls.Add(pnlImage)
            frm.Controls.Add(pnlButton)
            ' Enter acts as Ok and Escape as Cancel. Both buttons close the window through their
            ' DialogResult values.
            frm.AcceptButton = btnOk
            frm.CancelButton = btnCancel

            ' Cancel or the window's close box discards the clicks. No click reaches the INI file
            ' before this test.
            If frm.ShowDialog(Me) = DialogResult.OK Then
                ' Fewer than three points cannot enclose an area, so nothing is written and the
                ' previously saved outline stays in place.
                If lstPoint.Count < 3 Then
                    MsgBox("Select At Least Three Points Of Crop Area.")
                Else
                    ' The outline is written straight to the INI file, not through Setting_Save,
                    ' so it is stored without pressing Save. For example, (10,20), (200,20) and
                    ' (200,150) are stored as "10,20~200,20~200,150".
                    clsApp.INIWrite("", sSection_Name, "CAM" & iCam & "_Crop_Location", String.Join("~", lstPoint.Select(Function(pt) pt.X & "," & pt.Y)))
                    MsgBox("Camera " & iCam & " Crop Area Saved.")
                End If
            End If
            ' The bitmap is disposed after the window, because the picture box shows it until the
            ' window is gone.
            frm.Dispose()
            bmp.Dispose()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
#End Region

End Class
End Namespace
