' Prepares the slip entry form when it opens and resets its input fields. The load handler first
' checks the slip count and licence state, then fills the master combo boxes and the navigation
' list. It then clears the inputs, reads many settings into class-level flags and hides, moves or
' restyles controls to match. Fill_combo must run before cmbNavigate gets its first selection.
' iniText runs before the gross/tare disable flag is read, so the load handler disables those
' options itself later.
#Region "IMPORTING NAMESPACES"

Imports System.Data
Imports System.Data.SqlClient
Imports System.Diagnostics.Eventing
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.ComponentModel

#End Region
Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    '/*........................................  Defining Class Level Variable ...........................................*/ 

    '/*........................................ END CODE : OF DEFINING CLASS LEVEL VARIABLE ...........................................*/



#Region "FORM LOAD EVENT CODE"
    ''' <summary>
    ''' Any exception jumps to the handler's Catch and skips every later step, so settings read
    ''' after the failing line keep their earlier values.
    ''' </summary>
    Private Sub FrmSlipEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '/* .......... BLOCK CODE FOR CHECKING SOFTWARE VALIDITY PERIOD ---------------------->

            Dim dsCheck As DataSet = New DataSet
            ' Counts the slips saved for the current company; Check_License runs only once there
            ' are 100 or more rows.
            sQry = " Select * From tblSlip Where CoCode = " & CoCode & ""
            dsCheck = FillDataTable(sQry, "tbl", dsCheck, 3)
            If dsCheck.Tables("TBL").Rows.Count >= 100 Then
                Check_License()
            End If
            dsCheck = Nothing

            ' Without an enabled licence, a date on or after the fixed cutoff shows a message and
            ' `End` stops the whole process, not just this form.
            If Is_License_Enable = False Then
                If CDate(Format(Now.Date, "dd/MM/yyyy")) >= CDate("28/08/2022") Then
                    General_Massage("Software Expire")
                    End
                End If
            End If

            ''/*........................ FILLING ALL - ASIGNED / NOT ASSIGNED MASTERS  .................................*/

            FillCombo(cmbParty, "tbl_Party_Master", "Party_Name", "Party_Code", "", DB.Comp, "")
            ' Each call fills a combo from a master table, with the name column shown and the code
            ' column as the value.
            FillCombo(cmbItem, "tbl_Item_Master", "Item_Name", "Item_Code", "", DB.Comp, "")
            FillCombo(cmbVehicle, "tbl_Vehicle_Master", "Vehicle_No", "Vehicle_Code", "", DB.Comp, "")
            FillCombo(cmbField01, "tblField01", "Field01_Name", "Field01_Code", "", DB.Comp, "")
            FillCombo(cmbField03, "tblField03", "Field03_Name", "Field03_Code", "", DB.Comp, "")
            FillCombo(cmbField02, "tblField02", "Field02_Name", "Field02_Code", "", DB.Comp, "")
            ''/*........................  FILLING ALL  MASTERS  .................................*/

            Fill_combo()

            ' Clears the entry fields before the settings below are read.
            iniText()

            ButtonEnable(False)

            FillMasterDs() 'Master Details 

            ' Most flags below follow one pattern: a setting equal to 1 means True, and anything
            ' else means False, with 0 passed as the fallback.
            IsDisable_Payment_Mode = IIf(GetSettingValues("Disable_Payment_Mode", 0) = 1, True, False)

            Call Arrange_Controll()

            bAskForSlipPrint = CBool(GetSettingValues("chkAskForSlipPrinting", 0))

            opsManual.Visible = IIf(GetSettingValues("chkIsManualEntryRequire", 0) = 1, True, False)

            blnCheckTareWeightDifrent = IIf(GetSettingValues("CheckTareWeightDiffrent", 0) = 1, True, False)
            iTareWeightDifrent = GetSettingValues("txtTareWeightDifrent", 0)

            IsSlip_No_Disable = IIf(GetSettingValues("Slip_No_Disable", 0) = 1, True, False)

            If IsSlip_No_Disable Then
                txtTicket_No.Enabled = False
            End If
            If IIf(GetSettingValues("Slip_No_Hide", 0) = 1, True, False) = True Then
                txtTicket_No.Visible = False
                lblTicket_No.Visible = False
                pnl_Ticket_No.Visible = False
                ' Moves the weight and date panels up 44 pixels to close the gap left by the
                ' hidden ticket panel.
                pnl_Weight.Top = pnl_Weight.Top - 44
                pnl_Date.Top = pnl_Date.Top - 44

            End If

            If IIf(GetSettingValues("Last_Slip_No_Hide", 0) = 1, True, False) = True Then
                lblLast_Ticket_No.Visible = False
            End If

            IsAll_Field_Disable_In_second_Entry = IIf(GetSettingValues("All_Field_Disable_In_second_Entry", 0) = 1, True, False)

            IsGross_Tare_Disable = IIf(GetSettingValues("Gross_Tare_Disable", 0) = 1, True, False)
            isDisable_Net_Weight_Negative_Indication = IIf(GetSettingValues("Disable_Net_Weight_Negative_Indication", 0) = 1, True, False)

            IsActive_Text_File_generation_On_Select = IIf(GetSettingValues("Active_Text_File_generation_On_Select", 0) = 1, True, False)
            IsPrint_Continue = IIf(GetSettingValues("Print_Continue", 0) = 1, True, False)

            bln_Enable_Manual_Tare_Entry = IIf(GetSettingValues("Enable_Manual_Tare_Entry", 0) = 1, True, False)
            If bln_Enable_Manual_Tare_Entry Then
                opsTareWeight.Text = "Tare Wt.(F8):"
            End If
            bln_Default_Gross_Weight_Select_Firat_Time = IIf(GetSettingValues("Default_Gross_Weight_Select_Firat_Time", 0) = 1, True, False)
            opsNettWeight.Visible = IIf(GetSettingValues("DirectNettWeightVisibleInSlipEntry", 0) = 1, True, False)

            bln_Allow_Save_Zero_Weight = IIf(GetSettingValues("Allow_Save_Zero_Weight", 0) = 1, True, False)
            bln_Select_Tare_Weight_Automatic = IIf(GetSettingValues("Select_Tare_Weight_Automatic", 0) = 1, True, False)
            ' Unlike its neighbours, this setting passes 1 as the fallback, so with no stored
            ' value the gross and tare options are disabled here. The disabling happens after
            ' iniText and so overrides its re-enabling.
            bln_Active_Disable_Geoss_Tare_Selection_Option = IIf(GetSettingValues("Active_Disable_Geoss_Tare_Selection_Option", 1) = 1, True, False)
            If bln_Active_Disable_Geoss_Tare_Selection_Option Then
                opsGrossWeight.Enabled = False
                opsTareWeight.Enabled = False
            End If
            bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = IIf(GetSettingValues("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", 0) = 1, True, False)
            ' When weight is captured automatically at save time, the manual store button is
            ' hidden.
            If bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time Then
                btnStore.Visible = False
            End If

            Is_CCTV_Enable = IIf(GetSettingValues("Is_CCTV_Enable", 0) = 1, True, False)
            ' The CCTV path is set up only when both the setting and the CCTV licence flag are
            ' true. An empty setting falls back to a "CCTV Image" folder under the startup path.
            ' Otherwise a trailing backslash is added so file names can be joined directly.
            If Is_CCTV_Enable And Is_CCTV_License_Enable Then
                sCCTV_Folder_Path = GetSettingValues("CCTV_File_Path", "")
                If sCCTV_Folder_Path = "" Then
                    sCCTV_Folder_Path = Application.StartupPath & "\CCTV Image\"
                Else
                    sCCTV_Folder_Path = sCCTV_Folder_Path & "\"
                End If
            End If

            sPrinter_Name = GetSettingValues("Printer_Name", "Default")
            sPaper_Size = GetSettingValues("Paper_Size", "Default")
            iPrinter_Type = CInt(GetSettingValues("Printer_Type", "0"))
            blnTicket_Print_With_Deaft_Printing = IIf(GetSettingValues("Ticket_Print_With_Deaft_Printing", 0) = 1, True, False)
            iFeedBlank_Line = CInt(GetSettingValues("Feed_Blank_Line", "5"))
            ' The draft-print file is created only after the printer name, paper size, type and
            ' blank-line count above have been read.
            If blnTicket_Print_With_Deaft_Printing Then Create_Dos_Print_File()


            pnl_Date.Visible = IIf(GetSettingValues("SlipEntryDateVisible", 0) = 1, True, False)
            ' One setting controls whether all four gross/tare date and time pickers can be
            ' edited.
            Dim blnDatestatus As Boolean = GetSettingValues("chkSlipEntryDateEditable", 0)
            DtpGrossDate.Enabled = blnDatestatus
            DtpTareDate.Enabled = blnDatestatus
            DtpGrossTime.Enabled = blnDatestatus
            DtpTareTime.Enabled = blnDatestatus

            ' The worker starts before the multi-weigh and stable-reading settings below are read.
            ' Calling RunWorkerAsync while the worker is still busy throws, and the Catch would
            ' log that.
            BackgroundWorker1.RunWorkerAsync()
            blnMulti_Weigh_Feature_Require = IIf(GetSettingValues("Multi_Weigh_Feature_Require", 0) = 1, True, False)
            blnDisplay_Stable_Reading = IIf(GetSettingValues("Display_Stable_Reading", 0) = 1, True, False)
            iDisplay_Stable_Reading_Cycle = CInt(GetSettingValues("Display_Stable_Reading_Cycle", 0))


            sFormat = GetCode2Name("Select sChar_Format From tbl_ComPort_Setup Where Is_Selected = " & TrueValue & " ", 3, "#######")

            Get_Lable_Text()

            ' InStr with text comparison ignores case, so any casing of the name in the company
            ' name switches the weight display to the large black-on-white Arial style.
            If InStr(clsComp.pCompNm, "Soltatia", CompareMethod.Text) > 0 Then
                lblMainWeigh.Font = New Font("Arial", 69.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                lblMainWeigh.BackColor = Color.White
                lblMainWeigh.ForeColor = Color.Black
            End If


            bln_Use_Single_Entry_System = IIf(GetSettingValues("Use_Single_Entry", 0) = 1, True, False)
            ' Single-entry mode hides every gross/tare control and the second-entry button,
            ' relabels Add as "Start" and moves the net weight row up to the top.
            If bln_Use_Single_Entry_System = True Then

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

                lblNet_Wt.Top = 15
                txtNetWt.Top = 15

            End If

            txtNetWt.iFormat = sFormat
            txtTareWt.iFormat = sFormat
            txtGrossWt.iFormat = sFormat


            ' Index 0 is "NONE", which Fill_combo always adds first.
            cmbNavigate.SelectedIndex = 0

            If GetSettingValues("Connect_Comport_Automatic_With_Form_Opening", 0) = 1 Then
                chkConnetComport.Checked = True
            End If

            ' In text-file-generation mode, the ticket label is reused to show "Weight :-" and the
            ' ticket box is locked. The display colour and font settings are then skipped.
            If IsActive_Text_File_generation_On_Select Then
                lblTicket_No.Text = "Weight :-"
                txtTicket_No.Enabled = False
            Else
                If GetSettingValues("Set_Display_Color_On_SlipEntry", 0) = 1 Then
                    Dim sColor As String

                    sColor = GetSettingValues("cmbBg_Color", "")

                    ' "None" and any unlisted value leave the designer colours unchanged; each
                    ' listed colour uses black text.
                    Select Case sColor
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
                    lblMainWeigh.Font = New Font("Arial", 69.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Builds the action list for existing slips. "NONE" always comes first, and PRINT, DELETE and
    ''' EDIT are each added only when the matching disable setting is 0.
    ''' </summary>
    Private Sub Fill_combo()

        Try
            cmbNavigate.Items.Clear()
            cmbNavigate.Items.Add("NONE")

            Dim anyAddedTo As Boolean = False
            If GetSettingValues("Disable_Slip_RePrint", 0) = 0 Then
                cmbNavigate.Items.Add("PRINT")
                anyAddedTo = True
            End If

            If GetSettingValues("Disable_Slip_Delete_Right", 0) = 0 Then
                cmbNavigate.Items.Add("DELETE")
                anyAddedTo = True
            End If

            If GetSettingValues("Disable_Slip_edit_Right", 0) = 0 Then
                cmbNavigate.Items.Add("EDIT")
                anyAddedTo = True
            End If
            ' If no action was allowed, the list and its OK button are hidden, since only "NONE"
            ' would remain.
            If Not anyAddedTo Then
                cmbNavigate.Visible = False
                btnOk.Visible = False
            End If
            anyAddedTo = False


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Resets the entry fields so a new slip can be started, and sets both dates and times to the
    ''' current moment.
    ''' </summary>
    Private Sub iniText()
        Try

            ' The gross/tare options are re-enabled only when the disable option is off, so a
            ' reset never undoes that setting.
            If Not bln_Active_Disable_Geoss_Tare_Selection_Option Then
                opsGrossWeight.Enabled = True
                opsTareWeight.Enabled = True
            End If

            cmbVehicle.Text = "" : cmbItem.Text = "" : cmbParty.Text = ""
            cmbField02.Text = "" : cmbField01.Text = "" : cmbField03.Text = ""
            ' Index 0 assumes the payment mode combo already has items; otherwise the assignment
            ' throws and is logged.
            cmbPaymentMode.SelectedIndex = 0
            txtPcs.Clear() : txtField05.Clear() : txtField06.Clear() : txtField04.Clear() : txtTicket_No.Clear()
            txtCharges.Clear() : txtGrossWt.Clear() : txtTareWt.Clear() : txtNetWt.Clear() : txtSlipCode.Clear()
            DtpGrossDate.Value = Format(Now, DateFormatShow)
            DtpTareDate.Value = Format(Now, DateFormatShow)
            ' Times are stored as 24-hour "HH:mm" text, so 14:05 becomes "14:05".
            DtpGrossTime.Text = Now.ToString("HH:mm")
            DtpTareTime.Text = Now.ToString("HH:mm")
            ' Clears the weighing sequence so the next slip starts with no stored weighing order.
            sWeight_Seq = ""

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try
    End Sub

End Class
End Namespace
