' Prepares the slip entry form as it loads: it fills the lookup combos from master tables, reads
' stored settings into flags and fields, and shows, hides, resizes or enables controls to match
' them. Get_Form_Load_Setting runs these steps in a set order and calls Fill_combo to build the
' navigation action list, then iniText, ButtonEnable and FillMasterDs, before most settings are
' read. Most flags it assigns are declared outside these methods, so their values outlast this
' call. An exception anywhere in the load is logged, and every setting after the failing step is
' left unapplied.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the gross and tare captions are first passed through
    ''' Change_Gross_Tare_Label, and the manual-entry branches further down replace opsTareWeight
    ''' and opsGrossWeight text again with an F8 or F9 suffix.
    ''' </summary>
    Public Sub Get_Form_Load_Setting()
        Try
            ' Each call passes a combo, a master table, a name column and a code column on the
            ' same connection, with the other arguments left empty.
            clsConnection.FillCombo(cmbParty, "tblParty_Master", "Party_Name", "Party_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbSupplier_Name, "tblSupplier_Master", "Supplier_Name", "Supplier_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbItem, "tblItem_Master", "Item_Name", "Item_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbVehicle, "tblVehicle_Master", "Vehicle_No", "Vehicle_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbField01, "tblField01", "Field01_Name", "Field01_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbField03, "tblField03", "Field03_Name", "Field03_Code", "", clsConnection.DB.Data, "")
            clsConnection.FillCombo(cmbField02, "tblField02", "Field02_Name", "Field02_Code", "", clsConnection.DB.Data, "")
            ' The label's current designer text is the input, so the result depends on what the
            ' designer text holds.
            lblGrossDate.Text = Change_Gross_Tare_Label(lblGrossDate.Text)
            lblTareDate.Text = Change_Gross_Tare_Label(lblTareDate.Text)
            opsGrossWeight.Text = Change_Gross_Tare_Label(opsGrossWeight.Text)
            opsTareWeight.Text = Change_Gross_Tare_Label(opsTareWeight.Text)
            Fill_combo()
            iniText()
            ButtonEnable(False)
            FillMasterDs()
            ' A stored value of 1 turns the flag on, and any other value leaves it off; most of
            ' the flags below are read the same way.
            IsDisable_Payment_Mode = IIf(GetSettingValues("Disable_Payment_Mode", 0) = 1, True, False)
            blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master = IIf(GetSettingValues("Active_Single_Entry_Button_for_Direct_Capture_Tare_From_Master", 0) = 1, True, False)
            btnSingle_Entry.Visible = blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master
            If blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master Then
                ' The panel is set to a fixed height of 88 only when the single entry button is
                ' shown; otherwise it keeps its designer height.
                pnl_First_Second.Height = 88
            End If

            blnActive_Calculate_NET_Weight_Before_Save_And_Display = IIf(GetSettingValues("Active_Calculate_NET_Weight_Before_Save_And_Display", 0) = 1, True, False)
            ' This setting is assigned without the = 1 test, so the returned value goes through
            ' implicit conversion instead; the same holds for the minimum-time and
            ' gross-equal-tare flags below.
            blnActive_ANPR_Read_Vehicle_No_From_File = GetSettingValues("Active_ANPR_Read_Vehicle_No_From_File", 0)

            sANPR_Read_Vehicle_No_File_Path = GetSettingValues("ANPR_Read_Vehicle_No_File_Path", "")

            blnActive_Carton_Weight_Deduction_Facility = IIf(GetSettingValues("Active_Carton_Weight_Deduction_Facility", 0) = 1, True, False)
            blnActive_Set_Minimun_Time_Between_2_Trip = GetSettingValues("Active_Set_Minimun_Time_Between_2_Trip", 0)
            ' Val turns the setting into a number, and text that does not start with digits gives
            ' 0.
            iMinimum_Time = Val(GetSettingValues("Minimum_Time", 5))
            blnActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time = GetSettingValues("Active_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time", 0)

            ' Arrange_Controll runs after the first group of flags is read and before the manual,
            ' slip-number and display settings are applied.
            Arrange_Controll()

            ' Either this setting or the user-level blnUser_Active_Manual_Weight_Entry flag
            ' checked below is enough to show the manual option.
            opsManual.Visible = IIf(GetSettingValues("chkIsManualEntryRequire", 0) = 1, True, False)

            blnCheckTareWeightDifrent = IIf(GetSettingValues("CheckTareWeightDiffrent", 0) = 1, True, False)
            iTareWeightDifrent = GetSettingValues("txtTareWeightDifrent", 0)

            IsSlip_No_Disable = IIf(GetSettingValues("Slip_No_Disable", 0) = 1, True, False)

            If IsSlip_No_Disable Then
                txtTicket_No.Enabled = False
            End If

            If opsManual.Visible = False Then
                If blnUser_Active_Manual_Weight_Entry = True Then
                    opsManual.Visible = True
                End If
            End If
            ' The ticket number box, its label and its panel are hidden together so that no empty
            ' frame is left.
            If IIf(GetSettingValues("Slip_No_Hide", 0) = 1, True, False) = True Then
                txtTicket_No.Visible = False
                lblTicket_No.Visible = False
                pnl_Ticket_No.Visible = False
            End If
            If IIf(GetSettingValues("Last_Slip_No_Hide", 0) = 1, True, False) = True Then
                lblLast_Ticket_No_Text.Visible = False
                lblLast_Ticket_No.Visible = False
            End If
            blnActive_Hide_Weight_Display_on_Slip_Entry = IIf(GetSettingValues("Active_Hide_Weight_Display_on_Slip_Entry", 0) = 1, True, False)

            IsAll_Field_Disable_In_second_Entry = IIf(GetSettingValues("All_Field_Disable_In_second_Entry", 0) = 1, True, False)
            IsGross_Tare_Disable = IIf(GetSettingValues("Gross_Tare_Disable", 0) = 1, True, False)

            isDisable_Net_Weight_Negative_Indication = IIf(GetSettingValues("Disable_Net_Weight_Negative_Indication", 0) = 1, True, False)
            bln_Select_Automatically_Default_Printer_Paper_Size = IIf(GetSettingValues("Select_Automatically_Default_Printer_Paper_Size", 0) = 1, True, False)

            ' When manual tare entry is enabled, this replaces the caption converted earlier with
            ' one naming the F8 key.
            If bln_Enable_Manual_Tare_Entry = True Then
                opsTareWeight.Text = Change_Gross_Tare_Label("Tare") & " Wt.(F8):"
            End If

            blnActive_Focus_Require_On_Gross_Tare_Option = IIf(GetSettingValues("Active_Focus_Require_On_Gross_Tare_Option", 0) = 1, True, False)
            opsNettWeight.Visible = IIf(GetSettingValues("DirectNettWeightVisibleInSlipEntry", 0) = 1, True, False)
            If bln_Enable_Manual_Gross_Entry = True Then
                opsGrossWeight.Text = Change_Gross_Tare_Label("Gross") & " Wt.(F9):"
            End If

            bln_Select_Price_From_Product_Master = IIf(GetSettingValues("Select_Price_From_Product_Master", 0) = 1, True, False)

            blnActive_Charges_Pick_From_Field01 = IIf(GetSettingValues("Active_Charges_Pick_From_Field01", 0) = 1, True, False)

            If blnActive_Ticket_Navigation_In_Slip_Entry = True Then
                PnlNavigation.Visible = True
            End If

            If bln_Active_Disable_Geoss_Tare_Selection_Option Then
                opsGrossWeight.Enabled = False
                opsTareWeight.Enabled = False
            End If

            If bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time Then
                btnStore.Visible = False
            End If
            ' A non-empty Custome_Paper_Size overrides Paper_Size; if both are missing the value
            ' is "Default".
            sPaper_Size = GetSettingValues("Paper_Size", "Default")
            If GetSettingValues("Custome_Paper_Size", "") <> "" Then
                sPaper_Size = GetSettingValues("Custome_Paper_Size", "")
            End If


            pnl_Date.Visible = IIf(GetSettingValues("SlipEntryDateVisible", 1) = 1, True, False)
            ' The fallback of 1 converts to True, so the dates stay editable unless the setting
            ' says otherwise; one flag drives all four date and time pickers.
            Dim blnIsDateEditable As Boolean = GetSettingValues("chkSlipEntryDateEditable", 1)
            DtpGrossDate.Enabled = blnIsDateEditable
            DtpTareDate.Enabled = blnIsDateEditable
            DtpGrossTime.Enabled = blnIsDateEditable
            DtpTareTime.Enabled = blnIsDateEditable
            ' Single entry mode hides every second-weighing control and packs the layout around
            ' the first weight. For example, if txtGrossWt.Bottom is 40, pnl_Weight becomes 55
            ' high, and pnl_Date starts 5 below it; a hidden control still reports its Bottom.
            If bln_Use_Single_Entry_System Then
                opsGrossWeight.Visible = False
                opsTareWeight.Visible = False
                txtGrossWt.Visible = False
                txtTareWt.Visible = False
                btnSecond.Visible = False
                lblTareDate.Visible = False
                DtpTareDate.Visible = False
                DtpTareTime.Visible = False
                btnTrTime.Visible = False
                btnAdd.Text = "Start"
                lblGrossDate.Text = "Date :"
                lblNet_Wt.Top = 10
                txtNetWt.Top = 10

                pnl_Weight.Height = txtGrossWt.Bottom + 15
                pnl_First_Second.Width = btnAdd.Width + 20
                pnl_Date.Top = pnl_Weight.Bottom + 5
                pnl_Date.Height = DtpGrossDate.Bottom + 10
                pnl_First_Second.Left = 100
                btnAdd.Left = 10
            End If
            ' All five weight boxes share the same sFormat, so gross, tare, net, carton and
            ' deduction values display alike.
            txtCarton_Wt.iFormat = sFormat
            txtNetWt.iFormat = sFormat
            txtTareWt.iFormat = sFormat
            txtGrossWt.iFormat = sFormat
            txtDeduction_Wt.iFormat = sFormat
            ' Index 0 is the "NONE" entry that Fill_combo always adds first, after clearing the
            ' list.
            cmbNavigate.SelectedIndex = 0

            If GetSettingValues("Set_Display_Color_On_SlipEntry", 0) = 1 Then

                Dim BackColore As String = GetSettingValues("cmbBg_Color", "")
                ' "None" and any value not listed leave the display colours unchanged; each listed
                ' colour sets a black foreground.
                Select Case BackColore
                    Case "None"
                    Case "White"
                        lblMainWeigh.BackColor = Color.White
                        lblMainWeigh.ForeColor = Color.Black
                    Case "Red"
                        lblMainWeigh.BackColor = Color.Red
                        lblMainWeigh.ForeColor = Color.Black
                    Case "Green"
                        lblMainWeigh.BackColor = Color.Green
                        lblMainWeigh.ForeColor = Color.Black
                    Case "Gray"
                        lblMainWeigh.BackColor = Color.Gray
                        lblMainWeigh.ForeColor = Color.Black

                End Select


            End If

            If GetSettingValues("Set_Arial_Font_on_Display", 0) = 1 Then
                ' This replaces the display font with a fixed 48-point bold Arial.
                lblMainWeigh.Font = New System.Drawing.Font("Arial", 48, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

            End If

            chkIs_Ticket_Complete.Visible = blnIs_Ticket_Complete

            ' The hide check comes after the colour and font steps, so those are still applied to
            ' the hidden label.
            If blnActive_Hide_Weight_Display_on_Slip_Entry Then
                lblMainWeigh.Visible = False
            End If

            If blnActive_Send_SMS_On_Other_Three_No Then
                pnlCustomer_Mobile_No.Visible = True
            End If

            ' The setting is compared with the number 1 although its fallback is the string "0",
            ' so the check relies on implicit conversion.
            If GetSettingValues("Active_Update_Tare_Weight_in_Vehicle_Master", "0") = 1 Then
                BtnSave_tare_weight.Visible = True
                txtTareWt.Width = 150
            End If

            If GetSettingValues("Active_Help_Code_Facility", "0") = 1 Then
                pnlHelpCode.Visible = True
            End If

            ' A deduction mode of 3 relabels the supplier weight fields for division; other modes
            ' keep the designer captions.
            If iSupplier_Wt_Deduction_From = 3 Then
                lblSupp_Wt.Text = "Devide By "
                lblSupplier_Wt_Diff.Text = "After Devide "
            End If


            ' Auto-complete lists are built only for fields whose visibility flag is on, each from
            ' the distinct values already stored in View_Slip_ALL.
            If GetSettingValues("Active_Text_Field_Auto_Complete", "0") = 1 Then
                If bln_Pcs_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtPcs, " Select Distinct Pcs From View_Slip_ALL ")
                End If
                If bln_Field04_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField04, " Select Distinct Field04_Name From View_Slip_ALL ")
                End If
                If bln_Field05_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField05, " Select Distinct Field05_Name From View_Slip_ALL ")
                End If
                If bln_Field06_IsVisible = True Then
                    Fill_Text_Auto_Complete(txtField06, " Select Distinct Field06_Name From View_Slip_ALL ")
                End If
            End If

            ' The per-master flags are assigned only when the main setting is 1; otherwise they
            ' keep whatever values they held before.
            If GetSettingValues("Active_Auto_Master_Entry_On_Ticket_Saving_Time", "0") = 1 Then
                blnActive_Auto_Master_Entry_On_Ticket_Saving_Time = IIf(GetSettingValues("Active_Auto_Master_Entry_On_Ticket_Saving_Time", 0) = 1, True, False)
                blnActive_For_Customer_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Customer_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Supplier_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Supplier_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Item_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Item_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Vehicle_Auto_Save_In_Maste = IIf(GetSettingValues("Active_For_Vehicle_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Field01_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Field01_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Field02_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Field02_Auto_Save_In_Master", 0) = 1, True, False)
                blnActive_For_Field03_Auto_Save_In_Master = IIf(GetSettingValues("Active_For_Field03_Auto_Save_In_Master", 0) = 1, True, False)
            End If

            If blnDisable_Charge_Field Then
                txtCharges.Enabled = False
            End If
            If blnActive_Calculate_Pieces_From_Weight = True Then
                txtPcs.Enabled = False
            End If
            ' Only printing type 3 loads the net print data while the form loads.
            If iPrinting_Type = 3 Then
                Fill_Net_Print_Data()
            End If
            ' Both CCTV flags must be set before the start handler is called directly, as if its
            ' button had been clicked.
            If Is_CCTV_Enable And Is_CCTV_License_Enable Then
                btnStart_Click()
            End If

        Catch ex As Exception
            ' The method name, form name, message and source are logged as an error, and the form
            ' stays open with only the settings read so far.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try


    End Sub
    ''' <summary>
    ''' Builds the action list for cmbNavigate from one of two rights sources: when
    ''' Disable_Right_For_All_User is 1, global settings where 0 means allowed; otherwise the
    ''' per-user Active_ flags. PRINT_CCTV can only follow PRINT. If no action is added, the combo
    ''' and OK button are hidden and only "NONE" remains. Any exception is swallowed without
    ''' logging.
    ''' </summary>
    Private Sub Fill_combo()
        Try
            cmbNavigate.Items.Clear()
            cmbNavigate.Items.Add("NONE")
            Dim isTicket As Boolean = False
            ' Example: with Disable_Right_For_All_User at 1, reprint at 0 and delete and edit both
            ' at 1, the list becomes NONE and PRINT, plus PRINT_CCTV when CCTV is on, and the
            ' combo stays visible.
            If IIf(GetSettingValues("Disable_Right_For_All_User", 0) = 1, True, False) Then

                If GetSettingValues("Disable_Slip_RePrint", 0) = 0 Then
                    cmbNavigate.Items.Add("PRINT")

                    If Is_CCTV_Enable Then
                        cmbNavigate.Items.Add("PRINT_CCTV")
                    End If

                    isTicket = True
                End If
                If GetSettingValues("Disable_Slip_Delete_Right", 0) = 0 Then
                    cmbNavigate.Items.Add("DELETE")
                    isTicket = True
                End If
                If GetSettingValues("Disable_Slip_edit_Right", 0) = 0 Then
                    cmbNavigate.Items.Add("EDIT")
                    isTicket = True

                End If
                If isTicket = False Then
                    cmbNavigate.Visible = False
                    btnOk.Visible = False
                End If
                isTicket = False

            Else
                ' The per-user path follows the same pattern, and each granted right adds one item
                ' in the order print, delete, edit.
                If Active_Print_TK Then
                    cmbNavigate.Items.Add("PRINT")
                    If Is_CCTV_Enable Then
                        cmbNavigate.Items.Add("PRINT_CCTV")
                    End If

                    isTicket = True
                End If
                If Active_Delete_TK Then
                    cmbNavigate.Items.Add("DELETE")
                    isTicket = True
                End If
                If Active_Edit_Tk Then
                    cmbNavigate.Items.Add("EDIT")
                    isTicket = True
                End If
                If isTicket = False Then
                    cmbNavigate.Visible = False
                    btnOk.Visible = False
                End If
                isTicket = False
            End If


        Catch ex As Exception

        End Try

    End Sub

End Class
End Namespace
