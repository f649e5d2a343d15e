' Handles the weighment steps of a slip-entry form: loading a saved ticket for editing, storing a
' live or manual weight into the gross, tare or net box, and recomputing net weight and amount
' whenever gross, tare or carton weight changes. Writing a weight into txtGrossWt or txtTareWt
' from btnStore_Click fires their TextChanged handlers, which run the net, price, average and
' deduction chain in a fixed order. The three check functions each return a flag to their caller
' rather than blocking anything themselves. Every query goes through the form-wide sQry string and
' the shared Ds dataset, so each method clears Ds.Tables before filling it and again after
' reading.
Option Explicit On

Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "FUNCTION AND SUBROUTINE..."

    ''' <summary>
    ''' Returns True when the vehicle was last weighed too recently, meaning the caller should
    ''' refuse the new weighment; an empty vehicle number, no earlier slip, or any exception
    ''' (swallowed below) returns False.
    ''' </summary>
    Private Function Check_Minimum_Time_Bitween_Two_Weighment(ByVal pVehicle_No As String) As Boolean
        Dim CheckTime As Boolean = False
        Try
            'ET/201112/x
            'Added Code Here As to Check Minimun weighbridge Time Between two Weighment...
            If pVehicle_No = "" Then Exit Try
            ' A minimum of 0 is treated as unset and replaced by 5 minutes, and this is written
            ' back into the shared field, so later calls see 5 as well.
            If iMinimum_Time = 0 Then iMinimum_Time = 5

            ' Only the most recent non-deleted slip for this vehicle is read, taken as the highest
            ' Ticket_No, and single quotes in the number are doubled for the SQL literal.
            sQry = " Select Top 1 * From View_Slip_ALL " & _
                   " Where  Is_Deleted = 0 And Vehicle_No = '" & pVehicle_No.Replace("'", "''") & "' Order By Ticket_No Desc "

            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)

            If Ds.Tables("tbl").Rows.Count > 0 Then

                Dim sDateTime As Date
                Dim iDiff_Minutes As Integer

                If Ds.Tables("tbl").Rows(0)("GrossDate_T").ToString <> "" Then
                    sDateTime = Ds.Tables("tbl").Rows(0)("GrossDate_T")
                    ' DateDiff in minutes counts minute boundaries crossed between the two times.
                    ' Example with a minimum of 5: gross at 10:00, now 10:03 gives 3, which is at
                    ' most 5, so the check fails and the message ends with the remaining 2.
                    iDiff_Minutes = Val(DateDiff(DateInterval.Minute, sDateTime, Now))

                    If iDiff_Minutes <= iMinimum_Time Then
                        lblInstruction.Text = "Minimun Time Between Two Weighment Is Less.. " & "Please After Some Time." & Math.Abs(Val(iMinimum_Time - iDiff_Minutes))
                        CheckTime = True
                        Ds.Tables.Clear()
                        Exit Try
                    End If
                End If

                ' The tare time is tested separately, so a recent tare blocks the new weighment
                ' even when the gross time is old or empty.
                If Ds.Tables("tbl").Rows(0)("TareDate_T").ToString <> "" Then
                    sDateTime = Ds.Tables("tbl").Rows(0)("TareDate_T")
                    iDiff_Minutes = Val(DateDiff(DateInterval.Minute, sDateTime, Now))

                    If iDiff_Minutes <= iMinimum_Time Then
                        lblInstruction.Text = "Minimun Time Between Two Weighment Is Less.. " & "Please After Some Time." & Math.Abs(Val(iMinimum_Time - iDiff_Minutes))
                        CheckTime = True
                        Ds.Tables.Clear()
                        Exit Try
                    End If
                End If
            End If
            Ds.Tables.Clear()
        Catch ex As Exception
            'Nothing
        End Try
        Return CheckTime
    End Function

    ''' <summary>
    ''' Returns True only when the feature flag is on, the gross option is selected, the gross
    ''' weight is positive and the entered gross exceeds the vehicle's RTO_Wt from the vehicle
    ''' master; the user is also shown a critical message box.
    ''' </summary>
    Private Function Ristrict_Vehicle_More_Then_RTO_Weight() As Boolean
        Dim Vehicle_Wt_More_Then_RTO_Wt As Boolean = False
        Try
            If blnActive_Ristrict_Vehicle_More_Then_RTO_Weight = True Then

                If opsGrossWeight.Checked = True And Val(txtGrossWt.Text) > 0 And cmbVehicle.Text <> "" Then

                    'Here Check Vehicle RTO Weight...
                    sQry = " Select * From tblVehicle_Master " & _
                           " Where Vehicle_No= '" & cmbVehicle.Text.Replace("'", "''") & "' "

                    Ds.Tables.Clear()
                    Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)

                    If Ds.Tables("tbl").Rows.Count > 0 Then
                        ' Loads the RTO limit into the shared iRTO_Weight field; a vehicle that is
                        ' not in the master exits with False, so unknown vehicles are never
                        ' restricted.
                        iRTO_Weight = Val(Ds.Tables("tbl").Rows(0)("RTO_Wt").ToString)
                    Else
                        Ds.Tables.Clear()
                        Exit Try
                    End If

                    Ds.Tables.Clear()

                    ' Example: gross 12000 and RTO 10000 returns True and shows a difference of
                    ' 2000; a missing or non-numeric RTO_Wt reads as 0, so any positive gross is
                    ' over.
                    If Val(txtGrossWt.Text) > iRTO_Weight Then
                        Vehicle_Wt_More_Then_RTO_Wt = True
                        MsgBox("Vehicle RTO Weight is Greater Then Vehicle Gross(Loaded) Weight, Unload Weight From Vehicle." & vbCrLf & vbCrLf & _
                               " Gross Weight(" & Val(txtGrossWt.Text) & ")" & " - RTO Weight(" & iRTO_Weight & ")" & " =  Weight Difrence(" & Val(txtGrossWt.Text) - iRTO_Weight & ")", MsgBoxStyle.Critical)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Dont Do Any Thing
        End Try
        Return Vehicle_Wt_More_Then_RTO_Wt
    End Function

    ''' <summary>
    ''' Returns True when saving may go ahead: tare inside the vehicle's limits, no upper limit set,
    ''' tare of 0, vehicle missing from the master, or an outside tare approved by an authorised
    ''' user. A blank vehicle, a "No" answer, a failed authorisation or an exception leaves the
    ''' False set below.
    ''' </summary>
    Private Function Check_Tare_Tolerance() As Boolean
        Try
            Check_Tare_Tolerance = False
            If cmbVehicle.Text = "" Then
                MsgBox("Please Select Vehicle From Master List For Tollerance Checking.", MsgBoxStyle.OkOnly)
                Exit Try
            End If

            sQry = "Select * From tblVehicle_Master Where Vehicle_No = '" & cmbVehicle.Text.Replace("'", "''") & "' "
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
            If Ds.Tables("tbl").Rows.Count > 0 Then
                Dim max As Double = Val(Ds.Tables("tbl").Rows(0)("Upper_Limit").ToString)
                Dim min As Double = Val(Ds.Tables("tbl").Rows(0)("Lower_Limit").ToString)

                If max > 0 And Val(txtTareWt.Text) > 0 Then
                    ' Both bounds are exclusive. With Lower_Limit 4000 and Upper_Limit 5000, a
                    ' tare of exactly 5000 or 4000 is outside the range and needs approval.
                    If Not (Val(txtTareWt.Text) > min And Val(txtTareWt.Text) < max) Then
                        Dim sMessage As String = " Tolerance"

                        ' Here the tare is already outside the range, so being above min means it
                        ' is at or above max. Example: 5200 with limits 4000 and 5000 gives " Over
                        ' Tolerance ", and 3900 gives " Under Tolerance ".
                        If Val(txtTareWt.Text) > min Then
                            sMessage = " Over Tolerance "
                        ElseIf Val(txtTareWt.Text) < max Then
                            sMessage = " Under Tolerance "
                        End If

                        If MsgBox("This Vehicle Is " & sMessage & " Do You Want To Allowed To Save?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Try
                        End If

                        Dim frm = New FrmAllowed_User_Tolerance
                        frm.ShowDialog()

                        ' The result is whatever FrmAllowed_User_Tolerance set in blPassAuthorise
                        ' during its modal dialog, read before the form is disposed.
                        Check_Tare_Tolerance = frm.blPassAuthorise
                        frm.Dispose()

                        If Check_Tare_Tolerance = False Then
                            MsgBox("This User Not Authorise Person...", MsgBoxStyle.OkOnly)
                        End If
                    Else
                        Check_Tare_Tolerance = True 'Vehicle is Under Tolerance...
                    End If
                Else
                    Check_Tare_Tolerance = True 'Either Max Tolerance Not is Define in Master Or Tare Weight = 0...

                End If
            Else
                lblInstruction.Text = "Vehicle Not Found Master For Tare Tolerance."
                Check_Tare_Tolerance = True
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function

    ''' <summary>
    ''' Enter in the ticket box loads that saved slip into the form in edit mode, or resets the form
    ''' when the ticket is missing or cannot be edited.
    ''' </summary>
    Private Sub txtTicket_No_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTicket_No.KeyDown
        Try
            If e.KeyCode <> Keys.Enter Then
                Exit Try
            End If

            ' The mode is switched to edit before the lookup, so a ticket that is not found still
            ' leaves iCommand at edit after iniText runs.
            If txtTicket_No.Text = "" Then Exit Try

            iCommand = ArCommand.ArCommandEdit
            If iCommand = ArCommand.ArCommandEdit Then
                MDI.StatusBar.Items.Item("RecordMode").Text = "Edit Record"
            End If

            Dim slno As Integer = 0
            sQry = " Select * From tblSlip " & _
                   " Where Is_Deleted = 0 And Ticket_No = " & Val(txtTicket_No.Text) & "  "

            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, True)
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Ticket_No Not Found...")
                iniText()
                ' Exit Sub inside Try leaves the handler directly and skips the reset at label L;
                ' iniText has already been called.
                Exit Sub
            End If

            ' A positive NetWt is taken to mean both weighments are done. Such a ticket reopens
            ' only if the visible navigation combo holds an "EDIT" item, which serves as the
            ' user's edit right.
            If Val(Ds.Tables("tbl").Rows(0)("NetWt").ToString) > 0 Then

                Dim blnFound As Boolean = False
                If cmbNavigate.Visible = True Then
                    For i As Short = 0 To cmbNavigate.Items.Count - 1
                        If cmbNavigate.Items(i).ToString = "EDIT" Then
                            blnFound = True
                            Exit For
                        End If
                    Next
                End If

                If blnFound = True Then 'Edit Right is Given to User..
                    If MsgBox("This Ticket No. Both Weighment Completed, Do You Want to EDIT This Ticket ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        GoTo L
                    Else
                        cmbNavigate.Text = "EDIT"
                    End If
                Else
                    MsgBox("This Ticket-No Both Weight Completed, " & vbCrLf & " So You Don't have Right to Edit Ticket No :" & Val(txtTicket_No.Text))
                    GoTo L
                End If
            Else
                ' A ticket still waiting for its second weight is loaded with the navigation set
                ' to "NONE", without asking the user.
                cmbNavigate.Text = "NONE"
            End If

            ' Standard fields are filled first and then the user-defined fields in pnlFlexi_Field,
            ' both from the same ticket number.
            Call FillText(Val(txtTicket_No.Text))
            Call UDF_FillText(Val(txtTicket_No.Text), pnlFlexi_Field)

            ButtonEnable(True)

            txtTicket_No.Enabled = False
            btnStore.Select()
            Exit Try
' Reached only by GoTo when editing is refused: it clears the form and returns focus to the ticket
' box instead of loading the slip.
L:
            iniText()
            txtTicket_No.Focus()
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes net weight and then amount whenever the gross text changes. txtTareWt_TextChanged
    ''' repeats these steps exactly, so any change here must be made in both handlers.
    ''' </summary>
    Private Sub txtGrossWt_TextChanged(sender As Object, e As EventArgs) Handles txtGrossWt.TextChanged
        Try
            ' Net is set only when both gross and tare are non-zero, so a first weighment leaves
            ' the previous net text untouched.
            If Val(txtGrossWt.Text.Trim) <> 0 And Val(txtTareWt.Text) <> 0 Then
                txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text)
                txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

                If blnActive_Make_Net_Weight_Always_Positive = True Then
                    txtNetWt.Text = Math.Abs(Val(txtNetWt.Text))
                End If

            End If

            ' With carton deduction on and a non-zero carton weight, net is recomputed even if
            ' gross or tare is 0. Example: 15000 − 5000 − 200 = 9800, which becomes 200 if the
            ' absolute-value flag is on and the values are 5000 − 15000 − 200... no sign is lost
            ' when the result is positive.
            If blnActive_Carton_Weight_Deduction_Facility = True And Val(txtCarton_Wt.Text) <> 0 Then
                txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text) - Val(txtCarton_Wt.Text)
                txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

                If blnActive_Make_Net_Weight_Always_Positive = True Then
                    txtNetWt.Text = Math.Abs(Val(txtNetWt.Text))
                End If
            End If

            'Added This Block For Price And Amount
            If blnActive_Price_And_Amount_Facility = True Then
                ' The amount base is the weight after deductions when that box is non-zero,
                ' otherwise the net text, and it is replaced by the square-foot value when that
                ' calculation is active and checked.
                Dim SftWt As Double = Val(txtFinal_Weight_After_Deduction.Text)

                If SftWt = 0 Then
                    SftWt = IIf(txtNetWt.Text = "", 0, txtNetWt.Text)
                End If

                If blnActive_LxBxH_SFT_Calculation = True And chkOnSFT.Checked = True And Val(txtSFT_LBH.Text) > 0 Then
                    Call Claculate_LBH_SFT()
                    SftWt = CDbl(txtSFT_LBH.Text)
                End If

                If SftWt <> 0 And txtPrice.Text <> "" Then
                    ' Example: weight 9800, price 2.5 and extra charge 100 with other charges
                    ' added gives 24600, rounded to 2 decimals. Non-numeric price text makes the
                    ' implicit conversion throw, and the catch below logs the error.
                    txtAmount.Text = Math.Round(SftWt * txtPrice.Text + IIf(blnActive_Add_Other_Charges_In_Amount, Val(txtAdd_Charge.Text), 0), 2)
                End If
            End If

            'Added Code Here Fopr Avg.......
            If blnActive_No_Of_Bag_And_Average_Weight_Facility = True Then
                If Val(txtNetWt.Text) <> 0 And Val(txtPrice.Text) <> 0 Then
                    ' When the bag and average facility is on, this overwrites any amount set by
                    ' the price block above with net divided by price, or "0" when either value is
                    ' 0.
                    txtAmount.Text = Math.Round(txtNetWt.Text / txtPrice.Text, 2)
                Else
                    txtAmount.Text = "0"
                End If
            End If

            ' The tea-leaf and bardan deductions run last, after net and amount have been updated.
            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = True Then
                Call Cal_Rain_Red_Long_Leaf()
            End If

            If blnActive_Bardan_Weight_Deduction_Facility = True Then
                Call Check_Deduction_Weight()
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try

    End Sub

    Private Sub txtTareWt_TextChanged(sender As Object, e As EventArgs) Handles txtTareWt.TextChanged
        Try
            If Val(txtGrossWt.Text.Trim) <> 0 And Val(txtTareWt.Text) <> 0 Then
                txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text)
                txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

                If blnActive_Make_Net_Weight_Always_Positive = True Then
                    txtNetWt.Text = Math.Abs(Val(txtNetWt.Text))
                End If

            End If

            If blnActive_Carton_Weight_Deduction_Facility = True And Val(txtCarton_Wt.Text) <> 0 Then
                txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text) - Val(txtCarton_Wt.Text)
                txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

                If blnActive_Make_Net_Weight_Always_Positive = True Then
                    txtNetWt.Text = Math.Abs(Val(txtNetWt.Text))
                End If
            End If

            'Added This Block For Price And Amount
            If blnActive_Price_And_Amount_Facility = True Then
                Dim SftWt As Double = Val(txtFinal_Weight_After_Deduction.Text)

                If SftWt = 0 Then
                    SftWt = IIf(txtNetWt.Text = "", 0, txtNetWt.Text)
                End If

                If blnActive_LxBxH_SFT_Calculation = True And chkOnSFT.Checked = True And Val(txtSFT_LBH.Text) > 0 Then
                    Call Claculate_LBH_SFT()
                    SftWt = CDbl(txtSFT_LBH.Text)
                End If

                If SftWt <> 0 And txtPrice.Text <> "" Then
                    txtAmount.Text = Math.Round(SftWt * txtPrice.Text + IIf(blnActive_Add_Other_Charges_In_Amount, Val(txtAdd_Charge.Text), 0), 2)
                End If
            End If

            'Added Code Here Fopr Avg.......
            If blnActive_No_Of_Bag_And_Average_Weight_Facility = True Then
                If Val(txtNetWt.Text) <> 0 And Val(txtPrice.Text) <> 0 Then
                    txtAmount.Text = Math.Round(txtNetWt.Text / txtPrice.Text, 2)
                Else
                    txtAmount.Text = "0"
                End If
            End If

            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = True Then
                Call Cal_Rain_Red_Long_Leaf()
            End If

            If blnActive_Bardan_Weight_Deduction_Facility = True Then
                Call Check_Deduction_Weight()
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

    Private Sub txtCarton_Wt_TextChanged(sender As Object, e As EventArgs) Handles txtCarton_Wt.TextChanged
        Try
            ' Unlike the gross and tare handlers, this one also recalculates when the carton
            ' weight is cleared to 0, provided gross and tare are both set, so net goes back to
            ' gross − tare. It does not recompute the amount.
            If blnActive_Carton_Weight_Deduction_Facility = True And (Val(txtCarton_Wt.Text) <> 0 Or (Val(txtGrossWt.Text) <> 0 And Val(txtTareWt.Text) <> 0)) Then
                txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text) - Val(txtCarton_Wt.Text)
                txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

                If blnActive_Make_Net_Weight_Always_Positive = True Then
                    txtNetWt.Text = Math.Abs(Val(txtNetWt.Text))
                End If
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

#End Region

#Region "BUTTON CLICK..."

    ''' <summary>
    ''' Stores the current weight into the gross, tare or net box chosen by the option buttons.
    ''' Writing gross or tare fires the matching TextChanged handler and so the whole net and amount
    ''' chain.
    ''' </summary>
    Private Sub btnStore_Click(sender As Object, e As EventArgs) Handles btnStore.Click
        Try
            If blnActive_Weighbridge_Capacity = True Then
                ' The capacity check uses iNewWeigh as it is when the button is clicked, before
                ' any manual weight entered below replaces it.
                If iNewWeigh > iWB_Max_Capacity Then
                    MsgBox("Current Weight is Higher then Weighbridge Capacity")
                    Exit Try
                End If
            End If

            If iCommand = ArCommand.ArCommandAdd Or iCommand = ArCommand.ArCommandEdit Then
                If opsManual.Checked = True Then
                    Dim sMsg As String = "Enter Manual "
                    If opsGrossWeight.Checked = True Then
                        sMsg = sMsg & " " & sGross_Label & " Weight..."
                    End If

                    If opsTareWeight.Checked = True Then
                        sMsg = sMsg & " " & sTare_Label & " Weight..."
                    End If

                    If opsNettWeight.Checked = True Then
                        sMsg = sMsg & " Net Weight."
                    End If

                    ' In manual mode the dialog title names the selected weight type. Cancelling
                    ' exits without changing any box, and OK replaces iNewWeigh with the typed
                    ' value.
                    Dim intManualWeight As New FrmManual_Wt
                    intManualWeight.Text = sMsg
                    intManualWeight.sWeight_Format = sFormat
                    If intManualWeight.ShowDialog() <> DialogResult.OK Then
                        intManualWeight.Dispose()
                        Exit Try
                    End If
                    iNewWeigh = intManualWeight.iManual_Weight
                    intManualWeight.Dispose()
                End If

                If opsGrossWeight.Checked = True Then
                    txtGrossWt.Text = Format(iNewWeigh, sFormat)
                ElseIf opsTareWeight.Checked = True Then
                    txtTareWt.Text = Format(iNewWeigh, sFormat)
                ElseIf opsNettWeight.Checked = True Then
                    txtNetWt.Text = Format(iNewWeigh, sFormat)
                End If
            Else
                ' Outside add or edit mode nothing is stored, but the weight-file export and the
                ' focus change below still run.
                MsgBox("Please Click on First Button...", vbInformation)
            End If

            ' A weight file is written only for generate type 0, using whatever iNewWeigh now
            ' holds.
            If blnActive_Weight_File_Generate = True And iWeight_File_Generate_Type = 0 Then
                Export_Weight_File_Save_or_Capture(iNewWeigh, 0)
            End If

            If blnActive_Focus_Require_On_Gross_Tare_Option Then
            End If

            ' Focus always ends on the gross box, whichever weight was stored.
            txtGrossWt.Select()
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the gross time picker with the current time as 24-hour HH:mm:ss; btnTrTime_Click does
    ''' the same for the tare time.
    ''' </summary>
    Private Sub btnGrTime_Click(sender As Object, e As EventArgs) Handles btnGrTime.Click
        Try
            DtpGrossTime.Text = ""
            DtpGrossTime.Text = Now.ToString("HH:mm:ss")
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

    Private Sub btnTrTime_Click(sender As Object, e As EventArgs) Handles btnTrTime.Click
        Try
            DtpTareTime.Text = ""
            DtpTareTime.Text = Now.ToString("HH:mm:ss")
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub

#End Region

End Class
End Namespace
