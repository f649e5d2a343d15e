' Builds the SQL condition text for the report query from the form's filter controls, and at the
' same time builds a readable summary of the chosen filters in the class field sFilter. Each
' active filter adds one clause on the row alias A (InOut_Type_Code is the one written without
' it), joined with " And ", and one "Label:- value" entry joined with commas. A filter counts only
' when its control is visible and holds something other than "ALL" or an empty string. The date
' and time clauses depend on clsComp.pDataBase_Type and on the date/audit check boxes.
' User-defined filters are read from tblUDF_Active_Filter_Field and matched to the controls in
' pnlFlexi_Field through their Tag. The caller receives the condition text and must read sFilter
' only after this call, because the call rebuilds it.
#Region "Option Statements"

Option Explicit On

#End Region

#Region "Imports Namespace"

Imports System
Imports System.Data

#End Region

Namespace ZenmeVo
Partial Public Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

#Region "Get_Query_Fileter"

    ''' <summary>
    ''' Returns only the condition text, with no leading Where, or an empty string when no filter
    ''' applies; sFilter is its second output.
    ''' </summary>
    Private Function Get_Query_Fileter() As String
        ' Starting empty lets every clause use the same IIf pattern: the first clause gets no
        ' leading " And ", and each later one is appended after " And ".
        Dim qFilter As String = ""
        ' Used only by the user-defined field block near the end.
        Dim tblFilterField As DataSet
        ' Cleared on every call so repeated report runs do not pile up old labels in the summary.
        sFilter = ""

        Try
            'Party Filter for Multiple Data Source
            If cmbParty_Name.Text <> "ALL" And cmbParty_Name.Visible = True Then
                ' Single quotes in the text are doubled before quoting; for example, party text
                ' A'B alone gives " A.Party_Name =  'A''B' ", and a second filter is then appended
                ' after " And ".
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Party_Name =  '" & Replace(cmbParty_Name.Text, "'", "''") & "' "
                ' The label comes from ModField_Label, so the summary shows the configured caption
                ' rather than the column name.
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sParty_Text & ":- " & cmbParty_Name.Text
            End If

            'Supplier Filter for Multiple Data Source
            If cmbSupplier.Text <> "ALL" And cmbSupplier.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Supplier_Name =  '" & Replace(cmbSupplier.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sSupplier_Text & ":- " & cmbSupplier.Text
            End If

            'Item Filter for Multiple Data Source
            If cmbItem_Name.Text <> "ALL" And cmbItem_Name.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Item_Name = '" & Replace(cmbItem_Name.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",   ") & ModField_Label.sItem_Text & ":- " & cmbItem_Name.Text
            End If

            'Vehicle Filter for Multiple Data Source
            If cmbVehicleName.Text <> "ALL" And cmbVehicleName.Visible = True Then
                ' The clause tests the A.Vehicle_No column against the combo's displayed text.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Vehicle_No =  '" & Replace(cmbVehicleName.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sVehicle_Text & ":- " & cmbVehicleName.Text
            End If

            'Field Name Filter for Multiple Data Source
            If cmb_Field01_Name.Text <> "ALL" And cmb_Field01_Name.Visible = True Then
                ' Field01 to Field03 are combo-driven configurable fields, each compared as quoted
                ' text and labelled from ModField_Label.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field01_Name =  '" & Replace(cmb_Field01_Name.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField01_Text & ":- " & cmb_Field01_Name.Text
            End If

            'Field Name Filter for Multiple Data Source
            If cmb_Field02_Name.Text <> "ALL" And cmb_Field02_Name.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field02_Name =  '" & Replace(cmb_Field02_Name.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField02_Text & ":- " & cmb_Field02_Name.Text
            End If

            'Field Name Filter for Multiple Data Source
            If cmb_Field03_Name.Text <> "ALL" And cmb_Field03_Name.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field03_Name =  '" & Replace(cmb_Field03_Name.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField03_Text & ":- " & cmb_Field03_Name.Text
            End If

            'User Filter for Multiple Data Source
            If cmbUserName.Text <> "ALL" And cmbUserName.Visible = True Then
                ' Compares against the combo's SelectedValue, unquoted, while the summary shows
                ' the displayed Text, so the combo must be bound with the user id as its value
                ' member.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.UserId =  " & cmbUserName.SelectedValue & " "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "User:- " & cmbUserName.Text
            End If

            'Weighbridge Filter
            If blnActive_Second_Weighbridge_Facility = True Then
                ' Reached only when the second weighbridge facility is active; otherwise
                ' cmbWB_Type is ignored even if it is visible.
                If cmbWB_Type.Text <> "ALL" And cmbWB_Type.Visible = True Then
                    qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Wb_Id =  '" & Replace(cmbWB_Type.Text, "'", "''") & "' "
                    sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "WB:- " & cmbWB_Type.Text
                End If
            End If

            'Inout Type Filter for Multiple Data Source
            If blnActive_InOut_Entry_Facility = True Then
                If cmbInOut_Type.Text <> "ALL" And cmbInOut_Type.Visible = True Then
                    ' Uses SelectedValue unquoted as the type code, and this column is written
                    ' without the A. prefix.
                    qFilter = IIf(qFilter = "", "", qFilter & " And ") & " InOut_Type_Code =  " & cmbInOut_Type.SelectedValue & " "
                    sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "InOut_Type:- " & cmbInOut_Type.Text
                End If
            End If

            'Batch No Filter for Multiple Data Source 
            If txtBatch_No.Text <> "" And txtBatch_No.Visible = True Then
                ' Val reads the leading number, so "12a" filters on 12 and "abc" filters on 0,
                ' while the summary keeps the raw text.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Batch_No =  " & Val(txtBatch_No.Text) & " "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Batch_No:- " & txtBatch_No.Text
            End If

            ' The two database-type blocks build the same clauses; they differ only in how
            ' EntryDate is cut to a date. If neither check box is on, no date clause is added.
            If clsComp.pDataBase_Type = 0 Then
                If chkIsDt.Checked = True Then
                    ' With both the date and the time pickers checked, date and time merge into
                    ' one timestamp range on the _T columns, and the column is chosen by
                    ' cmbTime_type, not cmbDate_type.
                    If DtpFrom.Checked = True And DtpFrom_Time.Checked = True Then
                        ' Index 0, 1 and 2 pick the gross, tare and net timestamps; any other
                        ' index adds no clause, but the summary entry below is still written.
                        If cmbTime_type.SelectedIndex = 0 Then
                            ' For a from time of 08:00:00 the lower bound becomes DFStart, the
                            ' date in DateFormatStore, " 08:00:00", then DFEnd. Both bounds are
                            ' inclusive.
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossDate_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.GrossDate_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        ElseIf cmbTime_type.SelectedIndex = 1 Then
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareDate_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.TareDate_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        ElseIf cmbTime_type.SelectedIndex = 2 Then
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Date_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.Net_Date_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        End If
                        ' The summary uses DateFormatShow, while the query uses DateFormatStore,
                        ' so the two can show the same date differently.
                        sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Date:- " & Format(DtpFrom.Value, DateFormatShow) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & " To " & Format(DtpToDate.Value, DateFormatShow) & " " & Format(DtpTo_time.Value, "HH:mm:ss")
                    Else
                        'DateWise when both checked and single check.
                        If DtpFrom.Checked = True Then
                            ' Index order here is 0 gross, 1 tare, 2 net and 3 entry date, with
                            ' index 2 tested first.
                            If cmbDate_type.SelectedIndex = 2 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Date >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Net_Date <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 0 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossDate >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.GrossDate <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 1 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareDate >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.TareDate <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 3 Then
                                ' Convert(Date, ...) drops the time of day from EntryDate, so the
                                ' inclusive bounds match whole days.
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " Convert(Date, A.EntryDate) >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And Convert(Date, A.EntryDate) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            End If
                            sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Date:- " & Format(DtpFrom.Value, DateFormatShow) & " To " & Format(DtpToDate.Value, DateFormatShow)
                        End If

                        'TimeWise when both checked and single check.
                        If DtpFrom_Time.Checked = True Then
                            If cmbTime_type.SelectedIndex = 0 Then
                                ' Times are compared as zero-padded 24-hour 'HH:mm:ss' text, so
                                ' text order equals time order; for example '09:05:00' sorts
                                ' before '17:30:00'.
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.GrossTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            ElseIf cmbTime_type.SelectedIndex = 1 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.TareTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            ElseIf cmbTime_type.SelectedIndex = 2 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Time >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.Net_Time <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            End If
                            ' The time entry is added to the summary even when cmbTime_type
                            ' matched no branch above.
                            sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Time:- " & Format(DtpFrom_Time.Value, "HH:mm:ss") & " To " & Format(DtpTo_time.Value, "HH:mm:ss")
                        End If
                    End If
                ElseIf chkIsAudit.Checked = True Then
                    'Audit Filter
                    If (DtpFrom.Checked = True) Then
                        ' The audit range filters only on Audit_Date and writes no entry into
                        ' sFilter.
                        qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Audit_Date >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Audit_Date <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    End If
                End If
            End If

            ' Same clauses as the block above; only the entry-date case below differs.
            If clsComp.pDataBase_Type = 1 Then
                If chkIsDt.Checked = True Then
                    If DtpFrom.Checked = True And DtpFrom_Time.Checked = True Then
                        If cmbTime_type.SelectedIndex = 0 Then
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossDate_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.GrossDate_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        ElseIf cmbTime_type.SelectedIndex = 1 Then
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareDate_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.TareDate_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        ElseIf cmbTime_type.SelectedIndex = 2 Then
                            qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Date_T >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & DFEnd & " And A.Net_Date_T <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & " " & Format(DtpTo_time.Value, "HH:mm:ss") & DFEnd & " "
                        End If
                        sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Date:- " & Format(DtpFrom.Value, DateFormatShow) & " " & Format(DtpFrom_Time.Value, "HH:mm:ss") & " To " & Format(DtpToDate.Value, DateFormatShow) & " " & Format(DtpTo_time.Value, "HH:mm:ss")
                    Else
                        'DateWise when both checked and single check.

                        If DtpFrom.Checked = True Then
                            If cmbDate_type.SelectedIndex = 2 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Date >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Net_Date <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 0 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossDate >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.GrossDate <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 1 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareDate >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.TareDate <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            ElseIf cmbDate_type.SelectedIndex = 3 Then
                                ' DateValue takes the date part of EntryDate, the counterpart of
                                ' Convert(Date, ...) in the other block.
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " DateValue(A.EntryDate) >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And DateValue(A.EntryDate) <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                            End If
                            sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Date:- " & Format(DtpFrom.Value, DateFormatShow) & " To " & Format(DtpToDate.Value, DateFormatShow)
                        End If

                        'TimeWise when both checked and single check.
                        If DtpFrom_Time.Checked = True Then
                            If cmbTime_type.SelectedIndex = 0 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.GrossTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.GrossTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            ElseIf cmbTime_type.SelectedIndex = 1 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.TareTime >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.TareTime <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            ElseIf cmbTime_type.SelectedIndex = 2 Then
                                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Net_Time >=  '" & Format(DtpFrom_Time.Value, "HH:mm:ss") & "' And A.Net_Time <= '" & Format(DtpTo_time.Value, "HH:mm:ss") & "' "
                            End If
                            sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Time:- " & Format(DtpFrom_Time.Value, "HH:mm:ss") & " To " & Format(DtpTo_time.Value, "HH:mm:ss")
                        End If
                    End If
                ElseIf chkIsAudit.Checked = True Then
                    'Audit Filter
                    If (DtpFrom.Checked = True) Then
                        qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Audit_Date >=  " & DFStart & Format(DtpFrom.Value, DateFormatStore) & DFEnd & " And A.Audit_Date <= " & DFStart & Format(DtpToDate.Value, DateFormatStore) & DFEnd & " "
                    End If
                End If
            End If

            ' Both slip boxes must be filled; only the From box's visibility is checked. Each end
            ' goes through Val and the range is inclusive, so From 10 and To 20 keeps tickets 10
            ' to 20.
            If txtFromSlipNo.Text <> "" And txtToSlipNo.Text <> "" And txtFromSlipNo.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Ticket_No >=  " & Val(txtFromSlipNo.Text) & " And A.Ticket_No<= " & Val(txtToSlipNo.Text) & " "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Ticket_No:- " & txtFromSlipNo.Text & " To " & txtToSlipNo.Text
            End If

            'Field Value Filter for Multiple Data Source
            If txtField04.Text <> "" And txtField04.Visible = True Then
                ' Field04 to Field06 are free-text boxes matched exactly as quoted text; an empty
                ' box means no filter.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field04_Name =   '" & Replace(txtField04.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField04_Text & ":- " & txtField04.Text
            End If

            'Field Value Filter for Multiple Data Source
            If txtField05.Text <> "" And txtField05.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field05_Name =   '" & Replace(txtField05.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField05_Text & ":- " & txtField05.Text
            End If

            'Field Value Filter for Multiple Data Source
            If txtField06.Text <> "" And txtField06.Visible = True Then
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Field06_Name =   '" & Replace(txtField06.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sField06_Text & ":- " & txtField06.Text
            End If

            'Pieces Filter for Multiple Data Source
            If txtPcs.Text <> "" And txtPcs.Visible = True Then
                ' Pieces are compared as a quoted string after doubling quotes, not as a number.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.Pcs = '" & Replace(txtPcs.Text, "'", "''") & "' "
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & ModField_Label.sPcsText & ":- " & txtPcs.Text
            End If

            'Ticket Status Filter for Multiple Data Source
            If cmb_Ticket_Status.Text <> "ALL" And cmb_Ticket_Status.Visible = True Then
                ' Index 0 keeps rows with a non-zero net weight and index 1 keeps rows with zero
                ' net weight; any other index adds only the summary entry.
                If cmb_Ticket_Status.SelectedIndex = 0 Then
                    qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.NetWt<> 0"
                ElseIf cmb_Ticket_Status.SelectedIndex = 1 Then
                    qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.NetWt =  0"
                End If
                sFilter = IIf(sFilter = "", "", sFilter & ",  ") & "Ticket Status:- " & cmb_Ticket_Status.Text
            End If

            If cmbPayment_Mode.Text <> "ALL" And cmbPayment_Mode.Visible = True Then
                ' The combo's position is used as the stored PaymentMode code, so its item order
                ' must follow those codes. No summary entry is added.
                qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A.PaymentMode =  " & cmbPayment_Mode.SelectedIndex
            End If

            ' User-defined filters come from a configuration table keyed by the report code in
            ' txtRepCode.
            If blnActive_UDF_Field Then
                tblFilterField = New DataSet
                tblFilterField.Tables.Clear()
                ' The fill call names the table "tbl", and that name is what Tables("tbl") uses
                ' below; Tables(0) and Tables("tbl") are expected to be the same table.
                tblFilterField = UsrRegister.clsConnection.FillDataTable("Select * From tblUDF_Active_Filter_Field Where RepCode = " & Val(txtRepCode.Text) & " ", "tbl", tblFilterField, 3, True)
                If tblFilterField.Tables(0).Rows.Count > 0 Then
                    ' Every configured column is checked against every panel control, so a column
                    ' with no matching control adds nothing.
                    For x As Integer = 0 To tblFilterField.Tables(0).Rows.Count - 1
                        For Each Ctrl As Control In pnlFlexi_Field.Controls
                            ' The first "~"-separated part of the Tag holds the column name;
                            ' controls whose first part is blank are passed over.
                            Dim Tag() As String = Split(CStr(Ctrl.Tag), "~")
                            If Tag(0).Trim = "" Then
                            ElseIf Tag(0).Trim = tblFilterField.Tables("tbl").Rows(x)("Column_Name").ToString Then
                                ' For numeric boxes, empty text means no filter; a filled value is
                                ' still quoted and compared as text.
                                If TypeOf (Ctrl) Is UserControlLibrery.NumericTextBox Then
                                    If Ctrl.Text <> "" Then
                                        qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A." & Tag(0) & " =  '" & Replace(Ctrl.Text, "'", "''") & "' "
                                    End If
                                End If
                                ' For combo boxes, "ALL" means no filter; any other text becomes
                                ' an exact quoted match.
                                If TypeOf (Ctrl) Is UserControlLibrery.ComboBoxX Then
                                    If Ctrl.Text <> "ALL" Then
                                        qFilter = IIf(qFilter = "", "", qFilter & " And ") & " A." & Tag(0) & " =  '" & Replace(Ctrl.Text, "'", "''") & "' "
                                    End If
                                End If
                            End If
                        Next
                    Next
                End If
                ' Releases the dataset reference, so the next call fills a new one.
                tblFilterField = Nothing
            End If

        Catch ex As Exception
            ' The error is only shown to the user; execution then continues and returns whatever
            ' clauses were built before the failure.
            MsgBox(ex.Message)
        End Try
        ' Returned as a bare condition, so the caller joins it to its own query text.
        Return qFilter
    End Function

#End Region
End Class
End Namespace
