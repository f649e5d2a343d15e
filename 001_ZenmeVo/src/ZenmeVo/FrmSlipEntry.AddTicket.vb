Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.Ports

Imports System.Drawing
Imports System.Drawing.Color
Imports System.IO
Imports Microsoft.Office.Interop.Word
Imports UsrRegister.ModVariable
Imports UsrRegister.ModFunction
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModLicense

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queues one row in tblSlip_SMS for the current slip, with both Sending_Status_SMS and
    ''' Sending_Status set to FalseValue. Text fields have single quotes doubled and are prefixed
    ''' with sPrefix_Word. Numeric weights and charges are formatted with the invariant culture, so
    ''' the decimal separator is always a dot whatever the machine's locale.
    ''' </summary>
    Private Sub Insert_SMS_Email_Entry()
        Try
            sQry = ""

            ' The column list and the value list must stay in the same order. Net_Date and
            ' Net_Time are appended to both only when net weight is above 0, under the same
            ' condition. A zero gross or tare weight stores NULL for its date and an empty string
            ' for its time. The PDF path is the export folder plus ticket and weighment number,
            ' e.g. ticket 15, weighment 2 gives "15_2.pdf". Net time is built from unpadded parts,
            ' e.g. 9:05:07 becomes "9:5:7".
            sQry = " Insert into tblSlip_SMS(Ticket_No, WeighType, Vehicle_No, Charges,  GrossWt, TareWt, NetWt, EntryType, PaymentMode, " & _
                    " EntryDate,  GrossDate, TareDate,  GrossTime, TareTime,  Party_Name, Supplier_Name, Item_Name, Field01_Name, Field02_Name, Field03_Name, " & _
                    " Pcs, Field04_Name, Field05_Name, Field06_Name, Weighment_No, PDF_File_Path, Customer_Mobile_No, Customer_Mobile_No2, Customer_Mobile_No3, " & _
                    " Price, Amount, Deduction_wt, Deduction_Per, Final_Weight_After_Deduction, Supplier_Wt, Supplier_Wt_Diffrent, Daily_Ref_Ticket_No, " & _
                    " Sending_Status_SMS , Sending_Status " & _
                    IIf(Val(txtNetWt.Text) > 0, ", Net_Date, Net_Time", "") & " ) Values (" & _
                    " " & Val(txtTicket_No.Text.Trim) & "," & Val(iWeghingType) & ", " & " " & ModVariable.sPrefix_Word & "'" & Replace(cmbVehicle.Text, "'", "''") & "', " & " " & Val(txtCharges.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                    Val(txtGrossWt.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & Val(txtTareWt.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & " " & Val(txtNetWt.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & Val(iEntryType) & ", " & Val(cmbPaymentMode.SelectedIndex) & ", " & _
                    " " & DFStart & Format(Now, DateFormatStore) & DFEnd & ", " & " " & IIf(Val(txtGrossWt.Text.Trim) > 0, DFStart & Format(DtpGrossDate.Value, DateFormatStore) & DFEnd, "NULL") & ", " & " " & IIf(Val(txtTareWt.Text.Trim) > 0, DFStart & Format(DtpTareDate.Value, DateFormatStore) & DFEnd, "NULL") & ", " & _
                    " " & ModVariable.sPrefix_Word & "'" & IIf(Val(txtGrossWt.Text.Trim) > 0, DtpGrossTime.Text, "") & "', " & " " & ModVariable.sPrefix_Word & "'" & IIf(Val(txtTareWt.Text.Trim) > 0, DtpTareTime.Text, "") & "', " & _
                    " " & ModVariable.sPrefix_Word & "'" & Replace(cmbParty.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(cmbSupplier_Name.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(cmbItem.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(cmbField01.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(cmbField02.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(cmbField03.Text, "'", "''") & "', " & _
                    " " & ModVariable.sPrefix_Word & "'" & Replace(txtPcs.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtField04.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtField05.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtField06.Text, "'", "''") & "', " & iWeighment_No & ", " & _
                    " " & ModVariable.sPrefix_Word & "'" & IIf(blnActive_Ticket_Export_In_PDF = False, "", sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf") & "', " & " " & ModVariable.sPrefix_Word & "'" & Replace(txtCustomer_Mobile_No.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtCustomer_Mobile_No2.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtCustomer_Mobile_No3.Text, "'", "''") & "', " & _
                    " " & ModVariable.sPrefix_Word & "'" & Replace(txtPrice.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtAmount.Text, "'", "''") & "'," & " " & ModVariable.sPrefix_Word & "'" & Replace(txtDeduction_Wt.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtDeduction_Per.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtFinal_Weight_After_Deduction.Text, "'", "''") & "', " & _
                    " " & ModVariable.sPrefix_Word & "'" & Replace(txtSupplier_Wt.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtSupplier_Wt_Diffrence.Text, "'", "''") & "', " & ModVariable.sPrefix_Word & "'" & Replace(txtDaily_Ref_Ticket_No.Text, "'", "''") & "'," & " " & FalseValue & ", " & FalseValue & " " & _
                    IIf(Val(txtNetWt.Text) > 0, " , " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ", '" & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds & "' ", "") & " )"

            ' With the final-weighment-only option, a row is queued only when net weight is
            ' positive. Otherwise every call queues one.
            If blnSend_SMS_Email_Only_Finle_Weighment Then
                If Val(txtNetWt.Text) > 0 Then
                    ExicuteNoneQuery(sQry, 3, True)
                End If
            Else
                ExicuteNoneQuery(sQry, 3, True)
            End If
            sQry = ""
        Catch ex As Exception
            ' Errors are logged with BtMsgType.None, and the caller is not told that the insert
            ' failed.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.None, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the given right unchanged and shows a message when it is False. Any exception leaves
    ''' the result False.
    ''' </summary>
    Private Function Check_Rights(ByVal blnRight As Boolean) As Boolean
        Check_Rights = False
        Try
            If blnRight = False Then
                Check_Rights = False
                MsgBox("You Have Not Sufficient Rights to Proceed ")
            Else
                Check_Rights = True
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Puts the form into add mode for a first weighment. A failed check jumps to ExitSub, which
    ''' skips the mode change but still moves focus.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' With license type 2 the dongle check runs first. Its result is not used here.
            If iLicense_Type = 2 Then Check_Dongle_Connected()

            Call iniText()

            ' With this option on, a new weighment is refused until
            ' blnNew_Weighment_Start_Weight_Zero is True, so the previous vehicle must have left
            ' the scale.
            If blnActive_New_Weighment_Start_After_Weight_Zero Then
                If blnNew_Weighment_Start_Weight_Zero = False Then
                    MsgBox("Please Remove Vehicle From Weighbridge and Ones Make Weighbridge Weight Zero and then Start Weighment", MsgBoxStyle.Information)
                    GoTo ExitSub
                End If
            End If

            ' Without the add right, iCommand and the status bar keep their previous mode.
            If Not Check_Rights(RightAdd) Then GoTo ExitSub

            iCommand = ArCommand.ArCommandAdd
            If iCommand = ArCommand.ArCommandAdd Then
                MDI.StatusBar.Items("RecordMode").Text = "Add Record"
            End If
            Call ButtonEnable(True)

            ' Shows one less than the value GetMaxCode returns for this company, e.g. 101 gives "
            ' : - 100".
            lblLast_Ticket_No.Text = " : - " & Val(GetMaxCode("Ticket_No", "View_Slip_ALL", "CoCode =" & CoCode, 3, "0")) - 1

            If bln_Default_Gross_Weight_Select_Firat_Time Then
                opsGrossWeight.Select()
            Else
                opsTareWeight.Select()
            End If

            ' The options are disabled after the default is selected, so that choice stays fixed
            ' for this entry.
            If IsGross_Tare_Disable = True Then
                opsGrossWeight.Enabled = False
                opsTareWeight.Enabled = False
            End If

            ' The default deduction percent is prefilled only when the facility is on and the
            ' default is positive.
            If blnActive_Per_For_Bardan_Weight_Deduction_Facility Then
                If iDed_Default_Per > 0 Then
                    txtDeduction_Per.Text = iDed_Default_Per
                End If
            End If

            ' Re-enables the visible fields that the second-entry option may have disabled. Hidden
            ' fields are left as they are.
            If IsAll_Field_Disable_In_second_Entry Then
                If cmbVehicle.Visible Then cmbVehicle.Enabled = True
                If cmbItem.Visible Then cmbItem.Enabled = True
                If cmbParty.Visible Then cmbParty.Enabled = True
                If cmbSupplier_Name.Visible Then cmbSupplier_Name.Enabled = True
                If txtCharges.Visible Then txtCharges.Enabled = True
                If cmbField01.Visible Then cmbField01.Enabled = True
                If cmbField02.Visible Then cmbField02.Enabled = True
                If cmbField03.Visible Then cmbField03.Enabled = True
                If txtField04.Visible Then txtField04.Enabled = True
                If txtField05.Visible Then txtField05.Enabled = True
                If txtField06.Visible Then txtField06.Enabled = True
                If txtPcs.Visible Then txtPcs.Enabled = True
            End If
            If IsSlip_No_Disable = True Then
                txtTicket_No.Enabled = False
            Else
                txtTicket_No.Enabled = True
            End If

            ' When both options are on, each Add click removes every slip of this company with
            ' NetWt above 0 from tblSlip, together with its image and PDF files on disk.
            If blnActive_Auto_Delete_Ticket_on_First_Weight Then
                If blnActive_Delete_Weighment_Entry_Permanently Then

                    Dim dsCheck As New DataSet

                    sQry = "Select * From tblSlip Where  NetWt > 0 And CoCode = " & CoCode
                    dsCheck = FillDataTable(sQry, "tbl", dsCheck, 3, True)
                    If dsCheck.Tables("tbl").Rows.Count > 0 Then
                        For i As Integer = 0 To dsCheck.Tables("tbl").Rows.Count - 1
                            ' Each row is deleted by its Ticket_No and CoCode. The files are
                            ' removed after the row is deleted.
                            sQry = " Delete From  tblSlip Where Ticket_No = " & Val(dsCheck.Tables("tbl").Rows(i).Item("Ticket_No").ToString) & " And CoCode = " & CoCode
                            ExicuteNoneQuery(sQry, 3, True)

                            ' File.Exists is False for an empty path, so an empty column is
                            ' skipped. A delete that throws jumps to the Catch, and the remaining
                            ' rows and files are not processed.
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam2").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam2").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam3").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam3").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam4").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_1_Cam4").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam2").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam2").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam3").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam3").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam4").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("File_Path_2_Cam4").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("PDF_File_Path1").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("PDF_File_Path1").ToString)
                            If System.IO.File.Exists(dsCheck.Tables("tbl").Rows(i).Item("PDF_File_Path2").ToString) Then System.IO.File.Delete(dsCheck.Tables("tbl").Rows(i).Item("PDF_File_Path2").ToString)
                        Next
                    End If
                    dsCheck = Nothing
                End If
            End If

            lblHeading.Text = "First - Weighment Entry"

            ' Labels are translated only when the language type is not 0.
            If iLanguage_Type <> 0 Then
                Call get_Literals(Me, True, "0")
            End If
            lblMainWeigh.Font = New Font("DS-Digital", 60, FontStyle.Bold)

            ' When the query indicator is active, its port is open and the lock/unlock text option
            ' is on, the text sent to the indicator becomes the lock text.
            If blnActie_Query_Indicator Then
                If Com1.IsOpen Then
                    If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight Then
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_Lock_Weight
                    End If
                End If
            End If

' This label is reached both normally and by GoTo, so focus is always set. The first rule that
' matches decides where it goes.
ExitSub:

            ' The single-entry system goes straight to the net option.
            If bln_Use_Single_Entry_System = True Then
                opsNettWeight.Select()
            ElseIf blnActive_Focus_Require_On_Gross_Tare_Option And bln_Active_Disable_Geoss_Tare_Selection_Option = False Then
                If bln_Default_Gross_Weight_Select_Firat_Time Then
                    opsGrossWeight.Select()
                Else
                    opsTareWeight.Select()
                End If
            ElseIf pnlHelpCode.Visible And pnlHelpCode.Enabled Then
                txtHelp_Code.Select()
            ElseIf bln_Active_Disable_Geoss_Tare_Selection_Option Then
                btnStore.Select()
            Else
                ' In the fallback case, btnStore gets focus only when it is visible and the tare
                ' option is enabled. Otherwise focus stays where it was.
                If btnStore.Visible = True And opsTareWeight.Enabled = True Then btnStore.Select()
            End If

        Catch ex As Exception
            ' Errors are logged with BtMsgType.None. Any steps after the failing one are skipped.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.None, True)
        End Try
    End Sub

End Class
End Namespace
