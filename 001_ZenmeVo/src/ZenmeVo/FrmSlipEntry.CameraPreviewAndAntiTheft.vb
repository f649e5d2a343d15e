' Checks lookup combo boxes against master tables when they lose focus, fills dependent fields
' (charges, tare weight, price, pieces) from the matching master row, and drives the CCTV preview
' and anti-theft snapshots. The combo handlers share the form-level sQry string and Ds dataset,
' clearing Ds tables before and after each query so each handler starts empty. Camera work runs in
' order: btnStart_Click resets the four real-handle fields to -1, logs in for the configured
' connectivity type and starts the preview, and brnStop_Click stops it. Capture_Cam_Anti_Theft
' passes those handles to clsCCTV.Capture_Picture, reloads the saved stills and re-saves them,
' optionally at reduced JPEG quality through Compress_Image_File_Anti.
Imports UsrRegister.clsLogin
Imports UsrRegister.ModVariable
Imports UsrRegister.ModErrorHand
Imports UsrRegister.clsConnection
Imports UsrRegister.ModMsg
Imports UsrRegister.ModLogin_Page
Imports System.IO
Imports System.Data.OleDb
Imports UsrRegister.ModControl_Property
Imports UsrRegister.ModPrint


Imports System.Drawing.Imaging
Imports ZenmeVo.ModCCTV
Imports ZenmeVo.clsCCTV


Imports UserControlLibrery.TextBox_Validating
Imports Vlc.DotNet.Core
Imports Vlc.DotNet.Forms

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validation runs only when the master-check flag is on, so with it off any typed name is
    ''' kept. A name not found in the Customer master is wiped and the reason is shown in
    ''' lblInstruction. Any exception is swallowed, which leaves the text as typed.
    ''' </summary>
    Private Sub cmbParty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.LostFocus
        Try
            If cmbParty.Text <> "" And ModField_Label.bln_Party_IsCheck_From_Master = True Then
                If Check_Master_Entry("Customer", cmbParty.Text) = False Then
                    lblInstruction.Text = lblPArty.Text & " Not In Master List, Please Register In Master."
                    cmbParty.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same master check as the party box, run against the Supplier master, with exceptions
    ''' likewise swallowed.
    ''' </summary>
    Private Sub cmbSupplier_Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSupplier_Name.LostFocus
        Try
            If cmbSupplier_Name.Text <> "" And ModField_Label.bln_Supplier_IsCheck_From_Master = True Then
                If Check_Master_Entry("Supplier", cmbSupplier_Name.Text) = False Then
                    lblInstruction.Text = lblSupplier_Name.Text & " Not In Master List, Please Register In Master."
                    cmbSupplier_Name.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the Field01 master check first, so a rejected name is cleared before the charges lookup
    ''' and then fails that block's non-empty test.
    ''' </summary>
    Private Sub cmbField01_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbField01.LostFocus
        Try
            If cmbField01.Text <> "" And ModField_Label.bln_Field01_IsCheck_From_Master = True Then
                If Check_Master_Entry("Field01", cmbField01.Text) = False Then
                    lblInstruction.Text = lbl_Field01_Name.Text & " Not In Master List, Please Register In Master."
                    cmbField01.Text = ""
                End If
            End If
            '--------------------------------------------------------------------------------------
            If blnActive_Charges_Pick_From_Field01 = True And cmbField01.Text <> "" Then
                ' Single quotes in the name are doubled so they stay inside the SQL literal, e.g.
                ' A'B becomes A''B.
                sQry = " Select * From tblField01 Where Field01_Name = '" & Replace(cmbField01.Text, "'", "''") & "' "
                Ds.Tables.Clear()
                ' The shared Ds is replaced by the returned dataset, whose rows sit in a table
                ' named "tbl".
                Ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
                If Ds.Tables("tbl").Rows.Count > 0 Then
                    ' The charge is read from the Remarks column through Val, so "120 Rs" gives
                    ' 120 and non-numeric text gives 0.
                    txtCharges.Text = Val(Ds.Tables("tbl").Rows(0).Item("Remarks").ToString())
                End If
                ' Cleared again so the next handler that uses the shared Ds never sees this
                ' lookup's rows.
                Ds.Tables.Clear()
            End If
        Catch ex As Exception
            lblInstruction.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Field02 master check; a rejected value is cleared and errors are ignored.
    ''' </summary>
    Private Sub cmbField02_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbField02.LostFocus
        Try
            If cmbField02.Text <> "" And ModField_Label.bln_Field02_IsCheck_From_Master = True Then
                If Check_Master_Entry("Field02", cmbField02.Text) = False Then
                    lblInstruction.Text = lblField02_Name.Text & " Not In Master List, Please Register In Master."
                    cmbField02.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Field03 master check; a rejected value is cleared and errors are ignored.
    ''' </summary>
    Private Sub cmbField03_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbField03.LostFocus
        Try
            If cmbField03.Text <> "" And ModField_Label.bln_Field03_IsCheck_From_Master = True Then
                If Check_Master_Entry("Field03", cmbField03.Text) = False Then
                    lblInstruction.Text = lbl_Field03_Name.Text & " Not In Master List, Please Register In Master."
                    cmbField03.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmbItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItem.LostFocus
        Try
            ' An empty item skips every lookup below. The master check can still blank the text,
            ' which is why each later block tests for empty text again.
            If cmbItem.Text = "" Then Exit Sub
            If cmbItem.Text <> "" And ModField_Label.bln_Item_IsCheck_From_Master = True Then
                If Check_Master_Entry("Product", cmbItem.Text) = False Then
                    lblInstruction.Text = lblItem.Text & " Not In Master List, Please Register In Master."
                    cmbItem.Text = ""
                End If
            End If
            '---------------------------------------------------------------------------------------------------
            If ModVariable.bln_Select_Tare_Weight_From_Product_Master = True And cmbItem.Text <> "" Then
                sQry = " Select * From tblItem_Master Where Item_Name = '" & Replace(cmbItem.Text, "'", "''") & "' "
                Ds.Tables.Clear()
                Ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
                If Ds.Tables("tbl").Rows.Count > 0 Then
                    txtTareWt.Text = Ds.Tables("tbl").Rows(0).Item("Tare_Weight").ToString()
                End If
                Ds.Tables.Clear()
            End If
            ' Repeats the same name lookup to fill the price from the Item_Prise column, so the
            ' two settings work independently.
            If bln_Select_Price_From_Product_Master = True And cmbItem.Text <> "" Then
                sQry = " Select * From tblItem_Master Where Item_Name = '" & Replace(cmbItem.Text, "'", "''") & "' "
                Ds.Tables.Clear()
                Ds = UsrRegister.clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
                If Ds.Tables("tbl").Rows.Count > 0 Then
                    txtPrice.Text = Ds.Tables("tbl").Rows(0).Item("Item_Prise").ToString()
                End If
                Ds.Tables.Clear()
            End If
            '-----------------------------------------------------------------------------------------
            If ModVariable.blnActive_Calculate_Pieces_From_Weight = True And cmbItem.Text <> "" And Val(txtNetWt.Text) > 0 Then
                Calculate_Pieces()
            End If
        Catch ex As Exception
            lblInstruction.Text = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the caller's guard so it is a no-op when called without an item or a positive net
    ''' weight. It uses a local dataset, so the shared Ds is left alone.
    ''' </summary>
    Private Sub Calculate_Pieces()
        Try
            If ModVariable.blnActive_Calculate_Pieces_From_Weight = True And cmbItem.Text <> "" And Val(txtNetWt.Text) > 0 Then
                txtPcs.Clear()
                lblInstruction.Text = ""
                Dim Ds_Temp As New DataSet
                ' Unlike the name lookups above, the row is found by the numeric code in the
                ' combo's SelectedValue.
                Ds_Temp = UsrRegister.clsConnection.FillDataTable("Select * From tblItem_Master Where Item_Code = " & Val(cmbItem.SelectedValue) & "", "tbl", Ds_Temp, 3, True)
                If Ds_Temp.Tables(0).Rows.Count > 0 Then
                    ' A zero minimum quantity skips the division, so txtPcs stays empty after the
                    ' clear, yet the ratio message below is still shown.
                    If Val(Ds_Temp.Tables("tbl").Rows(0).Item("Item_Min_Qty").ToString()) <> 0 Then
                        ' Pieces = net weight × Item_Max_Qty ÷ Item_Min_Qty, e.g. 1250 × 10 ÷ 500
                        ' = 25. Math.Round uses banker's rounding, so 625 × 10 ÷ 500 = 12.5 gives
                        ' 12.
                        txtPcs.Text = Math.Round((Val(txtNetWt.Text) * Val(Ds_Temp.Tables("tbl").Rows(0).Item("Item_Max_Qty").ToString())) / Val(Ds_Temp.Tables("tbl").Rows(0).Item("Item_Min_Qty").ToString()), 0)
                    End If
                    ' The message treats Item_Min_Qty as grams and Item_Max_Qty as the pieces in
                    ' that many grams.
                    lblInstruction.Text = "conversion ratio is : " & Val(Ds_Temp.Tables("tbl").Rows(0).Item("Item_Min_Qty").ToString()) & " gram = " & Val(Ds_Temp.Tables("tbl").Rows(0).Item("Item_Max_Qty").ToString()) & " Pieces."
                End If
                Ds_Temp = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------
    Private Sub brnStop_Click()
        ' For RTSP the four VLC controls are stopped and then disposed, not just stopped, and only
        ' when VLC was found valid. Other connection types stop each picture-box preview through
        ' its real handle.
        If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
            If bln_VLC_Valid Then
                VlcControl1.Stop()
                VlcControl2.Stop()
                VlcControl3.Stop()
                VlcControl4.Stop()

                VlcControl1.Dispose()
                VlcControl2.Dispose()
                VlcControl3.Dispose()
                VlcControl4.Dispose()

            End If
        Else
            clsCCTV.Stop_Preview(Pic_Prev1, m_lRealHandle_1)
            clsCCTV.Stop_Preview(Pic_Prev2, m_lRealHandle_2)
            clsCCTV.Stop_Preview(Pic_Prev3, m_lRealHandle_3)
            clsCCTV.Stop_Preview(Pic_Prev4, m_lRealHandle_4)
        End If
    End Sub
    Private Sub btnStart_Click()
        ' -1 marks each channel as having no live preview until the preview code sets real
        ' handles.
        m_lRealHandle_1 = -1
        m_lRealHandle_2 = -1
        m_lRealHandle_3 = -1
        m_lRealHandle_4 = -1
        ' A zero delay is replaced with 150000. This is the number of DoEvents loop passes in the
        ' capture routine, not a time unit.
        If iSnap_Delay = 0 Then
            iSnap_Delay = 150000
        End If
        ' Login is attempted only when not already logged in. bln_Login_Status, not bln_Login,
        ' then decides whether a preview starts.
        If bln_Login = False Then
            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.DVR Then
                Login_DVR()
            ElseIf iCCTV_Connectivity_Type = CCTV_Connectivity_Type.IP_Camera Then
                Login_DVR_IP()
            ElseIf iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
                If bln_VLC_Valid Then Login_RTSP(VlcControl1, VlcControl2, VlcControl3, VlcControl4)
            End If
        End If
        If bln_Login_Status = True Then
            ' Only DVR and IP cameras preview into the picture boxes; for RTSP the VLC controls
            ' handed to Login_RTSP carry the video.
            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.DVR Or iCCTV_Connectivity_Type = CCTV_Connectivity_Type.IP_Camera Then
                clsCCTV.Preview_Video(Pic_Prev1, Pic_Prev2, Pic_Prev3, Pic_Prev4, iMDI_Statusbar)
            End If
        Else
            ' A specific message is given when RTSP was chosen but VLC is not valid; every other
            ' failure gets the generic camera message.
            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP And bln_VLC_Valid = False Then
                MDI.StatusBar.Items("MSG").Text = "MSG:- RTSP Login Failed OR Check File Path."
            Else
                MDI.StatusBar.Items("MSG").Text = "MSG:- CCTV Camera Login Failed."
            End If
        End If
        ' A disabled camera hides both its snapshot box and its preview box.
        If bln_Active_First_Camera = False Then
            Pic_Img1.Visible = False
            Pic_Prev1.Visible = False
        End If
        If bln_Active_Second_Camera = False Then
            Pic_Img2.Visible = False
            Pic_Prev2.Visible = False
        End If
        If bln_Active_Third_Camera = False Then
            Pic_Img3.Visible = False
            Pic_Prev3.Visible = False
        End If
        If bln_Active_Four_Camera = False Then
            Pic_Img4.Visible = False
            Pic_Prev4.Visible = False
        End If
        ' Under RTSP even active cameras have their picture-box previews hidden, leaving only the
        ' snapshot boxes shown.
        If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
            If bln_Active_First_Camera = True Then
                Pic_Prev1.Visible = False
            End If
            If bln_Active_Second_Camera = True Then
                Pic_Prev2.Visible = False
            End If
            If bln_Active_Third_Camera = True Then
                Pic_Prev3.Visible = False
            End If
            If bln_Active_Four_Camera = True Then
                Pic_Prev4.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The button is disabled and the progress control shown while the capture runs on the UI
    ''' thread, so a second click cannot start another capture.
    ''' </summary>
    Private Sub btnCapture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCapture.Click
        btnCapture.Enabled = False
        Pr.Visible = True
        Pr.BringToFront()
        Capture_Cam()
        Pr.Visible = False
        btnCapture.Enabled = True
    End Sub
    ''' <summary>
    ''' Refresh repaints each box at once instead of waiting for the next paint cycle.
    ''' </summary>
    Private Sub Clear_Photo_Panel()
        Pic_Img1.Image = Nothing
        Pic_Img2.Image = Nothing
        Pic_Img3.Image = Nothing
        Pic_Img4.Image = Nothing

        Pic_Img1.Refresh()
        Pic_Img2.Refresh()
        Pic_Img3.Refresh()
        Pic_Img4.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only if every step finishes without an exception. The False set here is what an
    ''' exception leaves behind. Only the first two cameras are captured.
    ''' </summary>
    Private Function Capture_Cam_Anti_Theft() As Boolean
        Capture_Cam_Anti_Theft = False
        Dim fs As FileStream = Nothing
        Dim fs2 As FileStream = Nothing
        Try
            ' Old stills are deleted first, so the File.Exists checks below can only find files
            ' written by this capture.
            If System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "t1.jpg") Then
                System.IO.File.Delete(sCCTV_Folder_Path_Temp_anti_theft & "t1.jpg")
            End If
            If System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "tmp1.jpg") Then
                System.IO.File.Delete(sCCTV_Folder_Path_Temp_anti_theft & "tmp1.jpg")
            End If

            If System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "t2.jpg") Then
                System.IO.File.Delete(sCCTV_Folder_Path_Temp_anti_theft & "t2.jpg")
            End If
            If System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "tmp2.jpg") Then
                System.IO.File.Delete(sCCTV_Folder_Path_Temp_anti_theft & "tmp2.jpg")
            End If

            ' Busy loop that pumps window messages iSnap_Delay + 1 times, giving the device time
            ' before and after the snapshot request.
            For ix As Integer = 0 To iSnap_Delay
                Application.DoEvents()
            Next
            If bln_Active_First_Camera = True Then
                Dim bln1 As Boolean = clsCCTV.Capture_Picture(1, m_lRealHandle_1, sCCTV_Folder_Path_Temp_anti_theft & "t1.jpg")
            End If
            If bln_Active_Second_Camera = True Then
                Dim bln2 As Boolean = clsCCTV.Capture_Picture(2, m_lRealHandle_2, sCCTV_Folder_Path_Temp_anti_theft & "t2.jpg")
            End If
            For ix As Integer = 0 To iSnap_Delay
                Application.DoEvents()
            Next

            ' Success is judged by whether the still file now exists, not by the value
            ' Capture_Picture returned.
            If bln_Active_First_Camera = True And System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "t1.jpg") Then
                For ix As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                ' FileShare.ReadWrite lets the file open even if another handle still has it open
                ' for writing.
                fs = New IO.FileStream(sCCTV_Folder_Path_Temp_anti_theft & "t1.jpg", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim tmpImg As New Bitmap(fs)
                If bln_Compress_Image_File = True Then
                    Compress_Image_File_Anti(tmpImg, "tmp1.jpg")
                Else
                    tmpImg.Save(sCCTV_Folder_Path_Temp_anti_theft & "tmp1.jpg")
                End If
                tmpImg.Dispose()
                tmpImg = Nothing
                fs.Close()
                fs.Dispose()
            End If
            If bln_Active_Second_Camera = True And System.IO.File.Exists(sCCTV_Folder_Path_Temp_anti_theft & "t2.jpg") Then
                For ix As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                fs2 = New IO.FileStream(sCCTV_Folder_Path_Temp_anti_theft & "t2.jpg", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                ' Only camera 2 is also shown on screen. The stream is rewound because
                ' Image.FromStream has already read it before the second Bitmap is built from it.
                Pic_Img2.Image = Image.FromStream(fs2)
                fs2.Position = 0
                Dim tmpImg2 As New Bitmap(fs2)
                If bln_Compress_Image_File = True Then
                    Compress_Image_File_Anti(tmpImg2, "tmp2.jpg")
                Else
                    tmpImg2.Save(sCCTV_Folder_Path_Temp_anti_theft & "tmp2.jpg")
                End If
                tmpImg2.Dispose()
                tmpImg2 = Nothing
                fs2.Close()
                fs2.Dispose()
            End If
            Return True
        Catch ex As Exception
            ' With messages suppressed the error goes only to the status bar; otherwise it is
            ' written to the error log and shown in a message box.
            If bln_Active_Suppress_All_Massage = True Then
                iMDI_Statusbar.Items("MSG").Text = "MSG:- " & ex.Message
            Else
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "Capture_Cam_Anti_Theft", ex.Message, ex.Source, UsrRegister.BtMsgType.Information, True)
                MsgBox(ex.Message)
            End If
        Finally
            ' Closes the streams again in case an exception skipped the close above; closing an
            ' already closed FileStream is allowed.
            If bln_Active_First_Camera = True Then
                If fs IsNot Nothing Then
                    fs.Close()
                    fs.Dispose()
                End If
            End If
            If bln_Active_Second_Camera = True Then
                If fs2 IsNot Nothing Then
                    fs2.Close()
                    fs2.Dispose()
                End If
            End If
            fs = Nothing
            fs2 = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Re-encodes the bitmap as JPEG at quality 50 into the anti-theft temp folder under the given
    ''' name. The 50&amp; literal is a Long because the Quality encoder parameter takes a 64-bit
    ''' value.
    ''' </summary>
    Private Sub Compress_Image_File_Anti(ByVal bmp1 As Bitmap, ByVal sSave_As_FileName As String)
        Dim jpgEncoder As ImageCodecInfo = GetEncoder(ImageFormat.Jpeg)
        Dim myEncoder As Encoder = Encoder.Quality
        Dim myEncoderParameters = New EncoderParameters(1)
        Dim myEncoderParameter = New EncoderParameter(myEncoder, 50&)
        myEncoderParameters.Param(0) = myEncoderParameter
        bmp1.Save(sCCTV_Folder_Path_Temp_anti_theft & sSave_As_FileName, jpgEncoder, myEncoderParameters)
    End Sub
End Class
End Namespace
