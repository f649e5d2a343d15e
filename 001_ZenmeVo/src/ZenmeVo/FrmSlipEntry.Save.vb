Imports UserControlLibrery
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO.Ports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports UsrRegister
Imports NCalc

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the weighment on screen into tblSlip and returns True once the database update has
    ''' run; it then handles printing, exports and notifications and resets the form. Every
    ''' validation or database failure jumps to Saving_Not_Done__Some_Error, which restores the
    ''' buttons and returns False. An exception thrown after the success flag is set (for example
    ''' while printing) still returns True.
    ''' </summary>
    Private Function SaveData() As Boolean
        ' Result flag. It is set to False at the start and set to True only after the UPDATE and
        ' the UDF save have finished, so the Catch block returns whatever stage was reached.
        Dim blnSaveData As Boolean
        Try
            ' True when a new ticket number is issued during this save. That marks the first
            ' weighment, which writes the *_1 columns; False means the second weighment, which
            ' writes the *_2 columns.
            Dim blnNew As Boolean = False
            blnSaveData = False
            ' The progress indicator is shown for the whole save. Each exit path (success, error
            ' label and Catch) hides it again and sends it to the back.
            Pr.Visible = True
            Pr.BringToFront()
            ' Blank numeric boxes become "0" so the SQL below never has an empty value. Charges,
            ' GrossWt, TareWt and NetWt are spliced into the UPDATE without quotes, so an empty
            ' value would break the statement. Only exactly "" is caught here; a box holding
            ' spaces is left as it is.
            txtCharges.Text = IIf(txtCharges.Text = "", 0, txtCharges.Text)
            txtGrossWt.Text = IIf(txtGrossWt.Text = "", 0, txtGrossWt.Text)
            txtTareWt.Text = IIf(txtTareWt.Text = "", 0, txtTareWt.Text)
            txtNetWt.Text = IIf(txtNetWt.Text = "", 0, txtNetWt.Text)
            txtSFT_B.Text = IIf(txtSFT_B.Text = "", 0, txtSFT_B.Text)
            txtSFT_L.Text = IIf(txtSFT_L.Text = "", 0, txtSFT_L.Text)
            txtSFT_H.Text = IIf(txtSFT_H.Text = "", 0, txtSFT_H.Text)
            txtSFT_LBH.Text = IIf(txtSFT_LBH.Text = "", 0, txtSFT_LBH.Text)
            txtRain_Leaf.Text = IIf(txtRain_Leaf.Text = "", 0, txtRain_Leaf.Text)
            txtRed_Leaf.Text = IIf(txtRed_Leaf.Text = "", 0, txtRed_Leaf.Text)
            txtLong_Leaf.Text = IIf(txtLong_Leaf.Text = "", 0, txtLong_Leaf.Text)
            txtAdd_Charge.Text = IIf(txtAdd_Charge.Text = "", 0, txtAdd_Charge.Text)
            txtDaily_Ref_Ticket_No.Text = IIf(txtDaily_Ref_Ticket_No.Text = "", 0, txtDaily_Ref_Ticket_No.Text)
            ' Unlike the lines above, Carton_Wt is trimmed first, so a box holding only spaces
            ' also becomes 0.
            If txtCarton_Wt.Text.Trim = "" Then txtCarton_Wt.Text = 0
            ' Apostrophes are removed outright from the tolerance remark, because it is placed
            ' inside a single-quoted SQL literal.
            sTolerance_Remark = sTolerance_Remark.Replace("'", "")

            ' Each text value below ends up inside '...' in the UPDATE string, so an apostrophe
            ' would close the literal early. It is replaced with a space, so "O'NEIL" is stored as
            ' "O NEIL".
            cmbVehicle.Text = Replace(cmbVehicle.Text, "'", " ")
            cmbParty.Text = Replace(cmbParty.Text, "'", " ")
            cmbSupplier_Name.Text = Replace(cmbSupplier_Name.Text, "'", " ")
            cmbItem.Text = Replace(cmbItem.Text, "'", " ")
            cmbField01.Text = Replace(cmbField01.Text, "'", " ")
            cmbField02.Text = Replace(cmbField02.Text, "'", " ")
            cmbField03.Text = Replace(cmbField03.Text, "'", " ")
            txtPcs.Text = Replace(txtPcs.Text, "'", " ")
            txtField04.Text = Replace(txtField04.Text, "'", " ")
            txtField05.Text = Replace(txtField05.Text, "'", " ")
            txtField06.Text = Replace(txtField06.Text, "'", " ")
            txtCustomer_Mobile_No.Text = Replace(txtCustomer_Mobile_No.Text, "'", " ")
            txtCustomer_Mobile_No2.Text = Replace(txtCustomer_Mobile_No2.Text, "'", " ")
            txtCustomer_Mobile_No3.Text = Replace(txtCustomer_Mobile_No3.Text, "'", " ")
            ' These fields are also written as quoted strings (Deduction_wt, Amount, SFT_*,
            ' Carton_Wt and so on), so they get the same apostrophe replacement.
            For Each txtValue As TextBox In New TextBox() {txtDeduction_Wt, txtBardan_Qty, txtBardan_Wt, txtDeduction_Per, txtFinal_Weight_After_Deduction, txtAmount, txtPrice, txtSupplier_Wt, txtSFT_L, txtSFT_B, txtSFT_H, txtSFT_LBH, txtRain_Leaf, txtRed_Leaf, txtLong_Leaf, txtAdd_Charge, txtCarton_Wt}
                txtValue.Text = Replace(txtValue.Text, "'", " ")
            Next
            ' These four values go into the SQL unquoted, so non-numeric text is reduced to Val's
            ' leading number. For example "12a5" becomes 12 and "abc" becomes 0. This also keeps
            ' the later CDbl(txtNetWt.Text) from failing.
            For Each txtValue As TextBox In New TextBox() {txtCharges, txtGrossWt, txtTareWt, txtNetWt}
                If Not IsNumeric(txtValue.Text) Then txtValue.Text = Val(txtValue.Text)
            Next
            ' "  :  :" is the empty mask text of the time box. An unfilled gross or tare time
            ' takes the current clock time, so GrossTime/TareTime and the combined *_T values are
            ' never built from a blank.
            If DtpGrossTime.Text = "  :  :" Then
                DtpGrossTime.Text = Now.ToString("HH:mm:ss")
            End If
            If DtpTareTime.Text = "  :  :" Then
                DtpTareTime.Text = Now.ToString("HH:mm:ss")
            End If
            ' Appends which side was weighed to a running history, for example "Gross/Tare/". Mid
            ' keeps only the first 200 characters, so once the history reaches 200 characters,
            ' newer entries are cut off rather than older ones.
            sWeight_Seq = sWeight_Seq & IIf(opsGrossWeight.Checked = True, "Gross/", "Tare/")
            sWeight_Seq = Mid(sWeight_Seq, 1, 200)

            ' Auto/manual is recorded per side, with 0 for auto and 1 for manual. Only the flag
            ' for the current weighing type changes; the other side keeps its value from earlier
            ' loads.
            If opsAuto.Checked Then
                If iWeghingType = WeghingType.WtTare Then
                    iAutoManual = 0
                End If
                If iWeghingType = WeghingType.WtGross Then
                    iAutoManual_Gross = 0
                End If
            Else
                If iWeghingType = WeghingType.WtTare Then
                    iAutoManual = 1
                End If
                If iWeghingType = WeghingType.WtGross Then
                    iAutoManual_Gross = 1
                End If
            End If
            ' A manually entered tare or gross overrides the radio choice. It forces the side's
            ' flag to 1 and EntryType to 1. Both manual flags are cleared only after a successful
            ' save, so they survive a failed attempt.
            If bln_Manual_Tare = True Then
                iEntryType = 1
                iAutoManual = 1
            End If
            If bln_Manual_Gross = True Then
                iEntryType = 1
                iAutoManual_Gross = 1
            End If

            ' Blocks a save only when both weights are zero. A ticket with just one side weighed
            ' passes, because Val of the other box is nonzero.
            If Val(Me.txtGrossWt.Text) = 0 And Val(Me.txtTareWt.Text) = 0 Then
                MsgBox("Tare and Gross Weight Found Zero, Please Try Again to Save.")
                GoTo Saving_Not_Done__Some_Error
            End If

            ' With auditing on, an edit must carry a ticket number. Save_Audit_Edit_Record is
            ' called before any UPDATE is issued.
            If bln_Is_Audit_Require Then
                If cmbNavigate.Text = "EDIT" Then
                    If Val(txtTicket_No.Text) = 0 Then
                        MsgBox("Ticket No Not Found.")
                        GoTo Saving_Not_Done__Some_Error
                    End If
                    Save_Audit_Edit_Record()
                End If
            End If

            Dim sImageName As String = String.Empty
            Dim Is_CCTV_Image_Save As Boolean = False
            ' Camera capture is retried until iCounter_loop exceeds 5. Tracing from 1, Capture_Cam
            ' is called at most six times (counter 1 to 6). Success and failure both land on the
            ' same point, where the per-camera file checks below decide whether saving may
            ' continue.
            If Is_CCTV_Enable And Is_CCTV_License_Enable Then
                iCounter_loop = 1
Try_Again:


                Is_CCTV_Image_Save = Capture_Cam()

                If Is_CCTV_Image_Save = True Then
                    GoTo Capture_Image_File_Found
                End If


                If iCounter_loop > 5 Then
                    GoTo Capture_Image_File_Not_Found
                Else
                    iCounter_loop = iCounter_loop + 1
                    GoTo Try_Again
                End If

Capture_Image_File_Found:
Capture_Image_File_Not_Found:

                ' For each active camera whose capture is mandatory, a missing tmpN.jpg in the
                ' temporary CCTV folder stops the save with a message. A camera that is optional,
                ' or not active, never blocks saving.
                If ModCCTV.bln_Active_First_Camera = True And ModCCTV.blnActive_Image_Capture_Mandatory_Cam1 = True Then

                    If File.Exists(sCCTV_Folder_Path_Temp & "tmp1.jpg") = False Then
                        If ModCCTV.blnActive_Image_Capture_Mandatory_Cam1 = True Then
                            MsgBox(" Camera-1 Image Not Found, Please Again Try To Save.")
                            GoTo Saving_Not_Done__Some_Error
                        End If
                    End If
                End If

                If ModCCTV.bln_Active_Second_Camera = True And ModCCTV.blnActive_Image_Capture_Mandatory_Cam2 = True Then

                    If File.Exists(sCCTV_Folder_Path_Temp & "tmp2.jpg") = False Then
                        If ModCCTV.blnActive_Image_Capture_Mandatory_Cam2 = True Then
                            MsgBox(" Camera-2 Image Not Found, Please Again Try To Save.")
                            GoTo Saving_Not_Done__Some_Error
                        End If
                    End If
                End If

                If ModCCTV.bln_Active_Third_Camera = True And ModCCTV.blnActive_Image_Capture_Mandatory_Cam3 = True Then

                    If File.Exists(sCCTV_Folder_Path_Temp & "tmp3.jpg") = False Then
                        If ModCCTV.blnActive_Image_Capture_Mandatory_Cam3 = True Then
                            MsgBox(" Camera-3 Image Not Found, Please Again Try To Save.")
                            GoTo Saving_Not_Done__Some_Error
                        End If
                    End If
                End If

                If ModCCTV.bln_Active_Four_Camera = True And ModCCTV.blnActive_Image_Capture_Mandatory_Cam4 = True Then

                    If File.Exists(sCCTV_Folder_Path_Temp & "tmp4.jpg") = False Then
                        If ModCCTV.blnActive_Image_Capture_Mandatory_Cam4 = True Then
                            MsgBox(" Camera-4 Image Not Found, Please Again Try To Save.")
                            GoTo Saving_Not_Done__Some_Error
                        End If
                    End If
                End If

            End If
            ' A blank or zero ticket number means a new slip. A number is requested up to three
            ' times (counter 1, 2, 3); on the fourth pass the save is abandoned with a network
            ' message. SlipCode is given the same numeric value. Both branches below issue only
            ' UPDATE statements keyed on Ticket_No.
            iCounter_loop = 1
            If txtTicket_No.Text = "" Or Val(txtTicket_No.Text) = 0 Then
Get_Ticket_No_Again:
                If iCounter_loop > 3 Then
                    MsgBox("Please Check Your Network, After Clear Network Problem Please Start Software. Ticket_No Not Generated", vbInformation)
                    GoTo Saving_Not_Done__Some_Error
                End If
                txtTicket_No.Text = clsConnection.Get_Max_Slip_Ticket_No(True)

                If Val(txtTicket_No.Text) = 0 Then
                    iCounter_loop = iCounter_loop + 1
                    GoTo Get_Ticket_No_Again
                End If

                txtSlipCode.Text = Val(txtTicket_No.Text)

                blnNew = True
            Else
                blnNew = False
            End If

            ' With the auto date/time option on, a fresh entry (navigation "NONE") stamps the side
            ' being weighed with the current date and time. This overwrites anything typed or
            ' filled in by the blank-time check above. Edits keep their picker values.
            If blnActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry Then
                If cmbNavigate.Text = "NONE" Then
                    If opsGrossWeight.Checked = True Then
                        DtpGrossTime.Text = Date.Now.ToString("HH:mm:ss")
                        DtpGrossDate.Value = Format(Now, DateFormatShow)
                    End If

                    If opsTareWeight.Checked = True Then
                        DtpTareTime.Text = Date.Now.ToString("HH:mm:ss")
                        DtpTareDate.Value = Format(Now, DateFormatShow)
                    End If
                End If
            End If


            ' The image name is built only when a capture succeeded: ticket, timestamp, "[Cam1]"
            ' and a suffix of _1 for the first weighment or _2 for the second. When no image was
            ' captured, sFile_Path is not reassigned here. The Cam2 to Cam4 paths are later
            ' derived by replacing "Cam1" in this same path.
            If Is_CCTV_Enable And Is_CCTV_License_Enable Then
                If Is_CCTV_Image_Save = True Then
                    If blnNew = True Then
                        sImageName = txtTicket_No.Text & "_[" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & "]_[Cam1]_1.jpg"
                    Else
                        sImageName = txtTicket_No.Text & "_[" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & "]_[Cam1]_2.jpg"
                    End If
                    sFile_Path = sCCTV_Folder_Path & sImageName
                End If

            End If

            ' blnNew = (iReferance_Ticket_No_Generate_On = 0) is a comparison of two booleans. The
            ' daily reference number is generated on the first weighment when the setting is 0,
            ' and on the second weighment when it is nonzero. For example, with a setting of 1 on
            ' a second weighment, False = False holds, so a number is generated.
            If blnActive_Generate_Ticket_Referance_No Then
                If blnNew = (iReferance_Ticket_No_Generate_On = 0) Then
                    txtDaily_Ref_Ticket_No.Text = Generate_Daily_TK_No(Val(txtTicket_No.Text))
                End If
            End If

            ' First weighment. It writes Weighment_No 1, ROW_ID (Get_ROW_ID() plus "-" plus the
            ' ticket number), Op1, Wb_Id, PDF_File_Path1 and the File_Path_1* columns, and resets
            ' Is_Deleted, Is_Offline_Upload and GST_Inv_Status. Tolerance_Remark is included only
            ' when non-empty, so an empty remark never overwrites a stored one. Payment_Date is
            ' set only when blnPayment_Date_Update is False and Charges is above 0. Every quoted
            ' value is preceded by sPrefix_Word.
            If blnNew = True Then
                iWeighment_No = 1
                Dim sRow_ID As String = Get_ROW_ID() & "-" & Val(txtTicket_No.Text)


                sQry = " Update tblSlip  Set WeighType = " & iWeghingType & ",  SlipCode = " & Val(txtSlipCode.Text) & ", " &
                        " ROW_ID = '" & sRow_ID & "', " &
                        " CoCode_Web = '" & Val(CoCode_Web) & "', " &
                        " Is_Deleted = 0 , " &
                        " Is_Offline_Upload = 0 , " &
                        " AutoManual ='" & iAutoManual & "', " &
                    " AutoManual_Gross ='" & iAutoManual_Gross & "', " &
                    " Vehicle_No = " & sPrefix_Word & "'" & cmbVehicle.Text & "', " &
                    " Party_Code = " & Val(cmbParty.SelectedValue) & ", " &
                    " Supplier_Code = " & Val(cmbSupplier_Name.SelectedValue) & ", " &
                    " Item_Code = " & Val(cmbItem.SelectedValue) & ", " &
                    " Charges = " & txtCharges.Text.Trim & ", " &
                    " GrossWt =" & txtGrossWt.Text.Trim & ", " &
                    " TareWt = " & txtTareWt.Text.Trim & ", " &
                    " NetWt = " & txtNetWt.Text.Trim & ", " &
                    " EntryType= " & Val(iEntryType) & ", " &
                    " PaymentMode = " & Val(cmbPaymentMode.SelectedIndex) & ", " &
                    " UpdateDate = " & DFStart & Format(Now, DateFormatStore) & " " & Date.Now.ToString("HH") & ":" _
                        & DateTime.Now.ToString("mm") & ":" & DateTime.Now.ToString("ss") & DFTEnd & ", " &
                    " Item_Name = " & sPrefix_Word & "'" & cmbItem.Text & "', " &
                    " Party_Name = " & sPrefix_Word & "'" & cmbParty.Text & "', " &
                    " Supplier_Name =  " & sPrefix_Word & "'" & cmbSupplier_Name.Text & "', " &
                    " Field02_Name = " & sPrefix_Word & "'" & cmbField02.Text & "', " &
                    " Field01_Name = " & sPrefix_Word & "'" & cmbField01.Text & "', " &
                    " Field03_Name = " & sPrefix_Word & "'" & cmbField03.Text & "', " &
                    " Pcs = " & sPrefix_Word & "'" & txtPcs.Text & "', " &
                    " Field04_Name = " & sPrefix_Word & "'" & txtField04.Text & "', " &
                    " Field05_Name = " & sPrefix_Word & "'" & txtField05.Text & "', " &
                    " Field06_Name = " & sPrefix_Word & "'" & txtField06.Text & "', " &
                    " PDF_File_Path1 = " & sPrefix_Word & "'" & IIf(blnActive_Ticket_Export_In_PDF = False, "", sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf") & "', " &
                    " File_Path_1 = " & sPrefix_Word & "'" & IIf(bln_Active_First_Camera = True, sFile_Path, "") & "', " &
                    " File_Path_1_Cam2 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Second_Camera = True, sFile_Path, ""), "Cam1", "Cam2") & "', " &
                    " File_Path_1_Cam3 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Third_Camera = True, sFile_Path, ""), "Cam1", "Cam3") & "', " &
                    " File_Path_1_Cam4 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Four_Camera = True, sFile_Path, ""), "Cam1", "Cam4") & "', " &
                    " Wb_Id = " & sPrefix_Word & "'" & sWb_ID & "', " &
                    " Op1 = " & UserID & ", " &
                    " Weighment_No = " & iWeighment_No & ", " &
                    " Is_Ticket_Complate = " & sPrefix_Word & "'" & IIf(chkIs_Ticket_Complete.Checked = True, TrueValue, FalseValue) & "', " &
                    " weight_Seq = " & sPrefix_Word & "'" & sWeight_Seq & "', " &
                    " Customer_Mobile_No =" & sPrefix_Word & "'" & txtCustomer_Mobile_No.Text & "', " &
                    " Customer_Mobile_No2 = " & sPrefix_Word & "'" & txtCustomer_Mobile_No2.Text & "', " &
                    " Customer_Mobile_No3 = " & sPrefix_Word & "'" & txtCustomer_Mobile_No3.Text & "', " &
                    " Deduction_wt =" & sPrefix_Word & "'" & txtDeduction_Wt.Text.Trim & "', " &
                    " Bardan_Qty =" & sPrefix_Word & "'" & txtBardan_Qty.Text.Trim & "', " &
                    " Bardan_Wt =" & sPrefix_Word & "'" & txtBardan_Wt.Text.Trim & "', " &
                    " Deduction_Per = '" & txtDeduction_Per.Text.Trim & "', " &
                    " Final_Weight_After_Deduction = " & sPrefix_Word & "'" & txtFinal_Weight_After_Deduction.Text.Trim & "', " &
                    " Amount = " & sPrefix_Word & "'" & txtAmount.Text & "'," & " Price = " & sPrefix_Word & "'" & txtPrice.Text & "', " &
                    " SFT_L = " & sPrefix_Word & "'" & txtSFT_L.Text & "', " &
                    " SFT_B = " & sPrefix_Word & "'" & txtSFT_B.Text & "', " &
                    " SFT_H = " & sPrefix_Word & "'" & txtSFT_H.Text & "', " &
                    " SFT_LBH = " & sPrefix_Word & "'" & txtSFT_LBH.Text & "', " &
                    " AmountOnSFT = " & sPrefix_Word & "'" & IIf(chkOnSFT.Checked = True, TrueValue, FalseValue) & "', " &
                    " GST_Inv_Status = '" & FalseValue & "', " &
                    " Supplier_Wt_Diffrent = " & sPrefix_Word & "'" & Val(txtSupplier_Wt_Diffrence.Text) & "', " &
                    " Supplier_Wt = " & sPrefix_Word & "'" & txtSupplier_Wt.Text & "', " &
                    " Rain_Leaf = " & sPrefix_Word & "'" & txtRain_Leaf.Text & "'," &
                    " Red_Leaf = " & sPrefix_Word & "'" & txtRed_Leaf.Text & "', " &
                    " Long_Leaf = " & sPrefix_Word & "'" & txtLong_Leaf.Text & "', " &
                    " Add_Charges = " & sPrefix_Word & "'" & txtAdd_Charge.Text & "', " &
                    " Carton_Wt = " & sPrefix_Word & "'" & txtCarton_Wt.Text & "', " & " " &
                    IIf(sTolerance_Remark = "", "", " Tolerance_Remark = " & sPrefix_Word & "'" & sTolerance_Remark & "', ") & " " &
                    " MAC_Id = " & sPrefix_Word & "'" & Get_MAC_IP_Add() & "' " &
                    IIf(blnPayment_Date_Update = False And Val(txtCharges.Text) > 0, ", Payment_Date = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd, "") &
                                " Where Ticket_No =" & Val(txtTicket_No.Text)

                ' A second UPDATE is appended to the same string after ";", so both run in one
                ' call. When both weights are present, net is positive or the ticket is marked
                ' complete, gross and tare dates and times are written from the pickers and net
                ' gets the current date and time. Otherwise only the side selected by the radio
                ' buttons is stamped. The *_T columns hold the date and time joined in one value.
                If (Val(txtGrossWt.Text) > 0 And Val(txtTareWt.Text) > 0) Or Val(txtNetWt.Text) > 0 Or
                    chkIs_Ticket_Complete.Checked = True Then
                    sQry = sQry & "  ;   Update tblSlip  Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ",  GrossTime = " & sPrefix_Word & "'" & DtpGrossTime.Text & "', " &
                   " TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ",  TareTime = " & sPrefix_Word & "'" & DtpTareTime.Text & "', " &
                   " Net_Date = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ",  Net_Time = " & sPrefix_Word & "'" & Date.Now.ToString("HH") & ":" & DateTime.Now.ToString("mm") & ":" & DateTime.Now.ToString("ss") & "', " &
                   " GrossDate_T = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & " " & DtpGrossTime.Text & DFTEnd & ", " &
                   " TareDate_T = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & " " & DtpTareTime.Text & DFTEnd & ", " &
                   " Net_Date_T = " & DFStart & Format(Now.Date, DateFormatStore) & " " & DateTime.Now.ToString("HH") & ":" & DateTime.Now.ToString("mm") _
                   & ":" & DateTime.Now.ToString("ss") & DFTEnd & " " &
                   " Where Ticket_No =" & Val(txtTicket_No.Text)
                ElseIf opsGrossWeight.Checked = True Then
                    sQry = sQry & "  ;   Update tblSlip  Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ",  GrossTime = " & sPrefix_Word & "'" &
                    DtpGrossTime.Text & "', " &
                    " GrossDate_T = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & " " & DtpGrossTime.Text & DFTEnd & " " &
                    " Where Ticket_No =" & Val(txtTicket_No.Text)
                ElseIf opsTareWeight.Checked = True Then
                    sQry = sQry & "  ;   Update tblSlip  Set TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ",  TareTime = " & sPrefix_Word & "'" &
                    DtpTareTime.Text & "', " &
                    " TareDate_T = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & " " & DtpTareTime.Text & DFTEnd & "  Where Ticket_No =" & Val(txtTicket_No.Text)
                End If

                ' The statement is sent by database type. SQL Server and MySQL use
                ' ExicuteNoneQuery, and Access uses ExicuteNoneQuery_Access. A False result aborts
                ' the save before UDFs, printing or exports run.
                If clsComp.pDataBase_Type = DataBaseType.SQLServer Then

                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If
                ElseIf clsComp.pDataBase_Type = DataBaseType.Access Then
                    If clsConnection.ExicuteNoneQuery_Access(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If

                ElseIf clsComp.pDataBase_Type = DataBaseType.MySql Then
                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If
                End If
            Else

                ' Second weighment. It writes Weighment_No 2, Op2, Wb_Id2, PDF_File_Path2 and the
                ' File_Path_2* columns. ROW_ID, SlipCode, CoCode_Web, Is_Deleted, EntryType and
                ' GST_Inv_Status are not in this SET list, so the values written at the first
                ' weighment remain. UpdateDate here uses TimeOfDay parts without zero padding, so
                ' 9:05:03 is written as "9:5:3".
                iWeighment_No = 2
                sQry = " Update tblSlip  Set WeighType = " & iWeghingType & ", " &
                        " Vehicle_No = " & sPrefix_Word & "'" & cmbVehicle.Text & "', " &
                        " Party_Code = " & Val(cmbParty.SelectedValue) & ", " &
                        " Is_Offline_Upload = 0 , " &
                       " AutoManual =" & sPrefix_Word & "'" & iAutoManual & "', " &
                    " AutoManual_Gross =" & sPrefix_Word & "'" & iAutoManual_Gross & "', " &
                        " Supplier_Code = " & Val(cmbSupplier_Name.SelectedValue) & ", " &
                        " Item_Code = " & Val(cmbItem.SelectedValue) & "," &
                        " Charges = " & txtCharges.Text.Trim & ", " &
                        " GrossWt =" & txtGrossWt.Text.Trim & "," &
                        " TareWt = " & txtTareWt.Text.Trim & ", " &
                      " NetWt = " & txtNetWt.Text.Trim & ", " &
                        " PaymentMode = " & Val(cmbPaymentMode.SelectedIndex) & ", " &
                        " UpdateDate = " & DFTStart & Format(Now, DateFormatStore) & " " & Date.Now.TimeOfDay.Hours & ":" _
                                                & DateTime.Now.TimeOfDay.Minutes & ":" & DateTime.Now.TimeOfDay.Seconds & DFTEnd & ", " &
                        " Item_Name =" & sPrefix_Word & "'" & cmbItem.Text & "', " &
                        " Party_Name = " & sPrefix_Word & "'" & cmbParty.Text & "', " &
                        " Supplier_Name = " & sPrefix_Word & "'" & cmbSupplier_Name.Text & "', " &
                        " Field02_Name = " & sPrefix_Word & "'" & cmbField02.Text & "', " &
                        " Field01_Name = " & sPrefix_Word & "'" & cmbField01.Text & "', " &
                        " Field03_Name = " & sPrefix_Word & "'" & cmbField03.Text & "', " &
                        " Pcs = " & sPrefix_Word & "'" & txtPcs.Text & "', " &
                        " Field04_Name = " & sPrefix_Word & "'" & txtField04.Text & "', " &
                        " Field05_Name =" & sPrefix_Word & "'" & txtField05.Text & "', " &
                        " Field06_Name = " & sPrefix_Word & "'" & txtField06.Text & "', " &
                        " PDF_File_Path2 = " & sPrefix_Word & "'" & IIf(blnActive_Ticket_Export_In_PDF = False, "", sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf") & "', " &
                        " File_Path_2 = " & sPrefix_Word & "'" & IIf(bln_Active_First_Camera = True, sFile_Path, "") & "', " &
                        " File_Path_2_Cam2 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Second_Camera = True, sFile_Path, ""), "Cam1", "Cam2") & "', " &
                        " File_Path_2_Cam3 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Third_Camera = True, sFile_Path, ""), "Cam1", "Cam3") & "', " &
                        " File_Path_2_Cam4 = " & sPrefix_Word & "'" & Replace(IIf(bln_Active_Four_Camera = True, sFile_Path, ""), "Cam1", "Cam4") & "', " &
                        " Wb_Id2 = " & sPrefix_Word & "'" & sWb_ID & "', " &
                        " Op2 = " & UserID & ", " &
                        " Weighment_No =" & iWeighment_No & ", " &
                        " Is_Ticket_Complate = " & sPrefix_Word & "'" & IIf(chkIs_Ticket_Complete.Checked = True, TrueValue, FalseValue) & "', " &
                        " weight_Seq = " & sPrefix_Word & "'" & sWeight_Seq & "', " &
                        " Customer_Mobile_No =" & sPrefix_Word & "'" & txtCustomer_Mobile_No.Text & "', " &
                        " Customer_Mobile_No2 =" & sPrefix_Word & "'" & txtCustomer_Mobile_No2.Text & "', " &
                        " Customer_Mobile_No3 =" & sPrefix_Word & "'" & txtCustomer_Mobile_No3.Text & "', " &
                        " Deduction_wt =" & sPrefix_Word & "'" & txtDeduction_Wt.Text.Trim & "', " &
                        " Bardan_Qty =" & sPrefix_Word & "'" & txtBardan_Qty.Text.Trim & "', " &
                        " Bardan_Wt =" & sPrefix_Word & "'" & txtBardan_Wt.Text.Trim & "', " &
                        " Deduction_Per =" & sPrefix_Word & "'" & txtDeduction_Per.Text.Trim & "', " &
                        " Final_Weight_After_Deduction =" & sPrefix_Word & "'" & txtFinal_Weight_After_Deduction.Text.Trim & "', " &
                        " Amount =" & sPrefix_Word & "'" & txtAmount.Text & "' ," &
                        " Price =" & sPrefix_Word & "'" & txtPrice.Text & "' ," &
                        " SFT_L = " & sPrefix_Word & "'" & txtSFT_L.Text & "', " &
                        " SFT_B = " & sPrefix_Word & "'" & txtSFT_B.Text & "', " &
                        " SFT_H = " & sPrefix_Word & "'" & txtSFT_H.Text & "', " &
                        " SFT_LBH = " & sPrefix_Word & "'" & txtSFT_LBH.Text & "', " &
                        " AmountOnSFT = " & sPrefix_Word & "'" & IIf(chkOnSFT.Checked = True, TrueValue, FalseValue) & "', " &
                        " Supplier_Wt_Diffrent = " & sPrefix_Word & "'" & Val(txtSupplier_Wt_Diffrence.Text) & "' ," &
                        " Supplier_Wt = " & sPrefix_Word & "'" & txtSupplier_Wt.Text & "' ," &
                        " Rain_Leaf = " & sPrefix_Word & "'" & txtRain_Leaf.Text & "'," &
                        " Red_Leaf = " & sPrefix_Word & "'" & txtRed_Leaf.Text & "', " &
                        " Long_Leaf = " & sPrefix_Word & "'" & txtLong_Leaf.Text & "', " &
                        " Add_Charges = " & sPrefix_Word & "'" & txtAdd_Charge.Text & "', " &
                        " Carton_Wt = " & sPrefix_Word & "'" & txtCarton_Wt.Text & "', " & " " &
                        IIf(sTolerance_Remark = "", "", " Tolerance_Remark = " & sPrefix_Word & "'" & sTolerance_Remark & "', ") & " " &
                        " MAC_Id = " & sPrefix_Word & "'" & Get_MAC_IP_Add() & "' " &
                        IIf(blnPayment_Date_Update = False And Val(txtCharges.Text) > 0, ", Payment_Date = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd, "") &
                                    " Where Ticket_No =" & Val(txtTicket_No.Text)

                ' The Gross or Nett radio stamps the gross date and time; any other choice stamps
                ' the tare side.
                If opsGrossWeight.Checked = True Or opsNettWeight.Checked = True Then
                    sQry = sQry & "  ;   Update tblSlip  Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ",  GrossTime = " & sPrefix_Word & "'" &
                    DtpGrossTime.Text & "', " &
                     " GrossDate_T = " & DFTStart & Format(DtpGrossDate.Value, DateFormatStore) & " " & DtpGrossTime.Text & DFTEnd & " " &
                                    " Where Ticket_No =" & Val(txtTicket_No.Text)
                Else
                    sQry = sQry & "  ;   Update tblSlip  Set TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ",  TareTime = " & sPrefix_Word & "'" &
                    DtpTareTime.Text & "', " &
                     " TareDate_T = " & DFTStart & Format(DtpTareDate.Value, DateFormatStore) & " " & DtpTareTime.Text & DFTEnd & "  Where Ticket_No =" & Val(txtTicket_No.Text)
                End If

                ' Net date and time are stamped only for a fresh entry with a positive net.
                ' Editing an existing ticket therefore leaves its stored net time unchanged.
                If Val(txtNetWt.Text) > 0 And cmbNavigate.Text = "NONE" Then
                    sQry = sQry & "  ;   Update tblSlip  Set Net_Date = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ",  Net_Time = " & sPrefix_Word & "'" & Date.Now.ToString("HH") & ":" & DateTime.Now.ToString("mm") & ":" & DateTime.Now.ToString("ss") & "', " &
                   " Net_Date_T = " & DFTStart & Format(Now.Date, DateFormatStore) & " " & Date.Now.ToString("HH") & ":" _
                        & DateTime.Now.ToString("mm") & ":" & DateTime.Now.ToString("ss") & DFTEnd & " " &
                    " Where Ticket_No =" & Val(txtTicket_No.Text)
                End If

                ' When the negative-weight check or the zero-weight allowance is on, both gross
                ' and tare dates and times are rewritten from the pickers, whichever side was
                ' weighed.
                If bln_Check_Nagative_Weight = True Or bln_Allow_Save_Zero_Weight = True Then
                    sQry = sQry & "  ;   Update tblSlip  Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ",  GrossTime = " & sPrefix_Word & "'" &
                                     DtpGrossTime.Text & "', " &
                                    " TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ",  TareTime = " & sPrefix_Word & "'" &
                                    DtpTareTime.Text & "', " &
                                     " GrossDate_T = " & DFTStart & Format(DtpGrossDate.Value, DateFormatStore) & " " & DtpGrossTime.Text & DFTEnd & ", " &
                                     " TareDate_T = " & DFTStart & Format(DtpTareDate.Value, DateFormatStore) & " " & DtpTareTime.Text & DFTEnd & " " &
                                    " Where Ticket_No =" & Val(txtTicket_No.Text)
                End If

                ' Same dispatch by database type as for the first weighment. A failed execution
                ' leaves the form open for another attempt.
                If clsComp.pDataBase_Type = DataBaseType.SQLServer Then

                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If
                ElseIf clsComp.pDataBase_Type = DataBaseType.Access Then
                    If clsConnection.ExicuteNoneQuery_Access(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If

                ElseIf clsComp.pDataBase_Type = DataBaseType.MySql Then
                    If clsConnection.ExicuteNoneQuery(sQry, 3, True) = False Then
                        GoTo Saving_Not_Done__Some_Error
                    End If
                End If
            End If

            ' User-defined fields are saved after the main row update, keyed by the same ticket
            ' number and read from the flexible field panel.
            If blnActive_UDF_Field = True Then
                UDF_SaveData(Val(txtTicket_No.Text), pnlFlexi_Field)
            End If

            ' The flag is set to True here, before the optional post-save steps. The manual flags
            ' are cleared so the next ticket starts as auto.
            blnSaveData = True
            bln_Manual_Tare = False
            bln_Manual_Gross = False

            ' sImageName is still empty when no capture succeeded, and Get_Image_Path is called
            ' with that value.
            If Is_CCTV_Enable And Is_CCTV_License_Enable Then
                Get_Image_Path(sImageName)
            End If


            ' When the live weight display is hidden, the saved weight is shown in a modal dialog.
            ' The rest of the save waits until the dialog is closed.
            If blnActive_Hide_Weight_Display_on_Slip_Entry Then
                Dim frm As New FrmCustome_Msg
                frm.sWt = lblMainWeigh.Text
                frm.ShowDialog()
                frm.Dispose()
            End If

            ' Copying the slip to the server is attempted only on SQL Server installations with
            ' the transfer option on.
            If clsComp.pDataBase_Type = DataBaseType.SQLServer Then
                If blnActive_Transfer_Slip_Record_From_PC_To_Server Then
                    Transfer_Slip_Data_PC_To_Server(Val(txtTicket_No.Text))
                End If
            End If




            ' Printing can be skipped entirely, or skipped only for first weighments (blnNew).
            ' Otherwise the user is asked, unless the prompt is disabled; answering No skips
            ' straight to exports.
            If bln_Ticket_Print_Not_Require = True Then
                GoTo Dont_Show_Print_Preview
            End If

            If bln_Ticket_First_Print_Not_Require = True Then
                If blnNew = True Then GoTo Dont_Show_Print_Preview
            End If

            If txtTicket_No.Text <> "" Then
                If Not bln_Disable_Print_Slip_Massage Then
                    If MsgBox("Do You Want To Print ", vbYesNo) = vbNo Then GoTo Dont_Show_Print_Preview
                End If

                ' iPrinting_Type selects the route. 1 is text printing, 5 generates and then
                ' prints the pre-printed draft, 2 is the report preview, 3 is net printing, and 4
                ' is the .frx designer preview. 0 and any other value print nothing.
                If iPrinting_Type = 1 Then
                    Print_DosBase(Val(txtTicket_No.Text), cmbNavigate.Text)
                ElseIf iPrinting_Type = 5 Then

                    Generate_Draft_Pre_Print_File(Val(txtTicket_No.Text))
                    Print_Draft_Pre_Printed_Print(Val(txtTicket_No.Text))
                ElseIf iPrinting_Type = 0 Then
                    GoTo Dont_Show_Print_Preview
                ElseIf iPrinting_Type = 2 Then
                    Preview_Reports_2008()

                ElseIf iPrinting_Type = 3 Then
                    Net_Printing(txtTicket_No.Text, cmbNavigate.Text, 0)

                ElseIf iPrinting_Type = 4 Then
                    ' With this option on, report type 4 picks a separate layout for each
                    ' weighment, W1 for the first and W2 for the second, based on iWeighment_No
                    ' set above.
                    If blnActive_Second_Weight_Print_in_Same_Paper_Dordarel Then
                        If iWeighment_No = 1 Then
                            sPrint_Report_Name = "Company_Customize_Slip_W1.frx"
                        Else
                            sPrint_Report_Name = "Company_Customize_Slip_W2.frx"
                        End If
                    End If
                    Frx_Report_Designer_Preview(1, txtTicket_No.Text, cmbNavigate.Text, bln_Print_Duplicate_Lable_On_Re_Printing, "", "")
                    GoTo Dont_Show_Print_Preview
                Else
                    GoTo Dont_Show_Print_Preview
                End If


            End If
Dont_Show_Print_Preview:

            ' PDF export runs whether or not a slip was printed. "frx" is compared
            ' case-insensitively, and any other export type uses the report engine export.
            If blnActive_Ticket_Export_In_PDF Then

                If UCase(sExport_Printing_Type) = UCase("frx") Then
                    Export_Reports_Frx_To_PDF(txtTicket_No.Text)
                Else
                    Preview_Reports_2008_Export_Pdf()
                End If

            End If

            ' Weight file type 1 is written on every save, and type 2 only when net weight is
            ' above 0. Because And evaluates both sides, CDbl(txtNetWt.Text) is evaluated even for
            ' type 1. It relies on the numeric clean-up done at the start of the method.
            If blnActive_Weight_File_Generate Then
                If iWeight_File_Generate_Type = 1 Then
                    Export_Weight_File_Save_or_Capture(Val(lblMainWeigh.Text), Val(txtTicket_No.Text))
                ElseIf iWeight_File_Generate_Type = 2 And CDbl(txtNetWt.Text) > 0 Then
                    Export_Weight_File_Save_or_Capture(Val(lblMainWeigh.Text), Val(txtTicket_No.Text))
                End If
            End If


            ' SMS/email entries are queued only for fresh entries (navigation "NONE"), not for
            ' edits.
            If blnEnable_SMS_Email_On_Every_Weighment = True Then
                If cmbNavigate.Text = "NONE" Then
                    Insert_SMS_Email_Entry()
                End If

            End If


            If blnActive_Event_Log_Facility_For_This_PC = True Then
                Event_Log_Write("Save Ticket No :- " & Me.txtTicket_No.Text & " and Vehicle_No :-" & Me.cmbVehicle.Text & " And Gross WT :-" & Me.txtGrossWt.Text & " And Tare Wt: " & Me.txtTareWt.Text & " Navigation is :- " & Me.cmbNavigate.Text)
            End If

            ' Form reset after success. The unlock text for the weighing indicator is queued only
            ' when the query indicator option is on, the serial port is open and the lock/unlock
            ' option is set.
            btnSave_Psocess_Status = False

            iniText()
            Me.ButtonEnable(False)
            If blnActie_Query_Indicator Then
                If Com1.IsOpen = True Then
                    If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight Then
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_UnLock_Weight
                    End If
                End If
            End If
            ' Navigation returns to "NONE", so the next save is treated as a fresh entry by the
            ' "NONE" checks above.
            If cmbNavigate.Text <> "NONE" Then cmbNavigate.Text = "NONE"

            Pr.Visible = False
            Pr.SendToBack()
            ' Anti-theft tracking is reset after a successful save: the status becomes "SAVE", the
            ' maximum weight returns to 0 and the first camera file is cleared.
            blnNew_Weighment_Start_Weight_Zero = False
            If blnActive_Anti_Theft_Facility Then
                sAnti_Theft_Status = "SAVE"
                iAnti_theft_Max_Wt = 0
                sAnti_Cam1_File = ""
            End If
            Return blnSaveData
' Every validation or database failure jumps here. Save and Cancel are re-enabled for another
' attempt, and control falls through to the final Return with the flag still False.
Saving_Not_Done__Some_Error:
            btnSave.Enabled = True
            btnCancel.Enabled = True
            btnSave_Psocess_Status = False
            Pr.Visible = False
            Pr.SendToBack()
        Catch ex As Exception
            btnSave.Enabled = True
            btnCancel.Enabled = True
            btnSave_Psocess_Status = False
            Pr.Visible = False
            Pr.SendToBack()
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        Finally
        End Try
        ' Reached from the error label and the Catch block. It returns False for validation or
        ' database failures, but True if the exception came after the flag was set.
        Return blnSaveData
    End Function

End Class
End Namespace
