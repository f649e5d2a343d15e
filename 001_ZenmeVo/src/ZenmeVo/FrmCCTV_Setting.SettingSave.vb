' Saves the CCTV settings form: a few values go through SaveSetting_Local_CCTV, and the rest are
' written with clsApp.INIWrite into the section named by sSection_Name. Setting_Save first reads
' tblCCTV_Setting for the current CoCode. When no row exists it sets blnSave_All_Setting, which
' makes every guarded write happen. Otherwise a control's value is written only when its ToolTip2
' text is "1", so that tooltip text must already read "1" when the save runs. The shared fields
' sQry, Ds_Setting_Data and DW_Setting_Data are overwritten on each call.
Imports UsrRegister
Imports UsrRegister.ModFunction
Imports UsrRegister.ModConnection
Imports UsrRegister.ModVariable
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModMsgRes
Imports UsrRegister.BLL.Format_Selection
Imports UsrRegister.BLL.Formating
Imports System.IO
Namespace ZenmeVo
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query and every write finish without an exception. An exception
    ''' skips the remaining writes, is logged through ErrorLogWrite, and leaves the result False.
    ''' Writes that already ran in the same call are not undone, so a failure midway can leave
    ''' storage holding only part of the new values.
    ''' </summary>
    Private Function Setting_Save() As Boolean
        Dim functionReturnValue As Boolean = False
        Try
            ' Selects the rows for the current company code only; the method uses nothing from the
            ' result except the row count.
            sQry = " Select * From tblCCTV_Setting Where CoCode = " & CoCode & ""
            ' Clearing the tables first removes any "tbl" left from an earlier call, so the view
            ' built below counts only rows from this query.
            Ds_Setting_Data.Tables.Clear()
            Ds_Setting_Data = clsConnection.FillDataTable(sQry, "tbl", Ds_Setting_Data, 3, True)
            DW_Setting_Data = New DataView(Ds_Setting_Data.Tables("tbl"))
            ' An empty result means no stored settings exist for this company, so every guarded
            ' write below runs. The method only ever sets this flag to True and never back to
            ' False, so a True value already present before the call has the same effect.
            If DW_Setting_Data.Count = 0 Then blnSave_All_Setting = True
            'Photo_Viewer
            SaveSetting_Local_CCTV("Enable_Photo_Viewer", chkEnable_Photo_Viewer.CheckState, 1, ToolTip2.GetToolTip(chkEnable_Photo_Viewer))
            'Compress Image File
            SaveSetting_Local_CCTV("Compress_Image_File", chkCompress_Image_File.CheckState, 1, ToolTip2.GetToolTip(chkCompress_Image_File))
            'Active_Image_Capture_Mandatory
            SaveSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM1", chkActive_Image_Capture_Mandatory_CAM1.CheckState, 1, ToolTip2.GetToolTip(chkActive_Image_Capture_Mandatory_CAM1))
            SaveSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM2", chkActive_Image_Capture_Mandatory_CAM2.CheckState, 1, ToolTip2.GetToolTip(chkActive_Image_Capture_Mandatory_CAM2))
            SaveSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM3", chkActive_Image_Capture_Mandatory_CAM3.CheckState, 1, ToolTip2.GetToolTip(chkActive_Image_Capture_Mandatory_CAM3))
            SaveSetting_Local_CCTV("Active_Image_Capture_Mandatory_CAM4", chkActive_Image_Capture_Mandatory_CAM4.CheckState, 1, ToolTip2.GetToolTip(chkActive_Image_Capture_Mandatory_CAM4))
            ' Snap_Delay passes the raw text instead of a check state, so whatever the user typed,
            ' including an empty box, is handed on unchanged.
            SaveSetting_Local_CCTV("Snap_Delay", txtSnap_Delay.Text, 1, ToolTip2.GetToolTip(txtSnap_Delay))
            ' Like the entries above, these email options also pass the control's ToolTip2 text,
            ' so SaveSetting_Local_CCTV receives the same marker that the INI writes below test.
            SaveSetting_Local_CCTV("Active_Vehicle_Image_Attached_On_Email", chkActive_Vehicle_Image_Attached_On_Email.CheckState, 1, ToolTip2.GetToolTip(chkActive_Vehicle_Image_Attached_On_Email))
            SaveSetting_Local_CCTV("Active_Vehicle_Both_Image_Attached_On_Email", chkActive_Vehicle_Both_Image_Attached_On_Email.CheckState, 1, ToolTip2.GetToolTip(chkActive_Vehicle_Both_Image_Attached_On_Email))
            ' Each setting in this block follows one pattern: it is written when the control's
            ' tooltip is "1" or blnSave_All_Setting is True, and otherwise the stored value is
            ' left as it is. The one exception is CCTV_Connection_Type, which is written on every
            ' save: 1 when OpsDVR is checked, else 2 when OpsIP_Camera is checked, else 3. So with
            ' neither radio button checked, 3 is stored.
            With clsApp
                'Crop Facility Setting
                If ToolTip2.GetToolTip(chkActive_Cam1_Crop_Facility) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Cam1_Crop_Facility", chkActive_Cam1_Crop_Facility.CheckState)
                ' The crop and compress flags are separate per camera. Checking one camera's box
                ' is not saved unless its own tooltip reads "1" or all settings are being saved.
                If ToolTip2.GetToolTip(chkActive_Cam2_Crop_Facility) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Cam2_Crop_Facility", chkActive_Cam2_Crop_Facility.CheckState)
                If ToolTip2.GetToolTip(chkActive_Cam3_Crop_Facility) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Cam3_Crop_Facility", chkActive_Cam3_Crop_Facility.CheckState)
                If ToolTip2.GetToolTip(chkActive_Cam4_Crop_Facility) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Cam4_Crop_Facility", chkActive_Cam4_Crop_Facility.CheckState)
                If ToolTip2.GetToolTip(chkCompress_Cam1_Crop_Image) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Compress_Cam1_Crop_Image", chkCompress_Cam1_Crop_Image.CheckState)
                If ToolTip2.GetToolTip(chkCompress_Cam2_Crop_Image) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Compress_Cam2_Crop_Image", chkCompress_Cam2_Crop_Image.CheckState)
                If ToolTip2.GetToolTip(chkCompress_Cam3_Crop_Image) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Compress_Cam3_Crop_Image", chkCompress_Cam3_Crop_Image.CheckState)
                If ToolTip2.GetToolTip(chkCompress_Cam4_Crop_Image) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Compress_Cam4_Crop_Image", chkCompress_Cam4_Crop_Image.CheckState)
                'Active_Camera_Connection_Type
                .INIWrite("", sSection_Name, "CCTV_Connection_Type", IIf(OpsDVR.Checked = True, 1, IIf(OpsIP_Camera.Checked = True, 2, 3)))
                'DVR_Connection_Setting
                If ToolTip2.GetToolTip(txtDVR_IP) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "DVR_IP", txtDVR_IP.Text)
                If ToolTip2.GetToolTip(txtDVR_Port) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "DVR_Port", txtDVR_Port.Text)
                If ToolTip2.GetToolTip(txtDVR_User_Name) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "DVR_User_Name", txtDVR_User_Name.Text)
                ' The DVR password goes to the INI as the plain text of the box, under the same
                ' guard as the other fields.
                If ToolTip2.GetToolTip(txtDVR_Password) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "DVR_Password", txtDVR_Password.Text)
                ' These four flags are for DVR mode and are kept apart from the IP and RTSP camera
                ' flags further down. This method does not clear any of them when the connection
                ' type changes.
                If ToolTip2.GetToolTip(chkActive_First_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_First_Camera", chkActive_First_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Second_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Second_Camera", chkActive_Second_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Third_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Third_Camera", chkActive_Third_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Four_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Four_Camera", chkActive_Four_Camera.CheckState)
                ' Val turns the channel text into a number before it is written. "12" gives 12,
                ' "12abc" gives 12, and an empty or non-numeric box gives 0, so a bad entry is
                ' stored as channel 0 instead of raising an error.
                If ToolTip2.GetToolTip(txtChanel_No_1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Chanel_No_1", Val(txtChanel_No_1.Text))
                If ToolTip2.GetToolTip(txtChanel_No_2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Chanel_No_2", Val(txtChanel_No_2.Text))
                If ToolTip2.GetToolTip(txtChanel_No_3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Chanel_No_3", Val(txtChanel_No_3.Text))
                If ToolTip2.GetToolTip(txtChanel_No_4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Chanel_No_4", Val(txtChanel_No_4.Text))
                'CCTV_File_Path_Management
                If ToolTip2.GetToolTip(chkIs_CCTV_Enable) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Is_CCTV_Enable", chkIs_CCTV_Enable.CheckState)
                ' The path is stored exactly as typed; nothing here checks that the folder exists.
                If ToolTip2.GetToolTip(txtCCTV_File_Path) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "CCTV_File_Path", txtCCTV_File_Path.Text)
                If ToolTip2.GetToolTip(chkActive_Auto_Store_Image_File_In_Date_Wise_Folder) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Auto_Store_Image_File_In_Date_Wise_Folder", chkActive_Auto_Store_Image_File_In_Date_Wise_Folder.CheckState)
                ' IP_Camera_Connectin_Setting
                If ToolTip2.GetToolTip(chkActive_First_IP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_First_IP_Camera", chkActive_First_IP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Second_IP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Second_IP_Camera", chkActive_Second_IP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Third_IP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Third_IP_Camera", chkActive_Third_IP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Four_IP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Four_IP_Camera", chkActive_Four_IP_Camera.CheckState)
                ' The IP, port, user and password boxes for each of the four IP cameras are stored
                ' as text. Unlike the DVR channel numbers, these ports are not converted with Val.
                If ToolTip2.GetToolTip(txtIPCamera_IP1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_IP1", txtIPCamera_IP1.Text)
                If ToolTip2.GetToolTip(txtIPCamera_IP2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_IP2", txtIPCamera_IP2.Text)
                If ToolTip2.GetToolTip(txtIPCamera_IP3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_IP3", txtIPCamera_IP3.Text)
                If ToolTip2.GetToolTip(txtIPCamera_IP4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_IP4", txtIPCamera_IP4.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Port1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Port1", txtIPCamera_Port1.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Port2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Port2", txtIPCamera_Port2.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Port3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Port3", txtIPCamera_Port3.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Port4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Port4", txtIPCamera_Port4.Text)
                If ToolTip2.GetToolTip(txtIPCamera_User1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_User1", txtIPCamera_User1.Text)
                If ToolTip2.GetToolTip(txtIPCamera_User2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_User2", txtIPCamera_User2.Text)
                If ToolTip2.GetToolTip(txtIPCamera_User3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_User3", txtIPCamera_User3.Text)
                If ToolTip2.GetToolTip(txtIPCamera_User4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_User4", txtIPCamera_User4.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Pass1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Pass1", txtIPCamera_Pass1.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Pass2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Pass2", txtIPCamera_Pass2.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Pass3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Pass3", txtIPCamera_Pass3.Text)
                If ToolTip2.GetToolTip(txtIPCamera_Pass4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "IPCamera_Pass4", txtIPCamera_Pass4.Text)
                ' The RTSP flags and links, four of each, follow the same tooltip guard. A link is
                ' written whether or not its matching Active flag is checked.
                If ToolTip2.GetToolTip(chkActive_First_RTSP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_First_RTSP_Camera", chkActive_First_RTSP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Second_RTSP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Second_RTSP_Camera", chkActive_Second_RTSP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Third_RTSP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Third_RTSP_Camera", chkActive_Third_RTSP_Camera.CheckState)
                If ToolTip2.GetToolTip(chkActive_Four_RTSP_Camera) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "Active_Four_RTSP_Camera", chkActive_Four_RTSP_Camera.CheckState)
                If ToolTip2.GetToolTip(txtRTSPCamera_Link1) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "RTSPCamera_Link1", txtRTSPCamera_Link1.Text)
                If ToolTip2.GetToolTip(txtRTSPCamera_Link2) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "RTSPCamera_Link2", txtRTSPCamera_Link2.Text)
                If ToolTip2.GetToolTip(txtRTSPCamera_Link3) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "RTSPCamera_Link3", txtRTSPCamera_Link3.Text)
                If ToolTip2.GetToolTip(txtRTSPCamera_Link4) = "1" Or blnSave_All_Setting = True Then .INIWrite("", sSection_Name, "RTSPCamera_Link4", txtRTSPCamera_Link4.Text)
            End With
            ' This line is reached only after every write above has returned, so True means the
            ' whole set ran without an exception.
            functionReturnValue = True
        Catch ex As Exception
            ' The current method's name and the form's name are passed so that the log entry
            ' identifies where the failure happened.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.ShowMessage, True)
        End Try
        ' False means an exception was caught and logged, so the caller should not treat the
        ' settings as saved.
        Return functionReturnValue
    End Function
End Class
End Namespace
