' Resets the slip-entry form to a blank state and loads a saved weighing ticket back into it.
' iniText clears the weight, deduction, price, party and date inputs, resets counters such as
' iWeighment_No and the auto/manual flags, and re-enables navigation. FillText queries one ticket
' by number from View_Slip_ALL, copies its columns into the same controls and state, and decides
' which of gross or tare is selected and highlighted. Both share form-level state with the rest of
' the class, including Ds, sQry, iFirstCharges, sWeight_Seq and several feature flags.
' SetCombo_Control finds a combo box by name and writes a value into it, and every method catches
' exceptions and passes them to ErrorLogWrite.
Imports UsrRegister
Imports UserControlLibrery

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Private Sub iniText()
        Try
            ' While btnSave_Psocess_Status is True the whole reset is skipped, so every field and
            ' counter keeps its value.
            If btnSave_Psocess_Status = True Then
                Exit Sub
            End If

            ' The captured weight is zeroed in three places: the variable, the label, and Com1,
            ' which takes it as text.
            iNewWeigh = 0

            lblMainWeigh.Text = "0"
            Com1.iNewWeigh = CStr(0)
            ' FillText sets iFirstCharges from the stored Charges column, and zeroing it here
            ' stops a loaded ticket's value from carrying into a new entry.
            iFirstCharges = 0
            sTolerance_Remark = ""
            iAutoManual = 0
            iAutoManual_Gross = 0

            txtFinal_Weight_After_Deduction.Clear()

            txtDeduction_Wt.Clear()
            txtDeduction_Per.Clear()
            txtBardan_Qty.Clear()
            txtBardan_Wt.Clear()
            txtSupplier_Wt.Clear()
            txtSupplier_Wt_Diffrence.Clear()
            txtPrice.Clear()
            txtAmount.Clear()
            txtRain_Leaf.Clear()
            txtRed_Leaf.Clear()
            txtLong_Leaf.Clear()

            txtAdd_Charge.Clear()
            txtCarton_Wt.Clear()
            txtHelp_Code.Clear()
            txtCustomer_Mobile_No.Clear()
            txtCustomer_Mobile_No2.Clear()
            txtCustomer_Mobile_No3.Clear()

            ' A new entry starts at weighment 1, and FillText overwrites this with the stored
            ' Weighment_No.
            iWeighment_No = 1
            bln_Check_Nagative_Weight = False

            lblInstruction.Text = ""
            ' The gross and tare options are re-enabled only when this flag is False. Otherwise
            ' they keep their current enabled state, which may be the False that FillText sets for
            ' a second weight.
            If bln_Active_Disable_Geoss_Tare_Selection_Option = False Then
                opsGrossWeight.Enabled = True
                opsTareWeight.Enabled = True
            End If
            txtTareWt.BackColor = Color.White
            txtGrossWt.BackColor = Color.White
            chkIs_Ticket_Complete.Checked = False

            cmbVehicle.Text = ""
            cmbItem.Text = ""
            cmbParty.Text = ""
            cmbSupplier_Name.Text = ""
            cmbField02.Text = ""
            cmbField01.Text = ""
            cmbField03.Text = ""
            ' With And, both conditions are always evaluated. The first payment mode is selected
            ' only when the list has items and the combo is enabled.
            If cmbPaymentMode.Items.Count > 0 And cmbPaymentMode.Enabled = True Then
                cmbPaymentMode.SelectedIndex = 0
            End If
            txtPcs.Clear()
            txtField05.Clear()
            txtField06.Clear()
            txtField04.Clear()
            txtTicket_No.Clear()
            txtCharges.Clear()
            txtGrossWt.Clear()
            txtTareWt.Clear()
            txtNetWt.Clear()

            txtSlipCode.Clear()

            ' The Format result is a string, so it is converted implicitly back to a date when
            ' assigned to Value.
            DtpGrossDate.Value = Format(Now, DateFormatShow)
            DtpTareDate.Value = Format(Now, DateFormatShow)
            DtpGrossTime.Text = Now.ToString("HH:mm:ss")
            DtpTareTime.Text = Now.ToString("HH:mm:ss")
            sWeight_Seq = ""
            cmbNavigate.Text = "NONE"
            txtDaily_Ref_Ticket_No.Clear()
            ' Setting True then False raises CheckedChanged at least once whatever the starting
            ' state, and the box always ends unchecked.
            If blnActive_LxBxH_SFT_Calculation = True Then
                chkOnSFT.Checked = True
                chkOnSFT.Checked = False
                txtSFT_B.Clear()
                txtSFT_L.Clear()
                txtSFT_H.Clear()
                txtSFT_LBH.Clear()
            End If
            If blnActive_UDF_Field = True Then
                ' UDF panel controls are reset by type: numeric and combo boxes are blanked, date
                ' pickers are set to today, and check boxes are cleared. Controls of any other
                ' type are left unchanged.
                For Each ctl As Control In pnlFlexi_Field.Controls
                    If TypeOf ctl Is NumericTextBox Then
                        ctl.Text = ""
                    ElseIf TypeOf ctl Is ComboBoxX Then
                        ctl.Text = ""
                    ElseIf TypeOf ctl Is DateTimePicker Then
                        ctl.Text = Format(Now, DateFormatShow)
                    ElseIf TypeOf ctl Is CheckBox Then
                        CType(ctl, CheckBox).Checked = False
                    End If
                Next
            End If
            Clear_Photo_Panel()
            ' dtpCurr_Date tracks the last date seen, so the CCTV image path is rechecked only on
            ' the first reset after the date changes.
            If Is_CCTV_Enable = True And Is_CCTV_License_Enable = True Then
                If dtpCurr_Date <> Now.Date Then
                    dtpCurr_Date = Now.Date
                    Check_CCTV_Image_Path()
                End If
            End If
            iRTO_Weight = 0
            blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master_Local = False
            blnPayment_Date_Update = False
            cmbNavigate.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when a row exists for iTicket_No. With no row, or when an exception is
    ''' caught, the result keeps its default of False.
    ''' </summary>
    Private Function FillText(ByVal iTicket_No As Int64) As Boolean
        Try
            ' Val turns the ticket number into a number, so the number is inserted into the query
            ' text as plain digits.
            sQry = " Select A.*  From View_Slip_ALL A  where A.Ticket_No = " & Val(iTicket_No) & ""

            ' The table collection is cleared before the query fills "tbl", so rows from an
            ' earlier lookup are not read below.
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds)
            If Ds.Tables("tbl").Rows.Count > 0 Then
                txtSlipCode.Text = Ds.Tables("tbl").Rows(0)("SlipCode").ToString()
                txtTicket_No.Text = Ds.Tables("tbl").Rows(0)("Ticket_No").ToString()
                txtGrossWt.Text = Ds.Tables("tbl").Rows(0)("GrossWt").ToString()
                txtTareWt.Text = Ds.Tables("tbl").Rows(0)("TareWt").ToString()
                txtNetWt.Text = Ds.Tables("tbl").Rows(0)("NetWt").ToString()
                txtCharges.Text = Ds.Tables("tbl").Rows(0)("Charges").ToString()
                ' iFirstCharges keeps the charges as loaded, separate from txtCharges, which the
                ' user can edit.
                iFirstCharges = Val(Ds.Tables("tbl").Rows(0)("Charges").ToString())

                txtBardan_Qty.Text = Ds.Tables("tbl").Rows(0)("Bardan_Qty").ToString()
                txtBardan_Wt.Text = Ds.Tables("tbl").Rows(0)("Bardan_Wt").ToString()
                txtDeduction_Wt.Text = Ds.Tables("tbl").Rows(0)("Deduction_wt").ToString()
                txtDeduction_Per.Text = Ds.Tables("tbl").Rows(0)("Deduction_Per").ToString()
                txtFinal_Weight_After_Deduction.Text = Ds.Tables("tbl").Rows(0)("Final_Weight_After_Deduction").ToString()
                ' These two supplier columns go through Val, so a blank value shows as 0 rather
                ' than as an empty box.
                txtSupplier_Wt.Text = Val(Ds.Tables("tbl").Rows(0)("Supplier_Wt").ToString())
                txtSupplier_Wt_Diffrence.Text = Val(Ds.Tables("tbl").Rows(0)("Supplier_Wt_Diffrent").ToString())
                txtPrice.Text = Ds.Tables("tbl").Rows(0)("Price").ToString()
                txtAmount.Text = Ds.Tables("tbl").Rows(0)("Amount").ToString()
                txtRain_Leaf.Text = Ds.Tables("tbl").Rows(0)("Rain_Leaf").ToString()
                txtRed_Leaf.Text = Ds.Tables("tbl").Rows(0)("Red_Leaf").ToString()
                txtLong_Leaf.Text = Ds.Tables("tbl").Rows(0)("Long_Leaf").ToString()
                txtAdd_Charge.Text = Ds.Tables("tbl").Rows(0)("Add_Charges").ToString()
                ' The stored PaymentMode is used as the list index, and a blank value gives index
                ' 0.
                cmbPaymentMode.SelectedIndex = Val(Ds.Tables("tbl").Rows(0)("PaymentMode").ToString())
                ' Weights are reformatted with sFormat only when they are non-blank and compare as
                ' non-zero, so a stored 0 is left as it was read.
                If txtTareWt.Text <> "" AndAlso txtTareWt.Text <> 0 Then
                    txtTareWt.Text = Format(CDbl(txtTareWt.Text), sFormat)
                End If
                If txtGrossWt.Text <> "" AndAlso txtGrossWt.Text <> 0 Then
                    txtGrossWt.Text = Format(CDbl(txtGrossWt.Text), sFormat)
                End If
                txtCarton_Wt.Text = Ds.Tables("tbl").Rows(0)("Carton_Wt").ToString()
                If txtCarton_Wt.Text.Trim <> "" And Val(txtCarton_Wt.Text) <> 0 Then
                    txtCarton_Wt.Text = Format(CDbl(txtCarton_Wt.Text), sFormat)
                End If
                ' The combos are blanked first because SelectedText replaces only the selected
                ' part of the text. Without this, the stored names would be inserted into the text
                ' already there.
                cmbVehicle.Text = ""
                cmbItem.Text = ""
                cmbParty.Text = ""
                cmbSupplier_Name.Text = ""
                cmbField01.Text = ""
                cmbField02.Text = ""
                cmbField03.Text = ""
                cmbParty.SelectedText = Ds.Tables("tbl").Rows(0)("Party_Name").ToString()
                cmbSupplier_Name.SelectedText = Ds.Tables("tbl").Rows(0)("Supplier_Name").ToString()
                cmbItem.SelectedText = Ds.Tables("tbl").Rows(0)("Item_Name").ToString()
                cmbVehicle.SelectedText = Ds.Tables("tbl").Rows(0)("Vehicle_No").ToString()

                cmbField01.SelectedText = Ds.Tables("tbl").Rows(0)("Field01_Name").ToString()
                cmbField02.SelectedText = Ds.Tables("tbl").Rows(0)("Field02_Name").ToString()
                cmbField03.SelectedText = Ds.Tables("tbl").Rows(0)("Field03_Name").ToString()
                txtPcs.Text = Ds.Tables("tbl").Rows(0)("PCs").ToString()
                txtField04.Text = Ds.Tables("tbl").Rows(0)("Field04_Name").ToString()
                txtField05.Text = Ds.Tables("tbl").Rows(0)("Field05_Name").ToString()
                txtField06.Text = Ds.Tables("tbl").Rows(0)("Field06_Name").ToString()
                ' When GrossDate is empty, the current date and time are shown instead, matching
                ' what iniText sets.
                If Ds.Tables("tbl").Rows(0)("GrossDate").ToString() <> "" Then
                    DtpGrossDate.Value = Ds.Tables("tbl").Rows(0)("GrossDate")
                    DtpGrossTime.Text = Ds.Tables("tbl").Rows(0)("GrossTime").ToString()
                Else
                    DtpGrossDate.Value = Format(Now, DateFormatShow)
                    DtpGrossTime.Text = Now.ToString("HH:mm:ss")
                End If

                If Ds.Tables("tbl").Rows(0)("TareDate").ToString() <> "" Then
                    DtpTareDate.Value = Ds.Tables("tbl").Rows(0)("TareDate")
                    DtpTareTime.Text = Ds.Tables("tbl").Rows(0)("TareTime").ToString()
                Else
                    DtpTareDate.Value = Format(Now, DateFormatShow)
                    DtpTareTime.Text = Now.ToString("HH:mm:ss")
                End If
                ' The flag is raised only for tickets that already have a payment date, and
                ' iniText lowers it again.
                If Ds.Tables("tbl").Rows(0)("Payment_Date").ToString() <> "" Then
                    blnPayment_Date_Update = True
                End If

                txtTareWt.BackColor = Color.White
                txtGrossWt.BackColor = Color.White

                ' The option opposite to the stored WeighType is selected. A WtGross ticket gets
                ' the tare option checked and the tare box shaded LightSteelBlue, and any other
                ' type gets gross.
                If Ds.Tables("tbl").Rows(0)("WeighType") = WeghingType.WtGross Then
                    opsTareWeight.Checked = True
                    txtTareWt.BackColor = Color.LightSteelBlue
                Else
                    opsGrossWeight.Checked = True
                    txtGrossWt.BackColor = Color.LightSteelBlue
                End If
                opsGrossWeight.Enabled = True
                opsTareWeight.Enabled = True
                ' With this flag on, the selection made above is locked for the second weight.
                If blnActive_Disable_Gross_Tare_Selection_Option_Second_Wt = True Then
                    opsGrossWeight.Enabled = False
                    opsTareWeight.Enabled = False
                End If
                ' When zero-weight saving is allowed and the ticket's own weight is 0, the same
                ' type stays selected instead of switching. For example, WeighType WtTare with
                ' tare 0 leaves tare checked and shaded.
                If bln_Allow_Save_Zero_Weight = True Then
                    If (((Ds.Tables("tbl").Rows(0)("WeighType") = WeghingType.WtTare) And (Val(txtTareWt.Text) = 0)) Or ((Ds.Tables("tbl").Rows(0)("WeighType") = WeghingType.WtGross) And (Val(txtGrossWt.Text) = 0))) Then
                        txtTareWt.BackColor = Color.White
                        txtGrossWt.BackColor = Color.White

                        If Ds.Tables("tbl").Rows(0)("WeighType") = WeghingType.WtGross Then
                            opsGrossWeight.Checked = True
                            txtGrossWt.BackColor = Color.LightSteelBlue
                        Else
                            opsTareWeight.Checked = True
                            txtTareWt.BackColor = Color.LightSteelBlue
                        End If

                    End If
                End If
                ' Only a stored value of 1 marks the ticket complete, so blank or any other number
                ' leaves the box unchecked.
                chkIs_Ticket_Complete.Checked = IIf(Val(Ds.Tables("tbl").Rows(0)("Is_Ticket_Complate").ToString()) = 1, True, False)
                sWeight_Seq = Ds.Tables("tbl").Rows(0)("Weight_Seq").ToString()
                ' Weighment_No and Weight_Seq restore the ticket's position in its weighing
                ' sequence. iniText resets them to 1 and "".
                iWeighment_No = Val(Ds.Tables("tbl").Rows(0)("Weighment_No").ToString())
                txtCustomer_Mobile_No.Text = Ds.Tables("tbl").Rows(0)("Customer_Mobile_No").ToString()
                txtCustomer_Mobile_No2.Text = Ds.Tables("tbl").Rows(0)("Customer_Mobile_No2").ToString()
                txtCustomer_Mobile_No3.Text = Ds.Tables("tbl").Rows(0)("Customer_Mobile_No3").ToString()
                iAutoManual = Val(Ds.Tables("tbl").Rows(0)("AutoManual").ToString())
                iAutoManual_Gross = Val(Ds.Tables("tbl").Rows(0)("AutoManual_Gross").ToString())

                If blnActive_LxBxH_SFT_Calculation = True Then
                    ' AmountOnSFT is assigned without conversion, so the column must hold a value
                    ' that converts to Boolean. A DBNull throws and is caught below.
                    chkOnSFT.Checked = Ds.Tables("tbl").Rows(0)("AmountOnSFT")
                    txtSFT_B.Text = Ds.Tables("tbl").Rows(0)("SFT_B").ToString()
                    txtSFT_L.Text = Ds.Tables("tbl").Rows(0)("SFT_L").ToString()
                    txtSFT_H.Text = Ds.Tables("tbl").Rows(0)("SFT_H").ToString()
                    txtSFT_LBH.Text = Ds.Tables("tbl").Rows(0)("SFT_LBH").ToString()
                End If
                If blnActive_Generate_Ticket_Referance_No = True Then
                    txtDaily_Ref_Ticket_No.Text = Ds.Tables("tbl").Rows(0)("Daily_Ref_Ticket_No").ToString()
                End If
                FillText = True
            End If
            ' UDF values are loaded even when no ticket row was found. CInt throws for a number
            ' outside the Int32 range, and that exception is caught below.
            If blnActive_UDF_Field = True Then
                Call UDF_FillText(CInt(iTicket_No), pnlFlexi_Field)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function
    ''' <summary>
    ''' Always returns the default False, because the result is never assigned.
    ''' </summary>
    Private Function SetCombo_Control(ByVal pCmb_Name As String, pCmb_Value As String) As Boolean
        Try
            With Me
                Dim cntrls() As Control
                ' Passing True searches nested containers as well as direct children. If no
                ' control has the name, cntrls(0) throws. If the control is not a ComboBoxX, CType
                ' throws. Both exceptions are caught and logged.
                cntrls = Me.Controls.Find(pCmb_Name, True)
                Dim cmb As ComboBoxX
                cmb = CType(cntrls(0), ComboBoxX)
                ' SelectedText replaces only the selected part of the text, so the value is
                ' inserted into any existing text rather than replacing it outright.
                cmb.SelectedText = pCmb_Value
                cmb = Nothing
            End With
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        End Try
    End Function

End Class
End Namespace
