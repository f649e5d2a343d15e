' Edits and tests the connection settings of weight indicators, reached over a serial port or
' Ethernet, on top of the MainTool record events. Begin_Edit and Begin_Save flag blank fields
' through HandelCancelEvent and fill defaults, End_ADD seeds a new record, and End_Save refills
' both indicator combos with blnLoad raised. Select stores the chosen indicator's description in
' the INI section sSection_Name, and Connect later reads that entry back to load its
' tblComPort_Setup row. Connect then opens Com1 and starts Timer1, which copies Com1.iNewWeigh
' into the weight label. Select must therefore run before Connect can find an indicator.
Imports UsrRegister
Imports UsrRegister.clsConnection
Imports ZenmeVo.ModNet_Printing
Namespace ZenmeVo
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check shows its message and sets HandelCancelEvent but does not exit, so several
    ''' messages can appear in turn and the defaults below are still applied.
    ''' </summary>
    Private Sub MainTool_Begin_Edit() Handles MainTool.Begin_Edit
        If txtDescription.Text = "" Then MsgBox("Weight Indicator Name Blank Not Allow !.") : HandelCancelEvent = True
        If opsRS232.Checked Then If txtPort_Name.Text = "" Then MsgBox("Comport No Blank Not Allow !.") : HandelCancelEvent = True
        If opsEthernet.Checked Then If txtIP.Text = "" Then MsgBox("Weight Indicator IP Blank Not Allow !.") : HandelCancelEvent = True
        If opsEthernet.Checked Then If txtPort_IP.Text = "" Then MsgBox("Weight Indicator IP PORT Blank Not Allow !.") : HandelCancelEvent = True
        ' Stop bits index 0 is never kept and is replaced by index 1, the same index that End_ADD
        ' picks.
        If cmbStopBits.SelectedIndex = 0 Then cmbStopBits.SelectedIndex = 1
        If txtIP.Text = "" Then txtIP.Text = "192.168.1.200"
        If txtPort_IP.Text = "" Then txtPort_IP.Text = "8000"
        ' The integer 100 is converted to the text "100", so a blank or "0" refresh rate becomes
        ' "100".
        If txtRefresh_Rate.Text = "" Or txtRefresh_Rate.Text = "0" Then txtRefresh_Rate.Text = 100
    End Sub
    ''' <summary>
    ''' Runs the same checks and defaults as Begin_Edit, in the same order.
    ''' </summary>
    Private Sub MainTool_Begin_Save() Handles MainTool.Begin_Save
        If txtDescription.Text = "" Then MsgBox("Weight Indicator Name Blank Not Allow !.") : HandelCancelEvent = True
        If opsRS232.Checked Then If txtPort_Name.Text = "" Then MsgBox("Comport No Blank Not Allow !.") : HandelCancelEvent = True
        If opsEthernet.Checked Then If txtIP.Text = "" Then MsgBox("Weight Indicator IP Blank Not Allow !.") : HandelCancelEvent = True
        If opsEthernet.Checked Then If txtPort_IP.Text = "" Then MsgBox("Weight Indicator IP PORT Blank Not Allow !.") : HandelCancelEvent = True

        If cmbStopBits.SelectedIndex = 0 Then cmbStopBits.SelectedIndex = 1
        If txtIP.Text = "" Then txtIP.Text = "192.168.1.200"
        If txtPort_IP.Text = "" Then txtPort_IP.Text = "8000"
        If txtRefresh_Rate.Text = "" Or txtRefresh_Rate.Text = "0" Then txtRefresh_Rate.Text = 100
    End Sub
    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        ' Each list takes its first item only when it has items, but stop bits takes index 1,
        ' which needs at least two items.
        If CmbBuad_Rate.Items.Count > 0 Then CmbBuad_Rate.SelectedIndex = 0
        If cmbData_Bit.Items.Count > 0 Then cmbData_Bit.SelectedIndex = 0
        If cmbFlow_Control.Items.Count > 0 Then cmbFlow_Control.SelectedIndex = 0
        If cmbStopBits.Items.Count > 0 Then cmbStopBits.SelectedIndex = 1
        ' 0 marks serial and 1 marks Ethernet, matching opsRS232 being checked on the next line.
        txtRs232_Ethernet.Text = 0
        opsRS232.Checked = True
        ' A new record starts with IP port 3002, while the edit and save defaults fill a blank
        ' port with 8000.
        txtPort_IP.Text = 3002
        txtRefresh_Rate.Text = 100
        txtIP.Text = "192.168.1.200"
        txtDescription.Select()
    End Sub

    ''' <summary>
    ''' The Try absorbs the exception raised when SelectedItem is Nothing, for example when the
    ''' selection is cleared.
    ''' </summary>
    Private Sub lstCompPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCompPort.SelectedIndexChanged
        Try
            txtPort_Name.Clear()
            txtPort_Name.Text = lstCompPort.SelectedItem.ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The button caption holds the connection state, and each click switches it between "Connect"
    ''' and "Disconnect".
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Try
            If btnConnect.Text = "Connect" Then
                Dim sSelect As String = clsApp.INIRead("", sSection_Name, "Local_Indicator_Name", "")
                lblSelected_Indicator.Text = "Local Weight Indicator is : " & sSelect
                If sSelect = "" Then MsgBox("Local PC Weight Indicator Not Found, Please Select Weight Indicator From Above List and Click on Select Button.") : Exit Sub
                ' Single quotes are doubled, so a description Scale 'A' becomes 'Scale ''A''' in
                ' the query.
                sQry = "Select * From tblComPort_Setup Where Comp_Description ='" & sSelect.Replace("'", "''") & "' "
                ' The tables are cleared before the refill so that Tables(0) holds this query's
                ' result.
                Ds.Tables.Clear()
                Ds = FillDataTable(sQry, "tbl", Ds, DB.Local, True)
                If Ds.Tables(0).Rows.Count = 0 Then MsgBox("Selected  Weight Indicator Not Found, Please Select Weight Indicator From Above List.") : Exit Sub
                ' The form-level blnMsg decides whether Com1 shows port messages.
                Com1.OpenComPort(Ds, blnMsg)
                Timer1.Enabled = True
                btnConnect.Text = "Disconnect"
            ElseIf btnConnect.Text = "Disconnect" Then
                ' The port is closed only when it is open, and polling stops so the label rests at
                ' "0.0".
                If Com1.IsOpen Then Com1.ClosePort(blnMsg)
                Timer1.Enabled = False
                lblMainWeigh.Text = "0.0"
                btnConnect.Text = "Connect"
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OnlyMsg, True)
        End Try
    End Sub

    ''' <summary>
    ''' The timer is switched off during the tick so DoEvents cannot start another tick on top of
    ''' it. If an exception occurs, the re-enable line is skipped and polling stays off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Timer1.Enabled = False
            Application.DoEvents()
            ' The label is set only when the text differs, which avoids a redraw on every tick.
            If lblMainWeigh.Text <> Com1.iNewWeigh Then lblMainWeigh.Text = Com1.iNewWeigh
            Application.DoEvents()
            Timer1.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OnlyMsg, True)
        End Try
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' This local blnMsg hides the form field, and it is True only when the setting
            ' Disable_Port_Open_Massage is 0.
            Dim blnMsg As Boolean = IIf(GetSettingValues("Disable_Port_Open_Massage", 0) = 0, True, False)
            If Com1.IsOpen Then Com1.ClosePort(blnMsg)
            Timer1.Enabled = False
            lblMainWeigh.Text = "0.0"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSelect_Com_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect_Com.Click
        Try
            ' A SelectedValue of 0 means no indicator is chosen.
            If cmbLocal_Indicator_Name.SelectedValue = 0 Then MsgBox("Please Select Weight Indicator. ") : Exit Sub

            If cmbLocal_Indicator_Name.Text = "" Then Exit Sub
            ' Connect reads this INI entry back to find the indicator.
            clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name", cmbLocal_Indicator_Name.Text)
            sFormat = txtFormat.Text
            ' Val turns non-numeric text into 0.
            iDecimal_Point = Val(txtDecimal_Point_In_String.Text)
            MsgBox(" Save Weight Indicator Successfully On Local PC : - " & cmbLocal_Indicator_Name.Text, MsgBoxStyle.Information)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OnlyMsg, True)
        End Try
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ModMain.ToolClickHandel(e.ClickedItem.Name, 0)
    End Sub

    ''' <summary>
    ''' blnLoad is True while End_Save refills this combo, which stops lookups and messages during
    ''' the refill.
    ''' </summary>
    Private Sub cmbLocal_Indicator_Name_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocal_Indicator_Name.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            If cmbLocal_Indicator_Name.SelectedValue = 0 Then MsgBox("Please Select Weight Indicator. ") : Exit Sub
            Ds.Tables.Clear()
            ' Val forces the selected value to a number before it goes into the query.
            sQry = "Select * FRom tblComPort_Setup Where ComPort_Setup_Code = " & Val(cmbLocal_Indicator_Name.SelectedValue) & " "
            Ds = FillDataTable(sQry, "tbl", Ds, DB.Local, True)
            If Ds.Tables(0).Rows.Count > 0 Then
                lblSelected_Indicator.Text = cmbLocal_Indicator_Name.Text & " :- " & Ds.Tables(0).Rows(0).Item("Port_Name").ToString
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.OnlyMsg, True)
        End Try
    End Sub

    ''' <summary>
    ''' Refilling both combos lets a newly saved or renamed indicator appear. blnLoad suppresses the
    ''' SelectedIndexChanged handler meanwhile.
    ''' </summary>
    Private Sub MainTool_End_Save() Handles MainTool.End_Save
        blnLoad = True
        FillCombo(cmbLocal_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Local, "")
        FillCombo(cmbExport_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Local, "")

        sFormat = txtFormat.Text
        iDecimal_Point = Val(txtDecimal_Point_In_String.Text)
        blnLoad = False
    End Sub

    Private Sub cmbStart_Char_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStart_Char.SelectedIndexChanged
        txt_String_Starting_Value.Text = cmbStart_Char.Text
    End Sub


    ''' <summary>
    ''' With a debugger attached, the check box shows or hides raw data directly. Otherwise hiding
    ''' is free, but showing needs the password from Today_Pass.
    ''' </summary>
    Private Sub chkView_String_data_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkView_String_data.CheckedChanged
        If Debugger.IsAttached = True Then
            If chkView_String_data.Checked = False Then
                txtString_Data.Visible = False
                Com1.bln_View_Data = False
            Else
                txtString_Data.Visible = True
                ' Com1 gets its target text box before bln_View_Data turns on.
                Com1.txtDisplay_String = txtString_Data
                Com1.bln_View_Data = True
            End If
        Else
            If txtString_Data.Visible = True Then
                txtString_Data.Visible = False
                Com1.bln_View_Data = False
            Else
                Dim frm As New FrmAskPassword_Only
                frm.sPassword = Today_Pass()
                frm.ShowDialog()
                If frm.blPassAuthorise = True Then
                    txtString_Data.Visible = True
                    Com1.txtDisplay_String = txtString_Data
                    Com1.bln_View_Data = True
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                frm.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler runs whenever opsRS232 gains or loses its check, so both panels follow the two
    ''' options. txtRs232_Ethernet is 0 for serial and 1 for Ethernet.
    ''' </summary>
    Private Sub opsRS232_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opsRS232.CheckedChanged
        pnlRs232.Visible = opsRS232.Checked
        pnlEthernet.Visible = opsEthernet.Checked
        txtRs232_Ethernet.Text = 0
        If opsEthernet.Checked Then txtRs232_Ethernet.Text = 1
    End Sub
End Class
End Namespace
