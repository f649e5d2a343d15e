' Handles the slip entry form's activation, closing and keyboard events, and reloads its lookup
' lists on demand. Activation re-applies the user's rights for the form's key. Closing releases
' the datasets and lookup views and stops any camera previews. Key presses go first to the shared
' function-key handler and then to local handling: Enter moves focus, Escape asks before closing,
' F8 and F9 take manual weights, and F12 calls Refresh_Combo. Refresh_Combo refills each lookup
' combo while keeping its current choice.
Imports ZenmeVo.ModFunction
Imports ZenmeVo.ModMain
Imports ZenmeVo.ModNet_Printing
Imports UsrRegister
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModVariable

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Main Tool Declaration"
#End Region

#Region "FrmSlipEntry_Activated"
    Private Sub FrmSlipEntry_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Runs every time the form regains focus, so rights are re-applied after switching
            ' between open forms; errors here are swallowed without logging, unlike the other
            ' handlers.
            FormKey = CInt(iFormKey)
            clsMn.GetUserRight(CInt(iFormKey))
            ' The Escape path calls this with True just before closing, so the two calls bracket
            ' the time this form is active.
            clsMn.Tool_True_False(False)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "FrmSlipEntry_FormClosing"
    Private Sub FrmSlipEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Ds = Nothing
            DsMaster = Nothing
            MainTool = Nothing

            ' Unchecked through the control as the form closes, so the port link does not outlive
            ' the form.
            chkConnetComport.Checked = False

            DwParty = Nothing
            DwProd = Nothing
            DwSupp = Nothing
            DwField01 = Nothing
            DwField02 = Nothing
            DwField03 = Nothing

            ' Camera teardown happens only when the feature and its license are both on; RTSP uses
            ' the four VLC controls, and other types stop previews by their stored handles.
            If Is_CCTV_Enable = True And Is_CCTV_License_Enable = True Then
                If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
                    ' The VLC players are stopped only when they were valid, but their references
                    ' are cleared either way.
                    If bln_VLC_Valid Then
                        VlcControl1.Stop()
                        VlcControl2.Stop()
                        VlcControl3.Stop()
                        VlcControl4.Stop()
                    End If
                    VlcControl1 = Nothing
                    VlcControl2 = Nothing
                    VlcControl3 = Nothing
                    VlcControl4 = Nothing
                Else
                    clsCCTV.Stop_Preview(Pic_Prev1, m_lRealHandle_1)
                    clsCCTV.Stop_Preview(Pic_Prev2, m_lRealHandle_2)
                    clsCCTV.Stop_Preview(Pic_Prev3, m_lRealHandle_3)
                    clsCCTV.Stop_Preview(Pic_Prev4, m_lRealHandle_4)
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub
#End Region

#Region "FrmSlipEntry_KeyDown"
    Private Sub FrmSlipEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Keys.Divide through Keys.F12 covers the divide key and F1 to F12; these keys and
            ' Escape go to the shared handler first, then also reach the local branches below.
            If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then getFormFunctionKey(e)
            ' Only these Ctrl combinations are forwarded; other Ctrl keys fall through to the
            ' checks below.
            If e.Control = True And (e.KeyCode = Keys.S Or e.KeyCode = Keys.A Or e.KeyCode = Keys.E Or e.KeyCode = Keys.D Or e.KeyCode = Keys.X Or _
                                    e.KeyCode = Keys.P Or e.KeyCode = Keys.N Or e.KeyCode = Keys.F Or e.KeyCode = Keys.L Or _
                                    e.KeyCode = Keys.G Or e.KeyCode = Keys.T) Then getFormFunctionKey(e)
            If e.KeyCode = Keys.Enter Then
                ' Enter acts as Tab, moving focus to the next control in tab order.
                System.Windows.Forms.SendKeys.Send(vbTab)
            ElseIf e.KeyCode = Keys.Escape Then
                ' Answering No leaves the form open and unchanged.
                If MsgBox(" Do You Want To Close Slip Entry.. ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    clsMn.Tool_True_False(True)
                    Me.Close()
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                ' Refresh only applies while the field panel is editable, then focus moves to the
                ' store button.
                If pnl_Field.Enabled = True Then
                    Refresh_Combo()
                    btnStore.Focus()
                End If
            ElseIf e.KeyCode = Keys.F1 Then
                If pnlHelpCode.Visible = True Then txtHelp_Code.Select()
            ElseIf e.KeyCode = Keys.F8 Then
                ' Manual tare needs both the setting and an enabled weight panel.
                If bln_Enable_Manual_Tare_Entry = True And pnl_Weight.Enabled = True Then
                    Dim ol As New FrmManual_Wt
                    ol.Text = "Enter Manual Tare Weight."
                    ol.sWeight_Format = sFormat
                    If ol.ShowDialog() = DialogResult.OK Then
                        ' The weight entered is written in the slip's weight format. The flag
                        ' records that the tare came from manual entry. Cancel keeps the tare.
                        txtTareWt.Text = Format(ol.iManual_Weight, sFormat)
                        bln_Manual_Tare = True
                    End If
                    ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it
                    ' is disposed here.
                    ol.Dispose()
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                ' Same flow as F8, but for the gross weight and its own setting and flag.
                If bln_Enable_Manual_Gross_Entry = True And pnl_Weight.Enabled = True Then
                    Dim ol As New FrmManual_Wt
                    ol.Text = "Enter Manual Gross Weight."
                    ol.sWeight_Format = sFormat
                    If ol.ShowDialog() = DialogResult.OK Then
                        txtGrossWt.Text = Format(ol.iManual_Weight, sFormat)
                        bln_Manual_Gross = True
                    End If
                    ol.Dispose()
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub
#End Region

    Private Sub Refresh_Combo()
        Try
            ' Each selection is read before refilling, because rebinding the list drops it; an
            ' empty selection gives Nothing, which CLng turns into 0, and that 0 is written back.
            Dim iGotValue As Long = CLng(cmbParty.SelectedValue)
            FillCombo(cmbParty, "tblParty_Master", "Party_Name", "Party_Code", "", DB.SQL, "")
            cmbParty.SelectedValue = iGotValue

            iGotValue = CLng(cmbSupplier_Name.SelectedValue)
            FillCombo(cmbSupplier_Name, "tblSupplier_Master", "Supplier_Name", "Supplier_Code", "", DB.SQL, "")
            cmbSupplier_Name.SelectedValue = iGotValue

            iGotValue = CLng(cmbItem.SelectedValue)
            FillCombo(cmbItem, "tblItem_Master", "Item_Name", "Item_Code", "", DB.SQL, "")
            cmbItem.SelectedValue = iGotValue

            iGotValue = CLng(cmbVehicle.SelectedValue)
            FillCombo(cmbVehicle, "tblVehicle_Master", "Vehicle_No", "Vehicle_Code", "", DB.SQL, "")
            cmbVehicle.SelectedValue = iGotValue

            iGotValue = CLng(cmbField01.SelectedValue)
            FillCombo(cmbField01, "tblField01", "Field01_Name", "Field01_Code", "", DB.SQL, "")
            cmbField01.SelectedValue = iGotValue

            iGotValue = CLng(cmbField02.SelectedValue)
            FillCombo(cmbField02, "tblField02", "Field02_Name", "Field02_Code", "", DB.SQL, "")
            cmbField02.SelectedValue = iGotValue

            iGotValue = CLng(cmbField03.SelectedValue)
            FillCombo(cmbField03, "tblField03", "Field03_Name", "Field03_Code", "", DB.SQL, "")
            cmbField03.SelectedValue = iGotValue

            ' The stored setting, with "0" when absent, must equal 1; each text box is filled only
            ' when its field is visible.
            If ModFunction.GetSettingValues("Active_Text_Field_Auto_Complete", "0") = 1 Then
                If bln_Pcs_IsVisible Then Fill_Text_Auto_Complete(txtPcs, " Select Distinct Pcs From View_Slip_ALL ")
                If bln_Field04_IsVisible Then Fill_Text_Auto_Complete(txtField04, " Select Distinct Field04_Name From View_Slip_ALL ")
                If bln_Field05_IsVisible Then Fill_Text_Auto_Complete(txtField05, " Select Distinct Field05_Name From View_Slip_ALL ")
                If bln_Field06_IsVisible Then Fill_Text_Auto_Complete(txtField06, " Select Distinct Field06_Name From View_Slip_ALL ")
            End If
            ' Reloaded after the combos, so it runs on every refresh.
            FillMasterDs()

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Err, True)
        End Try

    End Sub

End Class
End Namespace
