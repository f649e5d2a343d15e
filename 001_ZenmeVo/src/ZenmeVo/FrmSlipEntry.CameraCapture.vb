' Part of the slip-entry form that handles camera snapshots, the camera preview layout, tare
' weight storage, help-code lookup, F11 shortcuts and amount calculation. Capture_Cam relies on
' shared module settings: the per-camera active flags, the temp folder path
' sCCTV_Folder_Path_Temp, the delay count iSnap_Delay and the connectivity type. For each active
' camera it writes a raw file tN.jpg and a processed copy tmpN.jpg, and shows the result in
' Pic_ImgN. The text of btn4_view holds the preview layout state that the double-click handlers
' read and change. The tare-save and help-code handlers build SQL text and pass it to the shared
' database helpers.
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModVariable
Imports UsrRegister.clsTriLangConversion
Imports UsrRegister.Event_Handler
Imports System.Drawing
Imports System.IO
Imports UsrNet_Printing_Moving_Controls
Imports RulerControl.Ruler
Imports System.Reflection

Imports System.Data.OleDb

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the whole sequence finishes without an exception. A camera whose
    ''' tN.jpg is missing after the snapshot is skipped without error, so True does not mean that
    ''' every active camera produced an image.
    ''' </summary>
    Private Function Capture_Cam() As Boolean
        Capture_Cam = False
        ' The four streams are declared outside the Try so that the Finally block can close any
        ' stream an exception left open.
        Dim PicDir1 As FileStream = Nothing
        Dim PicDir2 As FileStream = Nothing
        Dim PicDir3 As FileStream = Nothing
        Dim PicDir4 As FileStream = Nothing
        Try
            ' Both old files are deleted before the snapshot, so the later File.Exists check can
            ' only find a file written by this call. Without this step, a stale t1.jpg from an
            ' earlier run would be loaded again when the new capture fails.
            If bln_Active_First_Camera = True Then
                If File.Exists(sCCTV_Folder_Path_Temp & "t1.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "t1.jpg")
                If File.Exists(sCCTV_Folder_Path_Temp & "tmp1.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "tmp1.jpg")
            End If
            If bln_Active_Second_Camera = True Then
                If File.Exists(sCCTV_Folder_Path_Temp & "t2.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "t2.jpg")
                If File.Exists(sCCTV_Folder_Path_Temp & "tmp2.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "tmp2.jpg")
            End If
            If bln_Active_Third_Camera = True Then
                If File.Exists(sCCTV_Folder_Path_Temp & "t3.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "t3.jpg")
                If File.Exists(sCCTV_Folder_Path_Temp & "tmp3.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "tmp3.jpg")
            End If
            If bln_Active_Four_Camera = True Then
                If File.Exists(sCCTV_Folder_Path_Temp & "t4.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "t4.jpg")
                If File.Exists(sCCTV_Folder_Path_Temp & "tmp4.jpg") = True Then File.Delete(sCCTV_Folder_Path_Temp & "tmp4.jpg")
            End If
            ' Pumps the message loop iSnap_Delay + 1 times, so it runs once even when the value is
            ' 0. The delay is an iteration count, not a time span.
            For i As Integer = 0 To iSnap_Delay
                Application.DoEvents()
            Next

            Dim blnRes1 As Boolean
            Dim blnRes2 As Boolean
            Dim blnRes3 As Boolean
            Dim blnRes4 As Boolean

            ' The snapshot source depends on the connectivity type. RTSP uses the VLC controls,
            ' and only when bln_VLC_Valid is set. DVR and IP_Camera use clsCCTV with the stored
            ' real handle for each channel. Any other type takes no snapshot, so the blocks below
            ' find no files and show nothing.
            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
                If bln_VLC_Valid Then
                    If bln_Active_First_Camera = True Then blnRes1 = VlcControl1.TakeSnapshot(sCCTV_Folder_Path_Temp & "t1.jpg")
                    If bln_Active_Second_Camera = True Then blnRes2 = VlcControl2.TakeSnapshot(sCCTV_Folder_Path_Temp & "t2.jpg")
                    If bln_Active_Third_Camera = True Then blnRes3 = VlcControl3.TakeSnapshot(sCCTV_Folder_Path_Temp & "t3.jpg")
                    If bln_Active_Four_Camera = True Then blnRes4 = VlcControl4.TakeSnapshot(sCCTV_Folder_Path_Temp & "t4.jpg")
                End If
            ElseIf iCCTV_Connectivity_Type = CCTV_Connectivity_Type.DVR Or iCCTV_Connectivity_Type = CCTV_Connectivity_Type.IP_Camera Then
                ' Each call pairs the channel number 1 to 4 with its m_lRealHandle_N and its own
                ' target file.
                If bln_Active_First_Camera = True Then blnRes1 = clsCCTV.Capture_Picture(1, m_lRealHandle_1, sCCTV_Folder_Path_Temp & "t1.jpg")
                If bln_Active_Second_Camera = True Then blnRes2 = clsCCTV.Capture_Picture(2, m_lRealHandle_2, sCCTV_Folder_Path_Temp & "t2.jpg")
                If bln_Active_Third_Camera = True Then blnRes3 = clsCCTV.Capture_Picture(3, m_lRealHandle_3, sCCTV_Folder_Path_Temp & "t3.jpg")
                If bln_Active_Four_Camera = True Then blnRes4 = clsCCTV.Capture_Picture(4, m_lRealHandle_4, sCCTV_Folder_Path_Temp & "t4.jpg")
            End If

            ' A second wait gives the capture side time to finish writing the files before they
            ' are opened.
            For i As Integer = 0 To iSnap_Delay
                Application.DoEvents()
            Next
            ' Because the plain And is used, File.Exists is evaluated even for an inactive camera.
            ' The block still runs only when both conditions hold.
            If bln_Active_First_Camera = True And File.Exists(sCCTV_Folder_Path_Temp & "t1.jpg") = True Then
                Dim bm1 As Bitmap

                '----------------------------------
                For i As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                ' FileShare.ReadWrite lets the file be opened even if the capture side still holds
                ' it open.
                PicDir1 = New FileStream(sCCTV_Folder_Path_Temp & "t1.jpg", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' A GDI+ Bitmap built from a stream needs that stream to stay open for its
                ' lifetime. For this reason, the image shown below is a separate copy, so that it
                ' stays valid after the stream is closed.
                bm1 = New Bitmap(PicDir1)

                ' The previous image is kept so it can be disposed after it is replaced, which
                ' releases its GDI+ resources.
                Dim oldImg1 As Image = Pic_Img1.Image
                If blnActive_Cam1_Crop_Facility = True Then
                    ' In crop mode, display and saving are left to CropImage, which gets this
                    ' camera's point set, the target picture box, the output name and the
                    ' crop-specific compression flag.
                    CropImage(_Points1, bm1, Pic_Img1, "tmp1.jpg", blnCompress_Cam1_Crop_Image)
                Else
                    ' A copy is independent of the stream, so it survives the Close below.
                    Pic_Img1.Image = New Bitmap(bm1)
                    ' Compress_Image_File is given the bare name, while the plain Save below
                    ' builds the full temp-folder path itself.
                    If bln_Compress_Image_File = True Then
                        Compress_Image_File(bm1, "tmp1.jpg")
                    Else
                        bm1.Save(sCCTV_Folder_Path_Temp & "tmp1.jpg")
                    End If
                End If
                ' The old image is disposed only if it is no longer the one displayed. This covers
                ' the case where the crop path left the picture box unchanged.
                If oldImg1 IsNot Nothing AndAlso oldImg1 IsNot Pic_Img1.Image Then oldImg1.Dispose()
                ' The source bitmap is disposed unless it became the displayed image, since
                ' disposing a shown image would break later painting.
                If bm1 IsNot Pic_Img1.Image Then bm1.Dispose()
                bm1 = Nothing

                '-----------------------------------
                PicDir1.Close()
                PicDir1.Dispose()
            End If

            ' Camera 2 follows the same sequence as camera 1, using t2.jpg, tmp2.jpg, _Points2,
            ' Pic_Img2 and its own crop settings.
            If bln_Active_Second_Camera = True And File.Exists(sCCTV_Folder_Path_Temp & "t2.jpg") = True Then
                Dim bm2 As Bitmap
                '-----------------------------------
                For i As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                PicDir2 = New FileStream(sCCTV_Folder_Path_Temp & "t2.jpg", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                bm2 = New Bitmap(PicDir2)

                Dim oldImg2 As Image = Pic_Img2.Image
                If blnActive_Cam2_Crop_Facility = True Then
                    CropImage(_Points2, bm2, Pic_Img2, "tmp2.jpg", blnCompress_Cam2_Crop_Image)
                Else
                    Pic_Img2.Image = New Bitmap(bm2)
                    If bln_Compress_Image_File = True Then
                        Compress_Image_File(bm2, "tmp2.jpg")
                    Else
                        bm2.Save(sCCTV_Folder_Path_Temp & "tmp2.jpg")
                    End If
                End If
                If oldImg2 IsNot Nothing AndAlso oldImg2 IsNot Pic_Img2.Image Then oldImg2.Dispose()
                If bm2 IsNot Pic_Img2.Image Then bm2.Dispose()
                bm2 = Nothing

                '-----------------------------------
                PicDir2.Close()
                PicDir2.Dispose()
            End If

            ' Camera 3 follows the same sequence, using t3.jpg, tmp3.jpg, _Points3 and Pic_Img3.
            If bln_Active_Third_Camera = True And File.Exists(sCCTV_Folder_Path_Temp & "t3.jpg") = True Then
                Dim bm3 As Bitmap
                '-----------------------------------
                For i As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                PicDir3 = New FileStream(sCCTV_Folder_Path_Temp & "t3.jpg", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                bm3 = New Bitmap(PicDir3)
                Dim oldImg3 As Image = Pic_Img3.Image
                If blnActive_Cam3_Crop_Facility = True Then
                    CropImage(_Points3, bm3, Pic_Img3, "tmp3.jpg", blnCompress_Cam3_Crop_Image)
                Else
                    Pic_Img3.Image = New Bitmap(bm3)
                    If bln_Compress_Image_File = True Then
                        Compress_Image_File(bm3, "tmp3.jpg")
                    Else
                        bm3.Save(sCCTV_Folder_Path_Temp & "tmp3.jpg")
                    End If
                End If
                If oldImg3 IsNot Nothing AndAlso oldImg3 IsNot Pic_Img3.Image Then oldImg3.Dispose()
                If bm3 IsNot Pic_Img3.Image Then bm3.Dispose()
                bm3 = Nothing

                '-----------------------------------
                PicDir3.Close()
                PicDir3.Dispose()
            End If

            ' Camera 4 follows the same sequence, using t4.jpg, tmp4.jpg, _Points4 and Pic_Img4.
            If bln_Active_Four_Camera = True And File.Exists(sCCTV_Folder_Path_Temp & "t4.jpg") = True Then
                Dim bm4 As Bitmap
                '-----------------------------------
                For i As Integer = 0 To iSnap_Delay
                    Application.DoEvents()
                Next
                PicDir4 = New FileStream(sCCTV_Folder_Path_Temp & "t4.jpg", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                bm4 = New Bitmap(PicDir4)
                Dim oldImg4 As Image = Pic_Img4.Image
                If blnActive_Cam4_Crop_Facility = True Then
                    CropImage(_Points4, bm4, Pic_Img4, "tmp4.jpg", blnCompress_Cam4_Crop_Image)
                Else
                    Pic_Img4.Image = New Bitmap(bm4)
                    If bln_Compress_Image_File = True Then
                        Compress_Image_File(bm4, "tmp4.jpg")
                    Else
                        bm4.Save(sCCTV_Folder_Path_Temp & "tmp4.jpg")
                    End If
                End If
                If oldImg4 IsNot Nothing AndAlso oldImg4 IsNot Pic_Img4.Image Then oldImg4.Dispose()
                If bm4 IsNot Pic_Img4.Image Then bm4.Dispose()
                bm4 = Nothing

                '-----------------------------------
                PicDir4.Close()
                PicDir4.Dispose()
            End If

            ' Reached only when no step threw. Any exception leaves the result False.
            Capture_Cam = True
        Catch ex As Exception
            ' When messages are suppressed, the error goes to the "MSG" status bar item. Otherwise
            ' it is logged and shown in a message box.
            If bln_Active_Suppress_All_Massage Then
                iMDI_Statusbar.Items("MSG").Text = "MSG:- " & ex.Message
            Else
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "Capture_Cam", ex.Message, ex.Source)
                MsgBox(ex.Message)
            End If
        Finally
            ' Closes any stream still open after an exception. The null check covers cameras whose
            ' block never opened a stream.
            If bln_Active_First_Camera = True And PicDir1 IsNot Nothing Then
                PicDir1.Close()
                PicDir1.Dispose()
            End If

            If bln_Active_Second_Camera = True And PicDir2 IsNot Nothing Then
                PicDir2.Close()
                PicDir2.Dispose()
            End If
            If bln_Active_Third_Camera = True And PicDir3 IsNot Nothing Then
                PicDir3.Close()
                PicDir3.Dispose()
            End If
            If bln_Active_Four_Camera = True And PicDir4 IsNot Nothing Then
                PicDir4.Close()
                PicDir4.Dispose()
            End If

            ' Clearing the references ensures no closed stream object outlives the call.
            PicDir1 = Nothing
            PicDir2 = Nothing
            PicDir3 = Nothing
            PicDir4 = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Arranges all four previews and all four VLC controls into a 2x2 grid. The columns are at
    ''' Left 844 and 1053, the rows at Top 41 and 270, and each cell is i4_View_Width by
    ''' i4_View_Height. Setting the text to "4 View" records grid mode for the double-click
    ''' handlers.
    ''' </summary>
    Private Sub btn4_view_Click(sender As Object, e As EventArgs) Handles btn4_view.Click
        Pic_Prev1.Width = i4_View_Width
        Pic_Prev1.Height = i4_View_Height
        Pic_Prev1.Top = 41
        Pic_Prev1.Left = 844

        Pic_Prev2.Width = i4_View_Width
        Pic_Prev2.Height = i4_View_Height
        Pic_Prev2.Top = 41
        Pic_Prev2.Left = 1053

        Pic_Prev3.Width = i4_View_Width
        Pic_Prev3.Height = i4_View_Height
        Pic_Prev3.Top = 270
        Pic_Prev3.Left = 844

        Pic_Prev4.Width = i4_View_Width
        Pic_Prev4.Height = i4_View_Height
        Pic_Prev4.Top = 270
        Pic_Prev4.Left = 1053

        VlcControl1.Width = i4_View_Width
        VlcControl1.Height = i4_View_Height
        VlcControl1.Top = 41
        VlcControl1.Left = 844

        VlcControl2.Width = i4_View_Width
        VlcControl2.Height = i4_View_Height
        VlcControl2.Top = 41
        VlcControl2.Left = 1053

        VlcControl3.Width = i4_View_Width
        VlcControl3.Height = i4_View_Height
        VlcControl3.Top = 270
        VlcControl3.Left = 844


        VlcControl4.Width = i4_View_Width
        VlcControl4.Height = i4_View_Height
        VlcControl4.Top = 270
        VlcControl4.Left = 1053
        btn4_view.Text = "4 View"
    End Sub

    
    ''' <summary>
    ''' Toggles on the btn4_view text. In "4 View" mode, the preview moves to the grid origin (844,
    ''' 41), grows to the single-view size, is brought to the front, and the text becomes "1 View".
    ''' In "1 View" mode, the preview returns to its own grid cell. The VLC controls are not moved.
    ''' </summary>
    Private Sub Pic_Prev1_DoubleClick(sender As Object, e As EventArgs) Handles Pic_Prev1.DoubleClick
        ' The state is one text value shared by all four previews, so the next double-click on any
        ' preview takes the restore branch for that preview.
        If btn4_view.Text = "4 View" Then
            Pic_Prev1.Top = 41
            Pic_Prev1.Left = 844
            Pic_Prev1.Width = i1_View_Width
            Pic_Prev1.Height = i1_View_Height
            Pic_Prev1.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            Pic_Prev1.Width = i4_View_Width
            Pic_Prev1.Height = i4_View_Height
            Pic_Prev1.Top = 41
            Pic_Prev1.Left = 844
            btn4_view.Text = "4 View"

        End If
    End Sub

    ''' <summary>
    ''' Same toggle as preview 1. The home grid cell of Pic_Prev2 is (1053, 41).
    ''' </summary>
    Private Sub Pic_Prev2_DoubleClick(sender As Object, e As EventArgs) Handles Pic_Prev2.DoubleClick
        If btn4_view.Text = "4 View" Then
            Pic_Prev2.Top = 41
            Pic_Prev2.Left = 844
            Pic_Prev2.Width = i1_View_Width
            Pic_Prev2.Height = i1_View_Height
            Pic_Prev2.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            Pic_Prev2.Width = i4_View_Width
            Pic_Prev2.Height = i4_View_Height
            Pic_Prev2.Top = 41
            Pic_Prev2.Left = 1053
            btn4_view.Text = "4 View"

        End If
    End Sub

    ''' <summary>
    ''' Same toggle. The home grid cell of Pic_Prev3 is (844, 270).
    ''' </summary>
    Private Sub Pic_Prev3_DoubleClick(sender As Object, e As EventArgs) Handles Pic_Prev3.DoubleClick
        If btn4_view.Text = "4 View" Then
            Pic_Prev3.Top = 41
            Pic_Prev3.Left = 844
            Pic_Prev3.Width = i1_View_Width
            Pic_Prev3.Height = i1_View_Height
            Pic_Prev3.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            Pic_Prev3.Width = i4_View_Width
            Pic_Prev3.Height = i4_View_Height
            Pic_Prev3.Top = 270
            Pic_Prev3.Left = 844
            btn4_view.Text = "4 View"

        End If
    End Sub

    ''' <summary>
    ''' Same toggle. The home grid cell of Pic_Prev4 is (1053, 270).
    ''' </summary>
    Private Sub Pic_Prev4_DoubleClick(sender As Object, e As EventArgs) Handles Pic_Prev4.DoubleClick
        If btn4_view.Text = "4 View" Then
            Pic_Prev4.Top = 41
            Pic_Prev4.Left = 844
            Pic_Prev4.Width = i1_View_Width
            Pic_Prev4.Height = i1_View_Height
            Pic_Prev4.BringToFront()
            btn4_view.Text = "1 View"
        ElseIf btn4_view.Text = "1 View" Then
            Pic_Prev4.Width = i4_View_Width
            Pic_Prev4.Height = i4_View_Height
            Pic_Prev4.Top = 270
            Pic_Prev4.Left = 1053
            btn4_view.Text = "4 View"

        End If
    End Sub
    ''' <summary>
    ''' Stores a tare weight in tblVehicle_Master. A selected vehicle has a non-zero SelectedValue
    ''' and is updated by Vehicle_Code. Typed text with no match gives Val = 0 and is inserted as a
    ''' new vehicle.
    ''' </summary>
    Private Sub BtnSave_tare_weight_Click(sender As Object, e As EventArgs) Handles BtnSave_tare_weight.Click
        Try
            Dim Id As Long
            Dim Weight As Double
            Dim Enter_Res As String
            If cmbVehicle.Text = "" Then Return
            Id = Val(cmbVehicle.SelectedValue)
            Enter_Res = ""

            opsTareWeight.Checked = True 'optype value 0 tare wt
            ' btnStore_Click runs while the tare option is checked. Only after that call is
            ' txtTareWt read, so the stored weight is whatever the field holds once the call
            ' returns.
            btnStore_Click(sender, e)

            Weight = Val(txtTareWt.Text)

            ' A zero, negative or non-numeric entry (Val gives 0) stops the handler before any
            ' database write.
            If Weight <= 0 Then
                MsgBox("Tare Weight is zero")
                Return
            End If

            ' The option is switched back to gross before the SQL runs, so it stays on gross even
            ' if the save below fails.
            opsGrossWeight.Checked = True 'optype value 1 gross wt
            opsTareWeight.Checked = False

            ' A new vehicle is inserted only when no row already has the same Vehicle_No. The key
            ' comes from GetKey, and single quotes in the number are doubled.
            If Id = 0 Then 'newd
                Enter_Res = " Select Count(*) as cnt From  tblVehicle_Master " & _
                " Where Vehicle_No ='" & Replace(cmbVehicle.Text, "'", "''") & "'"

                If RecordExist(Enter_Res, 3, True) = 0 Then
                    ' Str always writes a period as the decimal separator, whatever the culture.
                    ' For example, 1250.5 becomes " 1250.5", which keeps the numeric literal valid
                    ' SQL.
                    Enter_Res = " Insert into tblVehicle_Master (Vehicle_Code, Vehicle_No, TareWeight, CoCode, YearID, UserID, EntryDate, TareDate, TareTime) values (" & GetKey("Getkey", 3, True) & _
                    ",'" & Replace(cmbVehicle.Text, "'", "''") & "'," & Str(Weight) & "," & CoCode & "," & YearID & ",  " & _
                    UserID & ",'" & Date.Now & "', " & DFStart & _
                    Format(Now, DateFormatStore) & DFEnd & _
                    ", '" & Now.ToString("HH:mm:ss") & "' )"
                Else
                    MsgBox("duplicate recode")
                    Return
                End If

            Else

                ' An existing vehicle gets its weight, a date wrapped in DFStart/DFEnd with
                ' DateFormatStore, and an HH:mm:ss time prefixed by sPrefix_Word.
                Enter_Res = " Update tblVehicle_Master set TareWeight=" & Str(Weight) & ", " & _
                " TareDate = " & DFStart & Format(Date.Now.Date, DateFormatStore) & DFEnd & "," & _
                " TareTime = " & sPrefix_Word & "'" & Now.ToString("HH:mm:ss") & "' " & _
                " Where Vehicle_Code=" & Id & " "
            End If

            ' The helper is chosen by database type: 0 and 2 use ExicuteNoneQuery, and 1 uses
            ' ExicuteNoneQuery_Access. Any other value runs no statement. A False result from a
            ' helper exits without the confirmation message.
            If clsComp.pDataBase_Type = 0 Then
                'SqlServer
                'SqlServer
                If ExicuteNoneQuery(Enter_Res, 3, True) = False Then
                    Return
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Access
                If ExicuteNoneQuery_Access(Enter_Res, 3, True) = False Then
                    Return
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                'MySql
                If ExicuteNoneQuery(Enter_Res, 3, True) = False Then
                    Return
                End If
            End If

            MsgBox("Tare Weight Updated in Vehicle Master.")


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When Enter is pressed, loads the first matching tblSlip_Help_Code row into the slip fields.
    ''' Single quotes in the code are doubled before it goes into the SQL text.
    ''' </summary>
    Private Sub txtHelp_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHelp_Code.KeyDown


        Try


            If e.KeyCode = Keys.Enter Then
                If txtHelp_Code.Text = "" Then Return
                sQry = " Select * From tblSlip_Help_Code" & _
                " Where Help_Code_No = '" & Replace(txtHelp_Code.Text, "'", "''") & "' "
                ' Ds is shared with the rest of the form. It is cleared before the fill so that
                ' "tbl" holds only this result, and it is cleared again afterwards.
                Ds.Tables.Clear()
                Ds = FillDataTable(sQry, "tbl", Ds, 3, True)
                If Ds.Tables("tbl").Rows.Count = 0 Then
                    Ds.Tables.Clear()
                    MsgBox("This Help Code Not Found...")
                    txtHelp_Code.Select()
                Else
                    ' The four combo boxes are blanked first, so a value missing from the row does
                    ' not leave the earlier entry in place.
                    cmbVehicle.Text = ""
                    cmbItem.Text = ""
                    cmbParty.Text = ""
                    cmbSupplier_Name.Text = ""
                    txtCharges.Text = Ds.Tables("tbl").Rows(0).Item("Charges").ToString
                    cmbParty.Text = Ds.Tables("tbl").Rows(0).Item("Party_Name").ToString
                    cmbSupplier_Name.Text = Ds.Tables("tbl").Rows(0).Item("Supplier_Name").ToString
                    cmbItem.Text = Ds.Tables("tbl").Rows(0).Item("Item_Name").ToString
                    cmbVehicle.Text = Ds.Tables("tbl").Rows(0).Item("Vehicle_No").ToString

                    cmbField01.Text = Ds.Tables("tbl").Rows(0).Item("Field01_Name").ToString
                    cmbField02.Text = Ds.Tables("tbl").Rows(0).Item("Field02_Name").ToString
                    cmbField03.Text = Ds.Tables("tbl").Rows(0).Item("Field03_Name").ToString


                    txtPcs.Text = Ds.Tables("tbl").Rows(0).Item("PCs").ToString
                    txtField04.Text = Ds.Tables("tbl").Rows(0).Item("Field04_Name").ToString
                    txtField05.Text = Ds.Tables("tbl").Rows(0).Item("Field05_Name").ToString
                    txtField06.Text = Ds.Tables("tbl").Rows(0).Item("Field06_Name").ToString
                    ' Val turns a blank or non-numeric TareWt into 0 instead of throwing.
                    txtTareWt.Text = Val(Ds.Tables("tbl").Rows(0).Item("TareWt").ToString)
                End If
                Ds.Tables.Clear()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F11 on this and each of the following lookup fields opens another form through FormShow,
    ''' each with its own fixed code.
    ''' </summary>
    Private Sub cmbParty_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbParty.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(202)
    End Sub

    Private Sub cmbItem_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbItem.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(201)
    End Sub

    Private Sub cmbVehicle_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVehicle.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(205)
    End Sub

    Private Sub cmbSupplier_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSupplier_Name.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(212)
    End Sub

    Private Sub cmbField01_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbField01.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(209)
    End Sub

    Private Sub cmbField02_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbField02.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(210)
    End Sub

    Private Sub cmbField03_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbField03.KeyDown
        If e.KeyCode = Keys.F11 Then FormShow(211)
    End Sub

    ''' <summary>
    ''' Recomputes txtAmount when the price changes. Price-and-amount mode takes precedence over bag
    ''' mode, and with neither mode active nothing changes. Any conversion error, such as a partly
    ''' typed price like "-", is swallowed, and the amount keeps its previous value.
    ''' </summary>
    Private Sub txtPrice_TextChanged(sender As Object, e As EventArgs) Handles txtPrice.TextChanged
        Try

            If blnActive_Price_And_Amount_Facility = True Then
                ' The base quantity is the weight after deduction, falling back to the net weight
                ' when that is 0.
                Dim d_Weight As Double = Val(txtFinal_Weight_After_Deduction.Text)

                If d_Weight = 0 Then
                    ' IIf evaluates both branches and converts the text implicitly. Non-numeric
                    ' net weight text therefore throws, and the empty Catch absorbs it.
                    d_Weight = IIf(txtNetWt.Text = "", 0, txtNetWt.Text)

                End If

                ' With the SFT option on and a positive SFT value, the SFT figure is recalculated
                ' and replaces the weight.
                If blnActive_LxBxH_SFT_Calculation = True And chkOnSFT.Checked = True And Val(txtSFT_LBH.Text) > 0 Then
                    Claculate_LBH_SFT()
                    d_Weight = txtSFT_LBH.Text

                End If


                If d_Weight <> 0 And txtPrice.Text <> "" Then
                    ' Example: weight 1200, price 2.5 and extra charge 50 (when charges are added)
                    ' gives Round(1200 × 2.5 + 50, 2) = 3050.
                    txtAmount.Text = Math.Round(d_Weight * CDbl(txtPrice.Text) + IIf(blnActive_Add_Other_Charges_In_Amount, Val(txtAdd_Charge.Text), 0), 2)
                End If
            ElseIf blnActive_No_Of_Bag_And_Average_Weight_Facility = True Then
                '-----------------------------------
                If Val(txtNetWt.Text) <> 0 And Val(txtPrice.Text) <> 0 Then
                    ' In bag mode the amount is net weight divided by price. For example, 1000 /
                    ' 40 = 25. A zero in either value gives "0" instead of dividing.
                    txtAmount.Text = Math.Round(txtNetWt.Text / txtPrice.Text, 2)

                Else
                    txtAmount.Text = "0"
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
