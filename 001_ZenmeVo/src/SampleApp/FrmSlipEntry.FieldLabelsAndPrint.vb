' Loads per-field label texts and visibility flags into form-level fields, then uses them to print
' or preview a weighing slip through a Crystal Reports report. It also handles the print and edit
' actions chosen in the navigation combo box. Get_Lable_Text must run before
' Set_Reports_Formula_85, because the report formulas are built from the strings and flags it
' fills. Printing reads the ticket number from txtTicket_No, so Direct_Print writes the entered
' number there before calling Preview_Reports_85. The paper-size kind found by the first matching
' lookup is kept in glb_rawKind and reused by later prints.
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Reads every row of tbl_Field_Setting and, for each recognised Field_Name, copies IsVisible
    ''' and Field_Text into the matching form-level flag and string. Names not listed here are
    ''' ignored, and fields with no row keep their previous values. If a name appears twice, the
    ''' later row wins. Any failure goes to the error log rather than to a message box.
    ''' </summary>
    Private Sub Get_Lable_Text()
        Dim ds1 As DataSet
        Dim i As Integer
        Dim iNum As Integer

        Try
            ds1 = New DataSet
            iNum = 10
            sQry = " select *  From tbl_Field_Setting "
            ds1 = FillDataTable(sQry, "tblFld", ds1, 3)

            If ds1.Tables("tblFld").Rows.Count > 0 Then
                For i = 0 To ds1.Tables("tblFld").Rows.Count - 1
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Party_Name" Then
                        bln_Party_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sParty_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Item_Name" Then
                        bln_Item_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sItem_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Vehicle_No" Then
                        bln_Vehicle_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sVehicle_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field01_Name" Then
                        bln_Field01_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField01_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field02_Name" Then
                        bln_Field02_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField02_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field03_Name" Then
                        bln_Field03_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField03_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If

                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Pcs" Then
                        bln_Pcs_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sPcsText = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If

                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field04_Name" Then
                        bln_Field04_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField04_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field05_Name" Then
                        bln_Field05_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField05_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Field06_Name" Then
                        bln_Field06_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField06_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                    If ds1.Tables("tblFld").Rows(i).Item("Field_Name") = "Charges" Then
                        bln_Charges_IsVisible = ds1.Tables("tblFld").Rows(i).Item("IsVisible")
                        sCharges_Text = ds1.Tables("tblFld").Rows(i).Item("Field_Text")
                    End If
                Next
            End If
            ds1 = Nothing

            ' The date flag comes from a separate setting with default 0, so the date stays hidden
            ' unless that setting holds exactly 1.
            blnDateIsVisible = IIf(GetSettingValues("SlipEntryDateVisibleInReports", 0) = 1, True, False)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name(), Me.Name(), ex.Message(), ex.Source(), BtMsgType.BtError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the string "1" through Com1 and shows a message when Send_Data_String returns False.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Iresult As Boolean
        Iresult = Com1.Send_Data_String("1")
        If Iresult = False Then
            MsgBox(" Not Sending proparly")
        End If
    End Sub

#Region "Report Preview 85"

    ''' <summary>
    ''' Opens the slip report and fills its heading and label formulas. It limits the report to the
    ''' current ticket and sets the paper size. It then either shows the report in a viewer or
    ''' prints it directly, depending on bAskForSlipPrint.
    ''' </summary>
    Private Sub Preview_Reports_85()
        Try
            Dim oApp As New CRAXDDRT.ApplicationClass
            Dim oRpt As New CRAXDDRT.ReportClass


            ' Single-entry mode uses its own layout file, and both files are looked up under
            ' ReportPath.
            If bln_Use_Single_Entry_System = True Then
                oRpt = oApp.OpenReport(ReportPath & "Company_Customize_Slip_Single.rpt", 1)
            Else
                oRpt = oApp.OpenReport(ReportPath & "Company_Customize_Slip.rpt", 1)
            End If

            oRpt.Database.LogOnServer("p2sodbc.dll", "CustomDSN", clsComp.pSqlCompDbNm, clsComp.pSqlUserNm, clsComp.pSqlPass)

            ' Each heading is wrapped as a report string literal with embedded single quotes
            ' doubled, so a name like O'Neil becomes 'O''Neil'.
            oRpt.FormulaFields.GetItemByName("CoName").Text = "' " & clsComp.pCompNm.Replace("'", "''") & "'"
            oRpt.FormulaFields.GetItemByName("MainHeading").Text = "'" & clsComp.pCompAdd.Replace("'", "''") & "'"
            oRpt.FormulaFields.GetItemByName("SubHeading").Text = "'" & clsComp.pCompAdd2.Replace("'", "''") & "'"

            ' Val takes the leading number of the text box, so "125A" selects ticket 125 and an
            ' empty box selects ticket 0.
            oRpt.RecordSelectionFormula = "{tblSlip.Ticket_No} = " & Val(txtTicket_No.Text) & " "

            oRpt.DisplayProgressDialog = True

            Set_Reports_Formula_85(oRpt)

            ' The printer's paper list is searched only while no kind is cached. Once glb_rawKind
            ' is non-zero, or when the size is "Default", the cached value is applied directly,
            ' and that value is 0 if no lookup has ever matched.
            If sPaper_Size <> "Default" And glb_rawKind = 0 Then
                Dim objPaperSize As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()
                For ll_Cnt As Integer = 0 To objPaperSize.PrinterSettings.PaperSizes.Count - 1
                    If objPaperSize.PrinterSettings.PaperSizes(ll_Cnt).PaperName = sPaper_Size Then
                        Dim rawKind As Integer
                        ' The private "kind" field of the matching PaperSize is read by reflection
                        ' and cached, so later prints skip the search. If no name matches,
                        ' PaperSize keeps the value the report opened with, and the search runs
                        ' again on the next print.
                        rawKind = CInt(objPaperSize.PrinterSettings.PaperSizes(ll_Cnt).GetType().GetField("kind", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).GetValue(objPaperSize.PrinterSettings.PaperSizes(ll_Cnt)))
                        glb_rawKind = rawKind

                        oRpt.PaperSize = rawKind
                        Exit For
                    End If
                Next
            Else
                oRpt.PaperSize = glb_rawKind
            End If

            ' In viewer mode the report is handed to a new FrmReportViwer85 window instead of
            ' being printed; otherwise one copy goes straight to the printer.
            If bAskForSlipPrint = True Then
                Dim Objview As New FrmReportViwer85
                Objview.AxCRViewer1.ReportSource = oRpt
                Objview.AxCRViewer1.ViewReport()
                Objview.Show()
            Else
                oRpt.PrintOut(False, 1)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the whole contents of tblWeigh_Data with one row for the slip on screen, so after a
    ''' successful run the table holds just the current slip. If the delete succeeds but the insert
    ''' fails, the table is left empty and the message is shown.
    ''' </summary>
    Private Sub PRIVELOR_INDIA_Customization()

        Dim sQry As String = String.Empty
        Try

            sQry = " Delete From tblWeigh_Data "
            ExicuteNoneQuery_MDB(sQry)

            ' The weight texts are inserted as numbers read with Val, so an empty or non-numeric
            ' box gives 0. Single quotes in the vehicle number are doubled so the text literal
            ' stays intact.
            sQry = " Insert Into tblWeigh_Data(Ticket_No, Tare_Weight, Gross_Weight, Nett_Weight, Vehicle_No) Values(  " & _
                Val(txtTicket_No.Text) & ", " & Str(Val(txtTareWt.Text)) & ", " & Str(Val(txtGrossWt.Text)) & "," & _
                Str(Val(txtNetWt.Text)) & ",  '" & cmbVehicle.Text.Replace("'", "''") & "')"

            ' Str always writes a period as the decimal separator, so a net weight of 1234.5 goes
            ' into the statement as " 1234.5" under any regional setting.
            ExicuteNoneQuery_MDB(sQry)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Pushes every label text and visibility flag filled by Get_Lable_Text into formula fields of
    ''' the report. Texts become quoted string literals with single quotes doubled. Flags become the
    ''' strings '1' or '0', so the report formulas must compare them as text. All assignments share
    ''' one Try, so a formula name missing from the report stops the remaining assignments and shows
    ''' the error.
    ''' </summary>
    Private Sub Set_Reports_Formula_85(ByVal Rpt As CRAXDDRT.Report)

        Try

            Rpt.FormulaFields.GetItemByName("sItem_Name").Text = "'" & Replace(sItem_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Item_Name_Visible").Text = "'" & IIf(bln_Item_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sParty_Text").Text = "'" & Replace(sParty_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Party_Name_Visible").Text = "'" & IIf(bln_Party_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField01_Text").Text = "'" & Replace(sField01_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field01_Name_Visible").Text = "'" & IIf(bln_Field01_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField02_Text").Text = "'" & Replace(sField02_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field02_Name_Visible").Text = "'" & IIf(bln_Field02_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField03_Text").Text = "'" & Replace(sField03_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field03_Name_Visible").Text = "'" & IIf(bln_Field03_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sVehicle_Text").Text = "'" & Replace(sVehicle_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Vehicle_Name_Visible").Text = "'" & IIf(bln_Vehicle_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sPcs_Text").Text = "'" & Replace(sPcsText, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Pcs_Visible").Text = "'" & IIf(bln_Pcs_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField04_Text").Text = "'" & Replace(sField04_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field04_Visible").Text = "'" & IIf(bln_Field04_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField05_Text").Text = "'" & Replace(sField05_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field05_Visible").Text = "'" & IIf(bln_Field05_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sField06_Text").Text = "'" & Replace(sField06_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Field06_Visible").Text = "'" & IIf(bln_Field06_IsVisible = True, "1", "0") & "'"

            Rpt.FormulaFields.GetItemByName("sCharges_Text").Text = "'" & Replace(sCharges_Text, "'", "''") & "'"
            Rpt.FormulaFields.GetItemByName("Is_Charges_Visible").Text = "'" & IIf(bln_Charges_IsVisible = True, "1", "0") & "'"

            ' The date flag is set by Get_Lable_Text from the separate report setting, not from
            ' tbl_Field_Setting.
            Rpt.FormulaFields.GetItemByName("IsDateVisible").Text = "'" & IIf(blnDateIsVisible = True, "1", "0") & "'"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Dispatches on the action text picked in cmbNavigate, and an empty choice does nothing. Edit
    ''' and delete need the matching right from Check_Rights before going on. Print relies only on
    ''' the password prompt inside Direct_Print.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If cmbNavigate.Text = "" Then
                Exit Sub
            ElseIf cmbNavigate.Text = "PRINT" Then
                Direct_Print()
            ElseIf cmbNavigate.Text = "EDIT" Then
                If Check_Rights(RightEdit) = False Then
                    Exit Sub
                End If
                Direct_Edit()
            ElseIf cmbNavigate.Text = "DELETE" Then
                If Check_Rights(RightDelete) = False Then
                    Exit Sub
                End If
                Direct_Delete()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks for the password and a slip number, then prints that slip either through the text-mode
    ''' path or through the report.
    ''' </summary>
    Private Sub Direct_Print()
        Dim iTmpTicketNo As Integer
        Try
            My.Forms.FrmAskPassword.ShowDialog()

            If My.Forms.FrmAskPassword.blPassAuthorise = False Then
                Exit Sub
            End If

            ' Val of the reply is rounded into an Integer, so "12.6" becomes 13. A cancelled
            ' prompt returns an empty string, which gives 0 and ends the method here.
            iTmpTicketNo = Val(InputBox(" Please Enter Slip No : - ",
                                     " Print Slip No", "0"))
            If iTmpTicketNo = 0 Then
                Exit Sub
            Else
                ' The number is written to the text box before printing because both FillText and
                ' Preview_Reports_85 take the ticket number from it.
                txtTicket_No.Text = iTmpTicketNo
                ' In draft mode the slip is loaded into the form, printed by Print_DosBase, and
                ' the form is then reset with iniText.
                If blnTicket_Print_With_Deaft_Printing = True Then
                    If iTmpTicketNo = 0 Then
                        Exit Sub
                    Else
                        txtTicket_No.Text = iTmpTicketNo
                        FillText(txtTicket_No.Text)
                        Print_DosBase()
                        iniText()
                    End If
                Else
                    ' With CCTV enabled on a laser printer, this branch prints nothing.
                    If Is_CCTV_Enable = True And iPrinter_Type = Printer_Type.Laser Then
                    Else
                        Preview_Reports_85()
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Resetting here keeps a failed draft print from leaving the looked-up slip on the
            ' form.
            If blnTicket_Print_With_Deaft_Printing = True Then
                iniText()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Asks for the password and a slip number, then checks that the slip exists for the current
    ''' CoCode. If it does, it loads the slip into the form in edit mode and enables the buttons.
    ''' </summary>
    Private Sub Direct_Edit()
        Dim iTmpTicketNo As Integer
        ' The previous command is kept so the catch block can restore it if loading fails.
        Dim iPrevCommand As ArCommand = iCommand
        Try
            My.Forms.FrmAskPassword.ShowDialog()

            If My.Forms.FrmAskPassword.blPassAuthorise = False Then
                Exit Sub
            End If

            iTmpTicketNo = Val(InputBox(" Please Enter Slip No : - ",
                                     " Edit Slip No", "0"))
            If iTmpTicketNo = 0 Then
                Exit Sub
            Else
                iCommand = ArCommand.ArCommandEdit
                ' The tables are cleared first so that Tables(0) below holds the result of this
                ' query and not an earlier one.
                Ds.Tables.Clear()
                Ds = FillDataTable(" Select * From tblSlip Where CoCode = " & CoCode & " And Ticket_No = " & iTmpTicketNo, _
                                   "tbl", Ds, 3)
                ' An empty result shows a message and returns without loading the form.
                If Ds.Tables(0).Rows.Count > 0 Then

                Else
                    MsgBox(" Ticket No Not Found...")
                    Exit Sub
                End If
                txtTicket_No.Text = iTmpTicketNo
                FillText(txtTicket_No.Text)

                ButtonEnable(True)

            End If

        Catch ex As Exception
            iCommand = iPrevCommand
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
