Imports UsrRegister
Imports UsrRegister.ModVariable
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Deductions, LxBxH and charges"

    ''' <summary>
    ''' SFT = L x B x H, rounded to 2 places, e.g. 10 x 4 x 2.5 = 100. Blank sides leave it as is.
    ''' </summary>
    Private Sub Claculate_LBH_SFT() Handles txtSFT_L.LostFocus, txtSFT_B.LostFocus, txtSFT_H.LostFocus
        Try
            If txtSFT_L.Text.Trim = "" Or txtSFT_B.Text.Trim = "" Or txtSFT_H.Text.Trim = "" Then Exit Sub
            txtSFT_LBH.Text = Math.Round(Val(txtSFT_L.Text) * Val(txtSFT_B.Text) * Val(txtSFT_H.Text), 2)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' A new SFT value or switching the amount onto SFT recomputes the amount through the price
    ''' rule.
    ''' </summary>
    Private Sub txtSFT_LBH_TextChanged(sender As Object, e As EventArgs) Handles txtSFT_LBH.TextChanged, chkOnSFT.CheckedChanged
        Try
            If blnActive_LxBxH_SFT_Calculation = True Then txtPrice_TextChanged(sender, e)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Tea leaf deduction: rain, red and long leaf are percentages of net weight, e.g. net 1000 with
    ''' 2 + 1 + 0.5 gives a deduction of 35 and a final weight of 965; the amount then follows the
    ''' final weight through the price rule.
    ''' </summary>
    Private Sub Cal_Rain_Red_Long_Leaf() Handles txtRain_Leaf.LostFocus, txtRed_Leaf.LostFocus, txtLong_Leaf.LostFocus
        Try
            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = False Then Exit Sub
            Dim dPer As Double = Val(txtRain_Leaf.Text) + Val(txtRed_Leaf.Text) + Val(txtLong_Leaf.Text)
            If dPer <= 0 Or Val(txtNetWt.Text) <= 0 Then Exit Sub
            Dim dDeduction As Double = Math.Round(Val(txtNetWt.Text) * dPer / 100, 2)
            txtDeduction_Wt.Text = Format(dDeduction, sDed_Wt_Format)
            txtFinal_Weight_After_Deduction.Text = Format(Val(txtNetWt.Text) - dDeduction, sDed_Wt_Format)
            txtPrice_TextChanged(Nothing, EventArgs.Empty)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Other charges: the price rule adds them on top of weight x price when that facility is on.
    ''' </summary>
    Private Sub txtAdd_Charge_LostFocus(sender As Object, e As EventArgs) Handles txtAdd_Charge.LostFocus
        Try
            If blnActive_Add_Other_Charges_In_Amount = False Then Exit Sub
            txtPrice_TextChanged(sender, e)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click on the vehicle caption opens the vehicle master (key 205), as F11 does.
    ''' </summary>
    Private Sub lblVehicle_DoubleClick(sender As Object, e As EventArgs) Handles lblVehicle.DoubleClick
        FormShow(205)
    End Sub

    ''' <summary>
    ''' One-step ticket: starts a new entry whose tare comes from the vehicle master (see
    ''' cmbVehicle_LostFocus) while the gross is taken from the indicator.
    ''' </summary>
    Private Sub btnSingle_Entry_Click(sender As Object, e As EventArgs) Handles btnSingle_Entry.Click
        Try
            btnAdd_Click(sender, e)
            If btnSave.Enabled = False Then Exit Sub
            blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master_Local = True
            opsGrossWeight.Checked = True
            cmbVehicle.Select()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

#End Region

#Region "Save helpers"

    ''' <summary>
    ''' The row id ties a ticket to the PC and moment it was made, e.g. "20240131101502" & "-12".
    ''' </summary>
    Private Function Get_ROW_ID() As String
        Return Now.ToString("yyyyMMddHHmmss")
    End Function

    ''' <summary>
    ''' MAC_Id column value (20 characters): the MAC, or the IP address when no MAC was read.
    ''' </summary>
    Private Function Get_MAC_IP_Add() As String
        Dim sId As String = IIf(PC_Mac_ID = "", PC_IP_Add, PC_Mac_ID) & ""
        Return Mid(sId.Replace("'", ""), 1, 20)
    End Function

    ''' <summary>
    ''' Gives the ticket the next reference number of the day (counted on EntryDate when it is
    ''' generated on the first weight, on Net_Date when on the second), stores Daily_Ticket_No /
    ''' Daily_Ref_Ticket_No and returns the reference, e.g. prefix "WB" with 4 digits gives "WB0007".
    ''' </summary>
    Private Function Generate_Daily_TK_No(ByVal iTicket_No As Long) As String
        Generate_Daily_TK_No = ""
        Try
            Dim dt As DataTable = ModSlip_Sql.Get_Table("Select IsNull(Max(Daily_Ticket_No), 0) As MaxNo From tblSlip Where " & IIf(iReferance_Ticket_No_Generate_On = 1, "Net_Date", "EntryDate") & " >= @FromDate And Ticket_No <> @Ticket_No", _
                                                        "@FromDate", Now.Date, "@Ticket_No", iTicket_No)
            Dim iNo As Integer = 1
            If dt.Rows.Count > 0 Then iNo = Val(dt.Rows(0)("MaxNo").ToString) + 1
            Dim sRef As String = sReferance_Ticket_No_Perfix & iNo.ToString().PadLeft(Math.Max(iReferance_Ticket_No_Padding_Digit, 1), "0"c)
            If ModSlip_Sql.Execute_Sql("Update tblSlip Set Daily_Ticket_No = @No, Daily_Ref_Ticket_No = @Ref Where Ticket_No = @Ticket_No", _
                                       "@No", iNo, "@Ref", sRef, "@Ticket_No", iTicket_No) Then
                Generate_Daily_TK_No = sRef
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' With this setting a new ticket is saved only on today's date; a first weight dated another
    ''' day is refused.
    ''' </summary>
    Private Function Allow_New_Ticket_Save_In_Current_Time() As Boolean
        Allow_New_Ticket_Save_In_Current_Time = True
        If Val(txtTicket_No.Text) <> 0 Then Exit Function
        Dim dtWeight As Date = IIf(opsTareWeight.Checked, DtpTareDate.Value, DtpGrossDate.Value)
        If dtWeight.Date <> Now.Date Then
            MsgBox("New Ticket Allow Only In Current Date, Please Set Today's Date.", MsgBoxStyle.Information)
            Allow_New_Ticket_Save_In_Current_Time = False
        End If
    End Function

    ''' <summary>
    ''' Adds the typed names that are not yet in their masters, for each master the settings turn
    ''' on, then reloads the lists.
    ''' </summary>
    Private Sub Check_Auto_Master_Entry_On_Ticket_Saving_Time()
        Try
            Dim blnAdded As Boolean = False
            Dim arr(,) As Object = {{blnActive_For_Customer_Auto_Save_In_Master, "tblParty_Master", "Party_Code", "Party_Name", cmbParty.Text}, _
                                    {blnActive_For_Supplier_Auto_Save_In_Master, "tblSupplier_Master", "Supplier_Code", "Supplier_Name", cmbSupplier_Name.Text}, _
                                    {blnActive_For_Item_Auto_Save_In_Master, "tblItem_Master", "Item_Code", "Item_Name", cmbItem.Text}, _
                                    {blnActive_For_Vehicle_Auto_Save_In_Maste, "tblVehicle_Master", "Vehicle_Code", "Vehicle_No", cmbVehicle.Text}, _
                                    {blnActive_For_Field01_Auto_Save_In_Master, "tblField01", "Field01_Code", "Field01_Name", cmbField01.Text}, _
                                    {blnActive_For_Field02_Auto_Save_In_Master, "tblField02", "Field02_Code", "Field02_Name", cmbField02.Text}, _
                                    {blnActive_For_Field03_Auto_Save_In_Master, "tblField03", "Field03_Code", "Field03_Name", cmbField03.Text}}
            For i As Integer = 0 To arr.GetUpperBound(0)
                Dim sName As String = Trim(arr(i, 4))
                If arr(i, 0) = False Or sName = "" Then Continue For
                Dim dt As DataTable = ModSlip_Sql.Get_Table("Select Count(*) As Cnt From " & arr(i, 1) & " Where " & arr(i, 3) & " = @Name", "@Name", sName)
                If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)("Cnt").ToString) > 0 Then Continue For
                ModSlip_Sql.Execute_Sql("Insert Into " & arr(i, 1) & " (" & arr(i, 2) & ", " & arr(i, 3) & ", CoCode, YearID, UserID, EntryDate) Values (@Code, @Name, @CoCode, @YearID, @UserID, @EntryDate)", _
                                        "@Code", GetKey("GetKey", 3, True), "@Name", sName, "@CoCode", CoCode, "@YearID", YearID, "@UserID", UserID, "@EntryDate", Now)
                blnAdded = True
            Next
            If blnAdded Then Refresh_Combo()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the saved ticket to the server database (clsConnection_Web) by its ROW_ID and marks
    ''' it uploaded. Without a server connection nothing is sent.
    ''' </summary>
    Private Sub Transfer_Slip_Data_PC_To_Server(ByVal iTicket_No As Long)
        Try
            If clsConnection_Web.ConString_Web = "" Then Exit Sub
            Dim dt As DataTable = ModSlip_Sql.Get_Table("Select * From tblSlip Where Ticket_No = @Ticket_No", "@Ticket_No", iTicket_No)
            If dt.Rows.Count = 0 Then Exit Sub
            Dim sCols As String = "", sVals As String = ""
            Using Con As New System.Data.SqlClient.SqlConnection(clsConnection_Web.ConString_Web)
                Con.Open()
                Dim Tran As System.Data.SqlClient.SqlTransaction = Con.BeginTransaction()
                Dim Cmd As New System.Data.SqlClient.SqlCommand("Delete From tblSlip Where ROW_ID = @ROW_ID", Con, Tran)
                Cmd.Parameters.AddWithValue("@ROW_ID", dt.Rows(0)("ROW_ID").ToString)
                Cmd.ExecuteNonQuery()
                Cmd = New System.Data.SqlClient.SqlCommand("", Con, Tran)
                For Each col As DataColumn In dt.Columns
                    sCols = sCols & IIf(sCols = "", "", ", ") & "[" & col.ColumnName & "]"
                    sVals = sVals & IIf(sVals = "", "", ", ") & "@p" & col.Ordinal
                    Cmd.Parameters.AddWithValue("@p" & col.Ordinal, dt.Rows(0)(col))
                Next
                Cmd.CommandText = "Insert Into tblSlip (" & sCols & ") Values (" & sVals & ")"
                Cmd.ExecuteNonQuery()
                Tran.Commit()
            End Using
            ModSlip_Sql.Execute_Sql("Update tblSlip Set Is_Offline_Upload = 1 Where Ticket_No = @Ticket_No", "@Ticket_No", iTicket_No)
        Catch ex As Exception
            ' The ticket stays marked for the offline upload.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

#End Region

#Region "Ticket print by report (2) and pre-printed draft (5)"

    ''' <summary>
    ''' Prints the ticket on screen with the report sPrint_Report_Name (iPrinting_Type 2).
    ''' </summary>
    Private Sub Preview_Reports_2008()
        Try
            Dim RptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            RptDoc.Load(ModVariable.ReportPath & ModVariable.sPrint_Report_Name)
            RptDoc.DataDefinition.FormulaFields.Item("CoName").Text = "'" & Replace(clsComp.pCompNm, "'", "''") & "'"
            RptDoc.DataDefinition.FormulaFields.Item("MainHeading").Text = "'" & Replace(clsComp.pCompAdd, "'", "''") & "'"
            RptDoc.DataDefinition.FormulaFields.Item("SubHeading").Text = "'" & Replace(clsComp.pCompAdd2, "'", "''") & "'"
            RptDoc.DataSourceConnections.Item(0).SetConnection(ModVariable.sDSN_Name, clsComp.pSqlCompDbNm, False)
            RptDoc.DataSourceConnections.Item(0).SetLogon(clsComp.pSqlUserNm, clsComp.pSqlPass)
            RptDoc.RecordSelectionFormula = "{View_Slip_ALL.Ticket_No}=" & Val(txtTicket_No.Text) & " "
            Set_Reports_Formula_2008(RptDoc)
            RptDoc.PrintToPrinter(1, False, 0, 0)
            RptDoc.Dispose()
            RptDoc = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Field captions and visibility go to the report as string formulas, visibility as '1'/'0'.
    ''' </summary>
    Private Sub Set_Reports_Formula_2008(ByVal Rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        With Rpt
            .DataDefinition.FormulaFields.Item("sParty_Text").Text = "'" & Replace(sParty_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Party_Name_Visible").Text = "'" & IIf(bln_Party_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sItem_Name").Text = "'" & Replace(sItem_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Item_Name_Visible").Text = "'" & IIf(bln_Item_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sVehicle_Text").Text = "'" & Replace(sVehicle_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Vehicle_Name_Visible").Text = "'" & IIf(bln_Vehicle_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField01_Text").Text = "'" & Replace(sField01_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field01_Name_Visible").Text = "'" & IIf(bln_Field01_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField02_Text").Text = "'" & Replace(sField02_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field02_Name_Visible").Text = "'" & IIf(bln_Field02_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField03_Text").Text = "'" & Replace(sField03_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field03_Name_Visible").Text = "'" & IIf(bln_Field03_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sPcs_Text").Text = "'" & Replace(sPcsText, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Pcs_Visible").Text = "'" & IIf(bln_Pcs_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField04_Text").Text = "'" & Replace(sField04_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field04_Visible").Text = "'" & IIf(bln_Field04_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField05_Text").Text = "'" & Replace(sField05_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field05_Visible").Text = "'" & IIf(bln_Field05_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sField06_Text").Text = "'" & Replace(sField06_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Field06_Visible").Text = "'" & IIf(bln_Field06_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("sCharges_Text").Text = "'" & Replace(sCharges_Text, "'", "''") & "'"
            .DataDefinition.FormulaFields.Item("Is_Charges_Visible").Text = "'" & IIf(bln_Charges_IsVisible = True, "1", "0") & "'"
            .DataDefinition.FormulaFields.Item("IsDateVisible").Text = "'" & IIf(blnDateIsVisible = True, "1", "0") & "'"
        End With
    End Sub

    ''' <summary>
    ''' Writes Draft_Print_Ticket.txt beside the program: one "caption : value" line per shown
    ''' field of the ticket, for printing on pre-printed stationery.
    ''' </summary>
    Private Sub Generate_Draft_Pre_Print_File(ByVal iTicket_No As Long)
        Try
            Dim dt As DataTable = ModSlip_Sql.Get_Table("Select * From View_Slip_ALL Where Ticket_No = @Ticket_No", "@Ticket_No", iTicket_No)
            If dt.Rows.Count = 0 Then Exit Sub
            Dim Row As DataRow = dt.Rows(0)
            Dim arr(,) As Object = {{"Ticket No", "Ticket_No", True}, {sVehicle_Text, "Vehicle_No", bln_Vehicle_IsVisible}, {sParty_Text, "Party_Name", bln_Party_IsVisible}, _
                                    {sSupplier_Text, "Supplier_Name", bln_Supplier_IsVisible}, {sItem_Text, "Item_Name", bln_Item_IsVisible}, _
                                    {sField01_Text, "Field01_Name", bln_Field01_IsVisible}, {sField02_Text, "Field02_Name", bln_Field02_IsVisible}, _
                                    {sField03_Text, "Field03_Name", bln_Field03_IsVisible}, {sPcsText, "Pcs", bln_Pcs_IsVisible}, _
                                    {sCharges_Text, "Charges", bln_Charges_IsVisible}, {sGross_Label & " Wt", "GrossWt", True}, {sTare_Label & " Wt", "TareWt", True}, _
                                    {"Net Wt", "NetWt", True}}
            Using sw As New IO.StreamWriter(Application.StartupPath & "\Draft_Print_Ticket.txt", False)
                For i As Integer = 0 To arr.GetUpperBound(0)
                    If arr(i, 2) = False Then Continue For
                    sw.WriteLine(CStr(arr(i, 0) & "").PadRight(20) & " : " & Row(arr(i, 1)).ToString)
                Next
                If Row("GrossDate").ToString <> "" Then sw.WriteLine((sGross_Label & " Date").PadRight(20) & " : " & Format(Row("GrossDate"), DateFormatShow) & " " & Row("GrossTime").ToString)
                If Row("TareDate").ToString <> "" Then sw.WriteLine((sTare_Label & " Date").PadRight(20) & " : " & Format(Row("TareDate"), DateFormatShow) & " " & Row("TareTime").ToString)
            End Using
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Sends Draft_Print_Ticket.txt as raw text to the printer (LPrinter), like the DOS print.
    ''' </summary>
    Private Sub Print_Draft_Pre_Printed_Print(ByVal iTicket_No As Long)
        Try
            Dim sPath As String = Application.StartupPath & "\Draft_Print_Ticket.txt"
            If Not IO.File.Exists(sPath) Then Exit Sub
            Dim pr As Object = New LPrinter
            pr.ChoosePrinter()
            If pr.Open("Ticket " & iTicket_No) = False Then Exit Sub
            pr.Print(Chr(27) & "@")
            For Each sLine As String In IO.File.ReadAllLines(sPath)
                pr.Print(sLine & vbCrLf)
            Next
            pr.Print(Chr(12))
            pr.Close()
            pr = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

#End Region

End Class
End Namespace
