Imports UsrRegister
Imports UserControlLibrery

Namespace ZenmeVo
Partial Public Class FrmTicket_Edit_Sub
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Same values as FrmSlipEntry.WeghingType, the WeighType stored in tblSlip.
    ''' </summary>
    Public Enum WeghingType
        ''' <summary>
        ''' Numbering starts at 1, so a blank or zero WeighType, which Val turns into 0, matches
        ''' neither member.
        ''' </summary>
        WtGross = 1
        WtTare = 2
    End Enum

    ''' <summary>
    ''' The stored row as loaded, kept for the audit comparison on save.
    ''' </summary>
    Private RowOld As DataRow

    ''' <summary>
    ''' Loads the ticket named by iTicket_Edit_Ticket_No (set by the caller) into the form.
    ''' </summary>
    Private Sub FrmTicket_Edit_Sub_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The combo lists are filled before Fill_Data writes the stored names into their Text,
            ' and the codes read back through SelectedValue at save come from these lists.
            Fill_Combo()
            Arrange_Controll()
            pnl_Bardan_deduction.Visible = blnActive_Bardan_Weight_Deduction_Facility
            lblBardan_Qty.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt : txtBardan_Qty.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
            lblBardan_Wt.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt : txtBardan_Wt.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
            ' The amount panel is shown for either facility because both of them write txtAmount
            ' through txtPrice_TextChanged.
            pnlAmount.Visible = blnActive_Price_And_Amount_Facility Or blnActive_No_Of_Bag_And_Average_Weight_Facility
            pnlSupplier_Wt_Deduction.Visible = blnActive_Supplier_Wt_Facility
            ' The display format is set on the weight boxes before Fill_Data writes the stored
            ' weights into them.
            txtGrossWt.iFormat = sFormat : txtTareWt.iFormat = sFormat : txtNetWt.iFormat = sFormat
            ' iniText runs before Fill_Data, so for every control Fill_Data sets, the stored row
            ' replaces whatever iniText put there.
            iniText()
            ' iTicket_Edit_Ticket_No must be set before the form is shown, because the load reads
            ' it only once, here.
            Fill_Data(iTicket_Edit_Ticket_No)
            If ModLanguage.iLanguage_Type <> ModLanguage.Language_Type.English Then ModLanguage.get_Literals(Me, True, "0")
        Catch ex As Exception
            ' Any load error is logged and the form stays open; RowOld may then still be Nothing,
            ' which btnSave_Click checks.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole ticket row with a parameterised ticket number, copies each column into its
    ''' control, and keeps the row in RowOld as the baseline for the audit.
    ''' </summary>
    Private Sub Fill_Data(ByVal iTicket_No As Integer)
        Dim dt As DataTable = ModSlip_Sql.Get_Table("Select * From " & sTbl_Name_Sub & " Where Ticket_No = @Ticket_No", "@Ticket_No", iTicket_No)
        ' With no matching row, Save is disabled, which also blocks the F10 and Ctrl+S path in
        ' KeyDown, and RowOld stays Nothing.
        If dt.Rows.Count = 0 Then
            MsgBox("Ticket No Not Found...")
            btnSave.Enabled = False
            Exit Sub
        End If
        RowOld = dt.Rows(0)
        With RowOld
            txtTicket_No.Text = .Item("Ticket_No").ToString
            txtSlipCode.Text = .Item("SlipCode").ToString
            ' A blank or non-numeric WeighType gives 0 through Val.
            iWeghingType = Val(.Item("WeighType").ToString)
            cmbVehicle.Text = .Item("Vehicle_No").ToString
            cmbParty.Text = .Item("Party_Name").ToString
            cmbSupplier_Name.Text = .Item("Supplier_Name").ToString
            cmbItem.Text = .Item("Item_Name").ToString
            cmbField01.Text = .Item("Field01_Name").ToString
            cmbField02.Text = .Item("Field02_Name").ToString
            cmbField03.Text = .Item("Field03_Name").ToString
            txtPcs.Text = .Item("Pcs").ToString
            txtField04.Text = .Item("Field04_Name").ToString
            txtField05.Text = .Item("Field05_Name").ToString
            txtField06.Text = .Item("Field06_Name").ToString
            txtCharges.Text = .Item("Charges").ToString
            ' The stored payment index is applied only when it is below the item count. For
            ' example, with 3 items a stored 3 leaves the current selection unchanged.
            If cmbPaymentMode.Items.Count > Val(.Item("PaymentMode").ToString) Then cmbPaymentMode.SelectedIndex = Val(.Item("PaymentMode").ToString)
            txtPrice.Text = .Item("Price").ToString
            ' The stored gross, tare and net are shown as they are. btnSave_Click recomputes net
            ' from gross minus tare before writing.
            txtGrossWt.Text = .Item("GrossWt").ToString
            txtTareWt.Text = .Item("TareWt").ToString
            txtNetWt.Text = .Item("NetWt").ToString
            txtBardan_Qty.Text = .Item("Bardan_Qty").ToString
            txtBardan_Wt.Text = .Item("Bardan_Wt").ToString
            txtDeduction_Wt.Text = .Item("Deduction_wt").ToString
            txtFinal_Weight_After_Deduction.Text = .Item("Final_Weight_After_Deduction").ToString
            txtSupplier_Wt.Text = .Item("Supplier_Wt").ToString
            txtSupplier_Wt_Diffrence.Text = .Item("Supplier_Wt_Diffrent").ToString
            txtAmount.Text = .Item("Amount").ToString
            ' A null date column gives "" through ToString, so the picker keeps its current value.
            ' Both statements after Then belong to the If, so the time text is loaded only when
            ' the date is present.
            If .Item("GrossDate").ToString <> "" Then DtpGrossDate.Value = .Item("GrossDate") : DtpGrossTime.Text = .Item("GrossTime").ToString
            If .Item("TareDate").ToString <> "" Then DtpTareDate.Value = .Item("TareDate") : DtpTareTime.Text = .Item("TareTime").ToString
            If .Item("Net_Date").ToString <> "" Then dtpNet_Date.Value = .Item("Net_Date") : DtpNetTime.Text = .Item("Net_Time").ToString
        End With
        ' The UDF panel controls are filled by ticket number through ModUDF, using the names and
        ' tags given in arrangeFlexi_Field.
        If blnActive_UDF_Field = True Then ModUDF.UDF_FillText(iTicket_No, pnlFlexi_Field)
    End Sub

    Private Sub FrmTicket_Edit_Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without saving, and Enter moves focus forward by sending a Tab.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.KeyCode = Keys.F10 Or (e.Control And e.KeyCode = Keys.S) Then
            If btnSave.Enabled Then btnSave_Click(sender, e)
        End If
    End Sub

    Private Sub btnNtTime_Click(sender As Object, e As EventArgs) Handles btnNtTime.Click
        DtpNetTime.Text = ""
        ' The 24-hour HH:mm:ss text is the form that Date_Time parses into Net_Date_T at save.
        DtpNetTime.Text = Now.ToString("HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Upper-cases the vehicle number; with automatic tare on, an empty tare is taken from the
    ''' vehicle master.
    ''' </summary>
    Private Sub cmbVehicle_LostFocus(sender As Object, e As EventArgs) Handles cmbVehicle.LostFocus
        Try
            cmbVehicle.Text = UCase(cmbVehicle.Text)
            ' The tare is looked up only when the box is empty or zero, so a tare already entered
            ' or loaded is never overwritten. The match is on the upper-cased vehicle number.
            If bln_Select_Tare_Weight_Automatic = True And cmbVehicle.Text <> "" And Val(txtTareWt.Text) = 0 Then
                Dim dt As DataTable = ModSlip_Sql.Get_Table("Select TareWeight From tblVehicle_Master Where Vehicle_No = @Vehicle_No", "@Vehicle_No", cmbVehicle.Text)
                ' With no master row for the vehicle, the tare box is left as it was.
                If dt.Rows.Count > 0 Then txtTareWt.Text = dt.Rows(0)("TareWeight").ToString
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Final weight = net - deduction (bag quantity x bag weight when both are given), never below
    ''' 0, e.g. 10000 - 40 x 0.5 = 9980; the amount follows.
    ''' </summary>
    Private Sub txtDeduction_Wt_LostFocus(sender As Object, e As EventArgs) Handles txtDeduction_Wt.LostFocus, txtBardan_Qty.LostFocus, txtBardan_Wt.LostFocus
        Try
            ' The deduction is recomputed only when the facility is on and both bag boxes have
            ' text. Otherwise a typed deduction is kept.
            If blnActive_Bardan_Qty_Per_Bardan_Wt = True And txtBardan_Qty.Text <> "" And txtBardan_Wt.Text <> "" Then
                txtDeduction_Wt.Text = Format(Val(txtBardan_Qty.Text) * Val(txtBardan_Wt.Text), sDed_Wt_Format)
            End If
            ' A negative deduction leaves the final weight and the amount unchanged.
            If Val(txtDeduction_Wt.Text) < 0 Then Exit Sub
            Dim dFinal As Double = Val(txtNetWt.Text) - Val(txtDeduction_Wt.Text)
            ' The result is clamped, so net 100 with deduction 150 gives a final weight of 0 and
            ' not -50.
            If dFinal < 0 Then dFinal = 0
            txtFinal_Weight_After_Deduction.Text = Format(dFinal, sDed_Wt_Format)
            ' Called directly because changing the final weight does not raise
            ' txtPrice.TextChanged, yet the amount depends on it.
            txtPrice_TextChanged(sender, e)
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Supplier weight difference from gross (0), net (1) or final weight (2), or net divided by
    ''' it (3), as on the slip entry.
    ''' </summary>
    Private Sub txtSupplier_Wt_LostFocus(sender As Object, e As EventArgs) Handles txtSupplier_Wt.LostFocus
        Try
            ' A blank or negative supplier weight leaves the stored difference untouched.
            If txtSupplier_Wt.Text = "" Or Val(txtSupplier_Wt.Text) < 0 Then Exit Sub
            Dim dSupp As Double = Val(txtSupplier_Wt.Text)
            If iSupplier_Wt_Deduction_From = 0 Then
                ' The Double result is converted to text implicitly and is not put through a
                ' format string.
                txtSupplier_Wt_Diffrence.Text = Val(txtGrossWt.Text) - dSupp
            ElseIf iSupplier_Wt_Deduction_From = 1 Then
                txtSupplier_Wt_Diffrence.Text = Val(txtNetWt.Text) - dSupp
            ElseIf iSupplier_Wt_Deduction_From = 2 Then
                txtSupplier_Wt_Diffrence.Text = Val(txtFinal_Weight_After_Deduction.Text) - dSupp
            ElseIf iSupplier_Wt_Deduction_From = 3 And dSupp <> 0 Then
                txtSupplier_Wt_Diffrence.Text = Math.Round(Val(txtNetWt.Text) / dSupp, 0)
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Amount = weight x price, the weight being the final weight after deduction or else net;
    ''' with the bag facility the price box holds the bag count and the amount is net / bags.
    ''' </summary>
    Private Sub txtPrice_TextChanged(sender As Object, e As EventArgs) Handles txtPrice.TextChanged
        Try
            ' When both facilities are on, the price branch wins and the bag branch never runs.
            If blnActive_Price_And_Amount_Facility = True Then
                Dim dWeight As Double = Val(txtFinal_Weight_After_Deduction.Text)
                If dWeight = 0 Then dWeight = Val(txtNetWt.Text)
                ' For example, final 9980 at price 2.5 gives 24950. An empty price or zero weight
                ' leaves the amount as it was.
                If dWeight <> 0 And txtPrice.Text <> "" Then txtAmount.Text = Math.Round(dWeight * Val(txtPrice.Text), 2)
            ElseIf blnActive_No_Of_Bag_And_Average_Weight_Facility = True Then
                If Val(txtNetWt.Text) <> 0 And Val(txtPrice.Text) <> 0 Then
                    ' For example, net 10000 over 40 bags gives 250. Zero in either box sets the
                    ' amount to "0".
                    txtAmount.Text = Math.Round(Val(txtNetWt.Text) / Val(txtPrice.Text), 2)
                Else
                    txtAmount.Text = "0"
                End If
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the edited ticket back, after an audit row for each changed field when audit is on.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The checks run in order of cost: no loaded row, then rights, then weights, then the
            ' user's confirmation. Any failure returns with nothing written.
            If RowOld Is Nothing Then Exit Sub
            If Not (Check_Rights_Edit()) Then Exit Sub
            ' Only both weights zero is rejected. A ticket with one weight still at zero can be
            ' saved.
            If Val(txtGrossWt.Text) = 0 And Val(txtTareWt.Text) = 0 Then
                MsgBox("Tare and Gross Weight Found Zero.")
                Exit Sub
            End If
            If MsgBox("Do You Want To Save Ticket No : " & txtTicket_No.Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            cmbVehicle.Text = UCase(cmbVehicle.Text)
            ' Net is rebuilt from the boxes, for example 15000 - 5000 = 10000, and may come out
            ' negative. Final weight, supplier difference and amount are saved as shown and are
            ' not recomputed here.
            txtNetWt.Text = Val(txtGrossWt.Text) - Val(txtTareWt.Text)
            ' The audit runs after net is recomputed, so the new net is compared with RowOld, and
            ' before the update, so RowOld still holds the stored values.
            If bln_Is_Audit_Require Then Save_Audit_Edit_Record()
            ' Each edit resets Is_Offline_Upload to 0 and stamps UpdateDate. The table name is
            ' concatenated, while every value goes in as a parameter.
            Dim sSql As String = " Update " & sTbl_Name_Sub & " Set Vehicle_No = @Vehicle_No, Party_Name = @Party_Name, Party_Code = @Party_Code, " & _
                                 " Supplier_Name = @Supplier_Name, Supplier_Code = @Supplier_Code, Item_Name = @Item_Name, Item_Code = @Item_Code, " & _
                                 " Field01_Name = @Field01_Name, Field02_Name = @Field02_Name, Field03_Name = @Field03_Name, Pcs = @Pcs, " & _
                                 " Field04_Name = @Field04_Name, Field05_Name = @Field05_Name, Field06_Name = @Field06_Name, Charges = @Charges, PaymentMode = @PaymentMode, " & _
                                 " GrossWt = @GrossWt, TareWt = @TareWt, NetWt = @NetWt, Bardan_Qty = @Bardan_Qty, Bardan_Wt = @Bardan_Wt, Deduction_wt = @Deduction_wt, " & _
                                 " Final_Weight_After_Deduction = @Final_Wt, Supplier_Wt = @Supplier_Wt, Supplier_Wt_Diffrent = @Supplier_Wt_Diffrent, Price = @Price, Amount = @Amount, " & _
                                 " GrossDate = @GrossDate, GrossTime = @GrossTime, GrossDate_T = @GrossDate_T, TareDate = @TareDate, TareTime = @TareTime, TareDate_T = @TareDate_T, " & _
                                 " Net_Date = @Net_Date, Net_Time = @Net_Time, Net_Date_T = @Net_Date_T, Is_Offline_Upload = 0, UpdateDate = @UpdateDate " & _
                                 " Where Ticket_No = @Ticket_No "
            ' Codes come from SelectedValue through Val, so no selection stores 0. PaymentMode
            ' goes through Math.Max, so index -1 stores 0. When Execute_Sql returns False, the
            ' form stays open and the UDF save, event log and message are skipped.
            If ModSlip_Sql.Execute_Sql(sSql, "@Vehicle_No", cmbVehicle.Text, "@Party_Name", cmbParty.Text, "@Party_Code", Val(cmbParty.SelectedValue), _
                                       "@Supplier_Name", cmbSupplier_Name.Text, "@Supplier_Code", Val(cmbSupplier_Name.SelectedValue), "@Item_Name", cmbItem.Text, "@Item_Code", Val(cmbItem.SelectedValue), _
                                       "@Field01_Name", cmbField01.Text, "@Field02_Name", cmbField02.Text, "@Field03_Name", cmbField03.Text, "@Pcs", txtPcs.Text, _
                                       "@Field04_Name", txtField04.Text, "@Field05_Name", txtField05.Text, "@Field06_Name", txtField06.Text, "@Charges", Val(txtCharges.Text), _
                                       "@PaymentMode", Math.Max(cmbPaymentMode.SelectedIndex, 0), "@GrossWt", Val(txtGrossWt.Text), "@TareWt", Val(txtTareWt.Text), "@NetWt", Val(txtNetWt.Text), _
                                       "@Bardan_Qty", txtBardan_Qty.Text.Trim, "@Bardan_Wt", txtBardan_Wt.Text.Trim, "@Deduction_wt", txtDeduction_Wt.Text.Trim, "@Final_Wt", txtFinal_Weight_After_Deduction.Text.Trim, _
                                       "@Supplier_Wt", txtSupplier_Wt.Text.Trim, "@Supplier_Wt_Diffrent", txtSupplier_Wt_Diffrence.Text.Trim, "@Price", txtPrice.Text.Trim, "@Amount", txtAmount.Text.Trim, _
                                       "@GrossDate", DtpGrossDate.Value.Date, "@GrossTime", DtpGrossTime.Text, "@GrossDate_T", Date_Time(DtpGrossDate.Value, DtpGrossTime.Text), _
                                       "@TareDate", DtpTareDate.Value.Date, "@TareTime", DtpTareTime.Text, "@TareDate_T", Date_Time(DtpTareDate.Value, DtpTareTime.Text), _
                                       "@Net_Date", dtpNet_Date.Value.Date, "@Net_Time", DtpNetTime.Text, "@Net_Date_T", Date_Time(dtpNet_Date.Value, DtpNetTime.Text), _
                                       "@UpdateDate", Now, "@Ticket_No", Val(txtTicket_No.Text)) = False Then Exit Sub
            ' UDF values are saved only after the main row update succeeds.
            If blnActive_UDF_Field = True Then ModUDF.UDF_SaveData(Val(txtTicket_No.Text), pnlFlexi_Field)
            If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Edit Ticket No :- " & txtTicket_No.Text & " Vehicle_No :- " & cmbVehicle.Text & " Gross WT :- " & txtGrossWt.Text & " Tare Wt :- " & txtTareWt.Text)
            MsgBox("Ticket No : " & txtTicket_No.Text & " Saved.")
            Me.Close()
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Function Check_Rights_Edit() As Boolean
        ' RightEdit is read as it stands when Save is pressed. It is not captured at load.
        If RightEdit = False Then
            MsgBox("You Have Not Sufficient Rights to Proceed ")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Date part of the picker with the typed HH:mm:ss time; a time that is not valid gives 00:00.
    ''' </summary>
    Private Function Date_Time(ByVal dtDate As Date, ByVal sTime As String) As Date
        Dim tTime As TimeSpan
        ' The text is trimmed first. For example, " 14:05:30" on a date gives that date at
        ' 14:05:30, while text that fails to parse keeps only the date part.
        If TimeSpan.TryParse(sTime.Trim, tTime) Then Return dtDate.Date.Add(tTime)
        Return dtDate.Date
    End Function

    ''' <summary>
    ''' One tblAudit_Main row ('Edited', Key_Code = ticket) and one tblAudit_Detail row per changed
    ''' field, written before the update so the stored values are the old ones.
    ''' </summary>
    Private Sub Save_Audit_Edit_Record()
        Try
            ' Each row holds the RowOld column name, the caption written to Field_Name with " :"
            ' appended, and the current control text.
            Dim arr(,) As Object = {{"Vehicle_No", sVehicle_Text, cmbVehicle.Text}, {"Party_Name", sParty_Text, cmbParty.Text}, {"Supplier_Name", sSupplier_Text, cmbSupplier_Name.Text}, _
                                    {"Item_Name", sItem_Text, cmbItem.Text}, {"Field01_Name", sField01_Text, cmbField01.Text}, {"Field02_Name", sField02_Text, cmbField02.Text}, _
                                    {"Field03_Name", sField03_Text, cmbField03.Text}, {"Pcs", sPcsText, txtPcs.Text}, {"Field04_Name", sField04_Text, txtField04.Text}, _
                                    {"Field05_Name", sField05_Text, txtField05.Text}, {"Field06_Name", sField06_Text, txtField06.Text}, {"Charges", sCharges_Text, txtCharges.Text}, _
                                    {"GrossWt", "Gross Weight", txtGrossWt.Text}, {"TareWt", "Tare Weight", txtTareWt.Text}, {"NetWt", "Nett Weight", txtNetWt.Text}, _
                                    {"Deduction_wt", "Deduction Wt", txtDeduction_Wt.Text}, {"Final_Weight_After_Deduction", "Final Weight", txtFinal_Weight_After_Deduction.Text}, _
                                    {"Supplier_Wt", "Supplier Wt", txtSupplier_Wt.Text}, {"Price", "Price", txtPrice.Text}, {"Amount", "Amount", txtAmount.Text}, _
                                    {"GrossTime", "Gross Time", DtpGrossTime.Text}, {"TareTime", "Tare Time", DtpTareTime.Text}}
            ' One audit code ties the main row, every detail row and the UDF audit together.
            Dim lAuditCode As Long = clsConnection.GetKey("GetKey", 3, True)
            ' The main insert is only the start of one batch. Detail inserts are appended with ";"
            ' and the whole batch runs at once.
            Dim sSql As String = " Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode, YearID, UserId, EntryDate ) " & _
                                 " Values ( 'Edited', @Form_Name, @Audit_Date, @Audit_Time, @Key_Code, @Audit_Code, @CoCode, @YearID, @UserId, @Audit_Date ) "
            Dim lstParam As New List(Of Object) From {"@Form_Name", Me.Text, "@Audit_Date", Now.Date, "@Audit_Time", Now, "@Key_Code", Val(txtTicket_No.Text), _
                                                      "@Audit_Code", CStr(lAuditCode), "@CoCode", CoCode, "@YearID", YearID, "@UserId", UserID}
            Dim iSr As Integer = 0
            For i As Integer = 0 To arr.GetUpperBound(0)
                ' The old value is read from RowOld by column name, so each first-column entry
                ' must be a column of the loaded row.
                Dim sOld As String = RowOld.Item(arr(i, 0)).ToString
                Dim sNew As String = arr(i, 2).ToString
                ' Numeric pairs are compared by value, so "10000" and "10000.00" make no row.
                ' Other pairs are compared after trimming, which still treats a change of letter
                ' case as a change.
                If IsNumeric(sOld) And IsNumeric(sNew) Then
                    If Val(sOld) = Val(sNew) Then Continue For
                ElseIf sOld.Trim = sNew.Trim Then
                    Continue For
                End If
                ' iSr numbers the detail rows from 1 and makes their parameter names unique, such
                ' as @F1, @O1 and @N1 for the first change.
                iSr = iSr + 1
                sSql = sSql & " ; Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) " & _
                       " Values ( " & iSr & ", @Audit_Code, @F" & iSr & ", @O" & iSr & ", @N" & iSr & ", '' ) "
                lstParam.AddRange(New Object() {"@F" & iSr, arr(i, 1) & " :", "@O" & iSr, sOld, "@N" & iSr, sNew})
            Next
            ' With no changed field, nothing is executed, not even the main audit row.
            If iSr > 0 Then ModSlip_Sql.Execute_Sql(sSql, lstParam.ToArray())
            ' UDF changes are audited under the same lAuditCode whether or not iSr is zero.
            If blnActive_UDF_Field = True Then ModUDF.Save_UDF_Audit_Edit_Record(lAuditCode, Val(txtTicket_No.Text), pnlFlexi_Field)
        Catch ex As Exception
            ' An audit error is logged here and not rethrown, so btnSave_Click still goes on to
            ' the update.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the visible UDF fields into pnlFlexi_Field with the same names and "name~ID" tags
    ''' as the slip entry, so ModUDF fills and saves them.
    ''' </summary>
    Private Sub arrangeFlexi_Field()
        Try
            ' Each field takes one 29-pixel row, the label height of 28 plus 1, starting at y = 1.
            ' The third field therefore sits at y = 59.
            Dim yl As Integer = 1
            ' True concatenates as "True", giving the filter " IsVisible = True ". The filter is
            ' cleared at the end so other readers of DwUDF see every row.
            DwUDF.RowFilter = " IsVisible = " & True & " "
            For i As Integer = 0 To DwUDF.Count - 1
                Dim sName As String = DwUDF(i)("UDF_Name").ToString()
                Dim sTag As String = sName & "~" & DwUDF(i)("UDF_ID").ToString
                Dim ll As New Label With {.Name = "lblF" & sName, .Text = sName.Replace("_", " ") & " : ", .Width = 157, .Height = 28, _
                                          .Location = New Point(5, yl), .TextAlign = ContentAlignment.MiddleLeft, .BackColor = Color.Transparent}
                pnlFlexi_Field.Controls.Add(ll)
                Dim ctl As Control
                ' A Yes/No field becomes a check box carrying its own caption, so its label is
                ' hidden. It uses the dtpF name prefix, as the date picker does.
                If DwUDF(i)("UDF_DataType").ToString = FieldData_Type.YesNo.ToString Then
                    ll.Visible = False
                    ctl = New CheckBox With {.Name = "dtpF" & sName, .Text = sName.Replace("_", " ")}
                ElseIf DwUDF(i)("UDF_DataType").ToString = FieldData_Type.DateTime.ToString Then
                    ctl = New DateTimePicker With {.Name = "dtpF" & sName, .CustomFormat = "dd/MM/yyyy", .Format = DateTimePickerFormat.Custom}
                ElseIf DwUDF(i)("UDF_DataType").ToString = FieldData_Type.Text.ToString And CBool(DwUDF(i)("IsWith_HelpList").ToString) Then
                    Dim cmb As New ComboBoxX With {.Name = "cmbF" & sName}
                    clsConnection.FillCombo(cmb, "tblUDF_HelpList_Data", "Cmb_Name", "Cmb_Code", " UDF_ID = " & Val(DwUDF(i)("UDF_ID").ToString) & " And Is_Deactive = 0 ")
                    ctl = cmb
                Else
                    ' Every other field becomes a NumericTextBox. Number fields accept decimals,
                    ' and all others accept any text. IsRead_Only sets ReadOnly.
                    Dim txt As New NumericTextBox With {.Name = "txtF" & sName, .BorderStyle = BorderStyle.FixedSingle, .ReadOnly = CBool(DwUDF(i)("IsRead_Only").ToString)}
                    If DwUDF(i)("UDF_DataType").ToString = FieldData_Type.Number.ToString Then
                        txt.iAllowDecimal = True
                        txt.iTextType = NumericTextBox.EnmTextType.InterNumeric
                    Else
                        txt.iTextType = NumericTextBox.EnmTextType.AllTextAndNumeric
                    End If
                    ctl = txt
                End If
                ' The tag joins name and ID with "~", for example "Lot_No~7".
                ctl.Tag = sTag
                ctl.Location = New Point(168, yl)
                ' Check boxes and date pickers take 116 pixels, and all other controls take 298,
                ' next to the 157-pixel label column.
                ctl.Width = IIf(TypeOf ctl Is CheckBox Or TypeOf ctl Is DateTimePicker, 116, 298)
                ctl.Height = 28
                pnlFlexi_Field.Controls.Add(ctl)
                yl = yl + ll.Height + 1
                ' The panel height grows with each field, so it ends exactly below the last row.
                pnlFlexi_Field.Height = yl
            Next
            DwUDF.RowFilter = ""
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

End Class
End Namespace
