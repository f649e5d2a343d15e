Imports UsrRegister
Imports System.IO
Imports System.Data.SqlClient

Namespace ZenmeVo
Partial Public Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The saved reports (tblQuery_Report), read when the tree is filled.
    ''' </summary>
    Private DsReport As New DataSet

    ' Report flag columns of tblQuery_Report and the design check boxes that show them.
    Private Function Report_Flags() As Dictionary(Of String, CheckBox)
        ' Pairs each flag column of tblQuery_Report with its design check box. Loading a report,
        ' saving and importing all walk this map, so a flag added here is read, written and
        ' imported without further changes. Each call builds a new dictionary. The SQL parameters
        ' are matched by name, so the Insert column list and its @ list only need to hold the same
        ' keys.
        Return New Dictionary(Of String, CheckBox) From {
            {"IsDt", chkIsDt}, {"IsTime", chkIsTime}, {"IsParty", chkIsParty}, {"IsSupplier", chkIsSupplier},
            {"IsItem", chkIsItem}, {"IsVehicle", chkIsVehicle}, {"IsField01", chkIsField01}, {"IsField02", chkIsField02},
            {"IsField03", chkIsField03}, {"IsField04", chkIsField04}, {"IsField05", chkIsField05}, {"IsField06", chkIsField06},
            {"IsPcs", chkIsPcs}, {"IsTicket_No", chkIsTicket_No}, {"IsPayMode", chkIsPayMode}, {"IsTicket_Status", chkIsTicket_Status},
            {"IsUser", chkIsUser}, {"IsBatch", chkIsBatch}, {"IsAudit", chkIsAudit}, {"IsExport", chkIsExport}}
    End Function

    ''' <summary>
    ''' Load reads the settings first, because FillComboBox and the tree rights check depend on the
    ''' flags set here.
    ''' </summary>
    Private Sub FrmQuery_Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Each of these flags is on only when its setting compares equal to 1, with "0" passed
            ' as the default.
            blnActive_Report_Filter_Fill_From_Slip_Entry = IIf(GetSettingValues("Active_Report_Filter_Fill_From_Slip_Entry", "0") = 1, True, False)
            blnActive_Time_Filter = IIf(GetSettingValues("Active_Time_Filter", "0") = 1, True, False)
            blnActive_Manual_Entry_Indication_In_Reports = IIf(GetSettingValues("Active_Manual_Entry_Indication_In_Reports", "0") = 1, True, False)
            ' The export format value is stored as read, with "0" as the default.
            iData_Export_Format_Type = GetSettingValues("Export_Format", "0")

            ' Only an administrator may switch to design mode.
            opsReport_Design.Visible = (iUserType = UserType.Administrator)
            ' The handler is called directly because checking View may not raise
            ' opsReport_Design.CheckedChanged. The call brings the group panels into line with the
            ' option buttons either way.
            opsReport_View.Checked = True
            opsReport_Design_CheckedChanged(opsReport_Design, EventArgs.Empty)

            ' Order matters here. The combos are filled first, the tree then reloads DsReport, and
            ' Visible_Filter runs last on the check boxes' current states, because no report has
            ' been selected yet.
            FillComboBox()
            Fill_Report_Tree()
            Visible_Filter()
        Catch ex As Exception
            ' A failure is only logged, so the form stays open with whatever was filled before the
            ' error.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every filter list and sets each one to its starting choice.
    ''' </summary>
    Private Sub FillComboBox()
        ' Each row holds the combo name, the master table, the display column and the code column.
        ' Row i belongs to aCombo(i), so both arrays must keep the same order. The loop never
        ' reads column 0.
        Dim aName(,) As String = {{"cmbItem_Name", "tblItem_Master", "Item_Name", "Item_Code"}, {"cmbVehicleName", "tblVehicle_Master", "Vehicle_No", "Vehicle_Code"},
                                  {"cmbParty_Name", "tblParty_Master", "Party_Name", "Party_Code"}, {"cmbSupplier", "tblSupplier_Master", "Supplier_Name", "Supplier_Code"},
                                  {"cmb_Field01_Name", "tblField01", "Field01_Name", "Field01_Code"}, {"cmb_Field02_Name", "tblField02", "Field02_Name", "Field02_Code"},
                                  {"cmb_Field03_Name", "tblField03", "Field03_Name", "Field03_Code"}}
        Dim aCombo() As ComboBox = {cmbItem_Name, cmbVehicleName, cmbParty_Name, cmbSupplier, cmb_Field01_Name, cmb_Field02_Name, cmb_Field03_Name}
        For i As Integer = 0 To aCombo.Length - 1
            ' As in the analysis reports: names from past slips, or the whole master.
            If blnActive_Report_Filter_Fill_From_Slip_Entry = True Then
                ' In this mode the lists hold the distinct non-null values of the display column
                ' in View_Slip_ALL, with no code column.
                clsConnection.FillCombo_Distinct(aCombo(i), "View_Slip_ALL", aName(i, 2), " " & aName(i, 2) & " Is Not NULL ", clsConnection.DB.Comp, False, True, aName(i, 2))
            Else
                ' Here the lists come from the master table, using its name and code columns and
                ' skipping rows whose name is Null.
                clsConnection.FillCombo_New(aCombo(i), aName(i, 1), aName(i, 2), aName(i, 3), " " & aName(i, 2) & " Is Not NULL ", clsConnection.DB.Comp, False, True, aName(i, 2))
            End If
            ' The text is set after filling, so every combo starts on "ALL" whatever its list
            ' holds.
            aCombo(i).Text = "ALL"
        Next

        clsConnection.FillCombo_New(cmbUserName, "tblUser_Master", "UsrName", "UsrCode", "", clsConnection.DB.Comp, False, True, "UsrName")
        cmbUserName.Text = "ALL"
        ' The In/Out and weighbridge lists are filled only when their facility is active.
        ' cmbWB_Type is still set to "ALL" in either case.
        If blnActive_InOut_Entry_Facility = True Then Fill_In_Out_Type(cmbInOut_Type, True, False)
        If blnActive_Second_Weighbridge_Facility = True Then clsConnection.FillCombo_New(cmbWB_Type, "tblWB", "WB_Name", "WB_Code", "", clsConnection.DB.Comp, False, True, "")
        cmbWB_Type.Text = "ALL"

        ' Get_Query_Fileter takes the index as the code: ticket status 0 complete, 1 pending;
        ' payment mode 0 cash, 1 credit; "ALL" is last.
        cmb_Ticket_Status.Items.Clear()
        cmb_Ticket_Status.Items.AddRange(New Object() {Ticket_Type.Complete, Ticket_Type.Pending, "ALL"})
        ' Index 2 is the "ALL" item added just above.
        cmb_Ticket_Status.SelectedIndex = 2
        cmbPayment_Mode.Items.Clear()
        cmbPayment_Mode.Items.AddRange(New Object() {"Cash", "Credit/On Ac", "ALL"})
        cmbPayment_Mode.SelectedIndex = 2
        cmbDate_type.Items.Clear()
        cmbDate_type.Items.AddRange(New Object() {Date_Type.Gross_Date, Date_Type.Tare_Date, Date_Type.Net_Date, Date_Type.Entry_Date})
        ' Index 0 selects Gross_Date. The time list below likewise starts on Gross_Time.
        cmbDate_type.SelectedIndex = 0
        cmbTime_type.Items.Clear()
        cmbTime_type.Items.AddRange(New Object() {Time_Type.Gross_Time, Time_Type.Tare_Time, Time_Type.Net_Time})
        cmbTime_type.SelectedIndex = 0
        cmbView_Both_Export.Items.Clear()
        ' The items go in as View, Both, Export. Visible_Filter compares SelectedIndex with these
        ' enum values, and save and load store and restore the index. Because of this, the item
        ' order must match the enum.
        cmbView_Both_Export.Items.AddRange(New Object() {View_Both_Export.View, View_Both_Export.Both, View_Both_Export.Export})
        cmbView_Both_Export.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds the tree as the rights form does (same node texts), then, when reports need rights and
    ''' the user is no administrator, keeps only the reports granted in tblUser_Query_Report_Right.
    ''' </summary>
    Private Sub Fill_Report_Tree()
        ' Rebuilds the report tree and reloads DsReport, which TrvReports_AfterSelect and
        ' btnImport_Design_Click later read.
        Try
            DsReport.Tables.Clear()
            ' The rows are ordered by Rep_SrNo, but the tree's node order comes from the rights
            ' form, not from this table.
            DsReport = clsConnection.FillDataTable(" Select * From tblQuery_Report Order By Rep_SrNo", "tbl", DsReport, 3, True)

            ' The rights form is created only to borrow its filled tree. The root and its children
            ' are copied by Name and Text, and the form is then disposed.
            Dim oRights As New FrmQuery_Reports_Rights
            oRights.Fill_Reports_Right()
            TrvReports.Nodes.Clear()
            TrvReports.ImageList = ImgList
            ' Image 8 is used for the root. Children use 5 when unselected and 6 when selected.
            ' TrvReports_AfterSelect reads each child's Name as its RepCode.
            TrvReports.Nodes.Add(oRights.TrvRight.Nodes(0).Name, oRights.TrvRight.Nodes(0).Text, 8, 8)
            For Each oNode As TreeNode In oRights.TrvRight.Nodes(0).Nodes
                TrvReports.Nodes(0).Nodes.Add(oNode.Name, oNode.Text, 5, 6)
            Next
            oRights.Dispose()

            ' The filtering applies only when report rights are switched on and the user is not an
            ' administrator. Everyone else sees every copied node.
            If bln_Is_Reports_Require And iUserType <> UserType.Administrator Then
                Dim DsRight As New DataSet
                DsRight = clsConnection.FillDataTable(" Select * From tblUser_Query_Report_Right ", "tbl", DsRight, 3, True)
                Dim dv As New DataView(DsRight.Tables(0))
                ' Single quotes in the parent text are doubled so the text stays a valid RowFilter
                ' literal.
                Dim sUser As String = " CoCode = " & CoCode & " And User_Code = " & UserID & " And Parent_Reports = '" & TrvReports.Nodes(0).Text.Replace("'", "''") & "' "
                ' The loop walks backwards because Remove shifts later indexes. With nodes A, B,
                ' C, removing A going forward would move B to index 0, and the loop would then
                ' skip it.
                For i As Integer = TrvReports.Nodes(0).Nodes.Count - 1 To 0 Step -1
                    dv.RowFilter = sUser & " And Reports_Name = '" & TrvReports.Nodes(0).Nodes(i).Text.Replace("'", "''") & "' "
                    ' A report with no matching right row for this company, user and parent is
                    ' dropped from the tree.
                    If dv.Count = 0 Then TrvReports.Nodes(0).Nodes(i).Remove()
                Next
                DsRight = Nothing
            End If
            TrvReports.ExpandAll()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' The root node has no Parent and carries no report, so selecting it changes nothing.
            If e.Node.Parent Is Nothing Then Exit Sub
            Dim dv As New DataView(DsReport.Tables(0))
            ' Val turns a non-numeric node name into 0, which is expected to match no row. The
            ' next line then exits.
            dv.RowFilter = "RepCode = " & Val(e.Node.Name)
            If dv.Count = 0 Then Exit Sub
            Dim r As DataRow = dv(0).Row

            txtRepCode.Text = r("RepCode").ToString
            txtReport_Name.Text = r("Report_Name").ToString
            txtRep_SrNo.Text = r("Rep_SrNo").ToString
            txtQuery_String.Text = r("Query_String").ToString
            txtWhere_String.Text = r("Where_String").ToString
            txtOrder_By.Text = r("Order_By_String").ToString
            For Each oFlag In Report_Flags()
                ' A DBNull flag leaves its box unchecked. Any non-zero stored value checks it.
                oFlag.Value.Checked = Not IsDBNull(r(oFlag.Key)) AndAlso CBool(r(oFlag.Key))
            Next
            chkIsExport_Header.Checked = Not IsDBNull(r("IsExport_Header")) AndAlso CBool(r("IsExport_Header"))
            ' A DBNull value becomes "" and Val returns 0, so the report falls back to index 0,
            ' the View item.
            cmbView_Both_Export.SelectedIndex = Val(r("View_Both_Export").ToString)

            ' sReportName names the template file for the design button. Delete clears it.
            sReportName = r("Report_Name").ToString
            lblHeading.Text = e.Node.Text
            ' The filters are refreshed from the flags just loaded.
            Visible_Filter()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the filters the selected report asks for; Get_Query_Fileter uses only visible ones.
    ''' View, Export or both follow the report's View_Both_Export.
    ''' </summary>
    Private Sub Visible_Filter()
        ' The date range also appears for audit reports, not only for those with the date flag.
        Show_Filter(chkIsDt.Checked Or chkIsAudit.Checked, lblFromDate, DtpFrom, lblToDate, DtpToDate, lblDate_Type, cmbDate_type)
        Show_Filter(chkIsTime.Checked, lblFrom_Time, DtpFrom_Time, lblTo_Time, DtpTo_time, lblTime_type, cmbTime_type)
        Show_Filter(chkIsParty.Checked, lblParty, cmbParty_Name)
        Show_Filter(chkIsSupplier.Checked, lblSupplier, cmbSupplier)
        Show_Filter(chkIsItem.Checked, lblItem, cmbItem_Name)
        Show_Filter(chkIsVehicle.Checked, lblvihecleName, cmbVehicleName)
        Show_Filter(chkIsField01.Checked, lbl_Field01_Name, cmb_Field01_Name)
        Show_Filter(chkIsField02.Checked, lbl_Field02_Name, cmb_Field02_Name)
        Show_Filter(chkIsField03.Checked, lbl_Field03_Name, cmb_Field03_Name)
        Show_Filter(chkIsField04.Checked, lblField04, txtField04)
        Show_Filter(chkIsField05.Checked, lblField05, txtField05)
        Show_Filter(chkIsField06.Checked, lblField06, txtField06)
        Show_Filter(chkIsPcs.Checked, lblPcs, txtPcs)
        Show_Filter(chkIsTicket_No.Checked, lblFronSlipNo, txtFromSlipNo, lblToSlipNo, txtToSlipNo)
        Show_Filter(chkIsTicket_Status.Checked, lblTicket_Status, cmb_Ticket_Status)
        Show_Filter(chkIsPayMode.Checked, lblPayment_Mode, cmbPayment_Mode)
        Show_Filter(chkIsUser.Checked, lblUserName, cmbUserName)
        Show_Filter(chkIsBatch.Checked, lblBatch, txtBatch_No)
        ' The weighbridge and In/Out filters follow the facility settings, not the report's own
        ' flags.
        Show_Filter(blnActive_Second_Weighbridge_Facility, lblWB_Type, cmbWB_Type)
        Show_Filter(blnActive_InOut_Entry_Facility, lblInOut_Type, cmbInOut_Type)
        ' With the items ordered to match the enum, View hides Export, Export hides View, and Both
        ' equals neither value, so both buttons show.
        btnView.Visible = cmbView_Both_Export.SelectedIndex <> View_Both_Export.Export
        btnExport.Visible = cmbView_Both_Export.SelectedIndex <> View_Both_Export.View
        ' The export-header option shows only when export is offered.
        chkIsExport_Header.Visible = btnExport.Visible
    End Sub

    ''' <summary>
    ''' Sets the same visibility on every control passed in, such as a label together with its
    ''' input.
    ''' </summary>
    Private Sub Show_Filter(ByVal blnVisible As Boolean, ByVal ParamArray aCtrl() As Control)
        For Each oCtrl As Control In aCtrl
            oCtrl.Visible = blnVisible
        Next
    End Sub

    Private Sub opsReport_Design_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opsReport_Design.CheckedChanged
        grpDesingMode.Visible = opsReport_Design.Checked
        grpReport_View.Visible = Not opsReport_Design.Checked
        ' The group being shown is brought to the front so that it draws over the other one.
        If opsReport_Design.Checked Then grpDesingMode.BringToFront() Else grpReport_View.BringToFront()
    End Sub

    Private Sub btnSave_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Report.Click
        Try
            ' A name and a query are required. The other strings may be empty.
            If txtReport_Name.Text.Trim = "" Then MsgBox("Enter Report Name.") : txtReport_Name.Focus() : Exit Sub
            If txtQuery_String.Text.Trim = "" Then MsgBox("Enter Query String.") : txtQuery_String.Focus() : Exit Sub

            Dim Cmd As New SqlCommand
            Dim sFlag As String = String.Join(", ", Report_Flags().Keys)
            ' A blank or zero RepCode means a new report, which is inserted. Any other value
            ' updates that row.
            If Val(txtRepCode.Text) = 0 Then
                Cmd.CommandText = " Insert Into tblQuery_Report (Report_Name, Rep_SrNo, Query_String, Where_String, Order_By_String, " & sFlag & ", View_Both_Export, IsExport_Header, CoCode, YearID, UserID, EntryDate) " &
                                  " Values (@Report_Name, @Rep_SrNo, @Query_String, @Where_String, @Order_By_String, @" & String.Join(", @", Report_Flags().Keys) & ", @View_Both_Export, @IsExport_Header, @CoCode, @YearID, @UserID, @Date) "
                ' CoCode and YearID are written only on insert. An update leaves them as they
                ' were.
                Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                Cmd.Parameters.AddWithValue("@YearID", YearID)
            Else
                Cmd.CommandText = " Update tblQuery_Report Set Report_Name = @Report_Name, Rep_SrNo = @Rep_SrNo, Query_String = @Query_String, Where_String = @Where_String, Order_By_String = @Order_By_String, " &
                                  String.Join(", ", Report_Flags().Keys.Select(Function(s) s & " = @" & s)) & ", View_Both_Export = @View_Both_Export, IsExport_Header = @IsExport_Header, UserID = @UserID, UpdateDate = @Date " &
                                  " Where RepCode = @RepCode "
                Cmd.Parameters.AddWithValue("@RepCode", Val(txtRepCode.Text))
            End If
            Cmd.Parameters.AddWithValue("@Report_Name", txtReport_Name.Text.Trim)
            ' Val and CInt turn a blank serial number into 0, and "12a" into 12.
            Cmd.Parameters.AddWithValue("@Rep_SrNo", CInt(Val(txtRep_SrNo.Text)))
            Cmd.Parameters.AddWithValue("@Query_String", txtQuery_String.Text)
            Cmd.Parameters.AddWithValue("@Where_String", txtWhere_String.Text)
            Cmd.Parameters.AddWithValue("@Order_By_String", txtOrder_By.Text)
            For Each oFlag In Report_Flags()
                Cmd.Parameters.AddWithValue("@" & oFlag.Key, oFlag.Value.Checked)
            Next
            ' Math.Max maps an unselected combo (-1) to 0.
            Cmd.Parameters.AddWithValue("@View_Both_Export", Math.Max(cmbView_Both_Export.SelectedIndex, 0))
            Cmd.Parameters.AddWithValue("@IsExport_Header", chkIsExport_Header.Checked)
            Cmd.Parameters.AddWithValue("@UserID", UserID)
            ' @Date fills EntryDate on an insert and UpdateDate on an update.
            Cmd.Parameters.AddWithValue("@Date", Now)
            Cmd.CommandType = CommandType.Text
            ' The tree is reloaded only when the command succeeds, so a new report becomes
            ' selectable.
            If clsConnection.Excute_SP(Cmd, 3, True) Then
                MsgBox("Report Saved Successfully.")
                Fill_Report_Tree()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete_Report.Click
        Try
            ' Only a report loaded from the tree has a RepCode, so nothing else can be deleted.
            If Val(txtRepCode.Text) = 0 Then MsgBox("Select Report From List.") : Exit Sub
            If MsgBox("Are You Sure To Delete Report " & txtReport_Name.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim Cmd As New SqlCommand(" Delete From tblQuery_Report Where RepCode = @RepCode ")
            Cmd.Parameters.AddWithValue("@RepCode", Val(txtRepCode.Text))
            If clsConnection.Excute_SP(Cmd, 3, True) Then
                txtRepCode.Clear() : txtReport_Name.Clear() : txtRep_SrNo.Clear()
                txtQuery_String.Clear() : txtWhere_String.Clear() : txtOrder_By.Clear()
                ' With sReportName cleared, the design button refuses to run until another report
                ' is selected.
                sReportName = ""
                Fill_Report_Tree()
                MsgBox("Report Deleted Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report template (Reports\Query_Report\name.frx) in the designer with the report's
    ''' data; a new template is saved on first design. Asks the day password once per opening.
    ''' </summary>
    Private Sub btnDesing_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesing_Report.Click
        Try
            If sReportName = "" Then MsgBox("Select Report From List.") : Exit Sub
            ' Once the password is accepted, the flag stays true and later designs skip the
            ' prompt.
            If blnFrx_is_verifyed_with_today_password = False Then
                Dim ofrm As New FrmAskPassword_Only
                ' Today_Pass supplies the expected password. blPassAuthorise holds the result.
                ofrm.sPassword = Today_Pass()
                ofrm.ShowDialog()
                blnFrx_is_verifyed_with_today_password = ofrm.blPassAuthorise
                ofrm.Dispose()
                If blnFrx_is_verifyed_with_today_password = False Then Exit Sub
            End If

            ' CreateDirectory does nothing if the folder already exists.
            Directory.CreateDirectory(sReport_Path)
            ' The path is built by plain concatenation, so sReport_Path must end with a separator.
            ' For example, "Reports\Query_Report\" and "Daily" give
            ' "Reports\Query_Report\Daily.frx".
            Dim sFile As String = sReport_Path + sReportName + ".frx"
            ' Only the saved Where text is used, not the form's filters. For example, query
            ' "Select * From T", where "A = 1" and order "B" give "Select * From T Where A = 1
            ' Order By B".
            sQry = txtQuery_String.Text & IIf(txtWhere_String.Text = "", "", " Where " & txtWhere_String.Text) & IIf(txtOrder_By.Text = "", "", " Order By " & txtOrder_By.Text)
            Dim oDs As New DataSet
            oDs = clsConnection.FillDataTable(sQry, "tbl", oDs, 3, True)
            Dim report As New FastReport.Report()
            ' The data is registered under the table name "tbl" and enabled, so the designer lists
            ' it as a data source.
            report.RegisterData(oDs)
            report.GetDataSource("tbl").Enabled = True
            ' When no template exists yet, the designer opens on an empty report.
            If File.Exists(sFile) Then report.Load(sFile)
            ' The parameters are set after loading, so the designer sees current values. The
            ' returned Boolean is ignored.
            Set_Report_Parameter(report)
            report.Design()
            ' Save runs after Design returns and only when no file existed, which creates the
            ' template on first use.
            If File.Exists(sFile) = False Then report.Save(sFile)
            report.Dispose()
            oDs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads back Query_Report_XML\Query_Report.xml written by Export: a report of the same name
    ''' is updated, any other is added.
    ''' </summary>
    Private Sub btnImport_Design_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport_Design.Click
        ' The button is disabled during the import, and Finally enables it again.
        btnImport_Design.Enabled = False
        Try
            Dim sFile As String = Application.StartupPath & "\Query_Report_XML\Query_Report.xml"
            ' Exit Try skips the rest of the block, but Finally still runs.
            If File.Exists(sFile) = False Then MsgBox("File Not Found : " & sFile) : Exit Try
            If MsgBox("Are You Sure To Import Reports From File ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Try
            Dim dsImport As New DataSet
            ' ReadXml infers the schema from the file. Only the first table is imported.
            dsImport.ReadXml(sFile)
            If dsImport.Tables.Count = 0 Then MsgBox("Report Not Found In File.") : Exit Try

            ' Names are matched against DsReport as it was last loaded. If a new name appears
            ' twice in the file, both rows therefore take the Insert path.
            Dim dvOld As New DataView(DsReport.Tables(0))
            Dim iCount As Integer = 0
            For Each r As DataRow In dsImport.Tables(0).Rows
                dvOld.RowFilter = "Report_Name = '" & r("Report_Name").ToString.Replace("'", "''") & "'"
                Dim Cmd As New SqlCommand
                If dvOld.Count = 0 Then
                    Cmd.CommandText = " Insert Into tblQuery_Report (Report_Name, Rep_SrNo, Query_String, Where_String, Order_By_String, " & String.Join(", ", Report_Flags().Keys) & ", View_Both_Export, IsExport_Header, CoCode, YearID, UserID, EntryDate) " &
                                      " Values (@Report_Name, @Rep_SrNo, @Query_String, @Where_String, @Order_By_String, @" & String.Join(", @", Report_Flags().Keys) & ", @View_Both_Export, @IsExport_Header, @CoCode, @YearID, @UserID, @Date) "
                Else
                    ' The update finds the row by name and leaves Report_Name, CoCode and YearID
                    ' unchanged. The @CoCode and @YearID values added below are not referenced by
                    ' this text.
                    Cmd.CommandText = " Update tblQuery_Report Set Rep_SrNo = @Rep_SrNo, Query_String = @Query_String, Where_String = @Where_String, Order_By_String = @Order_By_String, " &
                                      String.Join(", ", Report_Flags().Keys.Select(Function(s) s & " = @" & s)) & ", View_Both_Export = @View_Both_Export, IsExport_Header = @IsExport_Header, UserID = @UserID, UpdateDate = @Date " &
                                      " Where Report_Name = @Report_Name "
                End If
                Cmd.Parameters.AddWithValue("@Report_Name", r("Report_Name").ToString)
                ' A missing or Null serial number reads as "" and is stored as 0.
                Cmd.Parameters.AddWithValue("@Rep_SrNo", CInt(Val(Xml_Value(r, "Rep_SrNo"))))
                Cmd.Parameters.AddWithValue("@Query_String", Xml_Value(r, "Query_String"))
                Cmd.Parameters.AddWithValue("@Where_String", Xml_Value(r, "Where_String"))
                Cmd.Parameters.AddWithValue("@Order_By_String", Xml_Value(r, "Order_By_String"))
                For Each sFlag As String In Report_Flags().Keys
                    ' A flag is true only when its text is "true" in any letter case. A missing
                    ' flag is false.
                    Cmd.Parameters.AddWithValue("@" & sFlag, Xml_Value(r, sFlag).ToLower = "true")
                Next
                Cmd.Parameters.AddWithValue("@View_Both_Export", CInt(Val(Xml_Value(r, "View_Both_Export"))))
                Cmd.Parameters.AddWithValue("@IsExport_Header", Xml_Value(r, "IsExport_Header").ToLower = "true")
                Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                Cmd.Parameters.AddWithValue("@YearID", YearID)
                Cmd.Parameters.AddWithValue("@UserID", UserID)
                Cmd.Parameters.AddWithValue("@Date", Now)
                ' Only commands that succeed are counted. A command returning False does not stop
                ' the loop.
                If clsConnection.Excute_SP(Cmd, 3, True) Then iCount += 1
            Next
            Fill_Report_Tree()
            MsgBox(iCount & " Report Import Successfully...")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            btnImport_Design.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' A column WriteXml left out (a Null value) reads as "".
    ''' </summary>
    Private Function Xml_Value(ByVal r As DataRow, ByVal sColumn As String) As String
        ' A column missing from the file, or holding DBNull, reads as "".
        If r.Table.Columns.Contains(sColumn) = False OrElse IsDBNull(r(sColumn)) Then Return ""
        Return r(sColumn).ToString
    End Function

    Private Sub FrmQuery_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus like Tab, except in multiline text boxes, where it keeps adding new
        ' lines to the query text.
        If e.KeyCode = Keys.Enter AndAlso Not (TypeOf ActiveControl Is TextBoxBase AndAlso CType(ActiveControl, TextBoxBase).Multiline) Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape closes the form through the same path as the Close button.
            btnClose_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            clsMn.Tool_True_False(True)
            ' The report cache is released before the form closes.
            DsReport = Nothing
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
