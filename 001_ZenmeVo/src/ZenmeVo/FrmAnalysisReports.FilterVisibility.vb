' Decides which report-filter controls on the analysis report form are shown for the report named
' in sReportName. Visible_Is_Filter first hides every filter label, input and button and resets a
' caption and a checkbox state. It then runs a chain of independent report-name checks that switch
' on the controls each report uses. Most optional filters are also gated by per-field
' configuration flags such as bln_Party_IsVisible, and switches like blnActive_Time_Filter and
' blnActive_Malty_Filter_In_Reports add time pickers and multi-select tab pages. Outside the tab
' section, each check only turns controls on, so what ends up visible is the union of every block
' that matched.
Imports UsrRegister
Imports UsrRegister.ModErrorHand

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads sReportName and the bln_*, blnActive_* and IsDisable_Payment_Mode settings, which must
    ''' already be set before the call. It writes only control properties and changes none of those
    ''' settings.
    ''' </summary>
    Private Sub Visible_Is_Filter()
        ' Always False, so every "blnDefaultVisible And flag" expression below yields False. Those
        ' controls are hidden whatever their configuration flag says, and the flag matters only in
        ' the later report blocks.
        Dim blnDefaultVisible As Boolean = False
        ' Always True, so "blnVisible And flag" reduces to the flag itself. For example, with
        ' bln_Item_IsVisible = False, lblItem stays hidden even for reports that use the item
        ' filter.
        Dim blnVisible As Boolean = True

        Try
            ' Reset phase. Everything is hidden first so that controls shown for a previously
            ' selected report do not stay visible when a report that does not use them is chosen.
            cmbDate_type.Visible = False
            lblDate_Type.Visible = False
            lblTo_Time.Visible = False
            lblFrom_Time.Visible = False
            DtpTo_time.Visible = False
            DtpFrom_Time.Visible = False
            cmbTime_type.Visible = False
            lblTime_type.Visible = False

            ' Clears the tick on the from-time picker, so the time filter starts unchecked each
            ' time the layout is rebuilt.
            DtpFrom_Time.Checked = False

            lblFromDate.Visible = False
            DtpFrom.Visible = False
            lblToDate.Visible = False
            DtpToDate.Visible = False
            lblFronSlipNo.Visible = False
            ' Restores the default caption because the Rep_Multi_Weighing_Slip branch further down
            ' relabels this same label. Without this reset, the group-number caption would carry
            ' over to other reports.
            lblFronSlipNo.Text = "From Slip No :"
            txtFromSlipNo.Visible = False
            lblToSlipNo.Visible = False
            txtToSlipNo.Visible = False

            ' These label/input pairs are hidden here regardless of configuration. The report
            ' blocks below re-enable them through the matching flag.
            lblItem.Visible = blnDefaultVisible And bln_Item_IsVisible
            cmbItem_Name.Visible = blnDefaultVisible And bln_Item_IsVisible

            lblParty.Visible = blnDefaultVisible And bln_Party_IsVisible
            cmbParty_Name.Visible = blnDefaultVisible And bln_Party_IsVisible

            lblSupplier.Visible = blnDefaultVisible And bln_Supplier_IsVisible
            cmbSupplier.Visible = blnDefaultVisible And bln_Supplier_IsVisible

            lblvihecleName.Visible = blnDefaultVisible And bln_Vehicle_IsVisible
            cmbVehicleName.Visible = blnDefaultVisible And bln_Vehicle_IsVisible

            lbl_Field01_Name.Visible = blnDefaultVisible And bln_Field01_IsVisible
            cmb_Field01_Name.Visible = blnDefaultVisible And bln_Field01_IsVisible

            lbl_Field02_Name.Visible = blnDefaultVisible And bln_Field02_IsVisible
            cmb_Field02_Name.Visible = blnDefaultVisible And bln_Field02_IsVisible

            lbl_Field03_Name.Visible = blnDefaultVisible And bln_Field03_IsVisible
            cmb_Field03_Name.Visible = blnDefaultVisible And bln_Field03_IsVisible

            lblField04.Visible = blnDefaultVisible And bln_Field04_IsVisible
            txtField04.Visible = blnDefaultVisible And bln_Field04_IsVisible

            lblField05.Visible = blnDefaultVisible And bln_Field05_IsVisible
            txtField05.Visible = blnDefaultVisible And bln_Field05_IsVisible

            lblField06.Visible = blnDefaultVisible And bln_Field06_IsVisible
            txtField06.Visible = blnDefaultVisible And bln_Field06_IsVisible

            lblPcs.Visible = blnDefaultVisible And bln_Pcs_IsVisible
            txtPcs.Visible = blnDefaultVisible And bln_Pcs_IsVisible

            ' From here the resets are plain False with no configuration flag. The blocks below
            ' decide these controls purely by report name and feature switches.
            lblPayment_Mode.Visible = False
            cmbPayment_Mode.Visible = False

            lblUserName.Visible = False
            cmbUserName.Visible = False

            chkSlipRegisterIsPortrait.Visible = False

            lblTicket_Status.Visible = False
            cmb_Ticket_Status.Visible = False

            btnExport.Visible = False
            btnField_Setting.Visible = False
            chkSummary_Reports_With_Detail.Visible = False

            lblWB_Type.Visible = False
            cmbWB_Type.Visible = False

            lblDiesel_In_Out_Type.Visible = False
            cmbDiesel_In_Out_Type.Visible = False

            lblInOut_Type.Visible = False
            cmbInOut_Type.Visible = False

            ' Deduction, price, weight-summary, multi-weight register and tea-leaf reports filter
            ' by item, party and vehicle, each still subject to its own flag.
            If sReportName = Rep_Bardan_Deduction_Report Or sReportName = Rep_Price_Amount_Report Or sReportName = Rep_Weight_Summary_Report Or sReportName = Rep_Supplier_Wt_Deduction_Report Or sReportName = Rep_Multi_Wt_Slip_Register_Report Or sReportName = Rep_Tea_Leaf_Deduction_Report Then
                lblItem.Visible = blnVisible And bln_Item_IsVisible
                cmbItem_Name.Visible = blnVisible And bln_Item_IsVisible

                lblParty.Visible = blnVisible And bln_Party_IsVisible
                cmbParty_Name.Visible = blnVisible And bln_Party_IsVisible

                lblvihecleName.Visible = blnVisible And bln_Vehicle_IsVisible
                cmbVehicleName.Visible = blnVisible And bln_Vehicle_IsVisible

            End If

            ' Each block from here adds one kind of filter for the reports it lists, and a report
            ' named in several lists receives all of them. Rep_Slip_Register, for instance, ends
            ' up with item, party, supplier, vehicle and the three custom-field pickers when their
            ' flags are on.
            If sReportName = Rep_Item_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Item_Party_Wise_Summary Or sReportName = Rep_Axel_Register_Report Then
                lblItem.Visible = blnVisible And bln_Item_IsVisible
                cmbItem_Name.Visible = blnVisible And bln_Item_IsVisible
            End If

            If sReportName = Rep_Party_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Item_Party_Wise_Summary Or sReportName = Rep_Axel_Register_Report Or sReportName = Rep_Multi_Wt_Slip_Register_Report Then
                lblParty.Visible = blnVisible And bln_Party_IsVisible
                cmbParty_Name.Visible = blnVisible And bln_Party_IsVisible
            End If

            If sReportName = Rep_Supplier_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Weight_Summary_Report Or sReportName = Rep_Axel_Register_Report Or sReportName = Rep_Multi_Wt_Slip_Register_Report Then
                lblSupplier.Visible = blnVisible And bln_Supplier_IsVisible
                cmbSupplier.Visible = blnVisible And bln_Supplier_IsVisible
            End If

            If sReportName = Rep_Vehicle_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Diesel_Entry Or sReportName = Rep_Axel_Register_Report Or sReportName = Rep_Multi_Wt_Slip_Register_Report Then
                lblvihecleName.Visible = blnVisible And bln_Vehicle_IsVisible
                cmbVehicleName.Visible = blnVisible And bln_Vehicle_IsVisible
            End If

            If sReportName = Rep_Field01_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Axel_Register_Report Then
                lbl_Field01_Name.Visible = blnVisible And bln_Field01_IsVisible
                cmb_Field01_Name.Visible = blnVisible And bln_Field01_IsVisible
            End If

            If sReportName = Rep_Field02_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Axel_Register_Report Then
                lbl_Field02_Name.Visible = blnVisible And bln_Field02_IsVisible
                cmb_Field02_Name.Visible = blnVisible And bln_Field02_IsVisible
            End If

            If sReportName = Rep_Field03_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Axel_Register_Report Then
                lbl_Field03_Name.Visible = blnVisible And bln_Field03_IsVisible
                cmb_Field03_Name.Visible = blnVisible And bln_Field03_IsVisible
            End If

            ' The summary-with-detail checkbox appears for the grouped summary reports. Its
            ' checked state is left alone here, except for the account report further down.
            If sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Weight_Summary_Report Then chkSummary_Reports_With_Detail.Visible = True

            ' The diesel entry report gets a date range, the third custom-field picker (still
            ' gated by its flag) and the diesel in/out selector.
            If sReportName = Rep_Diesel_Entry Or sReportName = Rep_Diesel_Entry Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
                lbl_Field03_Name.Visible = blnVisible And bln_Field03_IsVisible
                cmb_Field03_Name.Visible = blnVisible And bln_Field03_IsVisible
                lblDiesel_In_Out_Type.Visible = True
                cmbDiesel_In_Out_Type.Visible = True
            End If

            ' Export is offered for the master lists, the slip registers, the deleted register and
            ' the multi-weight register.
            If sReportName = Rep_Item_Master Or sReportName = Rep_Vehicle_Master Or sReportName = Rep_Party_Master Or sReportName = Rep_Supplier_Master Or sReportName = Rep_Field01_Master Or sReportName = Rep_Field02_Master Or sReportName = Rep_Field03_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Deleted_Slip_Register Or sReportName = Rep_Multi_Wt_Slip_Register_Report Then
                btnExport.Visible = True
            End If

            ' In/out type filtering appears only when the in/out entry facility is switched on,
            ' and then only for the registers and three summaries listed.
            If blnActive_InOut_Entry_Facility Then
                If sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Deleted_Slip_Register Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Then
                    lblInOut_Type.Visible = True
                    cmbInOut_Type.Visible = True
                End If
            End If

            ' Payment mode is shown for the party-wise summary unless IsDisable_Payment_Mode is
            ' set. The slip-register block below applies the same rule to its reports.
            If sReportName = Rep_Party_Wise_Summary Then
                If Not IsDisable_Payment_Mode Then
                    lblPayment_Mode.Visible = True
                    cmbPayment_Mode.Visible = True
                End If
            End If

            ' Slip-register style reports get the fullest filter set: date range, slip-number
            ' range, ticket status, date type, text fields 04 to 06 and pieces. Payment mode and
            ' the time range are added when their switches allow.
            If sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Bardan_Deduction_Report Or sReportName = Rep_Price_Amount_Report Or sReportName = Rep_Axel_Register_Report Or sReportName = Rep_Supplier_Wt_Deduction_Report Or sReportName = Rep_Tea_Leaf_Deduction_Report Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
                lblToSlipNo.Visible = True
                txtToSlipNo.Visible = True
                lblFronSlipNo.Visible = True
                txtFromSlipNo.Visible = True

                If Not IsDisable_Payment_Mode Then
                    lblPayment_Mode.Visible = True
                    cmbPayment_Mode.Visible = True
                End If

                ' The portrait option applies to the plain slip register, not the customised one.
                If sReportName = Rep_Slip_Register Then chkSlipRegisterIsPortrait.Visible = True

                lblTicket_Status.Visible = True
                cmb_Ticket_Status.Visible = True

                ' Time pickers appear only if the time filter feature is active. Otherwise they
                ' stay hidden from the reset, and DtpFrom_Time remains unchecked.
                If blnActive_Time_Filter Then
                    lblTo_Time.Visible = True
                    lblFrom_Time.Visible = True
                    DtpTo_time.Visible = True
                    DtpFrom_Time.Visible = True
                    cmbTime_type.Visible = True
                    lblTime_type.Visible = True
                End If

                cmbDate_type.Visible = True
                lblDate_Type.Visible = True

                ' The text-field and pieces filters are turned on only in this block, so reports
                ' outside this group never display them.
                lblField04.Visible = blnVisible And bln_Field04_IsVisible
                txtField04.Visible = blnVisible And bln_Field04_IsVisible

                lblField05.Visible = blnVisible And bln_Field05_IsVisible
                txtField05.Visible = blnVisible And bln_Field05_IsVisible

                lblField06.Visible = blnVisible And bln_Field06_IsVisible
                txtField06.Visible = blnVisible And bln_Field06_IsVisible

                lblPcs.Visible = blnVisible And bln_Pcs_IsVisible
                txtPcs.Visible = blnVisible And bln_Pcs_IsVisible

            End If


            ' Slip print reports and the weight summary take date and slip-number ranges, but
            ' unlike the block above they get no ticket status or text fields. Weight summary
            ' example: it also matched the first block, the supplier block and the summary
            ' checkbox. With bln_Party_IsVisible False and other flags True, it shows item,
            ' vehicle, supplier, dates, slip range and the detail checkbox, plus time pickers from
            ' a later block if the time filter is active.
            If sReportName = Rep_Customize_Slip_Print Or sReportName = Rep_Default_Slip_Print Or sReportName = Rep_Weight_Summary_Report Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                cmbDate_type.Visible = True
                lblDate_Type.Visible = True

                lblToDate.Visible = True
                DtpToDate.Visible = True
                lblToSlipNo.Visible = True
                txtToSlipNo.Visible = True
                lblFronSlipNo.Visible = True
                txtFromSlipNo.Visible = True
            End If

            ' Multi-weighing slips are chosen by a single group number. Only the from-slip box is
            ' shown and its label is renamed; no to-slip box or dates are turned on for this
            ' report.
            If sReportName = Rep_Multi_Weighing_Slip Then
                lblFronSlipNo.Visible = True
                txtFromSlipNo.Visible = True
                lblFronSlipNo.Text = "Slip Group No :"
            End If

            ' Summary, audit, deleted-register, multi-weight register and vehicle master reports
            ' get a date range with date type. For most of them no slip-number range is shown.
            If sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Vehicle_Master Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Audit_Edited_Reprots Or sReportName = Rep_Audit_Deleted_Reprots Or sReportName = Rep_Deleted_Slip_Register Or sReportName = Rep_Item_Party_Wise_Summary Or sReportName = Rep_Multi_Wt_Slip_Register_Report Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
                lblDate_Type.Visible = True
                cmbDate_type.Visible = True
            End If
            ' User and weighbridge-type filters for the audit, register and summary reports
            ' listed.
            If sReportName = Rep_Audit_Edited_Reprots Or sReportName = Rep_Audit_Deleted_Reprots Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Item_Party_Wise_Summary Or sReportName = Rep_Axel_Register_Report Then
                lblUserName.Visible = True
                cmbUserName.Visible = True
                lblWB_Type.Visible = True
                cmbWB_Type.Visible = True
            End If

            ' The field settings button is turned on here for the customised slip register alone.
            If sReportName = Rep_Slip_Register_Cus Then btnField_Setting.Visible = True

            ' The anti-theft report filters by user and date range.
            If sReportName = Rep_Anti_theft_Report Then
                lblUserName.Visible = True
                cmbUserName.Visible = True
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
            End If

            ' Summary reports get the same time-range controls as the slip-register block, again
            ' only when the time filter feature is active.
            If sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Item_Party_Wise_Summary Or sReportName = Rep_Weight_Summary_Report Then
                If blnActive_Time_Filter Then
                    lblTo_Time.Visible = True
                    lblFrom_Time.Visible = True
                    DtpTo_time.Visible = True
                    DtpFrom_Time.Visible = True
                    cmbTime_type.Visible = True
                    lblTime_type.Visible = True
                End If
            End If
            ' The account report shows the party filter without consulting bln_Party_IsVisible. It
            ' also forces the detail checkbox on, so each rebuild for this report starts with
            ' detail included.
            If sReportName = Rep_Account_Report Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
                lblParty.Visible = True
                cmbParty_Name.Visible = True
                chkSummary_Reports_With_Detail.Visible = True
                chkSummary_Reports_With_Detail.Checked = True
            End If
            ' The invoice register also shows party without its flag, together with a date range.
            If sReportName = Rep_Invoice_Register Then
                lblFromDate.Visible = True
                DtpFrom.Visible = True
                lblToDate.Visible = True
                DtpToDate.Visible = True
                lblParty.Visible = True
                cmbParty_Name.Visible = True
            End If
            ' Multi-select filter tabs are handled only when that feature is on. When it is off,
            ' TabFilter's visibility and pages are left exactly as they were before the call.
            If blnActive_Malty_Filter_In_Reports Then
                ' The tab strip is shown for the registers, summaries and masters listed, and
                ' hidden for every other report.
                If sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Item_Master Or sReportName = Rep_Party_Master Or sReportName = Rep_Supplier_Master Or sReportName = Rep_Vehicle_Master Or sReportName = Rep_Field01_Master Or sReportName = Rep_Field02_Master Or sReportName = Rep_Field03_Master Or sReportName = Rep_Item_Party_Wise_Summary Then
                    If blnActive_Malty_Filter_In_Reports Then
                        TabFilter.Visible = True
                    End If
                Else
                    If blnActive_Malty_Filter_In_Reports Then
                        TabFilter.Visible = False
                    End If
                End If

                ' Each page is added only if absent, checked by its Name key, so repeated calls
                ' never duplicate it. It is removed when the report or flag no longer needs it.
                ' Because Add appends at the end, a re-added page goes last, so tab order can
                ' differ from the designer order after switching reports.
                If bln_Party_IsVisible And (sReportName = Rep_Party_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Item_Party_Wise_Summary) Then
                    If Not TabFilter.TabPages.ContainsKey("TabParty") Then TabFilter.TabPages.Add(TabParty)
                Else
                    ' Removal looks the page up by the same key. The page object, such as
                    ' TabParty, is still referenced by the form, so a later call can add it back.
                    If TabFilter.TabPages.ContainsKey("TabParty") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabParty"))
                End If

                ' The supplier tab uses a shorter report list than the supplier combo above: the
                ' supplier master, both slip registers and the supplier summary.
                If bln_Supplier_IsVisible And (sReportName = Rep_Supplier_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Supplier_Wise_Summary Or sReportName = Rep_Slip_Register_Cus) Then
                    If Not TabFilter.TabPages.ContainsKey("TabSupp") Then TabFilter.TabPages.Add(TabSupp)
                Else
                    If TabFilter.TabPages.ContainsKey("TabSupp") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabSupp"))
                End If

                If bln_Item_IsVisible And (sReportName = Rep_Item_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Item_Party_Wise_Summary) Then
                    If Not TabFilter.TabPages.ContainsKey("TabProduct") Then TabFilter.TabPages.Add(TabProduct)
                Else
                    If TabFilter.TabPages.ContainsKey("TabProduct") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabProduct"))
                End If

                ' As with suppliers, the vehicle tab covers fewer reports than the vehicle combo.
                If bln_Vehicle_IsVisible And (sReportName = Rep_Vehicle_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Slip_Register_Cus) Then
                    If Not TabFilter.TabPages.ContainsKey("TabVehicle") Then TabFilter.TabPages.Add(TabVehicle)
                Else
                    If TabFilter.TabPages.ContainsKey("TabVehicle") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabVehicle"))
                End If

                ' The three custom-field tabs appear only for their own master report and the two
                ' slip registers.
                If bln_Field01_IsVisible And (sReportName = Rep_Field01_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus) Then
                    If Not TabFilter.TabPages.ContainsKey("TabField01") Then TabFilter.TabPages.Add(TabField01)
                Else
                    If TabFilter.TabPages.ContainsKey("TabField01") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabField01"))
                End If

                If bln_Field02_IsVisible And (sReportName = Rep_Field02_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus) Then
                    If Not TabFilter.TabPages.ContainsKey("TabField02") Then TabFilter.TabPages.Add(TabField02)
                Else
                    If TabFilter.TabPages.ContainsKey("TabField02") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabField02"))
                End If

                If bln_Field03_IsVisible And (sReportName = Rep_Field03_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus) Then
                    If Not TabFilter.TabPages.ContainsKey("TabField03") Then TabFilter.TabPages.Add(TabField03)
                Else
                    If TabFilter.TabPages.ContainsKey("TabField03") Then TabFilter.TabPages.Remove(TabFilter.TabPages("TabField03"))
                End If
            End If

        Catch ex As Exception
            ' Any exception is logged with the method and form names and stops the remaining
            ' assignments. Controls after the failing one keep whatever state the reset or earlier
            ' blocks gave them.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtMessage, True)
        End Try
    End Sub

End Class
End Namespace
