' Partial form code that deletes weighing slips and writes audit trails for edits and deletions,
' plus a few small control handlers. Direct_Delete asks for a password and a ticket number. If
' auditing is on and the navigation combo reads "DELETE", it first snapshots the row through
' Save_Audit_Delete_Record. It then copies the row to tblSlip_Deleted and removes it from tblSlip.
' Save_Audit_Edit_Record compares the stored slip with the on-screen values and logs each changed
' field. Both audit methods build one semicolon-separated SQL batch that holds a tblAudit_Main
' header and tblAudit_Detail rows, and run it in a single call. The shared field sQry is reused by
' Direct_Delete, Save_Audit_Delete_Record and cmbVehicle_LostFocus, so its contents are valid only
' until the next of these methods assigns it.
Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes one ticket for the current company. Any exception is logged through ErrorLogWrite
    ''' rather than raised.
    ''' </summary>
    Private Sub Direct_Delete()
        Try
            FrmAskPassword.ShowDialog()
            ' Nothing is asked or deleted unless the password dialog set its authorise flag.
            If FrmAskPassword.blPassAuthorise = False Then Exit Sub
            ' Val reads leading digits, so "12abc" gives 12, while Cancel or non-numeric input
            ' gives 0. Assigning to Integer rounds a fraction, so "12.7" becomes 13.
            Dim iTicket As Integer = Val(InputBox(" Please Enter Ticket No : - ", " Delete Ticket No", 0))
            If iTicket = 0 Then Exit Sub
            If bln_Is_Audit_Require Then
                ' Auditing needs both the global audit flag and the combo text "DELETE". The combo
                ' is reset to "NONE" straight after, so a later delete is not audited unless the
                ' combo is set again.
                If cmbNavigate.Text = "DELETE" Then
                    ' This runs before the row is removed, because the snapshot reads tblSlip. It
                    ' also overwrites sQry, which is why sQry is reassigned below.
                    Save_Audit_Delete_Record(iTicket)
                    cmbNavigate.Text = "NONE"
                End If
            End If
            ' The row is copied to tblSlip_Deleted before the delete so the data is kept. If the
            ' copy fails, the method returns and the ticket stays in tblSlip.
            sQry = "Insert Into tblSlip_Deleted  Select *  From tblSlip Where Ticket_No =" & iTicket & "  And CoCode = " & CoCode
            If ExicuteNoneQuery(sQry, 3) = False Then
                'Error
                MsgBox(" Error In Delete Record")
                Exit Sub
            End If
            ' This delete filters only on Ticket_No and CoCode, while the audit snapshot also
            ' filters on YearID. A row from another year is therefore deleted without an audit
            ' entry. If the delete fails after the copy succeeded, the copy remains in
            ' tblSlip_Deleted.
            sQry = "Delete From tblSlip Where Ticket_No =" & iTicket & "  And CoCode = " & CoCode
            If ExicuteNoneQuery(sQry, 3) = False Then
                MsgBox(" Error In Delete Record")
                Exit Sub
            End If
            ' Buttons are disabled only after both statements report success.
            ButtonEnable(False)
            MsgBox(" Ticket Deleted..")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Logs the differences between the stored slip and the form's current values. It gives entries
    ''' only while the stored row still holds the values from before the edit, so it must run before
    ''' the new values are saved.
    ''' </summary>
    Private Sub Save_Audit_Edit_Record()
        Try
            ' This local sQry hides the form-level field, so the batch built here does not disturb
            ' other methods' queries.
            Dim dst As DataSet, sQry As String
            Dim lAuditCodeNo As Long = 0
            Dim sSrNo As String
            Dim sFormName As String = Get_Audit_Form_Name(FormKey)
            dst = New DataSet
            ' The row is looked up by CoCode and the ticket number in txtTicket_No. If no row is
            ' found, the method exits and writes no header.
            dst = FillDataTable(" Select * From tblSlip Where CoCode = " & CoCode & " And Ticket_No = " & Val(txtTicket_No.Text) & " ", "tbl", dst, 3)
            If dst.Tables(0).Rows.Count <= 0 Then
                Exit Sub
            End If
            ' One key from GetKey links the header and all detail rows of this audit event.
            lAuditCodeNo = GetKey("GetKey", 3)
            ' The header is always the start of the batch. Audit_Date and EntryDate use
            ' DateFormatStore, Audit_Time uses DateTimeFormat, each wrapped in DFStart/DFEnd.
            ' Key_Code is fixed at 0.
            sQry = " Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate )  " & _
                       " VALUES ( 'Edited', '" & sFormName & "', " & DFStart & Format(Now, DateFormatStore) & DFEnd & _
                                                " , " & DFStart & Format(Now, DateTimeFormat) & DFEnd & ", 0, '" & lAuditCodeNo & "' , " & CoCode & " , " & YearID & " , " & UserID & " , " & DFStart & Format(Now, DateFormatStore) & DFEnd & "  )  ;  "
            ' Comparisons are textual, so a stored "1500" against typed "1500.0" counts as a
            ' change. The three weights are checked whatever their visibility; the fields that
            ' follow are logged only when their visibility flag is true.
            If dst.Tables("tbl").Rows(0).Item("GrossWt").ToString <> txtGrossWt.Text Then
                ' Single quotes in old and new values are doubled so the values can sit inside SQL
                ' string literals.
                sSrNo = " 1, " & lAuditCodeNo & ", 'Gross Weight:', '" & Replace(dst.Tables("tbl").Rows(0).Item("GrossWt").ToString, "'", "''") & "', '" & Replace(txtGrossWt.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("TareWt").ToString <> txtTareWt.Text Then
                sSrNo = " 2, " & lAuditCodeNo & ", 'Tare Weight:', '" & Replace(dst.Tables("tbl").Rows(0).Item("TareWt").ToString, "'", "''") & "', '" & Replace(txtTareWt.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("NetWt").ToString <> txtNetWt.Text Then
                sSrNo = " 3, " & lAuditCodeNo & ", 'Nett Weight:', '" & Replace(dst.Tables("tbl").Rows(0).Item("NetWt").ToString, "'", "''") & "', '" & Replace(txtNetWt.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Party_Name").ToString <> cmbParty.Text And bln_Party_IsVisible Then
                sSrNo = " 4, " & lAuditCodeNo & ", 'Party Name:', '" & Replace(dst.Tables("tbl").Rows(0).Item("Party_Name").ToString, "'", "''") & "', '" & Replace(cmbParty.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Item_Name").ToString <> cmbItem.Text And bln_Item_IsVisible Then
                sSrNo = " 5, " & lAuditCodeNo & ", 'Item Name:', '" & Replace(dst.Tables("tbl").Rows(0).Item("Item_Name").ToString, "'", "''") & "', '" & Replace(cmbItem.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field01_Name").ToString <> cmbField01.Text And bln_Field01_IsVisible Then
                ' The logged Field_Name for the configurable fields is their caption variable
                ' followed by " :", not the column name.
                sSrNo = " 6, " & lAuditCodeNo & ", '" & Replace(sField01_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field01_Name").ToString, "'", "''") & "', '" & Replace(cmbField01.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field02_Name").ToString <> cmbField02.Text And bln_Field02_IsVisible Then
                ' Sr_No values run as written: Field02 takes 8 and Field03 takes 7.
                sSrNo = " 8, " & lAuditCodeNo & ", '" & Replace(sField02_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field02_Name").ToString, "'", "''") & "', '" & Replace(cmbField02.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field03_Name").ToString <> cmbField03.Text And bln_Field03_IsVisible Then
                sSrNo = " 7, " & lAuditCodeNo & ", '" & Replace(sField03_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field03_Name").ToString, "'", "''") & "', '" & Replace(cmbField03.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Pcs").ToString <> txtPcs.Text And bln_Pcs_IsVisible Then
                sSrNo = " 9, " & lAuditCodeNo & ", 'Pcs:', '" & Replace(dst.Tables("tbl").Rows(0).Item("Pcs").ToString, "'", "''") & "', '" & Replace(txtPcs.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field04").ToString <> txtField04.Text And bln_Field04_IsVisible Then
                sSrNo = " 10, " & lAuditCodeNo & ", '" & Replace(sField04_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field04").ToString, "'", "''") & "', '" & Replace(txtField04.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field05").ToString <> txtField05.Text And bln_Field05_IsVisible Then
                sSrNo = " 11, " & lAuditCodeNo & ", '" & Replace(sField05_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field05").ToString, "'", "''") & "', '" & Replace(txtField05.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("Field06").ToString <> txtField06.Text And bln_Field06_IsVisible Then
                sSrNo = " 12, " & lAuditCodeNo & ", '" & Replace(sField06_Text, "'", "''") & " :', '" & Replace(dst.Tables("tbl").Rows(0).Item("Field06").ToString, "'", "''") & "', '" & Replace(txtField06.Text, "'", "''") & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            ' The date values are concatenated as they are, without doubling quotes.
            If dst.Tables("tbl").Rows(0).Item("GrossDate").ToString <> DtpGrossDate.Value And blnDateIsVisible Then
                sSrNo = " 13, " & lAuditCodeNo & ", 'Gross Date:', '" & dst.Tables("tbl").Rows(0).Item("GrossDate").ToString & "', '" & DtpGrossDate.Value & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            If dst.Tables("tbl").Rows(0).Item("TareDate").ToString <> DtpTareDate.Value And blnDateIsVisible Then
                sSrNo = " 14, " & lAuditCodeNo & ", 'Tare Date:', '" & dst.Tables("tbl").Rows(0).Item("TareDate").ToString & "', '" & DtpTareDate.Value & "', '' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sSrNo & " )  ;  "
            End If
            ' pDataBase_Type selects the executor: 0 uses ExicuteNoneQuery and 1 uses
            ' ExicuteNoneQuery_Access. Any other value runs nothing, and the return value is
            ' ignored.
            If clsComp.pDataBase_Type = 0 Then
                If sQry <> "" Then
                    ExicuteNoneQuery(sQry, 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If sQry <> "" Then
                    ExicuteNoneQuery_Access(sQry, 3)
                End If
            End If
            dst = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Records a 'Deleted' audit event that holds one detail row with a text snapshot of selected
    ''' columns.
    ''' </summary>
    Private Sub Save_Audit_Delete_Record(ByVal iSlipNo As Long)
        Try
            Dim dst As DataSet
            dst = New DataSet
            Dim lAuditCodeNo As Long
            Dim sFieldName As String
            Dim sFormName As String = Get_Audit_Form_Name(FormKey)
            ' Unlike the edit audit, this lookup also requires the current YearID.
            dst = FillDataTable(" Select * From tblSlip Where CoCode = " & CoCode & " And YearID = " & YearID & " And Ticket_No = " & iSlipNo & " ", "tbl", dst, 3)
            If dst.Tables(0).Rows.Count <= 0 Then Exit Sub
            lAuditCodeNo = GetKey("GetKey", 3)
            sQry = " Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate )  " & _
                       " VALUES ( 'Deleted', '" & sFormName & "', " & DFStart & Format(Now, DateFormatStore) & DFEnd & ", " & DFStart & Format(Now, DateTimeFormat) & DFEnd & ", 0, '" & lAuditCodeNo & "' , " & CoCode & " , " & YearID & " , " & UserID & " , " & DFStart & Format(Now, DateFormatStore) & DFEnd & " )  ;  "
            Dim sField As String = String.Empty
            ' Columns are visited in the table's own order, not in the order of the name list, and
            ' only the listed names are kept.
            For cnt As Integer = 0 To dst.Tables(0).Columns.Count - 1
                sFieldName = dst.Tables(0).Columns(cnt).ColumnName
                If sFieldName = "Ticket_No" Or sFieldName = "GrossWt" Or sFieldName = "TareWt" Or sFieldName = "NetWt" Or sFieldName = "GrossDate" Or sFieldName = "TareDate" Or sFieldName = "Party_Name" Or sFieldName = "Item_Name" Or sFieldName = "Field03_Name" Or sFieldName = "Field01_Name" Or sFieldName = "Field02_Name" Or sFieldName = "Pcs" Or sFieldName = "Field06" Or sFieldName = "Field04" Or sFieldName = "Field05" Then
                    ' Entries are joined with " :, " and a line break. For example, Ticket_No 12
                    ' then GrossWt 500 gives "Ticket_No :--12 :, " + CRLF + "GrossWt :--500".
                    sField = sField & IIf(sField = "", "", " :, " & vbCrLf) & sFieldName & " :--" & dst.Tables(0).Rows(0).Item(cnt).ToString
                End If
            Next
            If sField <> "" Then
                ' The whole snapshot goes into Deleted_Data_String with Sr_No 1. Field_Name,
                ' Old_Value and New_Value are left empty.
                sField = " 1, " & lAuditCodeNo & ", '', '', '', '" & Replace(sField, "'", "''") & "' "
                sQry = sQry & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & sField & " )  ;  "
            End If
            If clsComp.pDataBase_Type = 0 Then
                If sQry <> "" Then
                    ExicuteNoneQuery(sQry, 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If sQry <> "" Then
                    ExicuteNoneQuery_Access(sQry, 3)
                End If
            End If
            dst = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Net weight excludes gross and tare, but gross and tare can be checked together because each
    ''' clears only net.
    ''' </summary>
    Private Sub opsNettWeoght_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opsNettWeight.Click
        Try
            opsGrossWeight.Checked = False
            opsTareWeight.Checked = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub opsGrossWeight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opsGrossWeight.Click
        opsNettWeight.Checked = False
    End Sub
    Private Sub opsTareWeight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opsTareWeight.Click
        opsNettWeight.Checked = False
    End Sub
    ''' <summary>
    ''' This handler and the next are wired to LostFocus but have empty bodies.
    ''' </summary>
    Private Sub txtPcs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPcs.LostFocus
    End Sub
    Private Sub txtField04_Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField04.LostFocus
    End Sub
    ''' <summary>
    ''' The vehicle number is upper-cased on leaving the field.
    ''' </summary>
    Private Sub cmbVehicle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVehicle.LostFocus
        Try
            cmbVehicle.Text = UCase(cmbVehicle.Text)
            ' When automatic tare is enabled and a vehicle is given, its master record fills
            ' txtTareWt.
            If bln_Select_Tare_Weight_Automatic = True And cmbVehicle.Text <> "" Then
                sQry = " Select * From tbl_Vehicle_Master Where Vehicle_No= '" & Replace(cmbVehicle.Text, "'", "''") & "' "
                ' The shared Ds is cleared before the fill so the "tbl" table comes from this
                ' query, and cleared after so later users start empty. Only the first matching row
                ' is used, and errors are silently ignored.
                Ds.Tables.Clear()
                Ds = FillDataTable(sQry, "tbl", Ds, 3)
                If Ds.Tables("tbl").Rows.Count > 0 Then txtTareWt.Text = Ds.Tables("tbl").Rows(0).Item("TareWeight").ToString()
                Ds.Tables.Clear()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This method and the next have empty bodies and no Handles clause.
    ''' </summary>
    Private Sub chkMulti_Weight_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnReference_Ticket_No_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
