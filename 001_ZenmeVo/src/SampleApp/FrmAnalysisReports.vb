' Lets the user pick a report from a tree and either view it or export its rows. Load fills the
' "(ALL)"-led filter combos, reads field captions and visibility from tbl_Field_Setting, builds
' the tree, and for non-master users prunes it by tblUser_Report_Right. The selected node's text,
' kept in sReportName, decides which filters show, which .rpt file opens with which record
' selection formula, and which SQL query Export writes to Excel or comma-separated text.
' Get_Lable_Text must run before Create_TreeView, since it renames the master reports that every
' later text comparison relies on.
Imports System.IO
Imports CRAXDDRT

Namespace SampleApp
Public Class FrmAnalysisReports
    Dim iFormKey = 504
    Dim sQry As String
    ''' <summary>
    ''' Captions read from tbl_Field_Setting by Get_Lable_Text. They label the filter combos, rename
    ''' the master reports, and become export column headers and report formula values.
    ''' </summary>
    Dim sParty_Text As String, sVehicle_Text As String, sItem_Text As String, sField01_Text As String
    Dim sField02_Text As String, sField03_Text As String
    ''' <summary>
    ''' Visibility flags from the same table. Each stays False until Get_Lable_Text finds a row for
    ''' its field, so a field with no setting row is left out of the tree, the filters and the
    ''' export columns.
    ''' </summary>
    Dim bln_Party_IsVisible As Boolean, bln_Vehicle_IsVisible As Boolean, bln_Item_IsVisible As Boolean
    Dim bln_Field01_IsVisible As Boolean, bln_Field02_IsVisible As Boolean, bln_Field03_IsVisible As Boolean

    Dim sPcsText As String, sField04_Text As String, sField05_Text As String, sField06_Text As String
    Dim sCharges_Text As String
    Dim bln_Pcs_IsVisible As Boolean, bln_Field04_IsVisible As Boolean, bln_Field05_IsVisible As Boolean
    Dim bln_Field06_IsVisible As Boolean, bln_Charges_IsVisible As Boolean
    ''' <summary>
    ''' Turned on only when the SlipEntryDateVisibleInReports setting equals 1; passed to the Slip
    ''' Register report as IsDateVisible.
    ''' </summary>
    Dim blnDateIsVisible As Boolean
    Dim bln_Field06_IsVisibleInReports As Boolean
    Dim blnGrossIsVisible As Boolean

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Asks for confirmation first. Escape in the KeyDown handler routes here too, so both
            ' paths share the same prompt.
            If MsgBox("Do You Want To Close.. ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Close()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAnalisysReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub FrmAnalisysReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter acts like Tab and moves focus to the next control, so the filters can be
            ' filled from the keyboard. The form only sees keys typed into its controls when its
            ' KeyPreview property is on.
            If e.KeyCode = Keys.Enter Then
                SendKeys.Send(vbTab)
            ElseIf e.KeyCode = Keys.Escape Then
                ' The 0 passed as sender is only a placeholder, because btnClose_Click does not
                ' read its arguments.
                btnClose_Click(0, e)
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAnalisysReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Order matters here. FillComboBox seeds the "(ALL)" entries the filters test for.
            ' Get_Lable_Text sets the field flags and renames the master reports before
            ' Create_TreeView adds nodes under those names. Set_Reports_Right can only prune a
            ' tree that already exists.
            Call FillComboBox()
            Call Get_Lable_Text()
            Call Create_TreeView()
            BackgroundWorker1.RunWorkerAsync()
            ' Rights apply only when the report-rights switch is on and the user is not of the
            ' Master type, so Master users keep every node.
            If bln_Is_Reports_Require And (iUserType <> UserType.Master) Then
                Call Set_Reports_Right()
            End If
            ' InStr with CompareMethod.Text ignores case, and a result above 0 means the text
            ' occurs anywhere in the company name.
            If InStr(clsComp.pCompNm, "RENNETEC", CompareMethod.Text) > 0 Then
                chkSlipRegisterIsPortrate.Visible = True
            End If
            ' The export format code is read once, here. btn_Export_Click maps 0 to .xls, 1 to
            ' .txt and 2 to .csv. A non-numeric setting makes CInt throw into the Catch, which
            ' leaves the field at its default 0.
            iData_Export_Format_Type = CInt(GetSettingValues("Export_Format", "0"))
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes which filter controls show for the current sReportName. It first hides every
    ''' selector, then turns on only those the chosen report uses, each still gated by its field's
    ''' IsVisible flag. Example: Slip Register with the vehicle field switched off shows dates, slip
    ''' numbers, party, item, ticket status, the net-date and portrait checks and Export, but no
    ''' vehicle combo. A parent node such as Master Reports matches no name, so everything stays
    ''' hidden.
    ''' </summary>
    Private Sub Visible_Is_Filter()
        ' Because this is False, the first block hides each selector whatever its field flag says.
        ' The Field01–03 and user selectors are never turned back on below, so they stay hidden
        ' for every report.
        Dim bln_Amt_Fld_Visible As Boolean = False
        ' Because this is True, only the field's own IsVisible flag decides in the per-report
        ' blocks below.
        Dim bln_Party_Amt_Fld_Visible As Boolean = True
        Try
            lblFromDate.Visible = False : DtpFrom.Visible = False
            lblToDate.Visible = False : DtpToDate.Visible = False
            lblFronSlipNo.Visible = False : txtFromSlipNo.Visible = False
            lblToSlipNo.Visible = False : txtToSlipNo.Visible = False
            lblItem.Visible = bln_Amt_Fld_Visible And bln_Item_IsVisible : cmbItem_Name.Visible = bln_Amt_Fld_Visible And bln_Item_IsVisible
            lblParty.Visible = bln_Amt_Fld_Visible And bln_Party_IsVisible : cmbParty_Name.Visible = bln_Amt_Fld_Visible And bln_Party_IsVisible
            lblvihecleName.Visible = bln_Amt_Fld_Visible And bln_Vehicle_IsVisible : cmbVehicleName.Visible = bln_Amt_Fld_Visible And bln_Vehicle_IsVisible

            lbl_Field01_Name.Visible = bln_Amt_Fld_Visible And bln_Field01_IsVisible : cmb_Field01_Name.Visible = bln_Amt_Fld_Visible And bln_Field01_IsVisible
            lbl_Field02_Name.Visible = bln_Amt_Fld_Visible And bln_Field02_IsVisible : cmb_Field02_Name.Visible = bln_Amt_Fld_Visible And bln_Field02_IsVisible
            lbl_Field03_Name.Visible = bln_Amt_Fld_Visible And bln_Field03_IsVisible : cmb_Field03_Name.Visible = bln_Amt_Fld_Visible And bln_Field03_IsVisible
            lblUserName.Visible = bln_Amt_Fld_Visible : cmbUserName.Visible = bln_Amt_Fld_Visible
            ' Hidden again on every selection, which undoes the RENNETEC check made in Load. Only
            ' Slip Register shows it again below.
            chkSlipRegisterIsPortrate.Visible = False
            lblTicket_Status.Visible = False : cmb_Ticket_Status.Visible = False
            chk_Select_Net_Weight_Date.Visible = False
            btn_Export.Visible = False

            If sReportName = Rep_Slip_Register Then
                chkSlipRegisterIsPortrate.Visible = True
                chk_Select_Net_Weight_Date.Visible = True
                lblTicket_Status.Visible = True
                cmb_Ticket_Status.Visible = True
            End If

            If sReportName = Rep_Item_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Item_Wise_Summary Then
                lblItem.Visible = bln_Party_Amt_Fld_Visible And bln_Item_IsVisible
                cmbItem_Name.Visible = bln_Party_Amt_Fld_Visible And bln_Item_IsVisible
            End If

            If sReportName = Rep_Party_Master Or sReportName = Rep_Slip_Register Or sReportName = Rep_Party_Wise_Summary Then
                lblParty.Visible = bln_Party_Amt_Fld_Visible And bln_Party_IsVisible
                cmbParty_Name.Visible = bln_Party_Amt_Fld_Visible And bln_Party_IsVisible
            End If

            If sReportName = Rep_Vehicle_Master Or sReportName = Rep_Slip_Register Then
                lblvihecleName.Visible = bln_Party_Amt_Fld_Visible And bln_Vehicle_IsVisible
                cmbVehicleName.Visible = bln_Party_Amt_Fld_Visible And bln_Vehicle_IsVisible
            End If

            ' Export is offered only for the reports Get_Query_With_Filter builds a query for; for
            ' the two summaries it would return an empty string.
            If sReportName = Rep_Item_Master Or sReportName = Rep_Vehicle_Master Or sReportName = Rep_Party_Master Or sReportName = Rep_Slip_Register Then
                btn_Export.Visible = True
            End If
            ' Only Slip Register has a slip number range. ShowReport and Get_Query_With_Filter
            ' apply it only when both boxes parse as whole numbers.
            If sReportName = Rep_Slip_Register Then
                lblFromDate.Visible = True : DtpFrom.Visible = True
                lblToDate.Visible = True : DtpToDate.Visible = True
                lblToSlipNo.Visible = True : txtToSlipNo.Visible = True
                lblFronSlipNo.Visible = True : txtFromSlipNo.Visible = True
            End If
            ' The summaries filter by date range only, plus the gross-or-net date choice enabled
            ' just below.
            If sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Then
                lblFromDate.Visible = True : DtpFrom.Visible = True
                lblToDate.Visible = True : DtpToDate.Visible = True
            End If
            If sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Item_Wise_Summary Then
                chk_Select_Net_Weight_Date.Visible = True
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads each lookup combo from its master table, using one column for display and one for
    ''' value, together with a one-row array that pairs "(ALL)" with value 0. Setting SelectedValue
    ''' to 0 afterwards starts each combo on that entry. The filter builders skip a condition when a
    ''' combo's Text is "(ALL)", so that text must stay identical everywhere.
    ''' </summary>
    Private Sub FillComboBox()
        Try
            Dim ssTmp(0, 0) As String
            ReDim ssTmp(0, 1)
            ssTmp(0, 0) = "(ALL)" : ssTmp(0, 1) = CStr(0)

            FillComboManualy(cmbItem_Name, "tbl_Item_Master", "Item_Name", "Item_Code", "", ssTmp, DB.Comp) : cmbItem_Name.SelectedValue = 0
            FillComboManualy(cmbVehicleName, "tbl_Vehicle_Master", "Vehicle_No", "Vehicle_Code", "", ssTmp, DB.Comp) : cmbVehicleName.SelectedValue = 0
            FillComboManualy(cmbParty_Name, "tbl_Party_Master", "Party_Name", "Party_Code", "", ssTmp, DB.Comp) : cmbParty_Name.SelectedValue = 0
            FillComboManualy(cmb_Field01_Name, "tblField01", "Field01_Name", "Field01_Code", "", ssTmp, DB.Comp) : cmb_Field01_Name.SelectedValue = 0
            FillComboManualy(cmb_Field02_Name, "tblField02", "Field02_Name", "Field02_Code", "", ssTmp, DB.Comp) : cmb_Field02_Name.SelectedValue = 0
            FillComboManualy(cmb_Field03_Name, "tblField03", "Field03_Name", "Field03_Code", "", ssTmp, DB.Comp) : cmb_Field03_Name.SelectedValue = 0
            FillComboManualy(cmbUserName, "tblUserMaster", "UsrName", "UsrCode", "", ssTmp, DB.Comp) : cmbUserName.SelectedValue = 0
            ssTmp = Nothing
            ' The item order carries meaning. ShowReport and Get_Query_With_Filter read index 0 as
            ' complete (NetWt <> 0) and index 1 as pending (NetWt = 0). Index 2, "(ALL)", is the
            ' default and adds no condition.
            cmb_Ticket_Status.Items.Clear()
            cmb_Ticket_Status.Items.Add(Ticket_Type.Complate)
            cmb_Ticket_Status.Items.Add(Ticket_Type.Pending)
            cmb_Ticket_Status.Items.Add("(ALL)")
            cmb_Ticket_Status.SelectedIndex = 2
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Maps sReportName to an .rpt file and builds a record selection formula in the report
    ''' engine's syntax. Fields are written as {table.field}, text goes in single quotes with
    ''' embedded quotes doubled, and dates sit between # marks in DateFormatStore. The IIf pattern
    ''' adds " And " only when sFilter already holds a condition. Example: party O'Brien plus user 3
    ''' on Party Wise Summary gives {tblSlip.Party_Name} = 'O''Brien' And {tblSlip.UserId} = 3.
    ''' </summary>
    Private Function ShowReport() As Boolean
        Try
            Dim sFilter As String = ""
            Dim sReport_Name As String = ""
            If sReportName = Rep_Party_Master Then
                ' Master reports filter by the name shown in the combo, not by its code.
                If cmbParty_Name.Text <> "(ALL)" Then sFilter = "{tbl_Party_Master.Party_Name} = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                sReport_Name = "Rpt_Party_Master.rpt"
            ElseIf sReportName = Rep_Item_Master Then
                If cmbItem_Name.Text <> "(ALL)" Then sFilter = " {tbl_Item_Master.Item_Name} = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "
                sReport_Name = "Rpt_Item_Master.rpt"
            ElseIf sReportName = Rep_Vehicle_Master Then
                If cmbVehicleName.Text <> "(ALL)" Then sFilter = " {tbl_Vehicle_Master.Vehicle_No} = '" & Replace(cmbVehicleName.Text, "'", "''") & "' "
                sReport_Name = "Rpt_Vehicle_Master.rpt"
            ElseIf sReportName = Rep_Party_Wise_Summary Then
                If cmbParty_Name.Text <> "(ALL)" Then sFilter = "{tblSlip.Party_Name} = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                If cmbUserName.Text <> "(ALL)" Then
                    ' The user filter compares the combo's SelectedValue as a number, so it needs
                    ' no quotes.
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.UserId}  =  " & cmbUserName.SelectedValue & " "
                End If
                ' The date range applies only when the From picker's checkbox is ticked, and the
                ' To picker's value is used as the upper bound either way. The net-weight check
                ' chooses whether Net_Date or GrossDate is tested.
                If DtpFrom.Checked Then
                    If chk_Select_Net_Weight_Date.Checked Then
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Net_Date}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.Net_Date}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    Else
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.GrossDate}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.GrossDate}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    End If
                End If
                sReport_Name = "Rpt_Party_Wise_Summary.rpt"
            ElseIf sReportName = Rep_Item_Wise_Summary Then
                If cmbItem_Name.Text <> "(ALL)" Then sFilter = "{tblSlip.Item_Name} = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "
                If cmbUserName.Text <> "(ALL)" Then
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.UserId}  =  " & cmbUserName.SelectedValue & " "
                End If
                If DtpFrom.Checked Then
                    If chk_Select_Net_Weight_Date.Checked Then
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Net_Date}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.Net_Date}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    Else
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.GrossDate}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.GrossDate}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    End If
                End If
                sReport_Name = "Rpt_Item_Wise_Summary.rpt"
            ElseIf sReportName = Rep_Slip_Register Then
                If cmbParty_Name.Text <> "(ALL)" Then sFilter = " {tblSlip.Party_Name} = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                If cmbItem_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Item_Name} = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "
                If cmbVehicleName.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Vehicle_No} = '" & Replace(cmbVehicleName.Text, "'", "''") & "' "
                If cmb_Field01_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Field01_Name} = '" & Replace(cmb_Field01_Name.Text, "'", "''") & "' "
                If cmb_Field02_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Field02_Name} = '" & Replace(cmb_Field02_Name.Text, "'", "''") & "' "
                If cmb_Field03_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Field03_Name} = '" & Replace(cmb_Field03_Name.Text, "'", "''") & "' "
                If cmbUserName.Text <> "(ALL)" Then
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.UserId}  =  " & cmbUserName.SelectedValue & " "
                End If
                If DtpFrom.Checked Then
                    If chk_Select_Net_Weight_Date.Checked Then
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Net_Date}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.Net_Date}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    Else
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.GrossDate}  >=  #" & Format(DtpFrom.Value, DateFormatStore) & "# And {tblSlip.GrossDate}  <= #" & Format(DtpToDate.Value, DateFormatStore) & "# "
                    End If
                End If

                ' Slip numbers pass through Get_Slip_No_Text, so only a parsed whole number
                ' reaches the formula. If either box is blank or non-numeric, the whole range is
                ' skipped; for example, From 10 with To empty adds nothing.
                If Get_Slip_No_Text(txtFromSlipNo.Text) <> "" And Get_Slip_No_Text(txtToSlipNo.Text) <> "" Then
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.Ticket_No}  >=  " & Get_Slip_No_Text(txtFromSlipNo.Text) & " And {tblSlip.Ticket_No} <= " & Get_Slip_No_Text(txtToSlipNo.Text) & " "
                End If
                ' Testing Text rather than the index lets the "(ALL)" entry add no condition at
                ' all.
                If cmb_Ticket_Status.Text <> "(ALL)" Then
                    If cmb_Ticket_Status.SelectedIndex = 0 Then ' complate weighment
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.NetWt} <> 0"
                    ElseIf cmb_Ticket_Status.SelectedIndex = 1 Then ' Pending
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " {tblSlip.NetWt} = 0"
                    End If
                End If
                ' The portrait checkbox only swaps the .rpt file; the filter stays the same.
                If chkSlipRegisterIsPortrate.Checked Then
                    sReport_Name = "Rpt_Slip_Register_Portrate.rpt"
                Else
                    sReport_Name = "Rpt_Slip_Register.rpt"
                End If
            End If
            ' Reached when the selected node is a parent or an unknown name. sReportName is
            ' cleared, so a later Show without a new selection again finds no report.
            If sReport_Name = "" Then
                sReport_Name = ""
                sReportName = ""
                Exit Function
            End If
            Dim crApplication As New CRAXDDRT.Application
            Dim crReportDocument As New CRAXDDRT.Report
            ' Report files are looked up under ReportPath. OpenReport throws if the file is
            ' missing, and the Catch logs it.
            crReportDocument = crApplication.OpenReport(ReportPath & sReport_Name, 1)
            ' Logs the report on through the ODBC driver, using the company's database name, user
            ' and password from clsComp.
            crReportDocument.Database.LogOnServer("p2sodbc.dll", "CustomDSN", clsComp.pSqlCompDbNm, clsComp.pSqlUserNm, clsComp.pSqlPass)
            ' Formula fields take formula text, so each value is wrapped as a quoted string
            ' literal with its quotes doubled. CoName keeps a leading space inside its quotes.
            crReportDocument.FormulaFields.GetItemByName("CoName").Text = "' " & Replace(clsComp.pCompNm, "'", "''") & "'"
            crReportDocument.FormulaFields.GetItemByName("MainHeading").Text = "'" & Replace(clsComp.pCompAdd, "'", "''") & "'"
            crReportDocument.FormulaFields.GetItemByName("SubHeading").Text = "'" & Replace(clsComp.pCompAdd2, "'", "''") & "'"
            crReportDocument.DisplayProgressDialog = True
            ' With no filter, the report keeps whatever selection formula is saved in the .rpt
            ' file.
            If sFilter <> "" Then crReportDocument.RecordSelectionFormula = sFilter
            ' Only the master reports get Col_Name1, which is set to the configured caption of the
            ' entity they list.
            If sReportName = Rep_Party_Master Or sReportName = Rep_Item_Master Or sReportName = Rep_Vehicle_Master Then
                crReportDocument.FormulaFields.GetItemByName("Col_Name1").Text = "'" & Get_Report_Col_Name() & "'"
            End If
            ' Runs after the selection formula is set. It acts only for Slip Register, and it
            ' reports its own errors by message box, so a failure there does not stop the viewer
            ' from opening.
            Call Set_Reports_Formula_85(crReportDocument)

            ' The viewer form opens modeless and holds the report through ReportSource, so
            ' dropping the local references afterwards leaves the report with the viewer.
            Dim frm As New FrmReportViwer85
            frm.AxCRViewer1.ReportSource = crReportDocument
            frm.AxCRViewer1.ViewReport()
            frm.Show()
            crApplication = Nothing
            crReportDocument = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Returns the report name, or the company's address line for the two summaries. The name is
    ''' assigned first, so it stays the result if anything throws.
    ''' </summary>
    Private Function GetMainHrading() As String
        GetMainHrading = sReportName
        Try
            Dim sTmp = sReportName
            If sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Then
                sTmp = clsComp.pCompAdd
            End If
            GetMainHrading = sTmp
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Returns a date line: only the From date for Slip Register, the report name and both dates in
    ''' DateFormatShow for the summaries, and an empty string for every other report.
    ''' </summary>
    Private Function GetSubHrading() As String
        GetSubHrading = ""
        Dim sTmp As String = ""
        Try
            If sReportName = Rep_Slip_Register Then
                sTmp = " Date :" & Format(DtpFrom.Value, DateFormatShow)
            End If
            If sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Then
                sTmp = sReportName & " For the Period : " & Format(DtpFrom.Value, DateFormatShow) & " to " & Format(DtpToDate.Value, DateFormatShow)
            End If
            GetSubHrading = sTmp
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Returns the configured caption that matches the master report, which ShowReport passes into
    ''' Col_Name1. It is empty for any other report.
    ''' </summary>
    Private Function Get_Report_Col_Name() As String
        Get_Report_Col_Name = ""
        Try
            Dim sTmp As String = ""
            If sReportName = Rep_Party_Master Then
                sTmp = sParty_Text
            ElseIf sReportName = Rep_Vehicle_Master Then
                sTmp = sVehicle_Text
            ElseIf sReportName = Rep_Item_Master Then
                sTmp = sItem_Text
            End If
            Get_Report_Col_Name = sTmp
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Reduces a slip number box to digits. Long.TryParse accepts surrounding spaces and a sign, so
    ''' " 0042 " becomes "42". An empty box, "12a", or a value beyond Long's range gives "", which
    ''' the callers treat as no bound.
    ''' </summary>
    Private Function Get_Slip_No_Text(ByVal sText As String) As String
        Dim lNo As Long
        If Long.TryParse(sText, lNo) Then Return CStr(lNo)
        Return ""
    End Function

    ' Click Event for Button Show
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            ' The progress bar Pr stays visible while Wait(4) and ShowReport run, and is hidden
            ' once ShowReport returns.
            Pr.Visible = True
            Call Wait(4)
            Call ShowReport()
            Pr.Visible = False
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub

    Private Function GenerateString() As String
        GenerateString = ""

    End Function

    ''' <summary>
    ''' Adds two parent nodes in a fixed order, so Nodes(0) is the master group and Nodes(1) is the
    ''' register group. Master children depend on the field flags, so a hidden item field also drops
    ''' its master report. Node text becomes sReportName and is matched against the rights table, so
    ''' the Rep_* strings must already be renamed by Get_Lable_Text.
    ''' </summary>
    Private Sub Create_TreeView()
        Try
            With TrvReports
                .Nodes.Clear()
                .ImageList = ImgList
                .Nodes.Add("Master Reports", "Master Reports", 8, 8)
                ' Each node is added with its name as both key and text, using image 5 normally
                ' and image 6 when selected.
                If bln_Item_IsVisible Then .Nodes(0).Nodes.Add(Rep_Item_Master, Rep_Item_Master, 5, 6)
                If bln_Party_IsVisible Then .Nodes(0).Nodes.Add(Rep_Party_Master, Rep_Party_Master, 5, 6)
                If bln_Vehicle_IsVisible Then .Nodes(0).Nodes.Add(Rep_Vehicle_Master, Rep_Vehicle_Master, 5, 6)
                .Nodes.Add("Register Reports", "Register Reports", 8, 8)
                .Nodes(1).Nodes.Add(Rep_Slip_Register, Rep_Slip_Register, 5, 6)
                .Nodes(1).Nodes.Add(Rep_Party_Wise_Summary, Rep_Party_Wise_Summary, 5, 6)
                .Nodes(1).Nodes.Add(Rep_Item_Wise_Summary, Rep_Item_Wise_Summary, 5, 6)
            End With
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    ''' <summary>
    ''' The text of the selected tree node. It is the one piece of state that Visible_Is_Filter,
    ''' ShowReport, the heading helpers, Get_Query_With_Filter and Set_Reports_Formula_85 all branch
    ''' on.
    ''' </summary>
    Dim sReportName As String
    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' Parent nodes land here too. Their text matches no report name, so Visible_Is_Filter
            ' hides every filter.
            sReportName = TrvReports.SelectedNode.Text.ToString
            lblReportName.Text = sReportName
            Call Visible_Is_Filter()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Report names are compared by text throughout the form. Get_Lable_Text overwrites the three
    ''' master names with the configured captions; for example, an item caption of Material turns
    ''' Item Master into "Material Master". The register names stay fixed. These fields have no
    ''' type, so they hold Object, and comparisons against them are late-bound string compares.
    ''' </summary>
    Public Rep_Item_Master = "Item Master"
    Public Rep_Party_Master = "Party Master"
    Public Rep_Vehicle_Master = "Vehicle Master"
    Public Rep_Slip_Register = "Slip Register"
    Public Rep_Item_Wise_Summary = "Item Wise Summary"
    Public Rep_Party_Wise_Summary = "Party Wise Summary"
    
    ''' <summary>
    ''' Reads every row of tbl_Field_Setting. For each known Field_Name it copies IsVisible into the
    ''' matching flag and Field_Text into the matching caption; Field01 to Field06 accept both the
    ''' bare and the _Name spelling, and a later row with the same name overwrites an earlier one. A
    ''' DBNull in either column makes the implicit conversion throw, so the Catch skips the label
    ''' captions and master renames that follow.
    ''' </summary>
    Private Sub Get_Lable_Text()
        Try
            Dim Ds As New DataSet
            Dim i, count As Integer
            count = 10
            sQry = " select *  From tbl_Field_Setting "
            Ds = FillDataTable(sQry, "tblFld", Ds, 3)
            If Ds.Tables("tblFld").Rows.Count > 0 Then
                For i = 0 To Ds.Tables("tblFld").Rows.Count - 1
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Party_Name" Then
                        bln_Party_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sParty_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Item_Name" Then
                        bln_Item_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sItem_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Vehicle_No" Then
                        bln_Vehicle_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sVehicle_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field01" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field01_Name" Then
                        bln_Field01_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField01_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field02" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field02_Name" Then
                        bln_Field02_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField02_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field03" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field03_Name" Then
                        bln_Field03_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField03_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Pcs" Then
                        bln_Pcs_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sPcsText = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field04_Name" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field04" Then
                        bln_Field04_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField04_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field05_Name" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field05" Then
                        bln_Field05_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField05_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field06_Name" Or Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Field06" Then
                        bln_Field06_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField06_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If Ds.Tables("tblFld").Rows(i).Item("Field_Name") = "Charges" Then
                        bln_Charges_IsVisible = Ds.Tables("tblFld").Rows(i).Item("IsVisible")
                        sCharges_Text = Ds.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                Next
            End If
            Ds = Nothing
            ' The setting is read with a default of 0 and converted by CDbl, so only a value equal
            ' to 1 turns the flag on. Any other number leaves it off, and a non-numeric value
            ' throws into the Catch.
            blnDateIsVisible = IIf(CDbl(GetSettingValues("SlipEntryDateVisibleInReports", 0)) = 1, True, False)
            blnGrossIsVisible = IIf(CDbl(GetSettingValues("GrossWeightIsVisibleInSlipRegisterReports", 0)) = 1, True, False)

            lblItem.Text = sItem_Text
            lblParty.Text = sParty_Text
            lblvihecleName.Text = sVehicle_Text
            lbl_Field01_Name.Text = sField01_Text
            lbl_Field02_Name.Text = sField02_Text
            lbl_Field03_Name.Text = sField03_Text
            ' Renaming here means that Create_TreeView, which runs right after in Load, and every
            ' later comparison use the captioned names.
            Rep_Item_Master = sItem_Text & " Master"
            Rep_Party_Master = sParty_Text & " Master"
            Rep_Vehicle_Master = sVehicle_Text & " Master"
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Prunes TrvReports to the reports granted to the current user and company in
    ''' tblUser_Report_Right. A parent with no rights row is removed. Within a kept parent, a child
    ''' is removed unless some row matches both its text and its parent's text. When the query
    ''' returns no rows at all, every node is removed and the tree is left empty.
    ''' </summary>
    Private Sub Set_Reports_Right()
        Try
            If Not bln_Is_Reports_Require Then Exit Sub
            Dim sRight As String = String.Empty
            Dim Ds As New DataSet
            Dim Dv As DataView
            Dim Dr As DataRow
            Dim i, j As Integer
            Ds = FillDataTable("Select * From tblUser_Report_Right Where CoCode = " & CoCode & " And USer_Code = " & UserID & " ", "tbl", Ds, 3)
            Dv = New DataView(Ds.Tables(0))
            If Dv.Count > 0 Then
' After each removal, GoTo jumps back to the label on the For statement. That restarts the loop at
' 0 and re-reads Count, so a removal never skips the next sibling whose index just shifted down.
' Example: children A, B, C with only C granted — A is removed and the loop restarts; B, now at 0,
' is removed and it restarts; C is kept.
Loop_1:         For i = 0 To Me.TrvReports.Nodes.Count - 1
                    ' Rights are matched by node text, so the stored Parent_Reports and
                    ' Reports_Name must equal the captions, including the master names renamed in
                    ' Get_Lable_Text.
                    Dv.RowFilter = "Parent_Reports = '" & Me.TrvReports.Nodes(i).Text & "'"
                    If Dv.Count > 0 Then
Loop_2:                 For j = 0 To Me.TrvReports.Nodes(i).Nodes.Count - 1
                            Dv.RowFilter = "Reports_Name = '" & Me.TrvReports.Nodes(i).Nodes(j).Text & "' And Parent_Reports = '" & Me.TrvReports.Nodes(i).Text & "' "
                            If Dv.Count <= 0 Then
                                Me.TrvReports.Nodes(i).Nodes(j).Remove()
                                GoTo Loop_2
                            End If
                            ' Cleared after a kept child, although the next pass sets its own
                            ' filter anyway.
                            Dv.RowFilter = ""
                        Next
                    Else
                        Me.TrvReports.Nodes(i).Remove()
                        GoTo Loop_1
                    End If
                Next
            Else
' Removes node 0 and restarts each time until no nodes remain. Once Count is 0, the loop body no
' longer runs.
Loop_3:         For i = 0 To Me.TrvReports.Nodes.Count - 1
                    Me.TrvReports.Nodes(i).Remove()
                    GoTo Loop_3
                Next
            End If
            Ds = Nothing
            Dv = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every filter to its neutral value: combos back to "(ALL)", slip boxes emptied, the
    ''' From date unchecked so no date range applies, and both checkboxes cleared. The selected
    ''' report is left unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            cmbParty_Name.Text = "(ALL)" : cmbItem_Name.Text = "(ALL)" : cmbVehicleName.Text = "(ALL)"
            cmb_Field01_Name.Text = "(ALL)" : cmb_Field02_Name.Text = "(ALL)" : cmb_Field03_Name.Text = "(ALL)"
            cmbUserName.Text = "(ALL)" : cmb_Ticket_Status.Text = "(ALL)"
            txtFromSlipNo.Clear() : txtToSlipNo.Clear()
            DtpFrom.Checked = False
            chk_Select_Net_Weight_Date.Checked = False
            chkSlipRegisterIsPortrate.Checked = False
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    Dim iData_Export_Format_Type As Integer
    ''' <summary>
    ''' Asks for a target file filtered by the configured format, builds the query for the selected
    ''' report, and hands it to the matching writer. Formats 1 and 2 both go through Exports_In_CSV,
    ''' so a .txt file gets the same comma-separated content. A format code outside 0 to 2 leaves
    ''' the dialog unfiltered, and no writer runs.
    ''' </summary>
    Private Sub btn_Export_Click(sender As System.Object, e As System.EventArgs) Handles btn_Export.Click
        Try
            Dim save As SaveFileDialog = New SaveFileDialog()
            Dim detination As String = ""
            If iData_Export_Format_Type = 0 Then
                save.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iData_Export_Format_Type = 1 Then
                save.Filter = "TEXT Files(*.txt)|*.txt"
            ElseIf iData_Export_Format_Type = 2 Then
                save.Filter = "CSV Files(*.csv)|*.csv"
            End If
            If save.ShowDialog() = Windows.Forms.DialogResult.OK Then
                detination = save.FileName
            End If
            ' Cancelling leaves detination empty, which ends the export before any query runs.
            If detination = "" Then Exit Sub
            Dim sString As String = ""
            sString = Get_Query_With_Filter()
            Dim blnIs_File_Generate As Boolean = False
            If iData_Export_Format_Type = 0 Then
                If Export_In_Excel(sString, detination) Then blnIs_File_Generate = True
            ElseIf iData_Export_Format_Type = 1 Then
                If Exports_In_CSV(sString, detination) Then blnIs_File_Generate = True
            ElseIf iData_Export_Format_Type = 2 Then
                If Exports_In_CSV(sString, detination) Then blnIs_File_Generate = True
            End If
            If blnIs_File_Generate = True Then
                MsgBox("Data Export..")
            End If
            ' Hides the progress bar that Exports_In_CSV shows, including when that function exits
            ' early on an empty result.
            Pr.Visible = False
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
            Pr.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds the SQL used by Export. Master reports export every row of their table with fixed
    ''' columns and ignore the filters. Slip Register repeats ShowReport's filters in SQL form
    ''' against tblSlip aliased as A, with dates wrapped in DFStart and DFEnd. It selects fixed
    ''' weight and date columns, plus each optional field only when its flag is on, named by its
    ''' caption in brackets. Any other report, or an exception, yields an empty string.
    ''' </summary>
    Private Function Get_Query_With_Filter() As String
        Get_Query_With_Filter = ""
        Try
            Dim sString As String = ""
            Dim sFilter As String = ""
            If sReportName = Rep_Party_Master Then 'Party Name Master
                sString = " Select Party_Code, Party_Code_No, Party_Name, Party_Add1  as Address1, Party_Add2 as Address2, Party_City  as City_Name, " & _
                    " Party_Phone AS Phone_No, Party_Website As Website, Party_Mobile As Mobile_No, Party_Email As Email  From tbl_Party_Master "

            ElseIf sReportName = Rep_Item_Master Then 'Item Name Master
                sString = " Select Item_Code, Item_Code_No, Item_Name, Item_Unit, Item_Prise as Price   From tbl_Item_Master "

            ElseIf sReportName = Rep_Vehicle_Master Then 'Vehicle Name Master
                sString = " Select Vehicle_Code, Vehicle_No, Driver_Name   From tbl_Vehicle_Master "

            ElseIf sReportName = Rep_Slip_Register Then ' Slip Register
                If cmbParty_Name.Text <> "(ALL)" Then sFilter = " A.Party_Name = '" & Replace(cmbParty_Name.Text, "'", "''") & "' "

                If cmbItem_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Item_Name = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "
                If cmbVehicleName.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Vehicle_No = '" & Replace(cmbVehicleName.Text, "'", "''") & "' "

                If cmb_Field01_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Field01_Name = '" & Replace(cmb_Field01_Name.Text, "'", "''") & "' "
                If cmb_Field02_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Field02_Name = '" & Replace(cmb_Field02_Name.Text, "'", "''") & "' "
                If cmb_Field03_Name.Text <> "(ALL)" Then sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Field03_Name = '" & Replace(cmb_Field03_Name.Text, "'", "''") & "' "

                If cmbUserName.Text <> "(ALL)" Then
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.UserId  =  " & cmbUserName.SelectedValue & " "
                End If
                If DtpFrom.Checked Then
                    If chk_Select_Net_Weight_Date.Checked Then
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Net_Date  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Net_Date  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    Else
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.GrossDate  >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.GrossDate  <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    End If
                End If

                If Get_Slip_No_Text(txtFromSlipNo.Text) <> "" And Get_Slip_No_Text(txtToSlipNo.Text) <> "" Then
                    sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.Ticket_No  >=  " & Get_Slip_No_Text(txtFromSlipNo.Text) & " And A.Ticket_No <= " & Get_Slip_No_Text(txtToSlipNo.Text) & " "
                End If
                If cmb_Ticket_Status.Text <> "(ALL)" Then
                    If cmb_Ticket_Status.SelectedIndex = 0 Then ' complate weighment
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.NetWt <> 0"
                    ElseIf cmb_Ticket_Status.SelectedIndex = 1 Then ' Pending
                        sFilter = IIf(sFilter = "", "", sFilter & " And ") & " A.NetWt = 0"
                    End If
                End If

                ' Example: with only the party field visible, captioned Customer, and party filter
                ' ABC, this gives Select Ticket_No, …, Party_Name as [Customer] From tblSlip AS A
                ' Where A.Party_Name = 'ABC' Order By Ticket_No.
                sString = " Select Ticket_No, GrossWt, TareWt, NetWt, " & _
                        " Format(GrossDate, 'dd/MM/yyyy') as GrossDate, GrossTime, Format(TareDate, 'dd/MM/yyyy') as TareDate " & _
                        IIf(bln_Party_IsVisible, ", Party_Name as [" & sParty_Text & "] ", "") & " " & _
                        IIf(bln_Item_IsVisible, ", Item_Name as [" & sItem_Text & "] ", "") & " " & _
                        IIf(bln_Vehicle_IsVisible, ", Vehicle_No as [" & sVehicle_Text & "] ", "") & " " & _
                        IIf(bln_Field01_IsVisible, ", Field01_Name as [" & sField01_Text & "] ", "") & " " & _
                        IIf(bln_Field02_IsVisible, ", Field02_Name as [" & sField02_Text & "] ", "") & " " & _
                        IIf(bln_Field03_IsVisible, ", Field03_Name as [" & sField03_Text & "] ", "") & " " & _
                        IIf(bln_Field04_IsVisible, ", Field04_Name as [" & sField04_Text & "] ", "") & " " & _
                        IIf(bln_Field05_IsVisible, ", Field05_Name as [" & sField05_Text & "] ", "") & " " & _
                        IIf(bln_Field06_IsVisible, ", Field06_Name as [" & sField06_Text & "] ", "") & " " & _
                        IIf(bln_Pcs_IsVisible, ", Pcs as [" & sPcsText & "] ", "") & " " & _
                        IIf(bln_Charges_IsVisible, ", Charges as [" & sCharges_Text & "] ", "") & _
                        " From tblSlip AS A " & _
                        IIf(sFilter = "", "", " Where " & sFilter) & _
                        " Order By Ticket_No "
            End If

            Get_Query_With_Filter = sString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads the query first; when it returns no rows, this shows a message and returns False
    ''' before Excel is started. Otherwise it starts a hidden Excel with alerts off, saves a new
    ''' workbook to the chosen path in the xlWorkbookNormal format, writes the rows through
    ''' WriteData, autofits the columns and saves again. It returns True only when all of that
    ''' succeeds.
    ''' </summary>
    Private Function Export_In_Excel(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean
        Export_In_Excel = False
        Dim Ds As New DataSet
        Ds = FillDataTable(sString, "tbl", Ds)
        If Ds.Tables(0).Rows.Count <= 0 Then
            MsgBox("Data Not Found")
            Exit Function
        End If
        Dim xlbook As Excel.Workbook = Nothing
        Dim excelwb As Excel.Workbooks = Nothing
        Dim xlApp As Excel.Application
        Dim xlWs As Excel.Worksheet = Nothing
        Dim excelsheets As Excel.Sheets = Nothing
        Dim oRange As Excel.Range = Nothing
        xlWs = Nothing
        oRange = Nothing
        xlApp = New Excel.ApplicationClass()
        xlApp.Visible = False
        xlApp.DisplayAlerts = False
        xlbook = xlApp.Workbooks.Add()

        Try
            Dim sFile As String = sFile_Path
            ' Saving first fixes the file's path and format. With DisplayAlerts off, an existing
            ' file is overwritten without a prompt.
            xlbook.SaveAs(sFile, Excel.XlFileFormat.xlWorkbookNormal, _
                                System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, _
                                System.Reflection.Missing.Value, Excel.XlSaveAsAccessMode.xlNoChange, System.Reflection.Missing.Value, _
                                System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
            excelwb = xlApp.Workbooks
            xlbook = excelwb(1)
            excelsheets = xlbook.Worksheets
            xlWs = CType(excelsheets(1), Excel.Worksheet)
            xlWs.Name = "Complain List Of "
            ' Bolds row 1 across columns A to Z, which is the header row WriteData fills.
            xlWs.Range("A1", "Z1").Font.Bold = True

            oRange = xlWs.Cells
            WriteData(Ds, oRange)
            xlWs.Range("A1", "Z1").EntireColumn.AutoFit()
            xlWs.SaveAs(sFile)
            Export_In_Excel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Quit and release sit in the Finally, so they run on success and on error alike.
            ' releaseObject is called on each reference, from the range up to the application.
            xlApp.Quit()

            releaseObject(oRange)
            releaseObject(xlWs)
            releaseObject(excelsheets)
            releaseObject(xlbook)
            releaseObject(excelwb)
            releaseObject(xlApp)

            ' 'to prevent Excel process stays after proccess termination ()
            xlApp = Nothing
            excelwb = Nothing
            xlbook = Nothing
            excelsheets = Nothing
            xlWs = Nothing
            oRange = Nothing
            GC.Collect()
        End Try
        Ds = Nothing
    End Function

    ''' <summary>
    ''' Writes the first table of Ds into the worksheet cells using 1-based positions: column names
    ''' in row 1 and data from row 2, each value as its ToString text. Example: 3 columns and 2 rows
    ''' fill A1:C1 with names and A2:C3 with values. The returned string is always empty.
    ''' </summary>
    Private Function WriteData(ByVal Ds As DataSet, ByVal objCells As Excel.Range) As String
        Dim dt As DataTable = Ds.Tables(0)
        Dim intCount As Integer
        Dim intRow2 As Integer
        Dim intColumn As Short
        Dim intColumn2 As Short
        Dim intRow As Integer = 1

        intCount = 1
        For intColumn = 0 To CShort(dt.Columns.Count - 1)
            objCells(1, intCount) = dt.Columns(intColumn).ColumnName
            intCount = intCount + 1
        Next
        intCount = 1
        intRow = intRow + 1
        For intRow2 = 0 To dt.Rows.Count - 1
            intCount = 1
            For intColumn2 = 0 To CShort(dt.Columns.Count - 1)
                objCells(intRow, intCount) = dt.Rows(intRow2).Item(intColumn2).ToString()
                intCount = intCount + 1
            Next
            intRow = intRow + 1
        Next

        dt = Nothing
        WriteData = ""
    End Function

    ''' <summary>
    ''' Writes the query result as comma-separated text: a header line of column names, then one
    ''' line per row. Each field is followed by ", ", including the last, and commas inside values
    ''' become "-" so they cannot split a field; a row of "A,B" and 7 becomes "A-B, 7, ". The file
    ''' is created if missing and then overwritten. Returns True only after the writer finishes.
    ''' </summary>
    Private Function Exports_In_CSV(Optional ByVal sString As String = "", Optional ByVal sFile_Path As String = "") As Boolean
        Exports_In_CSV = False
        Try
            Pr.Maximum = 100 : Pr.Visible = True
            Dim Ds As New DataSet
            Dim sSeparator As String = ", "
            Dim sFullPath As String = sFile_Path
            Ds = FillDataTable(sString, "tbl", Ds, 3)
            ' An empty result returns False with Pr still visible; btn_Export_Click hides it
            ' afterwards.
            If Ds.Tables(0).Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                Exit Function
            End If

            Dim line As String = "", fs As FileStream = Nothing
            If Not File.Exists(sFullPath) Then
                fs = File.Create(sFullPath) : fs.Flush() : fs.Close()
            End If
            fs = Nothing
            ' Pass the file path and the file name to the StreamWriter constructor.
            Using sw As New StreamWriter(sFullPath, False)

                'Creatimg Column Name
                Dim j, i As Integer
                For j = 0 To Ds.Tables(0).Columns.Count - 1 Step 1
                    line &= Ds.Tables(0).Columns(j).ToString & sSeparator
                Next

                ' The header line ends with vbCrLf, while data lines use WriteLine, which appends
                ' the writer's own newline.
                sw.Write(line & vbCrLf)

                'Creating DAta
                For j = 0 To Ds.Tables(0).Rows.Count - 1
                    line = ""
                    For i = 0 To Ds.Tables(0).Columns.Count - 1
                        line &= Replace(Ds.Tables(0).Rows(j).Item(i).ToString, ",", "-") & sSeparator
                    Next
                    sw.WriteLine("{0}", line)
                Next

                ' Close the stream
                sw.Flush()
                sw.Close()
            End Using
            Ds = Nothing
            Pr.Visible = False
            Exports_In_CSV = True
        Catch ex As Exception
            Pr.Visible = False
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs for Slip Register only. It passes each configurable field's caption, plus a '1' or '0'
    ''' visibility flag, into same-named formula fields of the report as quoted string literals.
    ''' GetItemByName throws on a name the .rpt lacks; the Catch then shows the message, the
    ''' remaining fields keep their saved values, and ShowReport still opens the viewer.
    ''' </summary>
    Private Sub Set_Reports_Formula_85(ByVal Rpt As CRAXDDRT.Report)
        Try
            If sReportName = Rep_Slip_Register Then
                Rpt.FormulaFields.GetItemByName("sItem_Name").Text = "'" & Replace(sItem_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Item_Name_Visible").Text = "'" & IIf(bln_Item_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sParty_Text").Text = "'" & Replace(sParty_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Party_Name_Visible").Text = "'" & IIf(bln_Party_IsVisible, "1", "0") & "'"

                Rpt.FormulaFields.GetItemByName("sField01_Text").Text = "'" & Replace(sField01_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field01_Name_Visible").Text = "'" & IIf(bln_Field01_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sField02_Text").Text = "'" & Replace(sField02_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field02_Name_Visible").Text = "'" & IIf(bln_Field02_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sField03_Text").Text = "'" & Replace(sField03_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field03_Name_Visible").Text = "'" & IIf(bln_Field03_IsVisible, "1", "0") & "'"

                Rpt.FormulaFields.GetItemByName("sVehicle_Text").Text = "'" & Replace(sVehicle_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Vehicle_Name_Visible").Text = "'" & IIf(bln_Vehicle_IsVisible, "1", "0") & "'"

                Rpt.FormulaFields.GetItemByName("sPcs_Text").Text = "'" & Replace(sPcsText, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Pcs_Visible").Text = "'" & IIf(bln_Pcs_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sField04_Text").Text = "'" & Replace(sField04_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field04_Visible").Text = "'" & IIf(bln_Field04_IsVisible, "1", "0") & "'"

                Rpt.FormulaFields.GetItemByName("sField05_Text").Text = "'" & Replace(sField05_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field05_Visible").Text = "'" & IIf(bln_Field05_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sField06_Text").Text = "'" & Replace(sField06_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Field06_Visible").Text = "'" & IIf(bln_Field06_IsVisible, "1", "0") & "'"
                Rpt.FormulaFields.GetItemByName("sCharges_Text").Text = "'" & Replace(sCharges_Text, "'", "''") & "'"
                Rpt.FormulaFields.GetItemByName("Is_Charges_Visible").Text = "'" & IIf(bln_Charges_IsVisible, "1", "0") & "'"

                Rpt.FormulaFields.GetItemByName("IsDateVisible").Text = "'" & IIf(blnDateIsVisible, "1", "0") & "'"

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
