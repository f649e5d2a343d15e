' Builds the current user's rows in tmpAccount_Report for the account reports on this form, in a
' detailed or a summary form. Each generator first clears that user's earlier rows. It then reads
' the current accounting year's dates from tblYear_Master and checks the chosen date range against
' them. Next it loads parties, opening balances, GST invoices and uncancelled vouchers into one
' DataSet. For each party it nets the opening figures with the invoice and voucher sums into a
' single credit or debit amount and inserts that row; the detailed report also adds one row per
' invoice and voucher inside the range.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    ' Account Report With Details
    Private Function Generate_Account_Report_With_Details() As Boolean
        ' The result stays False unless the whole party loop finishes; the validation jumps and
        ' the Catch block both leave it False.
        Generate_Account_Report_With_Details = False
        Try
            ' One DataSet holds every loaded table by name; each FillDataTable call returns it
            ' with the new table in place, so later steps read tblParty, tblOPB, tblGST and tblVou
            ' from this same set.
            Dim DSCommon As New DataSet
            Dim DVOPB As DataView
            Dim DVGST As DataView
            Dim DVVou As DataView
            Dim CurrYearSDate As Date
            Dim CurrYearEDate As Date
            Dim CurrDrAmt As Double
            Dim CurrCrAmt As Double
            Dim CurrTotAmt As Double
            Dim CurrMCode As Integer = 0
            DSCommon.Tables.Clear()

            ' Only the current user's rows are removed, so each run rebuilds that user's report
            ' from scratch and leaves rows generated by other users alone.
            sQry = "Delete From tmpAccount_Report Where UserID = " & UsrRegister.ModVariable.UserID & ""
            clsConnection.ExicuteNoneQuery(sQry, 3, True)

            ' The matching year row supplies the start and end dates; the start date is also the
            ' lower bound of every opening-balance sum below.
            sQry = "Select * From tblYear_Master Where Short_Name = " & Acc_Current_Year & " "
            DSCommon = clsConnection.FillDataTable(sQry, "tblYear", DSCommon, 3, True)
            If DSCommon.Tables("tblYear").Rows.Count > 0 Then
                CurrYearSDate = (Convert.ToDateTime(DSCommon.Tables("tblYear").Rows(0)("Start_Date"))).Date
                CurrYearEDate = (Convert.ToDateTime(DSCommon.Tables("tblYear").Rows(0)("End_Date"))).Date

                ' The chosen range must lie inside the current accounting year; either failed
                ' check shows a message and jumps to the cleanup label with the result still
                ' False, so nothing is inserted.
                If CurrYearSDate.Date > DtpFrom.Value Then
                    MsgBox("From Date Not Allow Less Then Current Start Year Date Is '" & CurrYearSDate.ToString("dd/MM/yyyy") & "'...")
                    GoTo Jump
                End If

                If CurrYearEDate.Date < DtpToDate.Value.Date Then
                    MsgBox("TO Date Not Allow Less Then Current End Year Date Is '" & CurrYearEDate.ToString("dd/MM/yyyy") & "'...")
                    GoTo Jump
                End If
            Else
                ' Without a matching year row there are no bounds for the sums, so the report
                ' stops here.
                MsgBox("Please Select Current Year In Account Setting...")
                GoTo Jump
            End If

            ' ALL loads every party; any other selection narrows the party list by name, while the
            ' invoice and voucher queries below narrow by the combo's selected code instead.
            sQry = "Select * From tblParty_Master " & IIf(cmbParty_Name.Text <> "ALL", "Where Party_Name = '" & cmbParty_Name.Text.Replace("'", "''") & "'", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblParty", DSCommon, 3, True)

            ' Opening balances are loaded for the whole year and filtered per party through DVOPB
            ' inside the loop.
            sQry = "Select * From tblOPB Where Acc_YearID = " & Acc_Current_Year & " "
            DSCommon = clsConnection.FillDataTable(sQry, "tblOPB", DSCommon, 3, True)
            DVOPB = New DataView(DSCommon.Tables("tblOPB"))

            sQry = " Select * From tblGST_Invoice Where Acc_YearID = " & Acc_Current_Year & "  " & IIf(cmbParty_Name.Text <> "ALL", "And Party_Code = " & Val(cmbParty_Name.SelectedValue) & "", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblGST", DSCommon, 3, True)
            DVGST = New DataView(DSCommon.Tables("tblGST"))

            ' Cancelled vouchers are excluded at load time, so they appear neither in the opening
            ' sums nor in the listed rows.
            sQry = " Select * From tblVoucher Where Acc_YearID = " & Acc_Current_Year & "  And IsCancel = " & UsrRegister.ModVariable.FalseValue & " " & IIf(cmbParty_Name.Text <> "ALL", "And Master_Code = " & Val(cmbParty_Name.SelectedValue) & "", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblVou", DSCommon, 3, True)
            DVVou = New DataView(DSCommon.Tables("tblVou"))

            Dim qry1 As String
            Dim qry2 As String
            Dim PName As String
            ' Each party yields one opening row followed by its invoice rows and then its voucher
            ' rows, all keyed by the party's code with the party name in Description.
            For T1 As Integer = 0 To DSCommon.Tables("tblParty").Rows.Count - 1
                CurrDrAmt = 0
                CurrCrAmt = 0
                CurrTotAmt = 0
                CurrMCode = 0
                qry1 = ""
                qry2 = ""
                PName = ""

                ' Party_Code becomes the Master_Code used to match opening balances and vouchers
                ' and to tag every inserted row.
                CurrMCode = Val(DSCommon.Tables("tblParty").Rows(T1)("Party_Code").ToString)
                PName = DSCommon.Tables("tblParty").Rows(T1)("Party_Name").ToString

                ' Only the first matching opening-balance row is used; with none, both amounts
                ' start at zero. The filter is cleared straight after so the view is unfiltered
                ' for the next party.
                DVOPB.RowFilter = " Master_Code = " & CurrMCode & ""
                If DVOPB.Count > 0 Then
                    CurrCrAmt = Val(DVOPB(0)("Cr_Amount"))
                    CurrDrAmt = Val(DVOPB(0)("Dr_Amount"))
                End If
                DVOPB.RowFilter = ""

                'GST 
                qry1 = " Party_Code = " & CurrMCode & "  And Invoice_Date >= '" & Format(CurrYearSDate, ModVariable.DateFormatStore) & "'  And Invoice_Date <= '" & Format(DtpFrom.Value.AddDays(-1), ModVariable.DateFormatStore) & "' "
                CurrCrAmt += Val(DSCommon.Tables("tblGST").Compute("SUM(Invoice_Amount)", qry1).ToString)

                'Vou
                qry1 = " Master_Code = " & CurrMCode & "  And Vou_Date >= '" & Format(CurrYearSDate, ModVariable.DateFormatStore) & "'  And Vou_Date <= '" & Format(DtpFrom.Value.AddDays(-1), ModVariable.DateFormatStore) & "' "
                ' Payments add to the credit side and receipts to the debit side, the same sides
                ' the listed voucher rows use below.
                CurrCrAmt += Val(DSCommon.Tables("tblVou").Compute("SUM(Amount)", qry1 & " And Vou_Type = 'PAYMENT'").ToString)
                CurrDrAmt += Val(DSCommon.Tables("tblVou").Compute("SUM(Amount)", qry1 & " And Vou_Type = 'RECEIPT'").ToString)

                ' Both sides are netted into one. For example, opening Cr 500 and Dr 200, invoices
                ' 1000, payments 300 and receipts 400 give Cr 1800 and Dr 600, so the total is
                ' 1200 and the row gets Cr 1200, Dr 0. A negative total goes to Dr as its absolute
                ' value, and zero leaves both at 0.
                CurrTotAmt = CurrCrAmt - CurrDrAmt
                If CurrTotAmt > 0 Then
                    CurrCrAmt = CurrTotAmt
                    CurrDrAmt = 0
                ElseIf CurrTotAmt < 0 Then
                    CurrCrAmt = 0
                    CurrDrAmt = Math.Abs(CurrTotAmt)
                Else
                    CurrCrAmt = 0
                    CurrDrAmt = 0
                End If

                ' The opening row is typed OPB with voucher number 0 and is dated at the From
                ' date, so it sits at the start of the party's range; Remarks records the period
                ' it covers.
                qry1 = " Insert Into tmpAccount_Report ( " & _
                            " Vou_Type, Vou_No, Vou_Date, Ref_No, Master_Code, Description, " & _
                            " Cr_Amount, Dr_Amount, Remarks, Acc_YearID, " & _
                            " CoCode, YearID, UserID, EntryDate " & _
                            " ) Values ( " & _
                            " 'OPB', " & _
                            " 0, " & _
                            " " & ModVariable.DFStart & Format(DtpFrom.Value, ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & _
                            " '', " & _
                            " " & CurrMCode & ", " & _
                            " '" & PName.Replace("'", "''") & "', " & _
                            " " & CurrCrAmt & ", " & _
                            " " & CurrDrAmt & ", " & _
                            " 'Opening Balance From Date " & Format(CurrYearSDate, ModVariable.DateFormatShow) & " To " & Format(DtpFrom.Value.AddDays(-1), ModVariable.DateFormatShow) & "', " & _
                            " " & Acc_Current_Year & ", " & _
                            " " & UsrRegister.ModVariable.CoCode & ", " & _
                            " " & UsrRegister.ModVariable.YearID & ", " & _
                            " " & UsrRegister.ModVariable.UserID & ", " & _
                            " " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " " & _
                            " )"
                clsConnection.ExicuteNoneQuery(qry1, 3, True)

                'GST
                qry1 = " Party_Code = " & CurrMCode & "  And Invoice_Date >= '" & Format(DtpFrom.Value, ModVariable.DateFormatStore) & "'  And Invoice_Date <= '" & Format(DtpToDate.Value, ModVariable.DateFormatStore) & "' "
                DVGST.RowFilter = qry1
                For T2 As Integer = 0 To DVGST.Count - 1
                    CurrCrAmt = Val(DVGST(T2)("Invoice_Amount").ToString)
                    CurrDrAmt = Val(0)

                    qry2 = " Insert Into tmpAccount_Report ( " & _
                            " Vou_Type, Vou_No, Vou_Date, Ref_No, Master_Code, Description, " & _
                            " Cr_Amount, Dr_Amount, Remarks, Acc_YearID, " & _
                            " CoCode, YearID, UserID, EntryDate " & _
                            " ) Values ( " & _
                            " 'SLIP', " & _
                            " " & Val(DVGST(T2)("Ticket_No")) & ", " & _
                            " " & ModVariable.DFStart & Format((DVGST(T2)("Invoice_Date")), ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & _
                            " '', " & _
                            " " & CurrMCode & ", " & _
                            " '" & PName.Replace("'", "''") & "', " & _
                            " " & CurrCrAmt & ", " & _
                            " " & CurrDrAmt & ", " & _
                            " 'Item HSN Code : " & DVGST(T2)("Item_HSN_Code").ToString.Replace("'", "''") & "- NetWt : " & DVGST(T2)("Net_Wt").ToString & "', " & _
                            " " & Acc_Current_Year & ", " & _
                            " " & UsrRegister.ModVariable.CoCode & ", " & _
                            " " & UsrRegister.ModVariable.YearID & ", " & _
                            " " & UsrRegister.ModVariable.UserID & ", " & _
                            " " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " " & _
                            " )"
                    clsConnection.ExicuteNoneQuery(qry2, 3, True)
                Next

                ' Clearing the filter lets the next party's filter apply to the full table.
                DVGST.RowFilter = ""

                'Vou
                qry1 = " Master_Code = " & CurrMCode & "  And Vou_Date >= '" & Format(DtpFrom.Value, ModVariable.DateFormatStore) & "'  And Vou_Date <= '" & Format(DtpToDate.Value, ModVariable.DateFormatStore) & "' "
                DVVou.RowFilter = qry1
                For T2 As Integer = 0 To DVVou.Count - 1

                    If DVVou(T2)("Vou_Type").ToString = "PAYMENT" Then
                        CurrCrAmt = Val(DVVou(T2)("Amount").ToString) : CurrDrAmt = Val(0)
                    ElseIf DVVou(T2)("Vou_Type").ToString = "RECEIPT" Then
                        CurrCrAmt = Val(0) : CurrDrAmt = Val(DVVou(T2)("Amount").ToString)
                    End If

                    ' The voucher's own type, number, reference and remarks are copied into the
                    ' row; text values have single quotes doubled before they are placed in the
                    ' SQL.
                    qry2 = " Insert Into tmpAccount_Report ( " & _
                            " Vou_Type, Vou_No, Vou_Date, Ref_No, Master_Code, Description, " & _
                            " Cr_Amount, Dr_Amount, Remarks, Acc_YearID, " & _
                            " CoCode, YearID, UserID, EntryDate " & _
                            " ) Values ( " & _
                            " '" & DVVou(T2)("Vou_Type").ToString.Replace("'", "''") & "', " & _
                            " " & Val(DVVou(T2)("Vou_No")) & ", " & _
                            " " & ModVariable.DFStart & Format((DVVou(T2)("Vou_Date")), ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & _
                            " '" & DVVou(T2)("Ref_No").ToString.Replace("'", "''") & "', " & _
                            " " & CurrMCode & ", " & _
                            " '" & PName.Replace("'", "''") & "', " & _
                            " " & CurrCrAmt & ", " & _
                            " " & CurrDrAmt & ", " & _
                            " '" & DVVou(T2)("Remarks").ToString.Replace("'", "''") & "', " & _
                            " " & Acc_Current_Year & ", " & _
                            " " & UsrRegister.ModVariable.CoCode & ", " & _
                            " " & UsrRegister.ModVariable.YearID & ", " & _
                            " " & UsrRegister.ModVariable.UserID & ", " & _
                            " " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " " & _
                            " )"
                    clsConnection.ExicuteNoneQuery(qry2, 3, True)
                Next

                DVVou.RowFilter = ""

            Next

            ' Reached only after every party has been written.
            Generate_Account_Report_With_Details = True

' Reached both after a full run and from the validation jumps; it only drops the references and
' leaves the result as it was set.
Jump:
            DSCommon = Nothing
            DVOPB = Nothing
            DVGST = Nothing
            DVVou = Nothing
        Catch ex As Exception
            ' Any exception is logged with this method's name and declaring type, and the function
            ' returns False.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Function

    ' Account Report Summary 
    Private Function Generate_Account_Summary_Report() As Boolean
        ' The loading and validation steps match the detailed report, but each party gets a single
        ' netted row covering the year start through the To date, with no per-document rows.
        Generate_Account_Summary_Report = False
        Try
            Dim DSCommon As New DataSet
            Dim DVOPB As DataView
            Dim DVGST As DataView
            Dim DVVou As DataView
            Dim CurrYearSDate As Date
            Dim CurrYearEDate As Date
            Dim CurrDrAmt As Double
            Dim CurrCrAmt As Double
            Dim CurrTotAmt As Double
            Dim CurrMCode As Integer = 0
            DSCommon.Tables.Clear()

            ' Clearing the user's rows first keeps a summary run from mixing with rows left by an
            ' earlier detailed run.
            sQry = "Delete From tmpAccount_Report Where UserID = " & UsrRegister.ModVariable.UserID & ""
            clsConnection.ExicuteNoneQuery(sQry, 3, True)

            sQry = "Select * From tblYear_Master Where Short_Name = " & Acc_Current_Year & " "
            DSCommon = clsConnection.FillDataTable(sQry, "tblYear", DSCommon, 3, True)
            If DSCommon.Tables("tblYear").Rows.Count > 0 Then
                CurrYearSDate = (Convert.ToDateTime(DSCommon.Tables("tblYear").Rows(0)("Start_Date"))).Date
                CurrYearEDate = (Convert.ToDateTime(DSCommon.Tables("tblYear").Rows(0)("End_Date"))).Date

                ' This is the same range check as in the detailed report; a failure returns False
                ' before anything is written.
                If CurrYearSDate.Date > DtpFrom.Value Then
                    MsgBox("From Date Not Allow Less Then Current Start Year Date Is '" & CurrYearSDate.ToString("dd/MM/yyyy") & "'...")
                    GoTo Jump
                End If

                If CurrYearEDate.Date < DtpToDate.Value.Date Then
                    MsgBox("TO Date Not Allow Less Then Current End Year Date Is '" & CurrYearEDate.ToString("dd/MM/yyyy") & "'...")
                    GoTo Jump
                End If
            Else
                MsgBox("Please Select Current Year In Account Setting...")
                GoTo Jump
            End If

            sQry = "Select * From tblParty_Master " & IIf(cmbParty_Name.Text <> "ALL", "Where Party_Name = '" & cmbParty_Name.Text.Replace("'", "''") & "'", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblParty", DSCommon, 3, True)

            sQry = "Select * From tblOPB Where Acc_YearID = " & Acc_Current_Year & " "
            DSCommon = clsConnection.FillDataTable(sQry, "tblOPB", DSCommon, 3, True)
            DVOPB = New DataView(DSCommon.Tables("tblOPB"))

            sQry = " Select * From tblGST_Invoice Where Acc_YearID = " & Acc_Current_Year & "  " & IIf(cmbParty_Name.Text <> "ALL", "And Party_Code = " & Val(cmbParty_Name.SelectedValue) & "", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblGST", DSCommon, 3, True)
            DVGST = New DataView(DSCommon.Tables("tblGST"))

            sQry = " Select * From tblVoucher Where Acc_YearID = " & Acc_Current_Year & "  And IsCancel = " & UsrRegister.ModVariable.FalseValue & " " & IIf(cmbParty_Name.Text <> "ALL", "And Master_Code = " & Val(cmbParty_Name.SelectedValue) & "", "")
            DSCommon = clsConnection.FillDataTable(sQry, "tblVou", DSCommon, 3, True)
            DVVou = New DataView(DSCommon.Tables("tblVou"))

            Dim qry1 As String
            Dim qry2 As String
            Dim PName As String
            ' Each loaded party gets one row, even when all of its amounts net to zero.
            For T1 As Integer = 0 To DSCommon.Tables("tblParty").Rows.Count - 1
                CurrDrAmt = 0
                CurrCrAmt = 0
                CurrTotAmt = 0
                CurrMCode = 0
                qry1 = ""
                qry2 = ""
                PName = ""

                CurrMCode = Val(DSCommon.Tables("tblParty").Rows(T1)("Party_Code").ToString)
                PName = DSCommon.Tables("tblParty").Rows(T1)("Party_Name").ToString

                ' Only the first opening-balance row per party counts, and with none the sums
                ' start from zero.
                DVOPB.RowFilter = " Master_Code = " & CurrMCode & ""
                If DVOPB.Count > 0 Then
                    CurrCrAmt = Val(DVOPB(0)("Cr_Amount"))
                    CurrDrAmt = Val(DVOPB(0)("Dr_Amount"))
                End If
                DVOPB.RowFilter = ""

                'GST 
                qry1 = " Party_Code = " & CurrMCode & "  And Invoice_Date >= '" & Format(CurrYearSDate, ModVariable.DateFormatStore) & "'  And Invoice_Date <= '" & Format(DtpToDate.Value, ModVariable.DateFormatStore) & "' "
                CurrCrAmt += Val(DSCommon.Tables("tblGST").Compute("SUM(Invoice_Amount)", qry1).ToString)

                'Vou
                qry1 = " Master_Code = " & CurrMCode & "  And Vou_Date >= '" & Format(CurrYearSDate, ModVariable.DateFormatStore) & "'  And Vou_Date <= '" & Format(DtpToDate.Value, ModVariable.DateFormatStore) & "' "
                CurrCrAmt += Val(DSCommon.Tables("tblVou").Compute("SUM(Amount)", qry1 & " And Vou_Type = 'PAYMENT'").ToString)
                CurrDrAmt += Val(DSCommon.Tables("tblVou").Compute("SUM(Amount)", qry1 & " And Vou_Type = 'RECEIPT'").ToString)

                ' Netting works as in the detailed report: Cr 300 against Dr 450 gives a total of
                ' -150, stored as Cr 0 and Dr 150.
                CurrTotAmt = CurrCrAmt - CurrDrAmt
                If CurrTotAmt > 0 Then
                    CurrCrAmt = CurrTotAmt
                    CurrDrAmt = 0
                ElseIf CurrTotAmt < 0 Then
                    CurrCrAmt = 0
                    CurrDrAmt = Math.Abs(CurrTotAmt)
                Else
                    CurrCrAmt = 0
                    CurrDrAmt = 0
                End If

                ' The summary row has an empty type, reference and remarks and voucher number 0,
                ' and it is dated at the To date.
                qry1 = " Insert Into tmpAccount_Report ( " & _
                            " Vou_Type, Vou_No, Vou_Date, Ref_No, Master_Code, Description, " & _
                            " Cr_Amount, Dr_Amount, Remarks, Acc_YearID, " & _
                            " CoCode, YearID, UserID, EntryDate " & _
                            " ) Values ( " & _
                            " '', " & _
                            " 0, " & _
                            " " & ModVariable.DFStart & Format(DtpToDate.Value, ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & _
                            " '', " & _
                            " " & CurrMCode & ", " & _
                            " '" & PName.Replace("'", "''") & "', " & _
                            " " & CurrCrAmt & ", " & _
                            " " & CurrDrAmt & ", " & _
                            " '', " & _
                            " " & Acc_Current_Year & ", " & _
                            " " & UsrRegister.ModVariable.CoCode & ", " & _
                            " " & UsrRegister.ModVariable.YearID & ", " & _
                            " " & UsrRegister.ModVariable.UserID & ", " & _
                            " " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " " & _
                            " )"
                clsConnection.ExicuteNoneQuery(qry1, 3, True)
            Next

            ' Reached only once every party's row has been inserted.
            Generate_Account_Summary_Report = True

Jump:
            DSCommon = Nothing
            DVOPB = Nothing
            DVGST = Nothing
            DVVou = Nothing
        Catch ex As Exception
            ' Errors are logged in the same way as in the detailed report, and the result stays
            ' False.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Function

End Class
End Namespace
