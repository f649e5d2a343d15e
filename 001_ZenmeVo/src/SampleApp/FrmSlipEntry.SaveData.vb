' Validates and saves a weighbridge slip from the form, then optionally prints it and resets the
' form for the next entry. SaveData runs checks in order: an entry-count limit from settings,
' mandatory fields, zero weights, tare drift against the vehicle master, and a final confirmation.
' It then either inserts a new tblSlip row or updates the existing one, chosen by whether
' txtSlipCode is empty. Each path batches extra UPDATE statements that stamp the date and time of
' the weighing just taken. btnAdd_Click prepares the form for a new entry, and ButtonEnable keeps
' Add/Second and Save/Cancel in opposite enabled states.
Imports System.Data.SqlClient
Imports System.Reflection.MethodBase
Imports System.Math
Imports System.Object

Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only once the insert or update query has been executed. Every early exit leaves
    ''' the result False.
    ''' </summary>
    Private Function SaveData() As Boolean
        ' Starts False and is set True just after the query runs, so it marks a completed save.
        Dim mIs_Error_In_Insert As Boolean
        Dim iEntryType As Integer
        Dim dbTareWeight_Database_Value As Double
        Dim bln_Is_File_Exits As String
        Try

            ' If the stored count reaches 50, the method leaves at once, before any flag is set,
            ' and so returns False.
            If CDbl(GetSetting("WB", "WB_No", "EntNo", 0)) >= 50 Then
                General_Massage("Please Contact")
                Exit Function
            End If

            mIs_Error_In_Insert = False
            ' Each GoTo ExitWithoutSave only hides the progress control, leaving the typed data on
            ' screen for correction.
            If Not Check_Mendetory_Field() Then GoTo ExitWithoutSave

            ' The zero-weight checks apply only to the option being weighed now, so a gross entry
            ' may still have an empty tare.
            If bln_Allow_Save_Zero_Weight = False Then

                If opsGrossWeight.Checked = True Then
                    If Val(txtGrossWt.Text) = 0 Then
                        MsgBox("Gross Weight Zero Not Allow")
                        GoTo ExitWithoutSave
                    End If
                End If

                If opsTareWeight.Checked = True Then
                    If Val(txtTareWt.Text) = 0 Then
                        MsgBox("Tare Weight Zero Not Allow")
                        GoTo ExitWithoutSave
                    End If
                End If

            End If

            ' Any choice other than gross, including nett, is recorded as a tare weighing.
            If opsGrossWeight.Checked = True Then
                iWeghingType = WeghingType.WtGross
            Else
                iWeghingType = WeghingType.WtTare
            End If


            If blnCheckTareWeightDifrent = True Then
                If iWeghingType = WeghingType.WtTare Then
                    ' Looks up the vehicle's stored tare. The check below runs only when the
                    ' lookup gives zero or more.
                    dbTareWeight_Database_Value = GetCode2Name("Select TareWeight From tbl_Vehicle_Master Where Vehicle_No = '" & Replace(cmbVehicle.Text, "'", "''") & "' ", 3, 0)

                    If dbTareWeight_Database_Value >= 0 Then
                        ' This is an absolute-difference test against the allowed margin. For
                        ' example, with a stored tare of 5000, an entered tare of 4800 and a
                        ' margin of 100, the difference of 200 exceeds 100 and the user is asked
                        ' to confirm.
                        If (dbTareWeight_Database_Value - CDbl(txtTareWt.Text) > iTareWeightDifrent Or dbTareWeight_Database_Value - CDbl(txtTareWt.Text) < -iTareWeightDifrent) Then
                            If MsgBox(" Check Vehicle, Weight Defrent more Difined Weight.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then GoTo ExitWithoutSave
                        End If
                    End If
                End If
            End If


            If isDisable_Net_Weight_Negative_Indication = False Then
                Call Check_Nett_IsMinus()
            End If

            If MsgBox("Do You Want To Save Slip Entry ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then GoTo ExitWithoutSave
            iEntryType = 0


            ' Manual mode is stored as 1 and auto as 0, both here and in iAutoManual below.
            If opsAuto.Checked = True Then
                iEntryType = 0
            Else
                iEntryType = 1
            End If

            ' A new slip gets its ticket number before the CCTV file name is built, because that
            ' name begins with the ticket number.
            If txtSlipCode.Text = "" Then
                txtTicket_No.Text = GetMaxCode("Ticket_No", "tblSlip", "CoCode = " & CoCode, 3, "0")
            End If
            sFile_Path = ""

            If Is_CCTV_Enable = True Then
                bln_Is_File_Exits = ""
                If txtSlipCode.Text = "" Then
                    ' The name is the ticket number, then day-month-year, then hours-minutes, then
                    ' a suffix. Day and month are not zero-padded. The suffix is _1 for the first
                    ' weighing of a new slip and _2 for an existing slip, matching File_Path_1 on
                    ' insert and File_Path_2 on update.
                    bln_Is_File_Exits = txtTicket_No.Text & "_" & Now.Date.Day & "-" & Now.Date.Month & "-" & Now.Date.Year & "_" & Now.TimeOfDay.Hours & "-" & Now.TimeOfDay.Minutes & "_1.Png"
                Else
                    bln_Is_File_Exits = txtTicket_No.Text & "_" & Now.Date.Day & "-" & Now.Date.Month & "-" & Now.Date.Year & "_" & Now.TimeOfDay.Hours & "-" & Now.TimeOfDay.Minutes & "_2.Png"
                End If


                If Get_Image_Path(bln_Is_File_Exits) = True Then
                    sFile_Path = sCCTV_Folder_Path & bln_Is_File_Exits
                End If

                ' An empty path means the image was not found. The user may continue without it or
                ' abandon the save.
                If sFile_Path = "" Then
                    If MsgBox(" CCTV Image Not Saved, Do You Want Continue ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Get_Bring_To_Top_CCTV_Utility()
                        GoTo ExitWithoutSave
                    End If
                End If
            End If

            Pr.Visible = True
            Pr.BringToFront()

            ' Blank numeric boxes are set to 0 so the text written to the database is always a
            ' number.
            If txtCharges.Text.Trim = "" Then txtCharges.Text = 0
            If txtGrossWt.Text.Trim = "" Then txtGrossWt.Text = 0
            If txtTareWt.Text.Trim = "" Then txtTareWt.Text = 0
            If txtNetWt.Text.Trim = "" Then txtNetWt.Text = 0
            ' Appends the kind of this weighing to the running sequence text, so a slip weighed
            ' gross then tare carries "Gross/Tare/".
            sWeight_Seq = sWeight_Seq & IIf(opsGrossWeight.Checked = True, "Gross/", "Tare/")

            If opsAuto.Checked = True Then
                iAutoManual = 0
            Else
                iAutoManual = 1
            End If

            ' The audit record for an edit is written before the row changes, and the navigation
            ' mode then goes back to NONE.
            If bln_Is_Audit_Require = True Then
                If cmbNavigate.Text = "EDIT" Then
                    Save_Audit_Edit_Record()
                    cmbNavigate.Text = "NONE"
                End If
            End If


            If txtSlipCode.Text = "" Then
                ' The new SlipCode is filled into the text box first, because both the INSERT and
                ' the follow-up UPDATE read it from there.
                txtSlipCode.Text = GetMaxCode("SlipCode", "tblSlip", "CoCOde =" & CoCode, 3, "0")

                sQry = " Insert into tblSlip(SlipCode, Ticket_No, WeighType, Vehicle_No, Party_Code, " _
                     & "Item_Code, Charges,  GrossWt, TareWt, NetWt, EntryType, PaymentMode, " _
                     & " CoCode, YearID, UserID, EntryDate,  Party_Name, Item_Name, Field01_Name, Field02_Name, Field03_Name, " _
                     & " Pcs, Field04_Name, Field05_Name, Field06_Name, File_Path_1, File_Path_2, " _
                     & " AutoManual, Weight_Seq, Wb_Id) " _
                     & "Values ( " & Val(txtSlipCode.Text.Trim) & ", " & Val(txtTicket_No.Text.Trim) & ", " & Val(iWeghingType) & ",  " _
                     & "'" & Replace(cmbVehicle.Text, "'", "''") & "', " & Val(cmbParty.SelectedValue) & ", " & Val(cmbItem.SelectedValue) & ",  " _
                     & "" & Num_Text(txtCharges.Text) & ", " & Num_Text(txtGrossWt.Text) & ", " & Num_Text(txtTareWt.Text) & ",  " & Num_Text(txtNetWt.Text) & ", " & Val(iEntryType) & ", " & Val(cmbPaymentMode.SelectedIndex) & ",  " _
                     & "" & CoCode & ", " & YearID & ", " & UserID & ", " & DFStart & Format(Now, DateFormatStore) & DFEnd & ",  '" & Replace(cmbParty.Text, "'", "''") & "', '" & Replace(cmbItem.Text, "'", "''") & "', '" & Replace(cmbField01.Text, "'", "''") & "','" & Replace(cmbField02.Text, "'", "''") & "', '" & Replace(cmbField03.Text, "'", "''") & "',  '" & Replace(txtPcs.Text, "'", "''") & "', '" & Replace(txtField04.Text, "'", "''") & "', '" & Replace(txtField05.Text, "'", "''") & "', '" & Replace(txtField06.Text, "'", "''") & "',  '" & sFile_Path & "','', " & iAutoManual & ", '" & sWeight_Seq & "','" & sWb_ID & "' )"

                ' Nett counts as gross here, so its date and time go into the gross columns. The
                ' stamp is sent in the same batch as the INSERT, separated by a semicolon.
                If opsGrossWeight.Checked = True Or opsNettWeight.Checked = True Then
                    sQry = sQry & "  " & ";   Update tblSlip " & " Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ", " & " GrossTime = '" & DtpGrossTime.Text & "' " & " where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "
                Else
                    sQry = sQry & "  " & ";   Update tblSlip " & " Set TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ", " & " TareTime = '" & DtpTareTime.Text & "' " & " where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "
                End If

                ' Type 0 uses ExicuteNoneQuery and type 1 the Access variant. With any other value
                ' no query runs, yet the flag below is still set.
                If clsComp.pDataBase_Type = 0 Then
                    ExicuteNoneQuery(sQry, 3)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    ExicuteNoneQuery_Access(sQry, 3)
                End If

            Else
                ' An existing slip is rewritten from the current form values, but CoCode, YearID,
                ' UserID, EntryDate and File_Path_1 are left as first saved.
                sQry = " Update tblSlip " & " Set WeighType = " & iWeghingType & ", " _
                    & " Vehicle_No ='" & Replace(cmbVehicle.Text, "'", "''") & "'," _
                    & " Party_Code = " & Val(cmbParty.SelectedValue) & ", " _
                    & " Item_Code = " & Val(cmbItem.SelectedValue) & "," _
                    & " Charges = " & Num_Text(txtCharges.Text) & ", " _
                    & " GrossWt =" & Num_Text(txtGrossWt.Text) & "," _
                    & " TareWt = " & Num_Text(txtTareWt.Text) & ", " _
                    & " NetWt = " & Num_Text(txtNetWt.Text) & "," _
                    & " GrossDate =" & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ", " _
                    & " PaymentMode = " & Val(cmbPaymentMode.SelectedIndex) & ", " _
                    & " Item_Name = '" & Replace(cmbItem.Text, "'", "''") & "', " _
                    & " Party_Name = '" & Replace(cmbParty.Text, "'", "''") & "', " _
                    & " Field02_Name = '" & Replace(cmbField02.Text, "'", "''") & "', " _
                    & " Field01_Name = '" & Replace(cmbField01.Text, "'", "''") & "', " _
                    & " Field03_Name = '" & Replace(cmbField03.Text, "'", "''") & "', " _
                    & " Pcs = '" & Replace(txtPcs.Text, "'", "''") & "', " _
                    & " Field04_Name = '" & Replace(txtField04.Text, "'", "''") & "', " _
                    & " Field05_Name = '" & Replace(txtField05.Text, "'", "''") & "', " _
                    & " Field06_Name = '" & Replace(txtField06.Text, "'", "''") & "', " _
                    & " File_Path_2 = '" & sFile_Path & "', " _
                    & " weight_Seq = '" & sWeight_Seq & "' " _
                    & " where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "

                If opsGrossWeight.Checked = True Or opsNettWeight.Checked = True Then
                    sQry = sQry & "  " & ";   Update tblSlip " & " Set GrossDate = " & DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd & ", " & " GrossTime = '" & DtpGrossTime.Text & "' " & " where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "
                Else
                    sQry = sQry & "  " & ";   Update tblSlip " & " Set TareDate = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & ", " & " TareTime = '" & DtpTareTime.Text & "' " & " where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "

                End If


                ' Net_Date is stamped only when the net weight is positive, and it takes its value
                ' from the tare date picker.
                If Val(txtNetWt.Text) > 0 Then
                    sQry = sQry & "  " & ";   Update tblSlip " & " Set Net_Date = " & DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd & "  where SlipCode =" & Val(txtSlipCode.Text.Trim) & " and CoCode = " & CoCode & " "
                End If


                If clsComp.pDataBase_Type = 0 Then
                    ExicuteNoneQuery(sQry, 3)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    ExicuteNoneQuery_Access(sQry, 3)
                End If
            End If
            ' Reached only if the query call returns without throwing. An exception raised later,
            ' during printing, still leaves this True.
            mIs_Error_In_Insert = True


            ' Printing needs a ticket number. Answering No to the optional prompt skips straight
            ' to the form reset, with the save already done.
            If txtTicket_No.Text <> "" Then
                If bAskForSlipPrint = True Then
                    If MsgBox("Do You Want To Print ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        GoTo ExitFunction
                    End If
                End If

                If blnTicket_Print_With_Deaft_Printing = True Then
                    Print_DosBase()
                Else
                    ' With CCTV enabled and a laser printer, no report is produced here. Every
                    ' other case opens the report preview.
                    If Is_CCTV_Enable = True And iPrinter_Type = Printer_Type.Laser Then
                    Else
                        Preview_Reports_85()
                    End If
                End If
            End If

' After a successful save, the form is cleared and the buttons return to the Add state. The CCTV
' path is cleared so it cannot carry over to the next slip.
ExitFunction:
            ButtonEnable(False)
            iniText()

            If Is_CCTV_Enable = True Then
                sFile_Path = ""
            End If

            Pr.Visible = False
            Pr.SendToBack()
            ' Exit Try skips the ExitWithoutSave block, which belongs only to the abandon path.
            Exit Try

ExitWithoutSave:
            Pr.Visible = False
            Pr.SendToBack()

        Catch ex As Exception
            Pr.Visible = False
            Pr.SendToBack()
            ErrorLogWrite(GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try
        SaveData = mIs_Error_In_Insert

    End Function

    ''' <summary>
    ''' Turns a rights flag into the result and tells the user when the right is missing. The caller
    ''' must stop on False.
    ''' </summary>
    Private Function Check_Rights(ByVal blnRight As Boolean) As Boolean
        Try
            If blnRight = False Then
                Check_Rights = False
                MsgBox("You Have Not Sufficient Rights to Proceed ")
            Else
                Check_Rights = True
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Prepares the form for a new slip: fields are reset, the command is set to add, Save and
    ''' Cancel are enabled, and focus moves to btnStore.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            iniText()
            iCommand = ArCommand.ArCommandAdd

            ButtonEnable(True)

            If IsSlip_No_Disable = True Then
                txtTicket_No.Enabled = False
            Else
                txtTicket_No.Enabled = False
            End If

            ' Shows the value from GetMaxCode minus one, so a returned "26" displays as 25.
            lblLast_Ticket_No.Text = " Last Ticket No : - " & Val(GetMaxCode("Ticket_No", "tblSlip", "CoCOde =" & CoCode, 3, "0")) - 1

            If bln_Default_Gross_Weight_Select_Firat_Time = True Then
                opsGrossWeight.Select()
            Else
                opsTareWeight.Select()
            End If

            If IsGross_Tare_Disable = True Then
                opsGrossWeight.Enabled = False
                opsTareWeight.Enabled = False
            End If

            ' When both gross and tare options are hidden, nett becomes the selected weighing.
            If opsGrossWeight.Visible = False And opsTareWeight.Visible = False Then
                opsNettWeight.Select()
            End If

            ' For Disable Second  Weight Entry
            If IsAll_Field_Disable_In_second_Entry = True Then
                If cmbVehicle.Visible = True Then cmbVehicle.Enabled = True
                If cmbItem.Visible = True Then cmbItem.Enabled = True
                If cmbParty.Visible = True Then cmbParty.Enabled = True
                If txtCharges.Visible = True Then txtCharges.Enabled = True
                If cmbField01.Visible = True Then cmbField01.Enabled = True
                If cmbField02.Visible = True Then cmbField02.Enabled = True
                If cmbField03.Visible = True Then cmbField03.Enabled = True
                If txtField04.Visible = True Then txtField04.Enabled = True
                If txtField05.Visible = True Then txtField05.Enabled = True
                If txtField06.Visible = True Then txtField06.Enabled = True
            End If

            If IsSlip_No_Disable = True Then
                txtTicket_No.Enabled = False
            End If
            btnStore.Select()

        Catch ex As Exception
            ErrorLogWrite(GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Val reads only the leading number and ignores the culture. The invariant ToString keeps "."
    ''' as the decimal separator in the SQL text. For example, "12.5kg" gives "12.5", and a blank
    ''' gives "0".
    ''' </summary>
    Private Function Num_Text(ByVal sText As String) As String
        Return Val(sText.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' True is editing mode, with Save and Cancel on and Add and Second off. False is the reverse.
    ''' </summary>
    Private Sub ButtonEnable(ByVal Bool As Boolean)
        Try
            btnAdd.Enabled = Not Bool
            btnSave.Enabled = Bool
            btnCancel.Enabled = Bool

            btnSecond.Enabled = Not Bool

        Catch ex As Exception
            ErrorLogWrite(GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
