' Fills the lookup combos, resets the ticket entry controls, keeps net weight and amount in step
' with the gross and tare weights, and lays out a configurable field panel. Arrange_Controll reads
' tblField_Setting in SrNo order and matches each row by Field_Name to a fixed label/control pair.
' For each match it sets visibility, caption and tab order, stacks visible pairs at a running top
' offset, and stores mandatory flags in form-level bln_*_Is_Mandetory fields. Form-wide flags
' decide whether the flexi panel and the price/amount calculation are active. Clearing the gross
' and tare boxes in iniText fires the weight handlers, so the order of its clears affects what the
' net box finally shows.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmTicket_Edit_Sub
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call binds a combo to a table: the first column named is shown and the second is the
    ''' value. The first four calls pass no database argument, so they use FillCombo's default
    ''' connection.
    ''' </summary>
    Private Sub Fill_Combo()
        clsConnection.FillCombo(cmbParty, "tblParty_Master", "Party_Name", "Party_Code")
        clsConnection.FillCombo(cmbSupplier_Name, "tblSupplier_Master", "Supplier_Name", "Supplier_Code")
        clsConnection.FillCombo(cmbItem, "tblItem_Master", "Item_Name", "Item_Code")
        clsConnection.FillCombo(cmbVehicle, "tblVehicle_Master", "Vehicle_No", "Vehicle_Code")

        ' The three Field0x lookups are read from the Access database, chosen by the last
        ' argument; the fifth argument is left empty so FillCombo uses its default.
        clsConnection.FillCombo(cmbField01, "tblField01", "Field01_Name", "Field01_Code", , clsConnection.DB.Access_DB)
        clsConnection.FillCombo(cmbField03, "tblField03", "Field03_Name", "Field03_Code", , clsConnection.DB.Access_DB)
        clsConnection.FillCombo(cmbField02, "tblField02", "Field02_Name", "Field02_Code", , clsConnection.DB.Access_DB)

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns every entry control to a blank new-ticket state, except the date and time pickers,
    ''' which are set to the current moment.
    ''' </summary>
    Private Sub iniText()
        ' The flexi panel is cleared only when UDF fields are active; Arrange_Controll shows and
        ' arranges that panel only under the same flag.
        If blnActive_UDF_Field = True Then
            For Each Cntrl As Control In Me.pnlFlexi_Field.Controls
                If TypeOf Cntrl Is UserControlLibrery.NumericTextBox Then
                    Cntrl.Text = ""
                ElseIf TypeOf Cntrl Is UserControlLibrery.ComboBoxX Then
                    Cntrl.Text = ""
                ElseIf TypeOf Cntrl Is DateTimePicker Then
                    ' DateTimePicker text is set from the date formatted with DateFormatShow, so
                    ' that format must be one the picker can parse back.
                    Cntrl.Text = Format(Now, DateFormatShow)
                ElseIf TypeOf Cntrl Is CheckBox Then
                    ' A CheckBox's Text is its caption, so the check state is reset instead of the
                    ' text.
                    DirectCast(Cntrl, CheckBox).Checked = False
                End If
            Next
        End If

        txtFinal_Weight_After_Deduction.Clear()

        txtDeduction_Wt.Clear()
        txtBardan_Qty.Clear()
        txtBardan_Wt.Clear()

        txtAmount.Clear()
        ' Price is cleared before the weights, so the weight handlers that fire below find an
        ' empty price and skip the amount calculation.
        txtPrice.Clear()

        txtSupplier_Wt.Clear()
        txtSupplier_Wt_Diffrence.Clear()

        ' Clearing gross fires its handler, which computes net from the empty gross and the
        ' current tare. Clearing tare then sets net to Val("") - Val("") = 0, so txtNetWt reads
        ' "0". It is cleared last so it ends up empty rather than "0".
        txtTicket_No.Clear()
        txtGrossWt.Clear()
        txtTareWt.Clear()
        txtNetWt.Clear()

        ' Value is given a formatted string that is implicitly converted back to a Date, so any
        ' part of the time that DateFormatShow leaves out is lost.
        DtpGrossDate.Value = Format(Now, DateFormatShow)
        DtpTareDate.Value = Format(Now, DateFormatShow)
        dtpNet_Date.Value = Format(Now, DateFormatShow)

        ' Time pickers are set through Text in 24-hour HH:mm:ss form, separately from the date
        ' pickers.
        DtpGrossTime.Text = Now.ToString("HH:mm:ss")
        DtpTareTime.Text = Now.ToString("HH:mm:ss")
        DtpNetTime.Text = Now.ToString("HH:mm:ss")

        cmbParty.Text = ""
        cmbSupplier_Name.Text = ""

        cmbVehicle.Text = ""
        cmbItem.Text = ""
        txtCharges.Clear()

        cmbField01.Text = ""
        cmbField02.Text = ""
        cmbField03.Text = ""

        txtPcs.Clear()
        txtField04.Clear()
        txtField05.Clear()
        txtField06.Clear()
    End Sub


    ''' <summary>
    ''' Stamps the gross time picker with the current clock time in the same HH:mm:ss form that
    ''' iniText uses.
    ''' </summary>
    Private Sub btnGrTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrTime.Click
        DtpGrossTime.Text = ""
        DtpGrossTime.Text = Now.ToString("HH:mm:ss")

    End Sub

    ''' <summary>
    ''' Same as the gross time button, applied to the tare time picker.
    ''' </summary>
    Private Sub btnTrTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrTime.Click
        DtpTareTime.Text = ""
        DtpTareTime.Text = Now.ToString("HH:mm:ss")

    End Sub

    ''' <summary>
    ''' Val reads the leading number and gives 0 for empty or non-numeric text. For example, gross
    ''' "12500" and tare "4300" give net 8200, and an empty tare gives a net equal to the gross.
    ''' </summary>
    Private Sub txtTareWt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTareWt.TextChanged
        txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text)

        ' Net has just been given a number, so the emptiness test effectively depends on the
        ' price. CDbl, unlike Val, needs the price text to be fully numeric. For example, net 8200
        ' at price 2.5 gives an amount of 20500.
        If blnActive_Price_And_Amount_Facility = True Then
            If Not txtNetWt.Text = "" And Not txtPrice.Text = "" Then
                txtAmount.Text = CDbl(txtNetWt.Text) * CDbl(txtPrice.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the tare handler so that an edit to either weight recomputes net and amount.
    ''' </summary>
    Private Sub txtGrossWt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossWt.TextChanged
        txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text)
        If blnActive_Price_And_Amount_Facility = True Then
            If Not txtNetWt.Text = "" And Not txtPrice.Text = "" Then
                txtAmount.Text = CDbl(txtNetWt.Text) * CDbl(txtPrice.Text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each settings row that names a known field sets that field's visibility from IsVisible, its
    ''' caption from Field_Text plus " :", and its mandatory flag from IsMendetory. Rows with any
    ''' other Field_Name are ignored, and screen order follows SrNo.
    ''' </summary>
    Private Sub Arrange_Controll()
        Try
            Dim DsTickTemplate As New DataSet
            ' TopPosition starts at 10 and only grows by control heights plus 3, so the
            ' "TopPosition <> 0" tests below pass and visibility alone decides placement.
            Dim TopPosition As Integer = 10
            ' Tab indexes start at 1 and rise by one per matched control in SrNo order.
            Dim TabOrderPosition As Short = 1
            Dim iPnlHeight As Integer = 0

            sQry = " Select *  From tblField_Setting Order By SrNo"
            ' The settings are loaded from the Access database into a table named "tblFld" within
            ' the dataset.
            DsTickTemplate = clsConnection.FillDataTable(sQry, "tblFld", DsTickTemplate, clsConnection.DB.Access_DB, True)

            ' With no settings rows, no control is moved and the panel height ends up at 10 + 3 =
            ' 13.
            If DsTickTemplate.Tables("tblFld").Rows.Count > 0 Then
                For IntI As Integer = 0 To DsTickTemplate.Tables("tblFld").Rows.Count - 1

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Party_Name" Then
                        ' IsVisible is converted implicitly to Boolean; a null value would raise
                        ' an exception that the Catch below logs.
                        lblPArty.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbParty.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblPArty.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Party_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")

                        ' A hidden field takes no vertical space, so the next visible field moves
                        ' up to close the gap. For example, a combo 21 high placed at 10 moves the
                        ' next field to 34.
                        If TopPosition <> 0 And lblPArty.Visible = True Then
                            cmbParty.Top = TopPosition
                            lblPArty.Top = TopPosition
                            TopPosition = TopPosition + cmbParty.Height + 3
                        End If

                        ' The tab index is assigned even when the field is hidden; Windows Forms
                        ' skips invisible controls during tab navigation.
                        cmbParty.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = cmbParty.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Supplier_Name" Then
                        lblSupplier_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbSupplier_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblSupplier_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Supplier_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lblSupplier_Name.Visible = True Then
                            cmbSupplier_Name.Top = TopPosition
                            lblSupplier_Name.Top = TopPosition
                            TopPosition = TopPosition + cmbSupplier_Name.Height + 3
                        End If

                        cmbSupplier_Name.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + cmbSupplier_Name.Size.Height
                    End If


                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Item_Name" Then
                        lblItem.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbItem.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblItem.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Item_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lblItem.Visible = True Then
                            lblItem.Top = TopPosition
                            cmbItem.Top = TopPosition

                            TopPosition = TopPosition + cmbItem.Height + 3
                        End If

                        cmbItem.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + cmbItem.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Vehicle_No" Then
                        lblVehicle.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbVehicle.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblVehicle.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Vehicle_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lblVehicle.Visible = True Then
                            lblVehicle.Top = TopPosition
                            cmbVehicle.Top = TopPosition

                            TopPosition = TopPosition + cmbVehicle.Height + 3
                        End If

                        cmbVehicle.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1
                        iPnlHeight = iPnlHeight + cmbVehicle.Size.Height
                    End If


                    ' The Charges row also controls the payment mode combo, which sits on the same
                    ' line to the right of the charges box.
                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Charges" Then
                        lblCharges.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        txtCharges.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        bln_Charge_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        ' IsDisable_Payment_Mode hides the payment mode combo whatever IsVisible
                        ' says.
                        If IsDisable_Payment_Mode = False Then
                            Me.cmbPaymentMode.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        Else
                            Me.cmbPaymentMode.Visible = False
                        End If

                        lblCharges.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        ' The charges pair is placed here, but TopPosition is not advanced until
                        ' after the payment mode combo is placed below.
                        If TopPosition <> 0 And lblCharges.Visible = True Then
                            lblCharges.Top = TopPosition
                            txtCharges.Top = TopPosition

                            iPnlHeight = iPnlHeight + txtCharges.Size.Height
                        End If

                        txtCharges.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        If TopPosition <> 0 And lblCharges.Visible = True Then
                            ' Payment mode starts 3 pixels right of the charges box. For example,
                            ' a box with left 120 and width 150 puts the combo at 273.
                            Me.cmbPaymentMode.Left = txtCharges.Left + txtCharges.Width + 3

                            cmbPaymentMode.Top = TopPosition
                            Me.cmbPaymentMode.Top = TopPosition
                            ' The row advances by the payment mode combo's height, even when that
                            ' combo is hidden while the charges box is visible.
                            TopPosition = TopPosition + cmbPaymentMode.Height + 3
                        End If

                        ' Payment mode takes the tab index right after the charges box.
                        cmbPaymentMode.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1
                    End If


                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field01_Name" Then
                        lbl_Field01_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbField01.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lbl_Field01_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"
                        bln_Field01_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")

                        If TopPosition <> 0 And lbl_Field01_Name.Visible = True Then
                            lbl_Field01_Name.Top = TopPosition
                            cmbField01.Top = TopPosition

                            TopPosition = TopPosition + cmbField01.Height + 3
                        End If

                        cmbField01.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + cmbField01.Size.Height
                    End If


                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field02_Name" Then
                        lblField02_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbField02.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblField02_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Field02_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lblField02_Name.Visible = True Then
                            lblField02_Name.Top = TopPosition
                            cmbField02.Top = TopPosition

                            TopPosition = TopPosition + cmbField02.Height + 3
                        End If

                        cmbField02.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + cmbField02.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field03_Name" Then
                        lbl_Field03_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        cmbField03.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lbl_Field03_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Field03_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lbl_Field03_Name.Visible = True Then
                            lbl_Field03_Name.Top = TopPosition
                            cmbField03.Top = TopPosition

                            TopPosition = TopPosition + cmbField03.Height + 3
                        End If

                        cmbField03.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + cmbField03.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Pcs" Then
                        lblPcs.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        txtPcs.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lblPcs.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Pcs_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lblPcs.Visible = True Then
                            lblPcs.Top = TopPosition
                            txtPcs.Top = TopPosition

                            TopPosition = TopPosition + txtPcs.Height + 3
                        End If

                        txtPcs.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + txtPcs.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field04_Name" Then
                        lbl_Field04_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        txtField04.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lbl_Field04_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Field04_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lbl_Field04_Name.Visible = True Then
                            lbl_Field04_Name.Top = TopPosition
                            txtField04.Top = TopPosition

                            TopPosition = TopPosition + txtField04.Height + 3
                        End If

                        txtField04.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + txtField04.Size.Height
                    End If

                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field05_Name" Then
                        lbl_Field05_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        txtField05.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lbl_Field05_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Field05_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lbl_Field05_Name.Visible = True Then
                            lbl_Field05_Name.Top = TopPosition
                            txtField05.Top = TopPosition

                            TopPosition = TopPosition + txtField05.Height + 3
                        End If

                        txtField05.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + txtField05.Size.Height

                    End If
                    If DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Name") = "Field06_Name" Then
                        lbl_Field06_Name.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        txtField06.Visible = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsVisible")
                        lbl_Field06_Name.Text = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("Field_Text") & " :"

                        bln_Field06_Is_Mandetory = DsTickTemplate.Tables("tblFld").Rows(IntI).Item("IsMendetory")


                        If TopPosition <> 0 And lbl_Field06_Name.Visible = True Then
                            lbl_Field06_Name.Top = TopPosition
                            txtField06.Top = TopPosition

                            TopPosition = TopPosition + txtField06.Height + 3
                        End If

                        txtField06.TabIndex = TabOrderPosition
                        TabOrderPosition = TabOrderPosition + 1

                        iPnlHeight = iPnlHeight + txtField06.Size.Height

                    End If
                Next IntI
            End If

            ' The panel fits the stacked fields plus a 3-pixel margin. For example, four visible
            ' combos 21 high give 10 + 4 × 24 = 106, and a height of 109.
            pnl_Field.Height = TopPosition + 3
            If blnActive_UDF_Field = True Then
                pnlFlexi_Field.Visible = True
                ' The flexi panel starts right below the last visible field. Its height is read
                ' only after arrangeFlexi_Field runs, so that call must come before the size
                ' check.
                pnlFlexi_Field.Top = TopPosition
                arrangeFlexi_Field()
                ' The combined height is capped at 377 and the panel scrolls. For example,
                ' TopPosition 250 and a flexi height of 150 give 253 + 150 = 403, which reaches
                ' the cap. In that case the field widths are fixed at 298, and payment mode at
                ' 198.
                If (pnl_Field.Height + pnlFlexi_Field.Height) >= 377 Then
                    pnl_Field.Height = 377
                    pnlFlexi_Field.Width = 467
                    pnl_Field.AutoScroll = True
                    cmbParty.Width = 298
                    cmbSupplier_Name.Width = 298
                    cmbItem.Width = 298
                    cmbVehicle.Width = 298
                    cmbPaymentMode.Width = 198

                    cmbField01.Width = 298
                    cmbField02.Width = 298
                    cmbField03.Width = 298
                    txtPcs.Width = 298
                    txtField04.Width = 298
                    txtField05.Width = 298
                    txtField06.Width = 298
                Else
                    ' Below the cap, the panel height is the top offset plus the flexi height,
                    ' without the 3-pixel margin. For example, 250 + 100 gives 350.
                    pnl_Field.Height = TopPosition + pnlFlexi_Field.Height
                End If
            End If
            DsTickTemplate = Nothing
        Catch ex As Exception
            ' Any failure, such as a missing column or an unconvertible value, is logged with this
            ' method's name and the form name. Controls already arranged before the failing row
            ' keep their new layout.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.OKOnly, True)
        End Try

    End Sub

End Class
End Namespace
