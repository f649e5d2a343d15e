' Drives the weighment slip form's Add/Save/Cancel cycle: ButtonEnable flips the form between an
' idle state, where Add, Second, Ok and navigation are usable, and an editing state, where the
' input panels, Save and Cancel are usable. Keyboard shortcuts in getFormFunctionKey call the same
' handlers as the buttons, but only while the matching button is enabled, so they follow the state
' set by ButtonEnable. Open_Search_Form loads an existing ticket for its second weighment through
' a help dialog and puts the form into editing mode. btnSave_Click runs a chain of optional,
' flag-controlled checks, each of which can abort the save. It then blanks numeric boxes to zero,
' disables Save and Cancel, and hands off to SaveData.
Imports System.Data.SqlClient

Imports System.Text.RegularExpressions

Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Printing

Imports System.Threading
Imports UsrRegister.ModErrorHand
Imports UsrRegister.clsConnection
Imports UsrRegister.clsNavigation
Imports UsrRegister.ModVariable
Imports UsrRegister.ModLicense
Imports ZenmeVo.ModMain
Imports ZenmeVo.ModFunction
Imports ZenmeVo.FrmSlipEntry
Imports ZenmeVo.Com1

Imports ZenmeVo.ModUDF

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bool True means editing mode: inputs, Save and Cancel are on while Add, Single entry,
    ''' Second, Ok and navigation are off; False reverses every one of these.
    ''' </summary>
    Private Sub ButtonEnable(ByVal Bool As Boolean)
        Try
            btnAdd.Enabled = Not (Bool)
            btnSingle_Entry.Enabled = Not (Bool)
            btnSave.Enabled = Bool
            btnCancel.Enabled = Bool
            btnSecond.Enabled = Not (Bool)

            pnl_Weight.Enabled = Bool
            pnl_Date.Enabled = Bool
            pnl_Field.Enabled = Bool

            pnlCustomer_Mobile_No.Enabled = Bool
            btnStore.Enabled = Bool
            pnlHelpCode.Enabled = Bool
            pnl_Bardan_deduction.Enabled = Bool
            pnlAmount.Enabled = Bool
            Pnl_Rain_Red_Long.Enabled = Bool

            pnlFlexi_Field.Enabled = Bool

            btnOk.Enabled = Not Bool
            cmbNavigate.Enabled = Not Bool

        Catch ex As Exception
            ' Every handler in this class catches all exceptions and logs them through
            ' ErrorLogWrite with the method and form name instead of letting them escape to the
            ' caller.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.StopMess, True)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Returns the form to idle mode, and lets the ticket box be typed into only when
            ' IsSlip_No_Disable is off.
            iniText()

            ButtonEnable(False)
            If IsSlip_No_Disable Then txtTicket_No.Enabled = False Else txtTicket_No.Enabled = True

            lblHeading.Text = "Weighment Entry"
            txtTicket_No.Select()
            btnSave_Psocess_Status = False
            cmbNavigate.Enabled = True

            ' The heading was just reset to English text, so for any other language the form's
            ' literals are applied again.
            If iLanguage_Type <> ModLanguage.Language_Type.English Then Call ModLanguage.get_Literals(Me, True, "0")


            lblMainWeigh.Font = New Font("DS-Digital", 60, FontStyle.Bold)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.StopMess, True)
        End Try
    End Sub

    ''' <summary>
    ''' e is late-bound and must expose KeyCode and Control, as key event arguments do; each branch
    ''' first checks that the matching button is enabled, so a shortcut cannot do what the mouse
    ''' could not.
    ''' </summary>
    Private Sub getFormFunctionKey(ByVal e As Object)
        Try

            Select Case e.KeyCode
                Case Keys.F2, True = e.control And Keys.A
                    If Not btnAdd.Enabled Then Exit Sub
                    iCommand = ArCommand.ArCommandAdd
                    btnAdd_Click(0, e)
                Case Keys.F3, True = e.control And Keys.E
                    If Not btnSecond.Enabled Then Exit Sub
                    Open_Search_Form()
                Case True = e.control And Keys.D

                    iCommand = ArCommand.ArCommandDelete
                    iCommand = ArCommand.ArCommandAdd

                Case Keys.F10, True = e.control And Keys.S
                    If Not btnSave.Enabled Then Exit Sub
                    btnSave_Click(0, e)

                Case Keys.F5
                    ' F5 also requires the Store button to be visible, since it can be hidden
                    ' while still enabled.
                    If btnStore.Enabled And btnStore.Visible Then btnStore_Click(0, e)

                Case Keys.F6
                    If btnCancel.Enabled Then btnCancel_Click(0, e)
                Case True = e.control And Keys.G
                    If opsGrossWeight.Enabled Then opsGrossWeight.Select()
                Case True = e.control And Keys.T
                    If opsTareWeight.Enabled Then opsTareWeight.Select()
            End Select
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodInfo.GetCurrentMethod.Name, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.StopMess, True)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the help dialog for tickets awaiting a second weighment; the chosen record's key comes
    ''' back through the MDI status bar item "PkVal".
    ''' </summary>
    Private Sub Open_Search_Form()
        Try
            iCommand = ArCommand.ArCommandEdit
            Call iniText()

            FrmFormHelp.iFormKey = FormKey
            FrmFormHelp.iConType = ConnectionType.conTypeSecond_WeightmantEntry
            FrmFormHelp.blnIs_Ticket_Complete = blnIs_Ticket_Complete
            FrmFormHelp.ShowDialog()
            ' Val gives 0 for empty or non-numeric text, so in that case no record is loaded and
            ' the form is left as iniText set it.
            If Val(MDI.StatusBar.Items("PkVal").Text) <> 0 Then
                Call FillText(CLng(Val(MDI.StatusBar.Items("PkVal").Text)))
                UDF_FillText(CInt(Val(MDI.StatusBar.Items("PkVal").Text)), pnlFlexi_Field)

                Call ButtonEnable(True)

                btnStore.Focus()

                ' When the setting is on, each visible master field and every flexi control is
                ' locked, so only the weight can change on the second entry.
                If IsAll_Field_Disable_In_second_Entry Then
                    If cmbVehicle.Visible Then cmbVehicle.Enabled = False
                    If cmbItem.Visible Then cmbItem.Enabled = False
                    If cmbParty.Visible Then cmbParty.Enabled = False
                    If cmbSupplier_Name.Visible Then cmbSupplier_Name.Enabled = False
                    If txtCharges.Visible Then txtCharges.Enabled = False
                    If cmbField01.Visible Then cmbField01.Enabled = False
                    If cmbField02.Visible Then cmbField02.Enabled = False
                    If cmbField03.Visible Then cmbField03.Enabled = False
                    If txtField04.Visible Then txtField04.Enabled = False
                    If txtField05.Visible Then txtField05.Enabled = False
                    If txtField06.Visible Then txtField06.Enabled = False
                    If txtPcs.Visible Then txtPcs.Enabled = False
                    For Each ctlDyn As Control In pnlFlexi_Field.Controls
                        ctlDyn.Enabled = False
                    Next
                End If
                txtTicket_No.Enabled = False
                lblHeading.Text = "Second - Weighment Entry"
                ' Only when the indicator is active, the serial port is open and the lock/unlock
                ' flag is on, the lock-weight text becomes the text sent to the indicator.
                If blnActie_Query_Indicator Then
                    If Com1.IsOpen() Then
                        If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight Then
                            sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_Lock_Weight
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.StopMess, True)
        End Try
    End Sub

    ''' <summary>
    ''' Each check below may end the sub early with a message; nothing is saved until every active
    ''' check passes and the user confirms.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' A True result from the validity check closes the whole application, not just this
            ' form.
            If Check_Validity_New() = True Then Application.Exit()

            If blnActive_Time_Interval Then
                ' When the dealer interval check fails, the entry panels are disabled and the save
                ' stops.
                If Check_Dealer_Interval() Then
                    pnl_Field.Enabled = False
                    pnl_First_Second.Enabled = False
                    pnlFooter.Enabled = False
                    pnl_Date.Enabled = False
                    pnl_Weight.Enabled = False

                    pnl_Weight.Enabled = False
                    pnlAutoManual.Enabled = False

                    Exit Sub
                End If
            End If


            If Not (Check_Rights(UsrRegister.ModVariable.RightAdd)) Then Exit Sub

            If Not Check_Mendetory_Field() Then Exit Sub

            If Not Check_Mendetory_Flexi_Field() Then Exit Sub

            ' The pattern takes exactly 10 characters, for example MH12AB1234: two letters, two
            ' digits, two letters or digits, then four digits; any text that does not fully match
            ' differs from the match result and is rejected.
            If cmbVehicle.Text <> "" And blnActive_Allow_Only_Vehicle_Number_Format_XX00XX000 Then
                Dim regex As String = "^[A-Z]{2}[0-9]{2}[A-Z0-9]{2}[0-9]{4}$"
                Dim r As New Regex(regex)
                If Not cmbVehicle.Text.Equals(r.Match(cmbVehicle.Text).ToString()) Then
                    MsgBox("Please Enter Valid Vehicle Nunber in Format : XX00XX0000")
                    Exit Sub
                End If
            End If

            ' Captures the current scale weight as if Store were pressed, then blocks the UI
            ' thread for 50 ms before the checks go on.
            If bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time Then
                btnStore_Click(0, System.EventArgs.Empty)
                Threading.Thread.Sleep(50)
            End If

            ' With first charges of 50, a second charge of 40 is refused, while 50 or more passes.
            If blnActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges And iFirstCharges > 0 Then
                If iFirstCharges > Val(txtCharges.Text) Then
                    MsgBox("Second Weight Charges Is Lower then First Weight Charges, Same or Higher charges Allow to Save.")
                    Exit Sub
                End If
            End If

            If blnActive_Ristrict_Vehicle_More_Then_RTO_Weight Then
                If Ristrict_Vehicle_More_Then_RTO_Weight() Then Exit Sub
            End If

            If blnActive_Auto_Master_Entry_On_Ticket_Saving_Time Then Check_Auto_Master_Entry_On_Ticket_Saving_Time()

            ' The check on the vehicle's previous weighment runs only for a new ticket, that is, a
            ' ticket number that is blank or gives 0.
            If blnActive_Check_Vehicle_Previous_Weighment_Completed And (Val(txtTicket_No.Text) = 0 Or txtTicket_No.Text = "") Then
                If Check_Vehicle_Previous_Weighment_Completed() Then
                    Exit Sub
                End If
            End If

            If blnActive_Set_Minimun_Time_Between_2_Trip Then
                If Check_Minimum_Time_Bitween_Two_Weighment(cmbVehicle.Text) Then
                    MsgBox("Less Time Between Two Entry, Same Vehicle Is :" & cmbVehicle.Text, MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

            ' Only a first weighment (ticket 0) is blocked when gross equals tare; both weight
            ' boxes are cleared so the weights must be taken again.
            If blnActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time And Val(txtTicket_No.Text) = 0 Then
                If Val(txtGrossWt.Text) = Val(txtTareWt.Text) Then
                    MsgBox("Gross = Tare Weight Not Allow Save In First Time...", MsgBoxStyle.Information)
                    txtGrossWt.Text = "" : txtTareWt.Text = ""
                    Exit Sub
                End If
            End If
            If blnActive_UDF_Field Then
                ' The filter leaves only the UDF rows with a formula that need focus. The formula
                ' of each tagged numeric flexi control is then run once per such row, and the
                ' filter is cleared afterwards.
                DwUDF.RowFilter = " UDF_Formula <> '' And IsFocus_Require = " & True & " "

                If DwUDF.Count > 0 Then
                    For iRowIndex As Integer = 0 To DwUDF.Count - 1
                        For Each ctlDyn As Control In pnlFlexi_Field.Controls
                            Dim s() As String = Split(ctlDyn.Tag, "~")
                            If s(0).Trim = "" Then Continue For
                            If TypeOf ctlDyn Is UserControlLibrery.NumericTextBox Then
                                UDF_Formula_Execution(ctlDyn.Tag, pnlFlexi_Field, pnl_Weight)
                            End If

                        Next
                    Next
                End If
                DwUDF.RowFilter = ""
            End If
            ' Unless zero weights are allowed, the weight for the selected side (gross or tare)
            ' must be non-zero; the label text comes from Change_Gross_Tare_Label.
            If bln_Allow_Save_Zero_Weight = False Then
                If opsGrossWeight.Checked Then
                    If Val(txtGrossWt.Text) = 0 Then
                        MsgBox(Change_Gross_Tare_Label("Gross") & " Weight Zero Not Allow")
                        Exit Sub
                    End If
                End If
                If opsTareWeight.Checked Then
                    If Val(txtTareWt.Text) = 0 Then
                        MsgBox(Change_Gross_Tare_Label("Tare") & " Weight Zero Not Allow")
                        Exit Sub
                    End If
                End If
            End If

            ' The ticket is marked complete once both gross and tare are above zero; it is never
            ' cleared here.
            If Val(txtGrossWt.Text.Trim) > 0 And Val(txtTareWt.Text) > 0 Then chkIs_Ticket_Complete.Checked = True
            If opsGrossWeight.Checked Then
                iWeghingType = WeghingType.WtGross
            Else
                iWeghingType = WeghingType.WtTare
            End If


            If blnCheckTareWeightDifrent Then
                If iWeghingType = WeghingType.WtTare Then
                    ' Single quotes in the vehicle number are doubled so the number stays inside
                    ' the SQL string literal.
                    Dim iVehicleTareWt As Double = CDbl(GetCode2Name("Select TareWeight From tblVehicle_Master Where Vehicle_No = '" & cmbVehicle.Text.Replace("'", "''") & "' ", 3, "0", True))
                    ' A master tare of 0 skips the check. For example, with a master tare of 5000,
                    ' a tare of 4800 and a limit of 100, the difference of 200 triggers the Yes/No
                    ' prompt, and answering No aborts.
                    If iVehicleTareWt > 0 Then
                        If Math.Abs(iVehicleTareWt - Val(txtTareWt.Text)) > iTareWeightDifrent Then
                            If MsgBox("Master Tare Weight and Current Vehicle Tare Weight Difrent More then " & iTareWeightDifrent & " Kg.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                        End If
                    End If
                End If
            End If

            Call Check_Nett_IsMinus()

            iEntryType = 0
            If opsAuto.Checked Then
                iEntryType = EntryType.IsAuto
            Else
                iEntryType = EntryType.IsManual
            End If

            ' Blank numeric boxes are set to 0 so that the deduction checks and SaveData read a
            ' number rather than empty text.
            If txtCharges.Text.Trim = "" Then txtCharges.Text = 0
            If txtGrossWt.Text.Trim = "" Then txtGrossWt.Text = 0
            If txtTareWt.Text.Trim = "" Then txtTareWt.Text = 0
            If txtNetWt.Text.Trim = "" Then txtNetWt.Text = 0

            If txtBardan_Qty.Text.Trim = "" Then txtBardan_Qty.Text = 0
            If txtBardan_Wt.Text.Trim = "" Then txtBardan_Wt.Text = 0
            If txtDeduction_Wt.Text.Trim = "" Then txtDeduction_Wt.Text = 0
            If txtDeduction_Per.Text.Trim = "" Then txtDeduction_Per.Text = 0

            If txtSupplier_Wt_Diffrence.Text = "" Then txtSupplier_Wt_Diffrence.Text = 0
            If txtSupplier_Wt.Text = "" Then txtSupplier_Wt.Text = 0
            If txtFinal_Weight_After_Deduction.Text.Trim = "" Then txtFinal_Weight_After_Deduction.Text = 0

            If txtAmount.Text.Trim = "" Then txtAmount.Text = 0
            If txtPrice.Text.Trim = "" Then txtPrice.Text = 0

            If blnActive_Bardan_Weight_Deduction_Facility Then Call Check_Deduction_Weight()
            If blnActive_Supplier_Wt_Facility Then Call Check_Supplier_Deduction_Weight()

            ' The tare is rounded to a whole number by CLng before the average tolerance check; on
            ' failure, the returned message is shown both in the instruction label and in a box.
            If blnActive_Check_Avg_Tare_Tolerance And Val(txtTareWt.Text) > 0 And opsTareWeight.Checked Then
                Dim sMsg As String = ""
                If Not ModFunction.Check_Avg_Tare_Tolerance(CLng(Val(txtTareWt.Text)), cmbVehicle.Text, sMsg) Then
                    lblInstruction.Text = sMsg
                    MsgBox(sMsg)
                    sMsg = Nothing
                    Exit Sub
                End If
            End If
            If blnActive_Check_Vehicle_Tare_Tolerance And Val(txtTareWt.Text) > 0 And opsTareWeight.Checked Then
                If Check_Tare_Tolerance() = False Then Exit Sub
            End If
            If blnActive_Allow_New_Ticket_Current_Time Then
                If Allow_New_Ticket_Save_In_Current_Time() = False Then Exit Sub
            End If


            If Not bln_Disable_Save_Slip_Massage Then
                If MsgBox("Do You Want To Save Slip Entry ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' The license check is the last gate, after the user has already confirmed.
            If Not Check_License_On_Today_Date() Then Exit Sub

            ' Save and Cancel are disabled before SaveData, so a second click or F10 cannot start
            ' another save while one is running.
            btnSave.Enabled = False
            btnCancel.Enabled = False
            btnSave_Psocess_Status = True

            If SaveData() = True Then
                txtTicket_No.Select()
            End If

            ' The ticket number box is re-enabled according to IsSlip_No_Disable whether or not
            ' SaveData succeeded.
            If IsSlip_No_Disable Then txtTicket_No.Enabled = False Else txtTicket_No.Enabled = True

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.StopMess, True)
        End Try
    End Sub

End Class

End Namespace
