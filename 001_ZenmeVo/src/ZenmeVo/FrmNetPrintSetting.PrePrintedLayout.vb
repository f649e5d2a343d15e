' Lays out the report-designer buttons in pnl_Report for a pre-printed ticket, and lets Enter in
' the ticket-number box start printing. Arrange_PrePrinted first hides heading, separator,
' print-stamp, footer and short weight-label buttons. It then moves the remaining buttons to fixed
' columns, and the column plan depends on whether cmbTicket_Type has index 1 selected. Every
' button's Tag and cmbVisible_On are set from the same flag, so the two stay in agreement.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub Arrange_PrePrinted()
        Try
            ' Index 1 uses a narrower weight column and puts Charges in the date column. The other
            ' branch gives Charges and PaymentMode their own columns and splits the party and
            ' supplier fields into two columns.
            If cmbTicket_Type.SelectedIndex = 1 Then
                For Each Ctral As Control In pnl_Report.Controls
                    If TypeOf Ctral Is Button Then
                        ' Buttons hidden here are never moved, so they keep their earlier size and
                        ' position.
                        If Ctral.Name = "Company_Name" Or Ctral.Name = "Company_Address" Or Ctral.Name = "Operator_sign" Or
                           Ctral.Name = "Operator_sign" Or Ctral.Name = "Print_Date" Or Ctral.Name = "Print_Time" Or
                           Ctral.Name = "Heading_Seprater_Line" Or Ctral.Name = "Weight_Seprater_Line" Or Ctral.Name = "Signature_Seprater_Line" Or
                           Ctral.Name = "Footer_Detail" Or Ctral.Name = "Net_Wt" Or Ctral.Name = "Gross_Wt" Or Ctral.Name = "Tare_Wt" Then
                            Ctral.Visible = False
                        Else
                            If Ctral.Name = "Ticket_No" Or Ctral.Name = "User_Name" Then
                                Ctral.Width = 150
                                Ctral.Left = 125
                            ElseIf Ctral.Name = "Duplicate_Print" Then
                                Ctral.Width = 150
                                Ctral.Left = 518
                            ElseIf Ctral.Name = "Net_Weight" Or Ctral.Name = "Gross_Weight" Or Ctral.Name = "Tare_Weight" Then
                                Ctral.Width = 140
                                Ctral.Left = 125
                            ElseIf Ctral.Name = "Gr_Kg" Or Ctral.Name = "Tr_Kg" Or Ctral.Name = "Nt_Kg" Then
                                ' The Kg label sits just right of the weight value: 125 plus 140
                                ' ends at 265, so the label starts at 270.
                                Ctral.Width = 38
                                Ctral.Left = 270
                            ElseIf Ctral.Name = "Gross_Date" Or Ctral.Name = "Tare_Date" Or Ctral.Name = "Charges" Then
                                Ctral.Width = 200
                                Ctral.Left = 310
                            ElseIf Ctral.Name = "Gross_Time" Or Ctral.Name = "Tare_Time" Or Ctral.Name = "PaymentMode" Or
                            Ctral.Name = "InOut_Type" Then
                                Ctral.Width = 100
                                Ctral.Left = 530
                            Else
                                ' Any other button loses 200 from its current width instead of
                                ' getting a fixed width, so each call shrinks it again. For
                                ' example, a width of 500 becomes 300, then 100.
                                Ctral.Width = Ctral.Width - 200
                                Ctral.Left = 125
                            End If
                        End If

                        ' This runs for hidden buttons too. It stores Visible_On.First when the
                        ' same-paper second-weight flag is on, otherwise Visible_On.Both, as a
                        ' number through Val.
                        Ctral.Tag = Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, Visible_On.First, Visible_On.Both))

                    End If

                Next
            Else
                For Each Ctral As Control In pnl_Report.Controls
                    If TypeOf Ctral Is Button Then
                        If Ctral.Name = "Company_Name" Or Ctral.Name = "Company_Address" Or Ctral.Name = "Operator_sign" Or
                           Ctral.Name = "Operator_sign" Or Ctral.Name = "Print_Date" Or Ctral.Name = "Print_Time" Or
                           Ctral.Name = "Heading_Seprater_Line" Or Ctral.Name = "Weight_Seprater_Line" Or Ctral.Name = "Signature_Seprater_Line" Or
                           Ctral.Name = "Footer_Detail" Or Ctral.Name = "Net_Wt" Or Ctral.Name = "Gross_Wt" Or Ctral.Name = "Tare_Wt" Then
                            Ctral.Visible = False
                        Else


                            ' In this branch, buttons not named below keep their current size and
                            ' position, unlike the shrinking fallback in the other branch.
                            If Ctral.Name = "Ticket_No" Or Ctral.Name = "User_Name" Then
                                Ctral.Width = 150
                                Ctral.Left = 125
                            ElseIf Ctral.Name = "Duplicate_Print" Then
                                Ctral.Width = 150
                                Ctral.Left = 518
                            ElseIf Ctral.Name = "Net_Weight" Or Ctral.Name = "Gross_Weight" Or Ctral.Name = "Tare_Weight" Then
                                Ctral.Width = 150
                                Ctral.Left = 125
                            ElseIf Ctral.Name = "Gr_Kg" Or Ctral.Name = "Tr_Kg" Or Ctral.Name = "Nt_Kg" Then
                                Ctral.Width = 38
                                ' The 150-wide weight value at 125 ends at 275, so the Kg label
                                ' moves to 280, ten further right than in the index-1 layout.
                                Ctral.Left = 280
                            ElseIf Ctral.Name = "Gross_Date" Or Ctral.Name = "Tare_Date" Then
                                Ctral.Width = 150
                                Ctral.Left = 340
                            ElseIf Ctral.Name = "Charges" Then
                                Ctral.Width = 100
                                Ctral.Left = 450
                            ElseIf Ctral.Name = "PaymentMode" Then
                                Ctral.Width = 90
                                Ctral.Left = 550
                            ElseIf Ctral.Name = "Gross_Time" Or Ctral.Name = "Tare_Time" Or Ctral.Name = "InOut_Type" Then
                                Ctral.Width = 100
                                Ctral.Left = 530
                            ElseIf Ctral.Name = "Party_Name" Or Ctral.Name = "Vehicle_No" Or Ctral.Name = "Field01_Name" Or Ctral.Name = "Field02_Name" Or Ctral.Name = "Field03_Name" Or Ctral.Name = "PCS" Then
                                Ctral.Left = 125
                                Ctral.Width = 200
                            ElseIf Ctral.Name = "Supplier_Name" Or Ctral.Name = "Item_Name" Or Ctral.Name = "Field04_Name" Or Ctral.Name = "Field05_Name" Or Ctral.Name = "Field06_Name" Then
                                Ctral.Left = 450
                                Ctral.Width = 200
                            End If
                        End If
                        ' This uses the same Tag rule as the other branch, so the visibility
                        ' setting does not depend on the ticket type.
                        Ctral.Tag = Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, Visible_On.First, Visible_On.Both))
                    End If

                Next
            End If
            ' The enum's numeric value is used directly as the combo item index, matching what was
            ' just stored in each Tag.
            cmbVisible_On.SelectedIndex = Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, Visible_On.First, Visible_On.Both))
        Catch ex As Exception
            ' Buttons changed before a failure keep their new layout. The error is logged with the
            ' method and form names rather than rethrown.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, CType(0, BtMsgType), True)
        End Try
    End Sub

    Private Sub txtTicket_No_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTicket_No.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Val gives 0 for empty or non-numeric text, so Enter does nothing until a positive
            ' ticket number is typed. The text box is passed on as the sender.
            If Val(txtTicket_No.Text) > 0 Then
                Call btnPrint_Click(sender, EventArgs.Empty)
            End If
        End If

    End Sub

End Class
End Namespace
