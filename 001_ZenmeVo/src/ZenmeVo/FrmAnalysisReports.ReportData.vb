Imports CrystalDecisions.CrystalReports.Engine
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the report selected in the tree (called by btnView_Click): the rows of the report with
    ''' the form's filters applied are queried here and handed to the report template
    ''' (Reports\Rpt_*.rpt), which is opened in FrmReport_Viewer. Returns False when there is no
    ''' report, no template or no data.
    ''' </summary>
    Private Function ShowReport() As Boolean
        ' Every early exit and the Catch path leave this False, so only a report that reached the
        ' viewer returns True.
        ShowReport = False
        Try
            ' A name that matches no template, such as a group node of the tree, gives "" and
            ' stops here before any query runs.
            Dim sReport_File As String = Get_Report_File_Name()
            If sReport_File = "" Then
                MsgBox("Please Select Report..")
                Exit Function
            End If

            Dim dtReport As DataTable = Get_Report_Data()
            ' Nothing means the query or the ledger build produced no table; no message is shown
            ' for that case here, unlike the empty table below.
            If dtReport Is Nothing Then Exit Function
            If dtReport.Rows.Count <= 0 Then
                MsgBox("Data Not Found")
                Exit Function
            End If

            Dim RptDoc As New ReportDocument()
            ' The template is loaded from ReportPath joined directly to the file name, and the
            ' queried table then becomes its only data source.
            RptDoc.Load(ReportPath & sReport_File)
            RptDoc.SetDataSource(dtReport)

            ' Formula values are wrapped in single quotes so the report reads them as strings.
            RptDoc.DataDefinition.FormulaFields.Item("CoName").Text = "'" & Replace(clsComp.pCompNm, "'", "''") & "'"
            ' Doubling each single quote keeps the value a valid quoted string in the formula, for
            ' example a heading It's becomes 'It''s'.
            RptDoc.DataDefinition.FormulaFields.Item("MainHeading").Text = "'" & Replace(GetMainHrading(), "'", "''") & "'"
            RptDoc.DataDefinition.FormulaFields.Item("SubHeading").Text = "'" & Replace(GetSubHrading(), "'", "''") & "'"
            ' The column name is fetched twice, once for the test and once for the value; an empty
            ' name leaves the template's own Col_Name1 formula untouched.
            If Get_Report_Col_Name() <> "" Then
                RptDoc.DataDefinition.FormulaFields.Item("Col_Name1").Text = "'" & Replace(Get_Report_Col_Name(), "'", "''") & "'"
            End If

            ' The customised register gets the fields chosen in FrmReport_Field_Setting (names,
            ' {View.Field} values and the Sum/Count totals of Get_Report_Field_Setting_Value).
            If sReportName = Rep_Slip_Register_Cus Then
                ' Index i of both arrays feeds the formula fields Fi_Nm and Fi_Val, so the two
                ' arrays and the loop bound of 7 must all cover the same eight fields.
                Dim sNm() As String = {sF0_Nm, sF1_Nm, sF2_Nm, sF3_Nm, sF4_Nm, sF5_Nm, sF6_Nm, sF7_Nm}
                Dim sVal() As String = {sF0_Val, sF1_Val, sF2_Val, sF3_Val, sF4_Val, sF5_Val, sF6_Val, sF7_Val}
                For i As Integer = 0 To 7
                    RptDoc.DataDefinition.FormulaFields.Item("F" & i & "_Nm").Text = "'" & Replace(sNm(i), "'", "''") & "'"
                    ' Values are formula expressions rather than text, so they go in unquoted; an
                    ' empty value keeps whatever formula the template already has.
                    If sVal(i) <> "" Then RptDoc.DataDefinition.FormulaFields.Item("F" & i & "_Val").Text = sVal(i)
                Next
                ' The totals follow the same rule as the field values: only a non-empty setting
                ' overwrites the template's formula.
                If sGross_Tot <> "" Then RptDoc.DataDefinition.FormulaFields.Item("Gross_Tot").Text = sGross_Tot
                If sTare_Tot <> "" Then RptDoc.DataDefinition.FormulaFields.Item("Tare_Tot").Text = sTare_Tot
                If sNet_Tot <> "" Then RptDoc.DataDefinition.FormulaFields.Item("Net_Tot").Text = sNet_Tot
                If sVeh_Tot <> "" Then RptDoc.DataDefinition.FormulaFields.Item("Veh_Tot").Text = sVeh_Tot
            End If

            ' The viewer is opened modeless with the loaded document as its source, so the
            ' document stays in use after this method returns.
            Dim frm As New FrmReport_Viewer
            frm.Text = sReportName
            frm.CrystalReportViewer1.ReportSource = RptDoc
            frm.Show()
            ShowReport = True
        Catch ex As Exception
            ' The failure is only logged, and the function still returns the False set at the
            ' start.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' The template of the selected report in the report folder; "" for a group node.
    ''' </summary>
    Private Function Get_Report_File_Name() As String
        ' Any report name not listed here falls through to the "" below.
        Select Case sReportName
            Case Rep_Item_Master : Return "Rpt_Item_Master.rpt"
            Case Rep_Party_Master : Return "Rpt_Party_Master.rpt"
            Case Rep_Supplier_Master : Return "Rpt_Supplier_Master.rpt"
            Case Rep_Vehicle_Master : Return "Rpt_Vehicle_Master.rpt"
            Case Rep_Field01_Master : Return "Rpt_Field01_Master.rpt"
            Case Rep_Field02_Master : Return "Rpt_Field02_Master.rpt"
            Case Rep_Field03_Master : Return "Rpt_Field03_Master.rpt"
            ' The portrait box chooses between two templates for the same report, and the Object
            ' from IIf is converted to the String result.
            Case Rep_Slip_Register : Return IIf(chkSlipRegisterIsPortrait.Checked, "Rpt_Slip_Register_Portrate.rpt", "Rpt_Slip_Register.rpt")
            Case Rep_Item_Wise_Summary : Return "Rpt_Item_Wise_Summary.rpt"
            Case Rep_Party_Wise_Summary : Return "Rpt_Party_Wise_Summary.rpt"
            Case Rep_Vehicle_No_Wise_Summary : Return "Rpt_Vehicle_No_Wise_Summary.rpt"
            Case Rep_Supplier_Wise_Summary : Return "Rpt_Supplier_Wise_Summary.rpt"
            Case Rep_Item_Party_Wise_Summary : Return "Rpt_Item_Party_Wise_Summary.rpt"
            Case Rep_Weight_Summary_Report : Return "Rpt_Weight_Summary.rpt"
            Case Rep_Multi_Wt_Slip_Register_Report : Return "Rpt_Multi_Wt_Slip_Register.rpt"
            Case Rep_Axel_Register_Report : Return "Rpt_Axel_Register.rpt"
            Case Rep_Bardan_Deduction_Report : Return "Rpt_Bardan_Deduction.rpt"
            Case Rep_Price_Amount_Report : Return "Rpt_Price_Amount.rpt"
            Case Rep_Supplier_Wt_Deduction_Report : Return "Rpt_Supplier_Wt_Deduction.rpt"
            Case Rep_Tea_Leaf_Deduction_Report : Return "Rpt_Tea_Leaf_Deduction.rpt"
            Case Rep_Slip_Register_Cus : Return "Rpt_Slip_Register_Customize.rpt"
            Case Rep_Audit_Edited_Reprots : Return "Rpt_Audit_Edited.rpt"
            Case Rep_Audit_Deleted_Reprots : Return "Rpt_Audit_Deleted.rpt"
            Case Rep_Engineer_Feedback : Return "Rpt_Engineer_Feedback.rpt"
            Case Rep_Deleted_Slip_Register : Return "Rpt_Deleted_Slip_Register.rpt"
            Case Rep_Anti_theft_Report : Return "Rpt_Anti_Theft.rpt"
            Case Rep_Account_Report : Return "Rpt_Account_Ledger.rpt"
            Case Rep_Invoice_Register : Return "Rpt_Invoice_Register.rpt"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' The rows of the selected report. Masters and slip registers use the export query
    ''' (Get_Query_With_Filter); the account ledger is built in tmpAccount_Report first; the other
    ''' reports are queried by Get_Report_Query. Nothing when there is no query or the ledger
    ''' could not be built.
    ''' </summary>
    Private Function Get_Report_Data() As DataTable
        ' The parameter list starts empty and is filled as name, value pairs only by
        ' Get_Report_Query.
        Dim lstParam As New List(Of Object)
        Dim sSelectQuery As String = Get_Query_With_Filter()
        If sSelectQuery <> "" Then
            Dim dsRep As New DataSet
            ' A non-empty export query takes precedence over every other path, and the rows come
            ' back in the table named "tbl".
            dsRep = clsConnection.FillDataTable(sSelectQuery, "tbl", dsRep, 3, True)
            Return dsRep.Tables("tbl")
        End If

        ' The ledger rows must exist in tmpAccount_Report before Get_Report_Query selects from
        ' that table, so the build runs first and a failed build stops the report.
        If sReportName = Rep_Account_Report Then
            Dim blnDone As Boolean
            If chkSummary_Reports_With_Detail.Checked Then
                blnDone = Generate_Account_Report_With_Details()
            Else
                blnDone = Generate_Account_Summary_Report()
            End If
            If blnDone = False Then Return Nothing
        End If

        sSelectQuery = Get_Report_Query(lstParam)
        If sSelectQuery = "" Then Return Nothing
        ' The pairs collected while building the query are passed as one flat array matching the
        ' @p names in the text.
        Return ModSlip_Sql.Get_Table(sSelectQuery, lstParam.ToArray())
    End Function

    ''' <summary>
    ''' The query of a report that has no export query, with its filter values as @p parameters
    ''' added to lstParam (name, value, name, value ...). Summaries list one row per group with the
    ''' ticket count and weight sums, or each ticket under its group when "with detail" is ticked.
    ''' </summary>
    Private Function Get_Report_Query(ByVal lstParam As List(Of Object)) As String
        Dim sCond As String = ""
        Dim sGroup As String = ""
        Dim sCols As String = ""
        Dim sOrder As String = " Order By A.Ticket_No "

        ' Grouped summaries set sGroup, the deduction and price reports set sCols, and every other
        ' report leaves both empty and is handled by its own branch below.
        Select Case sReportName
            Case Rep_Item_Wise_Summary : sGroup = "A.Item_Name"
            Case Rep_Party_Wise_Summary : sGroup = "A.Party_Name"
            Case Rep_Vehicle_No_Wise_Summary : sGroup = "A.Vehicle_No"
            Case Rep_Supplier_Wise_Summary : sGroup = "A.Supplier_Name"
            Case Rep_Item_Party_Wise_Summary : sGroup = "A.Item_Name, A.Party_Name"
            Case Rep_Weight_Summary_Report
                ' The date type index is clamped to 0..2 before Choose, so for example an index of
                ' -1 groups by GrossDate and an index of 5 groups by Net_Date.
                sGroup = Choose(Math.Max(0, Math.Min(2, cmbDate_type.SelectedIndex)) + 1, "A.GrossDate", "A.TareDate", "A.Net_Date")
            Case Rep_Bardan_Deduction_Report : sCols = "A.NetWt, A.Bardan_Qty, A.Bardan_Wt, A.Deduction_wt, A.Final_Weight_After_Deduction"
            Case Rep_Price_Amount_Report : sCols = "A.NetWt, A.Price, A.Amount"
            Case Rep_Supplier_Wt_Deduction_Report : sCols = "A.Supplier_Name, A.NetWt, A.Supplier_Wt, A.Supplier_Wt_Diffrent"
            Case Rep_Tea_Leaf_Deduction_Report : sCols = "A.NetWt, A.Rain_Leaf, A.Red_Leaf, A.Long_Leaf, A.Deduction_wt, A.Final_Weight_After_Deduction"
        End Select

        ' sGroup is used both in the select list and in the ordering, so "A.Item_Name,
        ' A.Party_Name" yields one row per item and party pair, sorted by item and then by party.
        If sGroup <> "" Then
            sCond = Get_Report_Filter(lstParam)
            If chkSummary_Reports_With_Detail.Checked Then
                Return " Select " & sGroup & ", A.Ticket_No, A.GrossWt, A.TareWt, A.NetWt From View_Slip_ALL As A Where " & sCond & " Order By " & sGroup & ", A.Ticket_No "
            End If
            ' Without detail, each group yields the ticket count and the sums of gross, tare and
            ' net weight.
            Return " Select " & sGroup & ", Count(A.Ticket_No) As No_Of_Ticket, Sum(A.GrossWt) As GrossWt, Sum(A.TareWt) As TareWt, Sum(A.NetWt) As NetWt " &
                   " From View_Slip_ALL As A Where " & sCond & " Group By " & sGroup & " Order By " & sGroup & " "
        End If

        If sCols <> "" Then
            sCond = Get_Report_Filter(lstParam)
            ' The report-specific columns follow four fixed ticket columns, and the rows are
            ' ordered by ticket number.
            Return " Select A.Ticket_No, A.Party_Name, A.Item_Name, A.Vehicle_No, " & sCols & " From View_Slip_ALL As A Where " & sCond & sOrder
        End If

        If sReportName = Rep_Axel_Register_Report Then
            sCond = Get_Report_Filter(lstParam)
            ' The inner join drops tickets that have no axle rows and repeats a ticket once per
            ' axle, ordered by ticket and then by Sr_No.
            Return " Select A.Ticket_No, A.Vehicle_No, A.Party_Name, A.Item_Name, B.Axel_No, B.Weight, B.Max_Wt " &
                   " From View_Slip_ALL As A Inner Join tblAxel_Weight As B On (A.Ticket_No = B.Ticket_No) Where " & sCond & " Order By A.Ticket_No, B.Sr_No "
        End If

        If sReportName = Rep_Audit_Edited_Reprots Or sReportName = Rep_Audit_Deleted_Reprots Then
            ' The audit type is always the first condition, so the Where below is never left
            ' empty.
            Add_Report_Filter(sCond, "Audit_Type = ?", lstParam, IIf(sReportName = Rep_Audit_Edited_Reprots, "Edited", "Deleted"))
            If DtpFrom.Checked Then Add_Report_Filter(sCond, "Audit_Date >= ? And Audit_Date < ?", lstParam, DtpFrom.Value.Date, DtpToDate.Value.Date.AddDays(1))
            ' The user filter compares the numeric code from the combo's SelectedValue, not the
            ' shown name.
            If cmbUserName.Text <> "ALL" Then Add_Report_Filter(sCond, "UserId = ?", lstParam, Val(cmbUserName.SelectedValue))
            Return " Select Audit_Code, Audit_Date, Audit_Time, Form_Name, UsrName, Field_Name, Old_Value, New_Value, Deleted_Data_String " &
                   " From View_Audit Where " & sCond & " Order By Audit_Code, Sr_No "
        End If

        If sReportName = Rep_Engineer_Feedback Then
            ' This report takes no filters and adds no parameters.
            Return " Select Feedback_Code, Engineer_Name, Problem, Solution, Feedback, Present_Person, Dt From tblEngineer_Feedback Order By Feedback_Code "
        End If

        If sReportName = Rep_Anti_theft_Report Then
            ' Both conditions here are optional, so the Where keyword is added only when at least
            ' one of them was set.
            If DtpFrom.Checked Then Add_Report_Filter(sCond, "A.Dt >= ? And A.Dt < ?", lstParam, DtpFrom.Value.Date, DtpToDate.Value.Date.AddDays(1))
            If cmbUserName.Text <> "ALL" Then Add_Report_Filter(sCond, "A.UserID = ?", lstParam, Val(cmbUserName.SelectedValue))
            Return " Select A.Entry_No, A.Wt, A.Dt, U.UsrName, A.File_Path_1, A.File_Path_2 From tblAnti_Theft As A " &
                   " Left Join tblUser_Master As U On (A.UserID = U.UsrCode) " & IIf(sCond = "", "", " Where " & sCond) & " Order By A.Entry_No "
        End If

        If sReportName = Rep_Invoice_Register Then
            If DtpFrom.Checked Then Add_Report_Filter(sCond, "A.Invoice_Date >= ? And A.Invoice_Date < ?", lstParam, DtpFrom.Value.Date, DtpToDate.Value.Date.AddDays(1))
            ' The party is matched by name through the join to tblParty_Master, because the
            ' invoice table holds only the party code.
            If cmbParty_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "P.Party_Name = ?", lstParam, cmbParty_Name.Text)
            Return " Select A.Challan_No, A.Invoice_Date, A.Ticket_No, A.Vehicle_No, P.Party_Name, A.Item_HSN_Code, A.Net_Wt, A.Rate, A.Net_Amount, " &
                   " A.CGST_Amount, A.SGST_Amount, A.IGST_Amount, A.Invoice_Amount From tblGST_Invoice As A " &
                   " Left Join tblParty_Master As P On (A.Party_Code = P.Party_Code) " & IIf(sCond = "", "", " Where " & sCond) & " Order By A.Challan_No "
        End If

        If sReportName = Rep_Account_Report Then
            ' Only the rows of the current user are read back from the shared temporary table.
            Add_Report_Filter(sCond, "UserID = ?", lstParam, UsrRegister.ModVariable.UserID)
            Return " Select Vou_Type, Vou_No, Vou_Date, Ref_No, Description, Cr_Amount, Dr_Amount, Remarks From tmpAccount_Report Where " & sCond &
                   " Order By Master_Code, Vou_Date, AR_Code "
        End If

        ' An unknown report returns "", which makes Get_Report_Data return Nothing, so ShowReport
        ' stops without a message.
        Return ""
    End Function

    ''' <summary>
    ''' The Where condition on View_Slip_ALL (as A) from the filter controls, by the same rules as
    ''' the slip register query: "ALL" or an empty box adds nothing, a checked date range applies to
    ''' the column of the date type, the lists of the multi filter apply while their combo is "ALL".
    ''' </summary>
    Private Function Get_Report_Filter(ByVal lstParam As List(Of Object)) As String
        Dim sCond As String = ""
        ' Starting with the deleted flag keeps sCond non-empty, which the Where clauses of
        ' Get_Report_Query and the plain " And " appends for the ticket status both rely on.
        Add_Report_Filter(sCond, "A.Is_Deleted = ?", lstParam, False)

        If cmbParty_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Party_Name = ?", lstParam, cmbParty_Name.Text)
        If cmbSupplier.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Supplier_Name = ?", lstParam, cmbSupplier.Text)
        If cmbItem_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Item_Name = ?", lstParam, cmbItem_Name.Text)
        If cmbVehicleName.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Vehicle_No = ?", lstParam, cmbVehicleName.Text)
        If cmb_Field01_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Field01_Name = ?", lstParam, cmb_Field01_Name.Text)
        If cmb_Field02_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Field02_Name = ?", lstParam, cmb_Field02_Name.Text)
        If cmb_Field03_Name.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Field03_Name = ?", lstParam, cmb_Field03_Name.Text)
        If cmbUserName.Text <> "ALL" Then Add_Report_Filter(sCond, "A.UserId = ?", lstParam, Val(cmbUserName.SelectedValue))
        ' The weighbridge id is compared with the combo's text, not with a selected value.
        If cmbWB_Type.Text <> "ALL" Then Add_Report_Filter(sCond, "A.Wb_Id = ?", lstParam, cmbWB_Type.Text)
        If blnActive_InOut_Entry_Facility And cmbInOut_Type.Text <> "ALL" Then Add_Report_Filter(sCond, "A.InOut_Type_Code = ?", lstParam, Val(cmbInOut_Type.SelectedValue))
        ' The payment mode is matched by the combo's position, so the order of its items must
        ' match the stored mode values.
        If sReportName = Rep_Party_Wise_Summary And Not IsDisable_Payment_Mode And cmbPayment_Mode.Text <> "ALL" Then
            Add_Report_Filter(sCond, "A.PaymentMode = ?", lstParam, cmbPayment_Mode.SelectedIndex)
        End If

        ' A checked list narrows a column only while its single-value combo is "ALL"; the user
        ' list has no visibility flag to check.
        If blnActive_Malty_Filter_In_Reports Then
            If cmbParty_Name.Text = "ALL" And bln_Party_IsVisible Then Add_Checked_Filter(sCond, "A.Party_Name", Lst_Party, lstParam)
            If cmbSupplier.Text = "ALL" And bln_Supplier_IsVisible Then Add_Checked_Filter(sCond, "A.Supplier_Name", Lst_Supp, lstParam)
            If cmbItem_Name.Text = "ALL" And bln_Item_IsVisible Then Add_Checked_Filter(sCond, "A.Item_Name", Lst_Product, lstParam)
            If cmbVehicleName.Text = "ALL" And bln_Vehicle_IsVisible Then Add_Checked_Filter(sCond, "A.Vehicle_No", Lst_Vehicle, lstParam)
            If cmb_Field01_Name.Text = "ALL" And bln_Field01_IsVisible Then Add_Checked_Filter(sCond, "A.Field01_Name", Lst_Field01, lstParam)
            If cmb_Field02_Name.Text = "ALL" And bln_Field02_IsVisible Then Add_Checked_Filter(sCond, "A.Field02_Name", Lst_Field02, lstParam)
            If cmb_Field03_Name.Text = "ALL" And bln_Field03_IsVisible Then Add_Checked_Filter(sCond, "A.Field03_Name", Lst_Field03, lstParam)
            If cmbUserName.Text = "ALL" Then Add_Checked_Filter(sCond, "A.UserId", Lst_User, lstParam)
        End If

        If DtpFrom.Checked = True And DtpFrom_Time.Checked = True Then
            ' One continuous span from the from-date and time to the to-date and time.
            Dim sCol As String = Choose(Math.Max(0, Math.Min(3, cmbDate_type.SelectedIndex)) + 1, "A.GrossDate_T", "A.TareDate_T", "A.Net_Date_T", "A.EntryDate")
            Add_Report_Filter(sCond, sCol & " >= ? And " & sCol & " <= ?", lstParam, DtpFrom.Value.Date.Add(DtpFrom_Time.Value.TimeOfDay), DtpToDate.Value.Date.Add(DtpTo_time.Value.TimeOfDay))
        Else
            ' With no time box checked, a date type outside 0..3 adds no date condition at all.
            If DtpFrom.Checked = True And cmbDate_type.SelectedIndex >= 0 And cmbDate_type.SelectedIndex <= 3 Then
                ' The entry date holds the time as well, so its range runs to the start of the next day.
                Dim sCol As String = Choose(cmbDate_type.SelectedIndex + 1, "A.GrossDate", "A.TareDate", "A.Net_Date", "A.EntryDate")
                ' The upper bound is the day after the to-date with a strict <, so the whole
                ' to-date is included.
                Add_Report_Filter(sCond, sCol & " >= ? And " & sCol & " < ?", lstParam, DtpFrom.Value.Date, DtpToDate.Value.Date.AddDays(1))
            End If
            If DtpFrom_Time.Checked = True And cmbTime_type.SelectedIndex >= 0 Then
                ' The same time window on every day, compared as HH:mm:ss text.
                Dim sCol As String = Choose(Math.Min(2, cmbTime_type.SelectedIndex) + 1, "A.GrossTime", "A.TareTime", "A.Net_Time")
                Add_Report_Filter(sCond, sCol & " >= ? And " & sCol & " <= ?", lstParam, Format(DtpFrom_Time.Value, "HH:mm:ss"), Format(DtpTo_time.Value, "HH:mm:ss"))
            End If
        End If

        ' The slip range applies only when both ends are filled, and Val turns text that is not a
        ' number into 0.
        If txtFromSlipNo.Text <> "" And txtToSlipNo.Text <> "" Then
            Add_Report_Filter(sCond, "A.Ticket_No >= ? And A.Ticket_No <= ?", lstParam, Val(txtFromSlipNo.Text), Val(txtToSlipNo.Text))
        End If
        If txtField04.Text <> "" Then Add_Report_Filter(sCond, "A.Field04_Name = ?", lstParam, txtField04.Text)
        If txtField05.Text <> "" Then Add_Report_Filter(sCond, "A.Field05_Name = ?", lstParam, txtField05.Text)
        If txtField06.Text <> "" Then Add_Report_Filter(sCond, "A.Field06_Name = ?", lstParam, txtField06.Text)
        ' The piece count is matched with the box text as the parameter value.
        If txtPcs.Text <> "" Then Add_Report_Filter(sCond, "A.Pcs = ?", lstParam, txtPcs.Text)

        If cmb_Ticket_Status.Text <> "ALL" Then
            ' Index 0 keeps tickets with a net weight and index 1 keeps those without one; any
            ' other index adds nothing.
            If cmb_Ticket_Status.SelectedIndex = 0 Then sCond = sCond & " And A.NetWt <> 0 "
            If cmb_Ticket_Status.SelectedIndex = 1 Then sCond = sCond & " And A.NetWt = 0 "
        End If
        Return sCond
    End Function

    ''' <summary>
    ''' Adds " And sExpr" to sCond, each ? of sExpr becoming the next @p parameter with its value.
    ''' </summary>
    Private Sub Add_Report_Filter(ByRef sCond As String, ByVal sExpr As String, ByVal lstParam As List(Of Object), ByVal ParamArray oValues() As Object)
        For Each oValue As Object In oValues
            ' Each parameter takes two entries in lstParam, so half its count is the next free
            ' number: with 4 entries, the next name is @p2.
            Dim sName As String = "@p" & (lstParam.Count \ 2)
            ' Each value replaces the first remaining ?, so sExpr must hold exactly one ? per
            ' value, in the same order as the values.
            Dim iAt As Integer = sExpr.IndexOf("?")
            sExpr = sExpr.Substring(0, iAt) & sName & sExpr.Substring(iAt + 1)
            lstParam.Add(sName)
            lstParam.Add(oValue)
        Next
        ' For example, an empty sCond with "A.Dt >= ? And A.Dt < ?" and two values becomes " A.Dt
        ' >= @p0 And A.Dt < @p1 "; a non-empty sCond gets " And " before the new expression.
        sCond = IIf(sCond = "", "", sCond & " And ") & " " & sExpr & " "
    End Sub

    ''' <summary>
    ''' sCol In (...) with the values of the checked items of a multi filter list: the shown name,
    ''' or for the user list its code. Nothing is added when no item is checked.
    ''' </summary>
    Private Sub Add_Checked_Filter(ByRef sCond As String, ByVal sCol As String, ByVal Lst As CheckedListBox, ByVal lstParam As List(Of Object))
        Dim lstValue As New List(Of Object)
        For Each dr As DataRowView In Lst.CheckedItems
            ' The user list is recognised by reference, and its codes go through Val so they
            ' compare as numbers with A.UserId.
            If Lst Is Lst_User Then
                lstValue.Add(Val(dr(Lst.ValueMember).ToString))
            Else
                lstValue.Add(dr(Lst.DisplayMember).ToString)
            End If
        Next
        ' With no item checked nothing is added, so that list does not narrow the rows.
        If lstValue.Count = 0 Then Exit Sub
        ' One ? per checked value, for example three checked items give "?, ?, ?", which become
        ' three consecutive @p names in Add_Report_Filter.
        Dim sMarks As String = String.Join(", ", Enumerable.Repeat("?", lstValue.Count))
        Add_Report_Filter(sCond, sCol & " In ( " & sMarks & " )", lstParam, lstValue.ToArray())
    End Sub

End Class
End Namespace
