Imports UsrRegister
Imports UsrRegister.ModVariable
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Indicator connection and reading"

    ''' <summary>
    ''' Opens the indicator saved on this PC (INI Local_Indicator_Name, chosen in FrmComport_Setup)
    ''' and starts the display timer; unticking closes it and drops the held weight.
    ''' </summary>
    Private Sub chkConnetComport_CheckedChanged(sender As Object, e As EventArgs) Handles chkConnetComport.CheckedChanged
        Try
            Application.DoEvents()
            ' blnMsg is True unless the saved setting Disable_Port_Open_Massage is nonzero, and
            ' the same flag is passed to both the open and the close call, so one setting governs
            ' port messages in both directions.
            Dim blnMsg As Boolean = IIf(GetSettingValues("Disable_Port_Open_Massage", 0) = 0, True, False)
            If chkConnetComport.Checked = True Then
                Dim objApp As New clsApplicationSetting
                ' A missing INI key comes back as the empty default, which the next check treats
                ' as no indicator chosen for this PC.
                Dim sSelect As String = objApp.INIRead("", sSection_Name, "Local_Indicator_Name", "")
                objApp = Nothing
                If sSelect = "" Then
                    MsgBox("Local PC Weight Indicator Not Found, Please Select Weight Indicator In Comport Setting.")
                    ' Unticking here raises CheckedChanged again and runs the Else branch, which
                    ' closes the port if open, stops Timer1 and clears iNewWeigh before this call
                    ' exits.
                    chkConnetComport.Checked = False
                    Exit Sub
                End If
                Dim rsTest As New DataSet
                ' Single quotes are doubled so a description containing an apostrophe still forms
                ' a valid SQL literal.
                sQry = "Select * From tblComPort_Setup Where Comp_Description ='" & sSelect.Replace("'", "''") & "' "
                rsTest = FillDataTable(sQry, "tbl", rsTest, 3, True)
                If rsTest.Tables(0).Rows.Count = 0 Then
                    MsgBox("Selected  Weight Indicator Not Found, Please Select Weight Indicator In Comport Setting.")
                    chkConnetComport.Checked = False
                    Exit Sub
                End If
                ' The whole matched setup result is handed to Com1; the timer started next then
                ' polls Com1.iNewWeigh on each tick.
                Com1.OpenComPort(rsTest, blnMsg)
                Timer1.Enabled = True
                lblMainWeigh.Text = "0"
                ' Only the first matching row is used for the caption, for example "Indicator A :-
                ' COM3" when Port_Name holds COM3.
                lblDescription.Text = rsTest.Tables(0).Rows(0)("Comp_Description").ToString & " :- " & rsTest.Tables(0).Rows(0)("Port_Name").ToString
                rsTest = Nothing
            Else
                ' The held reading is cleared on disconnect, so a stale weight cannot be stored.
                If Com1.IsOpen Then Com1.ClosePort(blnMsg)
                Timer1.Enabled = False
                iNewWeigh = 0
                lblMainWeigh.Text = "0"
            End If
        Catch ex As Exception
            ' On an exception the error is logged with the method and form name, and the checkbox
            ' keeps whatever state it reached.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the indicator reading into the display and iNewWeigh. With stable reading on, a value
    ''' is taken only after it repeats iDisplay_Stable_Reading_Cycle ticks.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' The timer is stopped for the length of the tick because DoEvents below can pump
            ' pending messages, and a second Tick running inside this one would advance
            ' iCount_Display twice; it is switched back on just before the handler ends.
            Timer1.Enabled = False
            Application.DoEvents()
            ' A Nothing reading becomes "0" here and an empty one on the next line, so the
            ' comparisons and Val calls below always get a non-empty string.
            Dim sReading As String = IIf(Com1.iNewWeigh Is Nothing, "0", Com1.iNewWeigh)
            If sReading = "" Then sReading = "0"
            If blnDisplay_Stable_Reading = True Then
                ' Worked case with a cycle of 3, starting with the count at 1: tick one stores
                ' "500" and counts to 2, tick two reads "500" and counts to 3, which shows 500 and
                ' holds 500; tick three counts to 4, passes the cycle and resets the count to 1
                ' and the store to 0, so tick four stores afresh and starts a new round.
                If iCount_Display = 1 Then iDisplay_Stable_Reading_Store = sReading
                If iDisplay_Stable_Reading_Store = sReading Then
                    iCount_Display = iCount_Display + 1
                Else
                    ' A differing reading drops the count to 1 but leaves the old store in place,
                    ' so the next tick overwrites the store with whatever it reads and counting
                    ' restarts from that value.
                    iCount_Display = 1
                End If
                If iCount_Display = iDisplay_Stable_Reading_Cycle Then
                    lblMainWeigh.Text = sReading
                    iNewWeigh = Val(iDisplay_Stable_Reading_Store)
                End If
                If iDisplay_Stable_Reading_Cycle < iCount_Display Then
                    iCount_Display = 1
                    iDisplay_Stable_Reading_Store = 0
                End If
            Else
                ' Without stable reading, every change of value is shown and held at once; an
                ' unchanged value causes no work.
                If lblMainWeigh.Text <> sReading Then
                    lblMainWeigh.Text = sReading
                    iNewWeigh = Val(sReading)
                End If
            End If
            ' An empty scale allows the next weighment when that setting is on.
            If Val(sReading) = 0 Then blnNew_Weighment_Start_Weight_Zero = True
            Application.DoEvents()
            Timer1.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' The handler runs on both ticking and unticking, so it also fires when Manual is picked and
    ''' when a refused password puts Auto back.
    ''' </summary>
    Private Sub opsAuto_CheckedChanged(sender As Object, e As EventArgs) Handles opsAuto.CheckedChanged
        Try
            ' Switching between auto and manual drops a manual weight; the shown reading is held again.
            iNewWeigh = Val(lblMainWeigh.Text)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Manual weights need a password: the manual-weight password when one is set, otherwise a
    ''' user login. A refusal switches back to Auto.
    ''' </summary>
    Private Sub opsManual_CheckedChanged(sender As Object, e As EventArgs) Handles opsManual.CheckedChanged
        Try
            If opsManual.Checked = True Then
                ' Setting opsAuto back unticks opsManual, which re-enters this handler with
                ' Checked False, and the guard above makes that second call do nothing.
                If Ask_Password(blnSet_New_Password_For_Manual_Weight_Entry, sNew_Password_For_Manual_Weight_Entry) = False Then
                    opsAuto.Checked = True
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

#Region "Ticket navigation: PRINT / EDIT / DELETE"

    ''' <summary>
    ''' True when the password is accepted: the given password when bln_Use_Own is set, otherwise a
    ''' user name and password from the user table.
    ''' </summary>
    Friend Shared Function Ask_Password(ByVal bln_Use_Own As Boolean, ByVal sOwn_Password As String) As Boolean
        ' The result starts as False, so a path that does not reach an assignment below reports
        ' the password as refused.
        Ask_Password = False
        ' The global switch skips both dialogs and accepts without asking.
        If bln_Disable_Password_Protection = True Then Return True
        If bln_Use_Own = True Then
            Dim frm As New FrmAskPassword_Only
            ' The expected password is passed into the dialog, and the blPassAuthorise flag read
            ' after it closes becomes the result.
            frm.sPassword = sOwn_Password
            frm.ShowDialog()
            Ask_Password = frm.blPassAuthorise
            ' The form is disposed only after its flag has been read, because a form shown with
            ' ShowDialog is not disposed when it closes.
            frm.Dispose()
        Else
            Dim frm As New FrmAskPassword
            frm.ShowDialog()
            Ask_Password = frm.blPassAuthorise
            frm.Dispose()
        End If
    End Function

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Empty or NONE returns without resetting the combo; the same happens when a rights
            ' check below fails, so the chosen action text stays in place.
            If cmbNavigate.Text = "" Or cmbNavigate.Text = "NONE" Then
                Exit Sub
            ElseIf cmbNavigate.Text = "PRINT" Or cmbNavigate.Text = "PRINT_CCTV" Then
                Direct_Print()
            ElseIf cmbNavigate.Text = "EDIT" Then
                ' Editing and deleting pass two gates: the user right checked here, then the
                ' password asked inside Direct_Edit or Direct_Delete.
                If Check_Rights(RightEdit) = False Then Exit Sub
                Direct_Edit()
            ElseIf cmbNavigate.Text = "DELETE" Then
                If Check_Rights(RightDelete) = False Then Exit Sub
                Direct_Delete()
            End If
            ' Any text not matched above, as well as each completed action, ends with the combo
            ' reset to NONE.
            cmbNavigate.Text = "NONE"
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a ticket number; 0, Cancel or a ticket not in tblSlip returns 0.
    ''' </summary>
    Private Function Ask_Ticket_No(ByVal sCaption As String) As Integer
        ' Cancel returns an empty string and Val gives 0; Val reads leading digits only, so
        ' "12abc" becomes 12, and converting to Integer rounds, so "12.6" becomes 13.
        Dim iTicket As Integer = Val(InputBox(" Please Enter Ticket No : - ", sCaption, "0"))
        If iTicket = 0 Then Return 0
        Dim dsCheck As New DataSet
        ' Only tickets with Is_Deleted = 0 are found, so a soft-deleted ticket cannot be printed,
        ' edited or deleted again through this prompt.
        dsCheck = FillDataTable(" Select Ticket_No From tblSlip Where Is_Deleted = 0 And Ticket_No = " & iTicket, "tbl", dsCheck, 3, True)
        If dsCheck.Tables(0).Rows.Count = 0 Then
            MsgBox(" Ticket No Not Found...")
            iTicket = 0
        End If
        dsCheck = Nothing
        Return iTicket
    End Function

    Private Sub Direct_Print()
        Try
            ' Index 0 of sPassword_For_Edit_Delete belongs to print, 1 to edit and 2 to delete.
            If Ask_Password(bln_Set_New_Pass_For_Edit_Delete_Option, sPassword_For_Edit_Delete(0)) = False Then Exit Sub
            Dim iTicket As Integer = Ask_Ticket_No(" Print Ticket No")
            If iTicket = 0 Then Exit Sub
            Call FillText(iTicket)
            ' iPrinting_Type selects one output path; a value outside 1 to 5 prints nothing, yet
            ' the reprint is still logged and iniText still runs.
            If iPrinting_Type = 1 Then
                Print_DosBase(iTicket, "PRINT")
            ElseIf iPrinting_Type = 5 Then
                ' For type 5 the draft file is generated before the call that prints it for the
                ' same ticket.
                Generate_Draft_Pre_Print_File(iTicket)
                Print_Draft_Pre_Printed_Print(iTicket)
            ElseIf iPrinting_Type = 2 Then
                Preview_Reports_2008()
            ElseIf iPrinting_Type = 3 Then
                Net_Printing(iTicket, "PRINT", 0)
            ElseIf iPrinting_Type = 4 Then
                Frx_Report_Designer_Preview(1, iTicket, "PRINT", bln_Print_Duplicate_Lable_On_Re_Printing, "", "")
            End If
            If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("RePrint Ticket No :- " & iTicket)
            iniText()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the chosen ticket in FrmTicket_Edit_Sub, which saves it back with its audit rows.
    ''' </summary>
    Private Sub Direct_Edit()
        Try
            If Ask_Password(bln_Set_New_Pass_For_Edit_Delete_Option, sPassword_For_Edit_Delete(1)) = False Then Exit Sub
            Dim iTicket As Integer = Ask_Ticket_No(" Edit Ticket No")
            If iTicket = 0 Then Exit Sub
            Dim frm As New FrmTicket_Edit_Sub
            ' The ticket number is set on the edit form before ShowDialog, because the dialog
            ' blocks until the edit form closes.
            frm.iTicket_Edit_Ticket_No = iTicket
            frm.ShowDialog()
            frm.Dispose()
            ' The main form is reset and its buttons disabled after the dialog closes, whether or
            ' not anything was saved there.
            iniText()
            ButtonEnable(False)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the delete audit first (it reads the stored row), then marks the ticket deleted, or
    ''' removes it when permanent deletion is set.
    ''' </summary>
    Private Sub Direct_Delete()
        Try
            If Ask_Password(bln_Set_New_Pass_For_Edit_Delete_Option, sPassword_For_Edit_Delete(2)) = False Then Exit Sub
            Dim iTicket As Integer = Ask_Ticket_No(" Delete Ticket No")
            If iTicket = 0 Then Exit Sub
            ' Answering No leaves the ticket untouched and writes no audit rows.
            If MsgBox("Do You Want To Delete Ticket No : " & iTicket & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If bln_Is_Audit_Require Then Save_Audit_Delete_Record(iTicket)
            Dim sSql As String
            If blnActive_Delete_Weighment_Entry_Permanently Then
                ' Both statements share the one @Ticket_No parameter; the UDF rows are removed
                ' only in permanent mode, and a soft delete keeps them together with the tblSlip
                ' row.
                sSql = "Delete From tblSlip Where Ticket_No = @Ticket_No ; Delete From tblSlip_UDF Where UDF_Ticket_No = @Ticket_No"
            Else
                sSql = "Update tblSlip Set Is_Deleted = 1, Is_Offline_Upload = 0 Where Ticket_No = @Ticket_No"
            End If
            ' This call binds the ticket number as a parameter; on failure the message is shown
            ' and the event log, form reset and confirmation are skipped.
            If ModSlip_Sql.Execute_Sql(sSql, "@Ticket_No", iTicket) = False Then
                MsgBox(" Error In Delete Record")
                Exit Sub
            End If
            If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Delete Ticket No :- " & iTicket)
            iniText()
            ButtonEnable(False)
            MsgBox(" Ticket Deleted..")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the stored tblSlip row with the form and writes one tblAudit_Main header plus one
    ''' tblAudit_Detail row per changed field. It runs before the new values are saved.
    ''' </summary>
    Private Sub Save_Audit_Edit_Record()
        Try
            Dim dst As New DataSet, sSql As String, sSrNo As String
            Dim lAuditCodeNo As Long = 0
            ' The audit form name is derived from FormKey and written into the header row.
            Dim sFormName As String = ModFunction.Get_Audit_Form_Name(FormKey)
            dst = FillDataTable(" Select * From tblSlip Where Ticket_No = " & Val(txtTicket_No.Text) & " ", "tbl", dst, 3, True)
            ' With no stored row the method exits before GetKey, so no audit code is taken and
            ' nothing is written.
            If dst.Tables(0).Rows.Count <= 0 Then Exit Sub
            ' One key is fetched per edit, and that same code links the header to every detail row
            ' and to the UDF audit.
            lAuditCodeNo = GetKey("GetKey", 3, True)
            ' The header insert starts the batch in sSql; each detail insert is appended after it,
            ' and the whole batch runs as one call at the end, with Key_Code holding the ticket
            ' number.
            sSql = " Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate )  " & _
                   " VALUES ( 'Edited', '" & sFormName & "', " & DFStart & Format(Now, DateFormatStore) & DFEnd & _
                   " , " & DFTStart & Format(Now, DateFormatStore) & " " & Now.ToString("HH:mm:ss") & DFTEnd & ", " & Val(txtTicket_No.Text) & ", '" & lAuditCodeNo & "' , " & CoCode & " , " & YearID & " , " & UserID & " , " & DFStart & Format(Now, DateFormatStore) & DFEnd & "  )  ;  "
            Dim Row As DataRow = dst.Tables("tbl").Rows(0)
            Dim iSr As Integer = 0
            Dim sDetail As String = " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( "
            ' Each pair is column, caption, form value, and whether the field is shown.
            Dim arr(,) As Object = {{"GrossWt", "Gross Weight:", txtGrossWt.Text, True}, {"TareWt", "Tare Weight:", txtTareWt.Text, True}, _
                                    {"NetWt", "Nett Weight:", txtNetWt.Text, True}, {"Vehicle_No", sVehicle_Text & " :", cmbVehicle.Text, bln_Vehicle_IsVisible}, _
                                    {"Party_Name", sParty_Text & " :", cmbParty.Text, bln_Party_IsVisible}, {"Supplier_Name", sSupplier_Text & " :", cmbSupplier_Name.Text, bln_Supplier_IsVisible}, _
                                    {"Item_Name", sItem_Text & " :", cmbItem.Text, bln_Item_IsVisible}, {"Field01_Name", sField01_Text & " :", cmbField01.Text, bln_Field01_IsVisible}, _
                                    {"Field02_Name", sField02_Text & " :", cmbField02.Text, bln_Field02_IsVisible}, {"Field03_Name", sField03_Text & " :", cmbField03.Text, bln_Field03_IsVisible}, _
                                    {"Pcs", sPcsText & " :", txtPcs.Text, bln_Pcs_IsVisible}, {"Field04_Name", sField04_Text & " :", txtField04.Text, bln_Field04_IsVisible}, _
                                    {"Field05_Name", sField05_Text & " :", txtField05.Text, bln_Field05_IsVisible}, {"Field06_Name", sField06_Text & " :", txtField06.Text, bln_Field06_IsVisible}, _
                                    {"Charges", sCharges_Text & " :", txtCharges.Text, bln_Charges_IsVisible}, _
                                    {"Deduction_wt", "Deduction Wt:", txtDeduction_Wt.Text, blnActive_Bardan_Weight_Deduction_Facility}, _
                                    {"Price", "Price:", txtPrice.Text, blnActive_Price_And_Amount_Facility}, {"Amount", "Amount:", txtAmount.Text, blnActive_Price_And_Amount_Facility}}
            For i As Integer = 0 To arr.GetUpperBound(0)
                ' Hidden fields are skipped, so a change to a field that is not shown is never
                ' audited.
                If arr(i, 3) = False Then Continue For
                ' Numbers are compared by value, so "1200.00" stored against "1200" typed is no change.
                Dim sOld As String = Row.Item(arr(i, 0)).ToString
                Dim sNew As String = arr(i, 2).ToString
                ' Only when both sides are numeric are they compared by value; otherwise the text
                ' is compared, so a stored "0" against an empty box is written as a change.
                If IsNumeric(sOld) And IsNumeric(sNew) Then
                    If Val(sOld) = Val(sNew) Then Continue For
                ElseIf sOld = sNew Then
                    Continue For
                End If
                ' Detail rows are numbered from 1 in the order fields appear in arr.
                iSr = iSr + 1
                ' Quotes are doubled in the caption, old value and new value, and
                ' Deleted_Data_String is left empty for edits.
                sSrNo = " " & iSr & ", " & lAuditCodeNo & ", '" & Replace(arr(i, 1), "'", "''") & "', '" & Replace(sOld, "'", "''") & "', '" & Replace(sNew, "'", "''") & "', '' "
                sSql = sSql & sDetail & sSrNo & " )  ;  "
            Next
            If blnDateIsVisible Then
                ' Dates are compared by day only, so a change of time alone is not audited, and an
                ' empty stored date is skipped.
                If Row.Item("GrossDate").ToString <> "" AndAlso CDate(Row.Item("GrossDate")).Date <> DtpGrossDate.Value.Date Then
                    iSr = iSr + 1
                    sSql = sSql & sDetail & " " & iSr & ", " & lAuditCodeNo & ", 'Gross Date:', '" & Row.Item("GrossDate").ToString & "', '" & DtpGrossDate.Value & "', '' )  ;  "
                End If
                If Row.Item("TareDate").ToString <> "" AndAlso CDate(Row.Item("TareDate")).Date <> DtpTareDate.Value.Date Then
                    iSr = iSr + 1
                    sSql = sSql & sDetail & " " & iSr & ", " & lAuditCodeNo & ", 'Tare Date:', '" & Row.Item("TareDate").ToString & "', '" & DtpTareDate.Value & "', '' )  ;  "
                End If
            End If
            ' The header is written only together with at least one detail row, so an edit that
            ' changes nothing leaves no audit entry.
            If iSr > 0 Then ExicuteNoneQuery(sSql, 3, True)
            ' The UDF audit receives the same audit code and ticket number, and it is called
            ' whatever iSr is.
            If blnActive_UDF_Field = True Then ModUDF.Save_UDF_Audit_Edit_Record(lAuditCodeNo, Val(txtTicket_No.Text), pnlFlexi_Field)
            dst = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

#End Region

End Class
End Namespace
