' Saves the ticket print layout edited on this form into tblTicket_Net_Print_Setting and reloads
' it. btnSave_Edited_Click walks every control on pnl_Report and writes one UPDATE per control,
' holding that control's position, size, text and font along with the form-wide ticket, logo and
' paper-feed settings. The paper-size and field-property buttons first change the layout, then
' call the save handler so each edit is stored at once. Shared state is cControl, the control
' picked for editing, and each control's Tag, which carries its Visible_On index from the editor
' to the save.
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModVariable
Imports UsrRegister.clsConnection
Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Edited_Click(sender As Object, e As EventArgs) Handles btnSave_Edited.Click
        Try
            ' Locks the settings panel and shows Pr while rows are written; the Finally block
            ' reverses both, even after a failure.
            pnlSetting.Enabled = False
            Pr.Visible = True
            Wait(1000)
            ' Values that Val reads as zero or less fall back to defaults, e.g. an empty or "-2"
            ' copy count is stored as 1 and an empty logo height as 75.
            If Val(txtNo_Of_Copy.Text) <= 0 Then
                txtNo_Of_Copy.Text = 1
            End If

            If Val(txtLogo_Top.Text) <= 0 Then
                txtLogo_Top.Text = 5
            End If

            If Val(txtLogo_Left.Text) <= 0 Then
                txtLogo_Left.Text = 5
            End If
            If Val(txtLogo_Width.Text) <= 0 Then
                txtLogo_Width.Text = 100
            End If

            If Val(txtLogo_Height.Text) <= 0 Then
                txtLogo_Height.Text = 75
            End If

            ' Alignment is stored as 0 for MiddleLeft, 1 for MiddleRight and 2 for MiddleCenter,
            ' matching the cmbText_Align indexes used when a field is edited. Any other alignment,
            ' or a control that is neither a Button nor a Label, is stored as 0.
            Dim Temp_Text_Align As Short = 0
            Dim Temp_Visible_On As Integer = 0
            For Each Ctrl As Control In pnl_Report.Controls
                'Set text align
                Temp_Text_Align = 0
                If TypeOf Ctrl Is Button Then
                    If CType(Ctrl, Button).TextAlign = ContentAlignment.MiddleLeft Then
                        Temp_Text_Align = 0
                    ElseIf CType(Ctrl, Button).TextAlign = ContentAlignment.MiddleRight Then
                        Temp_Text_Align = 1
                    ElseIf CType(Ctrl, Button).TextAlign = ContentAlignment.MiddleCenter Then
                        Temp_Text_Align = 2
                    End If
                ElseIf TypeOf Ctrl Is Label Then
                    If CType(Ctrl, Label).TextAlign = ContentAlignment.MiddleLeft Then
                        Temp_Text_Align = 0
                    ElseIf CType(Ctrl, Label).TextAlign = ContentAlignment.MiddleRight Then
                        Temp_Text_Align = 1
                    ElseIf CType(Ctrl, Label).TextAlign = ContentAlignment.MiddleCenter Then
                        Temp_Text_Align = 2
                    End If
                End If
                ' Tag holds the cmbVisible_On index set in btnSet_Field_Property_Click and becomes
                ' the Visible_On column.
                Temp_Visible_On = Val(Ctrl.Tag)
                ' The control's own text has apostrophes and semicolons removed, not doubled. The
                ' cleaned text is written back to the control, so the screen matches what is
                ' stored.
                Ctrl.Text = Ctrl.Text.Replace("'", "").Replace(";", "")
                ' Each row is matched by the control's Name and the selected ticket-type index.
                ' The ticket size, logo, checkbox and printer values come from the form, not the
                ' control, so every row of this ticket type gets the same copy of them.
                sQry = " Update tblTicket_Net_Print_Setting  " & _
                "Set  " & _
                "iTop =  " & Val(Ctrl.Top) & _
                ",  iLeft = " & Val(Ctrl.Left) & _
                ", Field_Width = " & Val(Ctrl.Width) & _
                ", Field_Height = " & Val(Ctrl.Height) & _
                ", Field_Text = " & sPrefix_Word & "'" & Ctrl.Text & "'" & _
                ",  Font_Size = " & Val(Ctrl.Font.Size) & _
                ",  Text_align = " & Val(Temp_Text_Align) & _
                ",  IsBold = " & sPrefix_Word & "'" & IIf(Ctrl.Font.Bold, TrueValue, FalseValue) & "'," & _
                " IsVisible = " & sPrefix_Word & "'" & IIf(Ctrl.Visible, TrueValue, FalseValue) & "', " & _
                " Heading_Size =" & Val(txtHeading_size.Text) & "," & _
                " Value_Size =" & Val(TxtValue_Size.Text) & ", " & _
                " Ticket_Width =" & Val(txtWidth.Text) & " , " & _
                " Ticket_Height =" & Val(txtHeight.Text) & ", " & _
                " Slip_Top =" & Val(txtSlip_Top.Text) & ",  " & _
                " Slip_Left =" & Val(txtSlip_Left.Text) & ", " & _
                " Draw_Box = " & sPrefix_Word & "'" & IIf(chkDraw_Box.Checked = True, TrueValue, FalseValue) & "', " & _
                " Is_Preprinted = " & sPrefix_Word & "'" & IIf(chkIs_Preprinted.Checked = True, TrueValue, FalseValue) & "', " & _
                " Total_Char = " & Val(txtTotal_Char.Text) & ", " & _
                " Is_Print_Entry_Date = " & sPrefix_Word & "'" & IIf(OpsSlip_Print_Date.Checked = True, TrueValue, FalseValue) & "', " & _
                " IsTwo_Copy_In_One_Page = " & sPrefix_Word & "'" & IIf(chkIsTwo_Copy_In_One_Page.Checked = True, TrueValue, FalseValue) & "', " & _
                " Is_Logo_Active = " & sPrefix_Word & "'" & IIf(chkIs_Active_Logo.Checked = True, TrueValue, FalseValue) & "', " & _
                " Ticket_Print_Set_TopMost = " & sPrefix_Word & "'" & IIf(chkTicket_Print_Set_TopMost.Checked = True, TrueValue, FalseValue) & "', " & _
                " Ask_User_To_Print_Another_Copy = " & sPrefix_Word & "'" & IIf(chkAsk_To_User_For_Print_Another_Copy.Checked = True, TrueValue, FalseValue) & "', " & _
                " Printer_Name = " & sPrefix_Word & "'" & cmbPrinter_Name.Text.Trim.Replace("'", "''") & "', " & _
                " Logo_Path = " & sPrefix_Word & "'" & txtLogo_Path.Text.Replace("'", "''") & "', " & _
                " Logo_Top= " & sPrefix_Word & "'" & txtLogo_Top.Text.Replace("'", "''") & "', " & _
                " Logo_Left = " & sPrefix_Word & "'" & txtLogo_Left.Text.Replace("'", "''") & "', " & _
                " Logo_Width = " & sPrefix_Word & "'" & txtLogo_Width.Text.Replace("'", "''") & "', " & _
                " Logo_Height = '" & txtLogo_Height.Text.Replace("'", "''") & "', " & _
                " No_Of_Copy = " & sPrefix_Word & "'" & Val(txtNo_Of_Copy.Text) & "', " & _
                " Is_Ticket_Cutting_Line = " & sPrefix_Word & "'" & IIf(chkIs_Ticket_Cutting_Line.Checked = True, TrueValue, FalseValue) & "', " & _
                " Is_Manual_Weight_Indication = " & sPrefix_Word & "'" & IIf(chkIs_Manual_Weight_Indication.Checked = True, TrueValue, FalseValue) & "', " & _
                " Is_Duplicate_Label_On_RePrint = " & sPrefix_Word & "'" & IIf(chkPrint_Duplicate_On_RePrinting.Checked = True, TrueValue, FalseValue) & "', " & _
                " Visible_On = " & sPrefix_Word & "'" & Val(Temp_Visible_On) & "', " & _
                " Active_Paper_Reverse_Feed = " & sPrefix_Word & "'" & IIf(chkActive_Paper_Reverse_Feed.Checked = True, TrueValue, FalseValue) & "', " & _
                " Active_Paper_Line_Feed = " & sPrefix_Word & "'" & IIf(chkActive_Paper_Line_Feed.Checked = True, TrueValue, FalseValue) & "', " & _
                " Paper_Reverse_Feed = '" & txtPaper_Reverse_Feed.Text.Replace("'", "''") & "', " & _
                " Paper_Line_Feed = '" & txtPaper_Line_Feed.Text.Replace("'", "''") & "' " & _
                " Where Field_Name = " & sPrefix_Word & "'" & Ctrl.Name & "'" & _
                " And Ticket_Type = " & Val(cmbTicket_Type.SelectedIndex) & ""
                ' Each UPDATE runs as soon as it is built, so an exception part way through leaves
                ' the earlier controls saved and the later ones unchanged.
                ExicuteNoneQuery(sQry, 3, True)
                Wait(10)
                ' Pausing and refreshing Pr between rows lets it repaint during the loop.
                Pr.Refresh()
            Next
            ' Reloads from the table after all rows are written, so the form shows what was
            ' actually stored.
            Fill_Net_Print_Data()
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
            pnlSetting.Enabled = True
            Pr.Visible = False
        End Try
    End Sub

    Private Sub btnSet_Paper_Size_Click(sender As Object, e As EventArgs) Handles btnSet_Paper_Size.Click
        Try
            ' Val returns a Double, and comparing it with False tests for zero. So empty, "0" or
            ' non-numeric text, e.g. "abc", resets heading size to 13 and value size to 18.
            If Val(txtHeading_size.Text) = False Then
                txtHeading_size.Text = 13
            End If
            If Val(TxtValue_Size.Text) = False Then
                TxtValue_Size.Text = 18
            End If
            Set_Report_Size()
            ' Ticket_Width and Ticket_Height are written into every control's row, so the whole
            ' layout is saved again after resizing.
            btnSave_Edited_Click(sender, EventArgs.Empty)
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSet_Field_Property_Click(sender As Object, e As EventArgs) Handles btnSet_Field_Property.Click
        Try
            ' Without a selected control there is nothing to apply, so focus moves to cmbControll
            ' and nothing changes.
            If cControl Is Nothing Then
                MsgBox(" Select Controls in Dropdown Box.")
                cmbControll.Select()
                Exit Sub
            End If
            ' Any Visible_On choice other than index 0 needs
            ' blnActive_Second_Weight_Print_in_Same_Paper_Dordarel to be set. Otherwise the
            ' handler stops before touching the control.
            If Not blnActive_Second_Weight_Print_in_Same_Paper_Dordarel And cmbVisible_On.SelectedIndex <> 0 Then
                MsgBox("Please Active Setting At ""System Setting -> Slip Setting -> Page-9"" Active_Second_Weight_Print_in_Same_Paper")
                Exit Sub
            End If
            ' Only an exact zero is replaced here, e.g. an empty top becomes 1. Negative values
            ' are kept.
            If Val(txtTop.Text) = 0 Then txtTop.Text = 1
            If Val(txtLeft.Text) = 0 Then txtLeft.Text = 1
            If Val(txtFont_Size.Text) = 0 Then txtFont_Size.Text = 10

            ' The cast needs the selected control to be a Button; any other type raises an
            ' exception that the Catch logs.
            cControl = CType(cControl, Button)
            ' The text boxes are converted to integers when assigned, so non-numeric text throws
            ' and is logged, leaving earlier assignments in place.
            cControl.Top = txtTop.Text
            cControl.Left = txtLeft.Text

            cControl.Width = txtField_Width.Text
            cControl.Height = txtField_Height.Text

            cControl.Text = txtField_Text.Text
            cControl.Visible = IIf(chkIs_Visible.Checked = True, TrueValue, FalseValue)

            ' Index 0/1/2 maps to left/right/center, the inverse of the encoding in
            ' btnSave_Edited_Click. Any other index leaves the alignment unchanged.
            If cmbText_Align.SelectedIndex = 0 Then
                CType(cControl, Button).TextAlign = ContentAlignment.MiddleLeft
            ElseIf cmbText_Align.SelectedIndex = 1 Then
                CType(cControl, Button).TextAlign = ContentAlignment.MiddleRight
            ElseIf cmbText_Align.SelectedIndex = 2 Then
                CType(cControl, Button).TextAlign = ContentAlignment.MiddleCenter
            End If

            ' A new Font is built with the same family, because size and style can only be changed
            ' by replacing the font; e.g. size 10 with bold checked gives a 10-point bold font.
            If chkIs_bold.Checked = True Then
                cControl.Font = New Font(cControl.Font.FontFamily, CInt(txtFont_Size.Text), FontStyle.Bold)
            Else
                cControl.Font = New Font(cControl.Font.FontFamily, CInt(txtFont_Size.Text), FontStyle.Regular)
            End If
            ' The index stored in Tag is read back by the save loop as Visible_On.
            cControl.Tag = Val(cmbVisible_On.SelectedIndex)
            cControl.Refresh()
            ' Saving writes every control on pnl_Report, not only the one just edited.
            btnSave_Edited_Click(sender, EventArgs.Empty)

        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's references to Ds and pb when it closes.
    ''' </summary>
    Private Sub FrmNetPrintSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Ds = Nothing
        pb = Nothing
    End Sub
End Class
End Namespace
