' Builds a column of label-plus-input rows on pnlFlexi_Field at runtime from the visible rows of
' DwUDF, picking a check box, text box, combo box, numeric box or date picker from each row's data
' type and help-list flag. Every input control gets a name made of a type prefix plus the field
' name, and a Tag of "name~id". The LostFocus and label Click handlers rely on these names and
' tags to find the controls later. Formula fields re-run ModUDF.UDF_Formula_Execution when they
' lose focus. Help-list labels open FrmUDF_HelpEntry and then refill the matching combo. The
' weight buttons only store a command string in a shared variable.
Imports UsrRegister.ClsCrystalReport_Function
Imports UsrRegister.clsConnection
Imports UsrRegister.ModVariable
Imports UsrRegister.MngControls
Imports System.IO.Ports
Imports System.Security.Cryptography

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region "Enums"
    ''' <summary>
    ''' Explicit values 1 and 2 distinguish a gross weighing from a tare weighing.
    ''' </summary>
    Public Enum WeghingType
        WtGross = 1
        WtTare = 2
    End Enum

    ''' <summary>
    ''' Direction for moving between records: first, next, previous or last.
    ''' </summary>
    Public Enum Record_Move_Type
        BFirst
        BNext
        BPrev
        BLast
    End Enum
#End Region

    ''' <summary>
    ''' Rows are stacked 29 pixels apart (28 high plus a 1 pixel gap), so yl runs 1, 30, 59 and so
    ''' on, and the panel grows to fit. TabIndex increases only when an input control is created. A
    ''' row whose data type matches no branch still gets its label and its vertical space.
    ''' </summary>
    Private Sub arrangeFlexi_Field()

        Try

            Dim yl As Integer = 1
            Dim TIndex As Integer = 0

            ' True concatenates as the text "True", so the filter becomes " IsVisible = True " and
            ' only visible fields are laid out.
            DwUDF.RowFilter = " IsVisible = " & True & " "

            If DwUDF.Count > 0 Then

                For i As Integer = 0 To DwUDF.Count - 1

                    Dim ll As New Label
                    ll.BackColor = Color.Transparent
                    ll.Width = 157
                    ll.Height = 28
                    ll.Location = New System.Drawing.Point(5, yl)
                    ll.TextAlign = ContentAlignment.MiddleLeft
                    ll.Font = New System.Drawing.Font(Font.FontFamily, 9.75, FontStyle.Bold)
                    ll.ForeColor = Color.Black
                    ll.TabStop = False
                    ' The "lblF" prefix is stripped again in lblField_Click to recover the raw
                    ' field name and match it against the combo tags.
                    ll.Name = "lblF" & DwUDF(i)("UDF_Name").ToString()
                    ll.Text = DwUDF(i)("UDF_Name").ToString().Replace("_", " ") & " : "

                    ' Help-list labels turn blue and clickable. Their Tag holds only the UDF_ID,
                    ' which the combo fill below and the click handler use as a filter.
                    If CBool(DwUDF(i)("IsWith_HelpList").ToString) = True Then
                        ll.ForeColor = Color.MidnightBlue
                        ll.Tag = DwUDF(i)("UDF_ID").ToString
                        AddHandler ll.Click, AddressOf lblField_Click
                    End If

                    pnlFlexi_Field.Controls.Add(ll)

                    If DwUDF(i)("UDF_DataType").ToString = FieldData_Type.YesNo.ToString Then

                        ' The label is hidden for Yes/No fields because the check box shows the
                        ' field name as its own text.
                        ll.Visible = False

                        TIndex = TIndex + 1

                        Dim Dtp As New CheckBox
                        Dtp.Width = 116
                        Dtp.Height = 28
                        Dtp.Location = New System.Drawing.Point(168, yl)
                        Dtp.Font = New System.Drawing.Font(Font.FontFamily, 9.75, FontStyle.Bold)
                        Dtp.ForeColor = Color.Black
                        Dtp.TabIndex = TIndex
                        Dtp.Text = DwUDF(i)("UDF_Name").ToString().Replace("_", " ")
                        Dtp.Name = "dtpF" & DwUDF(i)("UDF_Name").ToString()
                        ' The "name~id" tag format is shared by every input control and is split
                        ' on "~" by the click handler.
                        Dtp.Tag = DwUDF(i)("UDF_Name").ToString & "~" & DwUDF(i)("UDF_ID").ToString
                        pnlFlexi_Field.Controls.Add(Dtp)

                    ElseIf CBool(DwUDF(i)("IsWith_HelpList").ToString) = False And DwUDF(i)("UDF_DataType").ToString = FieldData_Type.Text.ToString Then

                        TIndex = TIndex + 1

                        Dim txt As New UserControlLibrery.NumericTextBox
                        txt.BorderStyle = BorderStyle.FixedSingle
                        txt.Height = 28
                        txt.TabIndex = TIndex

                        txt.Location = New System.Drawing.Point(168, yl)
                        txt.Font = New System.Drawing.Font(Font.FontFamily, 9.75, FontStyle.Bold)
                        txt.ReadOnly = CBool(DwUDF(i)("IsRead_Only").ToString)
                        txt.Name = "txtF" & DwUDF(i)("UDF_Name").ToString()
                        txt.Tag = DwUDF(i)("UDF_Name").ToString & "~" & DwUDF(i)("UDF_ID").ToString

                        txt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.AllTextAndNumeric
                        txt.iFormat = "########"

                        ' The recalculation handler is attached only when a formula exists and
                        ' IsFocus_Require is true. Both checks are always evaluated because And
                        ' does not short-circuit.
                        If Not DwUDF(i)("UDF_Formula").ToString.Trim = "" And CBool(DwUDF(i)("IsFocus_Require").ToString.Trim) Then
                            AddHandler txt.LostFocus, AddressOf txt_Field_Num_LostFocus
                        End If

                        pnlFlexi_Field.Controls.Add(txt)

                    ElseIf CBool(DwUDF(i)("IsWith_HelpList").ToString) = True And DwUDF(i)("UDF_DataType").ToString = FieldData_Type.Text.ToString Then

                        TIndex = TIndex + 1

                        Dim cmb As New UserControlLibrery.ComboBoxX

                        cmb.Height = 28
                        cmb.Location = New System.Drawing.Point(168, yl)
                        cmb.Font = New System.Drawing.Font(Font.FontFamily, 9.75, FontStyle.Bold)

                        cmb.ForeColor = Color.Black
                        cmb.TabIndex = TIndex
                        cmb.AutoCompleteMode = AutoCompleteMode.Suggest
                        cmb.AutoCompleteSource = AutoCompleteSource.ListItems
                        cmb.Tag = DwUDF(i)("UDF_Name").ToString & "~" & DwUDF(i)("UDF_ID").ToString
                        cmb.Name = "cmbF" & DwUDF(i)("UDF_Name").ToString()

                        pnlFlexi_Field.Controls.Add(cmb)

                        ' Loads the active help-list entries for this field. ll.Tag is certain to
                        ' hold the UDF_ID here because this branch requires the help-list flag.
                        FillCombo(cmb, "tblUDF_HelpList_Data", "Cmb_Name", "Cmb_Code", " UDF_ID = " & ll.Tag & " And Is_Deactive = 0 ", DB.Company, "")

                        cmb.SelectedText = ""

                    ElseIf DwUDF(i)("UDF_DataType").ToString = FieldData_Type.Number.ToString Then

                        TIndex = TIndex + 1

                        Dim txt As New UserControlLibrery.NumericTextBox
                        txt.BorderStyle = BorderStyle.FixedSingle
                        txt.Height = 28
                        txt.TabIndex = TIndex

                        txt.Location = New System.Drawing.Point(168, yl)
                        txt.Font = New System.Drawing.Font(Font.FontFamily, 9.75, FontStyle.Bold)
                        txt.ReadOnly = CBool(DwUDF(i)("IsRead_Only").ToString)
                        txt.Name = "txtF" & DwUDF(i)("UDF_Name").ToString()
                        txt.Tag = DwUDF(i)("UDF_Name").ToString & "~" & DwUDF(i)("UDF_ID").ToString

                        txt.iAllowDecimal = True

                        txt.iTextType = UserControlLibrery.NumericTextBox.EnmTextType.InterNumeric

                        If Not DwUDF(i)("UDF_Formula").ToString.Trim = "" And CBool(DwUDF(i)("IsFocus_Require").ToString.Trim) Then
                            AddHandler txt.LostFocus, AddressOf txt_Field_Num_LostFocus
                        End If

                        ' Decimal_Value 0 to 4 sets that many decimal places, so 2 gives
                        ' "#######0.00". Any other value, or non-numeric text (which Val reads as
                        ' 0), falls back to an integer format.
                        If Val(DwUDF(i)("Decimal_Value").ToString) = 0 Then
                            txt.iFormat = "#######0"
                        ElseIf Val(DwUDF(i)("Decimal_Value").ToString) = 1 Then
                            txt.iFormat = "#######0.0"
                        ElseIf Val(DwUDF(i)("Decimal_Value").ToString) = 2 Then
                            txt.iFormat = "#######0.00"
                        ElseIf Val(DwUDF(i)("Decimal_Value").ToString) = 3 Then
                            txt.iFormat = "#######0.000"
                        ElseIf Val(DwUDF(i)("Decimal_Value").ToString) = 4 Then
                            txt.iFormat = "#######0.0000"
                        Else
                            txt.iFormat = "#######0"
                        End If

                        pnlFlexi_Field.Controls.Add(txt)

                    ElseIf DwUDF(i)("UDF_DataType").ToString = FieldData_Type.DateTime.ToString Then

                        TIndex = TIndex + 1

                        Dim Dtp As New DateTimePicker

                        Dtp.Width = 116
                        Dtp.Height = 28
                        Dtp.Location = New System.Drawing.Point(168, yl)
                        Dtp.CustomFormat = "dd/MM/yyyy"
                        Dtp.Format = DateTimePickerFormat.Custom
                        Dtp.Font = New System.Drawing.Font(Font.FontFamily, 9.75)
                        Dtp.ForeColor = Color.Black
                        Dtp.TabIndex = TIndex
                        Dtp.Name = "dtpF" & DwUDF(i)("UDF_Name").ToString()
                        Dtp.Tag = DwUDF(i)("UDF_Name").ToString & "~" & DwUDF(i)("UDF_ID").ToString

                        pnlFlexi_Field.Controls.Add(Dtp)

                    End If

                    ' The step uses the label height even though the input control may differ in
                    ' height.
                    yl = yl + ll.Height + 1
                    pnlFlexi_Field.Height = yl

                Next

            End If

            ' Clears the filter so that other code reading DwUDF sees all rows again.
            DwUDF.RowFilter = ""

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub txt_Field_Num_LostFocus(sender As Object, e As EventArgs)
        Try

            ' The whole "name~id" tag is passed on, and the formula routine works on the controls
            ' in both panels.
            Dim sTagID As String = sender.Tag.ToString

            ModUDF.UDF_Formula_Execution(sTagID, pnlFlexi_Field, pnl_Weight)

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Used only with HelpList. Gives the data which have filled in maintainance.
    ''' </summary>
    Private Sub lblField_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Dim lbl As Label = sender
            Dim lblName As String = lbl.Name
            Dim FU_HE As New FrmUDF_HelpEntry
            ' The dialog receives the UDF_ID from the label's Tag and the field name recovered
            ' from the label's Name.
            FU_HE.iUDF_ID = lbl.Tag

            FU_HE.sCmbName = lblName.Replace("lblF", "")

            ' ShowDialog is modal, so the refill below runs only after the help entry form closes.
            FU_HE.ShowDialog()

            For Each cmb As Control In pnlFlexi_Field.Controls()

                ' Help-list labels carry only an ID in their Tag, so their first part is the ID
                ' rather than a field name. Only input controls, whose first part is the field
                ' name, are meant to match.
                Dim tgStr() As String = Split(cmb.Tag, "~")

                If tgStr(0).Trim = "" Then
                ElseIf tgStr(0) = lblName.Replace("lblF", "") Then

                    ' Reloads the list so that entries added in the dialog appear, then selects
                    ' the value the dialog returned. Exit For stops after the first matching
                    ' control.
                    FillCombo(cmb, "tblUDF_HelpList_Data", "Cmb_Name", "Cmb_Code", " UDF_ID = " & lbl.Tag & " And Is_Deactive = 0 ", DB.Company, "")

                    cmb.Text = FU_HE.sReturnValue
                    Exit For
                End If

            Next

            ' The form is disposed only after sReturnValue has been read.
            FU_HE.Dispose()

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both the gross and tare options. Enter moves focus to the auto/manual
    ''' panel only when that option is enabled.
    ''' </summary>
    Private Sub opsGrossWeight_KeyDown(sender As Object, e As KeyEventArgs) Handles opsGrossWeight.KeyDown, opsTareWeight.KeyDown
        If e.KeyCode = Keys.Enter Then
            If blnActive_Focus_Require_On_Gross_Tare_Option Then
                pnlAutoManual.Focus()
            End If
        End If

    End Sub

    Private Sub txtNetWt_TextChanged(sender As Object, e As EventArgs) Handles txtNetWt.TextChanged

        Try

            ' Pieces are recalculated only when the feature is on, an item is chosen and the net
            ' weight is positive. Any error is silently ignored so that typing is not interrupted.
            If blnActive_Calculate_Pieces_From_Weight = True And cmbItem.Text <> "" And Val(txtNetWt.Text) > 0 Then
                Calculate_Pieces()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Nothing is written to Com1 here. The lock command text is copied into the shared pending
    ''' variable, and only when querying is active, the port is open and lock/unlock sending is
    ''' enabled.
    ''' </summary>
    Private Sub btnLockWeight_Click(sender As Object, e As EventArgs) Handles btnLockWeight.Click

        Try

            If blnActie_Query_Indicator = True Then
                If Com1.IsOpen = True Then
                    If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight = True Then
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_Lock_Weight
                    End If
                End If
            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub btnUnlockWeight_Click(sender As Object, e As EventArgs) Handles btnUnlockWeight.Click

        Try

            If blnActie_Query_Indicator = True Then
                If Com1.IsOpen = True Then
                    If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight = True Then
                        ' Same guard chain as the lock button. Because all three buttons overwrite
                        ' the same variable, the most recent click decides which command is
                        ' pending.
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_UnLock_Weight
                    End If
                End If
            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub btnZeroWeight_Click(sender As Object, e As EventArgs) Handles btnZeroWeight.Click

        Try

            If blnActie_Query_Indicator = True Then
                If Com1.IsOpen = True Then
                    If blnActie_Query_Sending_Text_For_Lock_Unlock_Weight = True Then
                        ' The zero command also depends on the lock/unlock sending flag, not on a
                        ' separate zero flag.
                        sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight = sQuery_Sending_Text_For_Zero_Weight
                    End If
                End If
            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

End Class
End Namespace
