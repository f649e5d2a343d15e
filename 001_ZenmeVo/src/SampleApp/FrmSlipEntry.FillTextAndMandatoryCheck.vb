' Loads one saved slip from tblSlip into the entry form's controls, and checks that every field
' flagged as mandatory has a value. FillText rebuilds the shared dataset Ds from a query and
' copies the single matching row into text boxes, combo boxes and date pickers. It also sets the
' weighing options and the form-level sWeight_Seq. Check_Mendetory_Field reads only the controls,
' so it sees whatever FillText or the user last put there.
#Region "Imports"
Imports UserControlLibrery
#End Region

Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    'Ds -- For Manipulating Data

    '-----------------------------------------------------------------------------------------------------------------------------------
    Private Function FillText(ByVal iTicket_No As Integer) As Boolean
        ' Returns True only when a row was found and copied; it stays False when there is no match
        ' or any step throws.
        Try
            sQry = " Select A.*  From tblSlip A " & _
            " where A.SlipCode = " & Val(iTicket_No) & " And A.CoCode = " & CoCode
            ' Tables are cleared before the refill, so the "tbl" lookups below read only this
            ' query's result.
            Ds.Tables.Clear()
            Ds = FillDataTable(sQry, "tbl", Ds, 3)
            If Ds.Tables("tbl").Rows.Count > 0 Then
                txtSlipCode.Text = Ds.Tables("tbl").Rows(0)("SlipCode").ToString
                txtTicket_No.Text = Ds.Tables("tbl").Rows(0)("Ticket_No").ToString
                txtGrossWt.Text = Ds.Tables("tbl").Rows(0)("GrossWt").ToString
                txtTareWt.Text = Ds.Tables("tbl").Rows(0)("TareWt").ToString
                txtNetWt.Text = Ds.Tables("tbl").Rows(0)("NetWt").ToString
                txtCharges.Text = Ds.Tables("tbl").Rows(0)("Charges").ToString

                ' Only non-blank, non-zero weights are reformatted with sFormat, so a stored "0"
                ' stays "0". Non-numeric text makes CDbl throw, which lands in the Catch and
                ' leaves FillText False.
                If txtTareWt.Text <> "" AndAlso CDbl(txtTareWt.Text) <> 0 Then
                    txtTareWt.Text = Format(CDbl(txtTareWt.Text), sFormat)
                End If
                If txtGrossWt.Text <> "" AndAlso CDbl(txtGrossWt.Text) <> 0 Then
                    txtGrossWt.Text = Format(CDbl(txtGrossWt.Text), sFormat)
                End If

                cmbVehicle.Text = ""
                cmbItem.Text = ""
                cmbParty.Text = ""

                cmbParty.Text = Ds.Tables("tbl").Rows(0)("Party_Name").ToString
                cmbItem.Text = Ds.Tables("tbl").Rows(0)("Item_Name").ToString
                cmbVehicle.Text = Ds.Tables("tbl").Rows(0)("Vehicle_No").ToString


                cmbField01.Text = Ds.Tables("tbl").Rows(0)("Field01_Name").ToString
                cmbField02.Text = Ds.Tables("tbl").Rows(0)("Field02_Name").ToString
                cmbField03.Text = Ds.Tables("tbl").Rows(0)("Field03_Name").ToString

                txtPcs.Text = Ds.Tables("tbl").Rows(0)("PCs").ToString

                txtField04.Text = Ds.Tables("tbl").Rows(0)("Field04_Name").ToString
                txtField05.Text = Ds.Tables("tbl").Rows(0)("Field05_Name").ToString
                txtField06.Text = Ds.Tables("tbl").Rows(0)("Field06_Name").ToString

                ' A null date column gives "" from ToString, so a slip with no gross reading shows
                ' the current date and time (HH:mm) instead.
                If (Ds.Tables("tbl").Rows(0)("GrossDate").ToString) <> "" Then
                    DtpGrossDate.Value = Ds.Tables("tbl").Rows(0)("GrossDate")
                    DtpGrossTime.Text = (Ds.Tables("tbl").Rows(0)("GrossTime"))
                Else
                    DtpGrossDate.Value = Format(Now, DateFormatShow)
                    DtpGrossTime.Text = Now.ToString("HH:mm")
                End If

                ' The same fallback applies to the tare date: an empty TareDate shows now rather
                ' than leaving the picker's previous value.
                If (Ds.Tables("tbl").Rows(0)("TareDate").ToString) <> "" Then
                    DtpTareDate.Value = Ds.Tables("tbl").Rows(0)("TareDate")
                    DtpTareTime.Text = (Ds.Tables("tbl").Rows(0)("TareTime"))
                Else
                    DtpTareDate.Value = Format(Now, DateFormatShow)
                    DtpTareTime.Text = Now.ToString("HH:mm")
                End If

                ' Both weigh options are locked so a reloaded slip cannot switch its weighing
                ' type.
                opsGrossWeight.Enabled = False
                opsTareWeight.Enabled = False

                ' The opposite option to the stored weighing is preselected. A row whose WeighType
                ' equals WtGross checks the tare option, and any other value checks the gross
                ' option.
                If (Ds.Tables("tbl").Rows(0)("WeighType")) = WeghingType.WtGross Then
                    opsTareWeight.Checked = True
                Else
                    opsGrossWeight.Checked = True
                End If
                ' The sequence is kept in a form-level field rather than in a control, so it
                ' remains available after this method returns.
                sWeight_Seq = Ds.Tables("tbl").Rows(0)("Weight_Seq")
                FillText = True

            End If
        Catch ex As Exception
            ' The log entry records the method name taken from reflection, plus the form name and
            ' the exception message.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when every mandatory check passes. Checks run in a fixed order: vehicle,
    ''' party, item, Field01, Field03, Field02, Pcs, then Field04 to Field06.
    ''' </summary>
    Private Function Check_Mendetory_Field() As Boolean
        Try
            ' Set True first so that reaching the end without a failed check reports success.
            Check_Mendetory_Field = True

#Region "Mandetory Field Check Functionality"
            ' Each check applies only when its bln_ flag is set, and compares the control's text
            ' with "" exactly. A value of one space therefore counts as entered.
            If bln_Vehicle_Is_Mandetory = True Then
                If cmbVehicle.Text = "" Then
                    MsgBox(" Please Enter " & sVehicle_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    ' Exiting at the first empty field means the user sees only one message per
                    ' call. For example, with both vehicle and party empty, only the vehicle
                    ' prompt appears.
                    Exit Function
                End If
            End If

            If bln_Party_Is_Mandetory = True Then
                If cmbParty.Text = "" Then
                    MsgBox(" Please Enter " & sParty_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

            If bln_Item_Is_Mandetory = True Then
                If cmbItem.Text = "" Then
                    MsgBox(" Please Enter " & sItem_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

            If bln_Field01_Is_Mandetory = True Then
                If cmbField01.Text = "" Then
                    MsgBox(" Please Enter " & sField01_Text & " ...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

            ' Field03 is checked before Field02, so when both are empty the Field03 prompt comes
            ' first.
            If bln_Field03_Is_Mandetory = True Then
                If cmbField03.Text = "" Then
                    MsgBox(" Please Enter " & sField03_Text & " ...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If


            If bln_Field02_Is_Mandetory = True Then
                If cmbField02.Text = "" Then
                    MsgBox(" Please Enter " & sField02_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

            ' Pcs is tested only for emptiness here. Any text, even non-numeric, passes this
            ' check.
            If bln_Pcs_Is_Mandetory = True Then
                If txtPcs.Text = "" Then
                    MsgBox(" Please Enter " & sPcsText & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

            If bln_Field04_Is_Mandetory = True Then
                If txtField04.Text = "" Then
                    MsgBox(" Please Enter " & sField04_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field05_Is_Mandetory = True Then
                If txtField05.Text = "" Then
                    MsgBox(" Please Enter " & sField05_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If


            ' Field06 is the last check. A failure here still exits with False before the Try
            ' block ends.
            If bln_Field06_Is_Mandetory = True Then
                If txtField06.Text = "" Then
                    MsgBox(" Please Enter " & sField06_Text & "...", MsgBoxStyle.Information)
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If

#End Region

        Catch ex As Exception
        End Try
    End Function

End Class
End Namespace
