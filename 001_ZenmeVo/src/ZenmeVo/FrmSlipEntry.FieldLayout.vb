' Lays out the slip-entry field panel from the rows of tblField_Setting, and handles the main
' weigh button and the gross, tare and net weight fields. Arrange_Controll walks the setting rows
' in SrNo order, and that order sets each visible field's vertical position and its tab order.
' When user-defined fields are active, it then places the flexi panel below the last row and calls
' Set_Size_Of_Flexi_Field. Both methods use the same 375-pixel combined-height test to choose
' control widths. Check_Nett_IsMinus swaps gross and tare readings, with their dates and times,
' when net comes out negative, and Adjust_Weight_Propar rebuilds gross from tare plus net.
Imports UsrRegister
Imports UsrRegister.ModVariable
Imports UsrRegister.ModFunction
Imports UsrRegister.ModErrorHand
Imports UsrNet_Printing_Moving_Controls
Imports UserControlLibrery
Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Set Dynamic Filed And Name"
    ''' <summary>
    ''' Each row is matched by Field_Name against a fixed set of names, and rows with any other name
    ''' are ignored. A matched row sets the visibility and caption of a label/input pair, its
    ''' mandatory flag, its Top and its TabIndex. A DBNull in IsVisible, Field_Text or IsMendetory
    ''' fails the implicit conversion, and the Catch then ends the layout at that row.
    ''' </summary>
    Private Sub Arrange_Controll()
        Try
            ' iTop is the running vertical cursor in pixels and i is the next tab index. iTop
            ' starts at 5 and only grows, so the iTop <> 0 tests below always pass, and placement
            ' depends on the Visible flag alone.
            Dim dsFld As New DataSet, iTop As Integer = 5, i As Short = 1, iPnl_Control_Height As Integer = 0
            ' SrNo ordering is what makes rows appear top to bottom and tab in the same sequence.
            sQry = " Select *  From tblField_Setting Order By SrNo"
            dsFld = clsConnection.FillDataTable(sQry, "tblFld", dsFld, 3, True)
            If dsFld.Tables("tblFld").Rows.Count > 0 Then
                For xI As Integer = 0 To dsFld.Tables("tblFld").Rows.Count - 1

                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Party_Name" Then
                        lblPArty.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbParty.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblPArty.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Party_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        ' A visible field is placed at the cursor, which then moves down by the
                        ' control height plus a 3-pixel gap. For example, iTop 5 with a 21-pixel
                        ' combo puts the field at 5 and moves the cursor to 29. Hidden fields keep
                        ' their designer Top and take no space.
                        If iTop <> 0 And lblPArty.Visible = True Then
                            cmbParty.Top = iTop
                            lblPArty.Top = iTop
                            iTop += (cmbParty.Height + 3)
                        End If
                        ' The tab index is assigned even to hidden fields, so tab numbers follow
                        ' row order with no gaps.
                        cmbParty.TabIndex = i : i += 1
                        iPnl_Control_Height = cmbParty.Size.Height

                    End If

                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Supplier_Name" Then
                        lblSupplier_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbSupplier_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblSupplier_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Supplier_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lblSupplier_Name.Visible = True Then
                            cmbSupplier_Name.Top = iTop
                            lblSupplier_Name.Top = iTop
                            iTop += (cmbSupplier_Name.Height + 3)
                        End If
                        cmbSupplier_Name.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbSupplier_Name.Size.Height
                    End If


                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Item_Name" Then
                        lblItem.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbItem.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblItem.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Item_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lblItem.Visible = True Then
                            lblItem.Top = iTop
                            cmbItem.Top = iTop
                            iTop += (cmbItem.Height + 3)
                        End If
                        cmbItem.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbItem.Size.Height
                    End If

                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Vehicle_No" Then
                        lblVehicle.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbVehicle.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblVehicle.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Vehicle_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lblVehicle.Visible = True Then
                            lblVehicle.Top = iTop
                            cmbVehicle.Top = iTop
                            iTop += (cmbVehicle.Height + 3)
                        End If
                        cmbVehicle.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbVehicle.Size.Height
                    End If

                    ' Charges shares its row with the payment-mode combo, and this row consumes
                    ' two tab indexes: one for txtCharges and one for cmbPaymentMode.
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Charges" Then
                        lblCharges.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        txtCharges.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        bln_Charge_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        ' The payment-mode combo follows the Charges row's visibility unless
                        ' IsDisable_Payment_Mode hides it regardless of the setting.
                        If IsDisable_Payment_Mode = False Then
                            cmbPaymentMode.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        Else
                            cmbPaymentMode.Visible = False
                        End If
                        lblCharges.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        If iTop <> 0 And lblCharges.Visible = True Then
                            lblCharges.Top = iTop
                            txtCharges.Top = iTop
                            iPnl_Control_Height = iPnl_Control_Height + txtCharges.Size.Height
                        End If
                        txtCharges.TabIndex = i : i += 1
                        ' The cursor advances by the payment-mode combo's height whenever the
                        ' Charges label is visible, even if the combo itself was hidden. The combo
                        ' sits 3 pixels to the right of txtCharges.
                        If iTop <> 0 And lblCharges.Visible = True Then
                            cmbPaymentMode.Left = txtCharges.Left + txtCharges.Width + 3
                            cmbPaymentMode.Top = iTop
                            cmbPaymentMode.Top = iTop
                            iTop += (cmbPaymentMode.Height + 3)
                        End If
                        cmbPaymentMode.TabIndex = i : i += 1
                    End If


                    ' Field01 to Field03 use combos, while Pcs and Field04 to Field06 use text
                    ' boxes, all following the same place, advance and tab pattern.
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field01_Name" Then
                        lbl_Field01_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbField01.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lbl_Field01_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field01_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lbl_Field01_Name.Visible = True Then
                            lbl_Field01_Name.Top = iTop
                            cmbField01.Top = iTop
                            iTop += (cmbField01.Height + 3)
                        End If
                        cmbField01.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbField01.Size.Height
                    End If
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field02_Name" Then
                        lblField02_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbField02.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblField02_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field02_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lblField02_Name.Visible = True Then
                            lblField02_Name.Top = iTop
                            cmbField02.Top = iTop
                            iTop += (cmbField02.Height + 3)
                        End If
                        cmbField02.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbField02.Size.Height
                    End If


                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field03_Name" Then
                        lbl_Field03_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        cmbField03.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lbl_Field03_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field03_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lbl_Field03_Name.Visible = True Then
                            lbl_Field03_Name.Top = iTop
                            cmbField03.Top = iTop
                            iTop += (cmbField03.Height + 3)
                        End If
                        cmbField03.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + cmbField03.Size.Height
                    End If
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Pcs" Then
                        lblPcs.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        txtPcs.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lblPcs.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Pcs_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lblPcs.Visible = True Then
                            lblPcs.Top = iTop
                            txtPcs.Top = iTop
                            iTop += (txtPcs.Height + 3)
                        End If
                        txtPcs.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + txtPcs.Size.Height
                    End If
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field04_Name" Then
                        lbl_Field04_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        txtField04.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lbl_Field04_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field04_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lbl_Field04_Name.Visible = True Then
                            lbl_Field04_Name.Top = iTop
                            txtField04.Top = iTop
                            iTop += (txtField04.Height + 3)
                        End If
                        txtField04.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + txtField04.Size.Height
                    End If
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field05_Name" Then
                        lbl_Field05_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        txtField05.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lbl_Field05_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field05_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lbl_Field05_Name.Visible = True Then
                            lbl_Field05_Name.Top = iTop
                            txtField05.Top = iTop
                            iTop += (txtField05.Height + 3)
                        End If
                        txtField05.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + txtField05.Size.Height
                    End If
                    If dsFld.Tables("tblFld").Rows(xI)("Field_Name") = "Field06_Name" Then
                        lbl_Field06_Name.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        txtField06.Visible = dsFld.Tables("tblFld").Rows(xI)("IsVisible")
                        lbl_Field06_Name.Text = dsFld.Tables("tblFld").Rows(xI)("Field_Text") & " :"
                        bln_Field06_Is_Mandetory = dsFld.Tables("tblFld").Rows(xI)("IsMendetory")
                        If iTop <> 0 And lbl_Field06_Name.Visible = True Then
                            lbl_Field06_Name.Top = iTop
                            txtField06.Top = iTop
                            iTop += (txtField06.Height + 3)
                        End If
                        txtField06.TabIndex = i : i += 1
                        iPnl_Control_Height = iPnl_Control_Height + txtField06.Size.Height
                    End If

                Next
            End If

            ' The panel ends 3 pixels below the cursor. For example, three visible 21-pixel rows
            ' starting at 5 leave iTop at 77, giving a height of 80.
            pnl_Field.Height = iTop + 3

            ' User-defined fields go in pnlFlexi_Field, positioned at the cursor directly under
            ' the last standard row.
            If blnActive_UDF_Field = True Then
                Me.pnlFlexi_Field.Visible = True
                Me.pnlFlexi_Field.Top = iTop
                ' arrangeFlexi_Field runs before Set_Size_Of_Flexi_Field, which reads
                ' pnlFlexi_Field.Height. At this point pnl_Field.Height is still iTop + 3, so its
                ' test sees the same sum as the If below and both choose the same width.
                arrangeFlexi_Field()
                Set_Size_Of_Flexi_Field(pnlFlexi_Field)
                ' When the two panels together reach 375 pixels, pnl_Field is clamped to 375 and
                ' scrolls, and the inputs shrink to 298 pixels (196 for payment mode). For
                ' example, 80 + 320 = 400 is clamped to 375. Below the limit, the height becomes
                ' iTop plus the flexi height, e.g. 77 + 200 = 277, without the 3-pixel margin.
                If pnl_Field.Height + pnlFlexi_Field.Height >= 375 Then
                    pnl_Field.Height = 375
                    pnlFlexi_Field.Width = 467
                    pnl_Field.AutoScroll = True

                    cmbParty.Width = 298
                    cmbSupplier_Name.Width = 298
                    cmbItem.Width = 298
                    cmbVehicle.Width = 298
                    cmbPaymentMode.Width = 196
                    cmbField01.Width = 298
                    cmbField02.Width = 298
                    cmbField03.Width = 298
                    txtPcs.Width = 298
                    txtField04.Width = 298
                    txtField05.Width = 298
                    txtField06.Width = 298
                Else
                    pnl_Field.Height = iTop + pnlFlexi_Field.Height
                End If
            End If

            dsFld = Nothing
        Catch pEx As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, pEx.Message, pEx.Source, BtMsgType.Hide, True)
        End Try
    End Sub
    ''' <summary>
    ''' Walks only the direct children of the given panel and reads each one's Tag, split on "~".
    ''' Children whose first Tag segment is blank are left as they are; this includes an empty or
    ''' missing Tag, which Split turns into a single empty element. NumericTextBox and ComboBoxX
    ''' children get 298 pixels under the 375 limit and 314 pixels otherwise. The parameter shadows
    ''' the form's pnlFlexi_Field, but pnl_Field still refers to the form's own panel.
    ''' </summary>
    Public Sub Set_Size_Of_Flexi_Field(ByRef pnlFlexi_Field As Control)
        Try
            For Each ctrl As Control In pnlFlexi_Field.Controls
                Dim str() As String : str = Split(ctrl.Tag, "~")
                If str(0).Trim = "" Then
                Else
                    If TypeOf ctrl Is NumericTextBox Then
                        If pnl_Field.Height + pnlFlexi_Field.Height >= 375 Then
                            ctrl.Width = 298
                        Else
                            ctrl.Width = 314
                        End If
                    End If
                    If TypeOf ctrl Is ComboBoxX Then
                        If pnl_Field.Height + pnlFlexi_Field.Height >= 375 Then
                            ctrl.Width = 298
                        Else
                            ctrl.Width = 314
                        End If

                    End If
                End If
            Next
        Catch pEx As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, pEx.Message, pEx.Source, BtMsgType.Hide, True)
        End Try
    End Sub

#End Region

#Region "Main Weigh button and enable textbox if stop"

    ''' <summary>
    ''' Three gates run in order: the zero-weight restart check when that option is on, then the add
    ''' right. Only after both pass is the search form opened.
    ''' </summary>
    Private Sub btnSecond_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSecond.Click
        If blnActive_New_Weighment_Start_After_Weight_Zero = True Then
            If blnNew_Weighment_Start_Weight_Zero = False Then
                ' Shown while blnNew_Weighment_Start_Weight_Zero is False. Code elsewhere in the
                ' form must set it before a new weighment can start.
                MsgBox("Please Remove Vehicle From Weighbridge and Ones Make Weighbridge Weight Zero and then Start Weighment", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        If Check_Rights(UsrRegister.ModVariable.RightAdd) = False Then Exit Sub
        Call Open_Search_Form()
        If iLanguage_Type <> 0 Then
            ' Literals are reapplied only for a non-zero language type, after the search form has
            ' been opened.
            Call get_Literals(Me, True, "0")
        End If
        ' The digital font is assigned after the literals pass, so it is the last font set on the
        ' weight label.
        lblMainWeigh.Font = New Font("DS-Digital", 60, FontStyle.Bold)
    End Sub

#End Region

#Region "check net weight is minus"

    ''' <summary>
    ''' Val turns blank or non-numeric net text into 0, so only a real negative net continues. With
    ''' the negative-weight indication enabled, the user may decline with No and nothing changes;
    ''' with it disabled, the swap happens without asking.
    ''' </summary>
    Private Sub Check_Nett_IsMinus()
        Try
            If Val(txtNetWt.Text) >= 0 Then Exit Sub
            If isDisable_Net_Weight_Negative_Indication = False Then
                If MsgBox(Change_Gross_Tare_Label("Tare") & " Weight is Higher Then " & Change_Gross_Tare_Label("Gross") & " Weight, Do You Want To Exchange It ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
            ' Implicit text-to-Double conversion throws on non-numeric weights; the Catch logs it
            ' before anything has been swapped.
            Dim dblGross As Double = txtGrossWt.Text
            Dim dblTare As Double = txtTareWt.Text
            txtGrossWt.Text = dblTare
            txtTareWt.Text = dblGross
            ' The old tare minus the old gross is the new net, now positive. For example, gross
            ' 8000 and tare 12000 (net -4000) become gross 12000, tare 8000 and net 4000, which is
            ' then formatted with sFormat.
            txtNetWt.Text = dblTare - dblGross
            txtNetWt.Text = Format(CDbl(txtNetWt.Text), sFormat)

            ' Both dates are read before either is written; otherwise the second assignment would
            ' copy the value that was just swapped in. The same holds for the two time strings
            ' below.
            Dim dtGross As Date = DtpGrossDate.Value
            Dim dtTare As Date = DtpTareDate.Value

            ' Each date passes through DateFormatShow text and back to Date, so only what that
            ' format keeps survives the swap.
            DtpTareDate.Value = Format(dtGross, DateFormatShow)
            DtpGrossDate.Value = Format(dtTare, DateFormatShow)

            Dim strGrossTime As String = DtpGrossTime.Text
            Dim strTareTime As String = DtpTareTime.Text
            DtpGrossTime.Text = strTareTime
            DtpTareTime.Text = strGrossTime

            ' Tells later code on the form that a gross/tare exchange took place.
            bln_Check_Nagative_Weight = True
        Catch pEx As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, pEx.Message, pEx.Source, BtMsgType.Hide, True)
        End Try
    End Sub

    ''' <summary>
    ''' Only calls Check_Nett_IsMinus when the negative indication is enabled, so from here the user
    ''' is always asked before a swap. Blank or non-numeric net text throws in CDbl, and the empty
    ''' Catch ignores it.
    ''' </summary>
    Private Sub txtNetWt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNetWt.LostFocus
        Try
            If isDisable_Net_Weight_Negative_Indication = False Then
                If CDbl(txtNetWt.Text) < 0 Then
                    Check_Nett_IsMinus()
                End If
            End If
        Catch pEx As Exception

        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Recomputes gross as tare plus net. For example, tare 8000 and net 4000 give gross 12000. A
    ''' zero net or tare leaves gross unchanged. Blank text fails the string-to-number comparison,
    ''' and the empty Catch also leaves gross unchanged.
    ''' </summary>
    Private Sub Adjust_Weight_Propar()
        Try
            If Trim(txtNetWt.Text) = 0 Then Exit Sub
            If Trim(txtTareWt.Text) = 0 Then Exit Sub
            txtGrossWt.Text = CDbl(txtTareWt.Text) + CDbl(txtNetWt.Text)
        Catch pEx As Exception
        End Try
    End Sub

End Class
End Namespace
