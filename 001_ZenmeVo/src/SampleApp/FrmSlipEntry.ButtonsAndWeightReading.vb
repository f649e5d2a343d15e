' Backs the slip entry form's buttons, shortcut keys, party lookup and weight capture from a
' serial scale. Ticking the port box opens Com1 and starts Timer1, and each tick copies the scale
' reading into the label and into iNewWeigh, optionally only once it has held steady. The store
' button writes iNewWeigh into the gross, tare or net box, and typing in gross or tare recomputes
' net. iCommand must already be Add or Edit, set by the add key, a search or a ticket lookup,
' before a weight can be stored. FillMasterDs has to run before GetParty_Charges, which filters
' the DwParty view it builds.
Imports UserControlLibrery
Imports CrystalDecisions.CrystalReports.Engine
Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Clears the entry fields and disables the record buttons. The ticket box is then
            ' enabled or locked by IsSlip_No_Disable, the same rule btnSave_Click applies after
            ' saving.
            iniText()
            ButtonEnable(False)
            If IsSlip_No_Disable = True Then
                txtTicket_No.Enabled = False
            Else
                txtTicket_No.Enabled = True
            End If
            txtTicket_No.Select()
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try

    End Sub

    ''' <summary>
    ''' e is typed Object, so KeyCode and control are bound late, at run time. Any key that no Case
    ''' matches does nothing.
    ''' </summary>
    Private Sub getFormFunctionKey(ByVal e As Object)
        Try
            Select Case e.KeyCode
                Case Keys.F2, Keys.A And e.control = True
                    iCommand = ModVariable.ArCommand.ArCommandAdd
                    ' F2 switches to Add mode first, so the add handler and a later weight store
                    ' see the right command.
                    btnAdd_Click(0, e)

                Case Keys.F3, Keys.E And e.control = True
                    Open_Search_Form()
                Case Keys.D And e.control = True
                    iCommand = ArCommand.ArCommandDelete
                    iCommand = ModVariable.ArCommand.ArCommandAdd
                Case Keys.F10, Keys.S And e.control = True
                    btnSave_Click(0, e)
                Case Keys.F5
                    btnStore_Click(0, e)
            End Select

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, exp.Message, "", BtMsgType.BtError, True)
        End Try

    End Sub
    Private Sub Open_Search_Form()
        Try
            ' Switches to Edit mode and clears the form before showing the lookup dialog.
            iCommand = ArCommand.ArCommandEdit
            iniText()

            FrmFormHelp.iFormKey = iFormKey
            ' Only the key and connection type are handed to the help form. The chosen record is
            ' read back afterwards from the status bar.
            FrmFormHelp.iConType = 3

            FrmFormHelp.ShowDialog()

            ' Val turns a blank or non-numeric PkVal into 0, which leaves the form empty instead
            ' of loading a record.
            If Val(StatusBar.Items("PkVal").Text) <> 0 Then
                FillText(Val(StatusBar.Items("PkVal").Text))
            End If
            ButtonEnable(True)
            btnStore.Focus()
            ' When second-entry locking is on, only the visible master and user-defined fields are
            ' disabled. Hidden fields keep their current state.
            If IsAll_Field_Disable_In_second_Entry = True Then

                If cmbVehicle.Visible Then
                    cmbVehicle.Enabled = False
                End If
                If cmbItem.Visible Then
                    cmbItem.Enabled = False
                End If
                If cmbParty.Visible Then
                    cmbParty.Enabled = False
                End If

                If txtCharges.Visible Then
                    txtCharges.Enabled = False
                End If
                'User Define Field
                If cmbField01.Visible Then
                    cmbField01.Enabled = False
                End If
                If cmbField02.Visible Then
                    cmbField02.Enabled = False
                End If
                If cmbField03.Visible Then
                    cmbField03.Enabled = False
                End If
                If txtField04.Visible Then
                    txtField04.Enabled = False
                End If
                If txtField05.Visible Then
                    txtField05.Enabled = False
                End If
                If txtField06.Visible Then
                    txtField06.Enabled = False
                End If
                'User Define Field
            End If
            ' Locks the ticket number so the loaded record's key cannot be edited.
            txtTicket_No.Enabled = False
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' With auto capture on, the current scale weight is stored into the selected weight
            ' box before SaveData runs. This is the same path as pressing the store button.
            If bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = True Then
                btnStore_Click(0, EventArgs.Empty)
            End If

            If SaveData() = True Then
            End If
            If IsSlip_No_Disable = True Then
                txtTicket_No.Enabled = False
            Else
                txtTicket_No.Enabled = True
            End If
            txtTicket_No.Select()

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub txtTicket_No_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTicket_No.KeyDown
        Try
            ' Enter with a non-empty ticket number loads that slip for editing. Val reads leading
            ' digits only, so "125A" loads slip 125.
            If e.KeyCode = Keys.Enter Then
                If Not txtTicket_No.Text = "" Then
                    iCommand = ArCommand.ArCommandEdit
                    If iCommand = ArCommand.ArCommandEdit Then StatusBar.Items("RecordMode").Text = "Edit Record"
                    FillText(Val(txtTicket_No.Text))
                    ButtonEnable(True)
                End If
            End If
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub txtGrossWt_TextChanged(sender As Object, e As EventArgs) Handles txtGrossWt.TextChanged
        Try
            ' Net is recomputed only when gross and tare are both non-zero. For example, gross
            ' 12500 and tare 4300 give net 8200, while a blank or zero in either box leaves net
            ' unchanged.
            If (Val(txtGrossWt.Text.Trim) <> 0) And Val(txtTareWt.Text) <> 0 Then
                txtNetWt.Text = CDbl(txtGrossWt.Text) - CDbl(txtTareWt.Text)
            End If

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)

        End Try
    End Sub

    Private Sub txtTareWt_TextChanged(sender As Object, e As EventArgs) Handles txtTareWt.TextChanged
        Try
            ' Same rule as the gross handler, so net stays current whichever box is edited last.
            If (Val(txtGrossWt.Text.Trim) <> 0) And Val(txtTareWt.Text) <> 0 Then
                txtNetWt.Text = CDbl(txtGrossWt.Text) - CDbl(txtTareWt.Text)
            End If
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnStore_Click(sender As Object, e As EventArgs) Handles btnStore.Click
        Try
            ' Weights are only stored while a record is being added or edited.
            If iCommand = ModVariable.ArCommand.ArCommandAdd Or iCommand = ModVariable.ArCommand.ArCommandEdit Then
                If opsManual.Checked = True Then
                    ' Manual mode asks for the weight instead of using the scale reading. Cancel
                    ' returns an empty string, which Val turns into 0.
                    iNewWeigh = Val(InputBox(" Enter Manual Weight ...", "Enter Manual Weight ...", 0))
                End If
                ' The checked option decides which single box receives iNewWeigh. Writing gross or
                ' tare also fires their TextChanged handlers, which update net.
                If opsGrossWeight.Checked = True Then
                    txtGrossWt.Text = Format(iNewWeigh, sFormat)
                ElseIf opsTareWeight.Checked = True Then
                    txtTareWt.Text = Format(iNewWeigh, sFormat)
                ElseIf opsNettWeight.Checked = True Then
                    txtNetWt.Text = Format(iNewWeigh, sFormat)
                End If
            Else
                MsgBox("Please Click on First Button...", MsgBoxStyle.Information)

            End If
            ' This branch runs even after the mode message. It shows the weight in the ticket box,
            ' relabelled "Weight :-", hands it to the customisation routine and locks the box.
            If IsActive_Text_File_generation_On_Select Then
                lblTicket_No.Text = "Weight :-"
                txtTicket_No.Text = iNewWeigh
                QUADARIX_Customization(txtTicket_No.Text)
                txtTicket_No.Enabled = False
                txtGrossWt.Focus()
            Else
                txtGrossWt.Select()
            End If
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub cmbParty_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Function GetParty_Charges(ByVal sFldFilter As String, ByVal sFldWhereVal As String, ByVal sFldReturnVal As String) As String
        Dim sRet As String = ""
        Try
            ' Leaves DwParty filtered to rows where sFldFilter equals sFldWhereVal, and the filter
            ' stays in place after the call. The first match's sFldReturnVal column is returned,
            ' or "" when nothing matches or an error is logged.
            DwParty.RowFilter = " " & sFldFilter & " = '" & sFldWhereVal & "'"
            If DwParty.Count > 0 Then
                sRet = DwParty(0)(sFldReturnVal)
            End If
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
        Return sRet
    End Function


    Private Sub FillMasterDs()
        Try
            ' Loads the whole party master into DsMaster as tblParty and builds DwParty over it,
            ' which GetParty_Charges depends on.
            sQry = " Select * From tbl_Party_Master "
            DsMaster = FillDataTable(sQry, "tblParty", DsMaster, 3)
            DwParty = New DataView(DsMaster.Tables("tblParty"))

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnGrTime_Click(sender As Object, e As EventArgs) Handles btnGrTime.Click
        Try
            ' Blanks the time first, then sets the current 24-hour time, so 2:05 pm becomes
            ' "14:05".
            DtpGrossTime.Text = ""
            DtpGrossTime.Text = Now.ToString("HH:mm")
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnTrTime_Click(sender As Object, e As EventArgs) Handles btnTrTime.Click
        Try
            ' Same two-step reset as the gross time, applied to the tare time.
            DtpTareTime.Text = ""
            DtpTareTime.Text = Now.ToString("HH:mm")
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim crReportTripWise As CrystalDecisions.CrystalReports.Engine.ReportDocument
            crReportTripWise = New ReportDocument
            crReportTripWise = Nothing
        Catch exp As Exception

        End Try

    End Sub

    Private Sub chkConnetComport_CheckedChanged(sender As Object, e As EventArgs) Handles chkConnetComport.CheckedChanged
        Try
            Dim rsTest As DataSet
            Application.DoEvents()
            If chkConnetComport.Checked = True Then
                rsTest = New DataSet

                ' With the LAN setting on, the port comes from the local INI value, defaulting to
                ' COM1. Otherwise the row flagged as selected in tbl_ComPort_Setup is used.
                If GetSettingValues("LAN_Setting_Enable", 0) = 1 Then
                    Dim lcl_Port_Name As String = ""
                    Dim objAppSetting = New UsrRegister.clsApplicationSetting
                    lcl_Port_Name = objAppSetting.INIRead("", "WB_2_11", "Local_COM_Name", "COM1")
                    objAppSetting = Nothing

                    If lcl_Port_Name = "" Then
                        MsgBox("Local COM Not Found, Please Provide Local COM Name in System Setting")
                        Exit Sub
                    End If
                    ' Single quotes in the port name are doubled so the name stays inside the SQL
                    ' string literal.
                    sQry = "Select * From tbl_ComPort_Setup Where Port_Name ='" & lcl_Port_Name.Replace("'", "''") & "' "

                Else
                    sQry = "Select * From tbl_ComPort_Setup Where Is_Selected = " & TrueValue & " "

                End If
                rsTest = FillDataTable(sQry, "tbl", rsTest, 3)
                ' With no matching setup row the handler exits before opening the port, so the
                ' timer stays off even though the box stays ticked.
                If rsTest.Tables(0).Rows.Count = 0 Then
                    MsgBox(" Selected COM Not Found, Please Select COM.")
                    Exit Sub
                End If

                ' The port is opened from the setup dataset, and the label shows the first row's
                ' description and port name, for example "Indicator :- COM3".
                Com1.OpenComPort(rsTest)
                Timer1.Enabled = True
                lblMainWeigh.Text = "0"
                lblDescription.Text = rsTest.Tables(0).Rows(0)("Comp_Description").ToString & " :- " & rsTest.Tables(0).Rows(0)("Port_Name").ToString

                rsTest = Nothing
            Else
                ' Unticking closes the port, stops polling and zeroes both the held weight and the
                ' display.
                Com1.ClosePort()
                Timer1.Enabled = False
                iNewWeigh = 0.0

                lblMainWeigh.Text = "0"
            End If

        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub opsAuto_CheckedChanged(sender As Object, e As EventArgs) Handles opsAuto.CheckedChanged
        Try
            ' Fires whenever the auto option changes in either direction and zeroes the held
            ' weight. The next store then uses a fresh scale or manual value.
            iNewWeigh = 0.0
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' The timer stops itself while it works, because DoEvents can dispatch further
            ' messages during the tick. It restarts at the end, and in the catch, so a failed tick
            ' does not stop polling.
            Timer1.Enabled = False
            Application.DoEvents()
            ' Stable mode counts ticks with an unchanged reading. With a cycle of 3 and a steady
            ' scale, the count goes 1→2, then 2→3, when the label and iNewWeigh are set. It then
            ' goes 3→4, which resets the count to 1 and clears the store, so the display refreshes
            ' every third tick.
            If blnDisplay_Stable_Reading = True Then

                If iCount_Display = 1 Then
                    iDisplay_Stable_Reading_Store = Com1.iNewWeigh
                End If

                If iDisplay_Stable_Reading_Store = Com1.iNewWeigh Then
                    iCount_Display = iCount_Display + 1
                Else
                    ' A changed reading drops the count back to 1, and the next tick stores the
                    ' new value as the one to match.
                    iCount_Display = 1
                End If
                If iCount_Display = iDisplay_Stable_Reading_Cycle Then
                    lblMainWeigh.Text = Com1.iNewWeigh
                    If lblMainWeigh.Text = "" Then
                        lblMainWeigh.Text = "0"
                    End If
                    iNewWeigh = CDbl(iDisplay_Stable_Reading_Store)
                End If
                If iDisplay_Stable_Reading_Cycle < iCount_Display Then
                    iCount_Display = 1
                    iDisplay_Stable_Reading_Store = 0
                End If
            Else
                ' In live mode the label and iNewWeigh change only when the scale value differs
                ' from what is shown. An empty reading displays as "0".
                If lblMainWeigh.Text <> Com1.iNewWeigh Then
                    lblMainWeigh.Text = Com1.iNewWeigh
                    If lblMainWeigh.Text = "" Then
                        lblMainWeigh.Text = "0"
                    End If
                    iNewWeigh = CDbl(Com1.iNewWeigh)
                End If
            End If
            Application.DoEvents()
            Timer1.Enabled = True
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
            Timer1.Enabled = True
        End Try
    End Sub

    Private Sub opsManual_CheckedChanged(sender As Object, e As EventArgs) Handles opsManual.CheckedChanged
        Try
            ' Choosing manual weight needs a password. If authorisation fails, the form switches
            ' back to auto, which also zeroes the held weight through opsAuto_CheckedChanged.
            If opsManual.Checked = True Then
                FrmAskPassword.ShowDialog()
                If FrmAskPassword.blPassAuthorise = False Then
                    opsAuto.Checked = True
                End If
            End If
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch exp As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, exp.Message, exp.Source, BtMsgType.BtError, True)
        End Try
    End Sub

End Class
End Namespace
