' Loads the saved ticket layout for the selected ticket type from tblTicket_Net_Print_Setting and
' applies it to the design panel and the setting controls. Set_Field_Postion refills DsTmp with
' the visible rows of that type, hides every control on pnl_Report and shows those named by a row.
' It then copies the layout-wide values from the first row into the form and into the shared
' printing flags, and walks each row to place, size, caption and style the matching control.
' btnRefresh_Click reruns this load while the setting panel is disabled, and btnDefault_Click
' deletes the type's rows and closes the form.
Imports UsrRegister
Imports UsrRegister.ModVariable
Imports UsrRegister.ModErrorHand

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub Set_Field_Postion()
        Try
            ' The flag stays True while the layout is applied. The Finally block sets it back to
            ' False even when the empty-table Exit Sub or an exception leaves the method early.
            blnIs_Form_Load = True

            Call Fill_DsTmp()

            ' With no visible rows the method returns before anything is hidden, so the panel
            ' keeps its current controls and values.
            If DsTmp.Tables("Visi_Field").Rows.Count = 0 Then Exit Sub

            ' Every control is hidden first, so only controls named in a visible row end up shown.
            For Each Ctrl As Control In pnl_Report.Controls
                Ctrl.Visible = False
            Next

            For i As Int16 = 0 To DsTmp.Tables("Visi_Field").Rows.Count - 1
                For Each Ctrl As Control In pnl_Report.Controls
                    If Ctrl.Name = DsTmp.Tables("Visi_Field").Rows(i).Item("Field_Name").ToString Then Ctrl.Visible = True
                Next
            Next

            Dim sField_Name As String = ""
            Dim sField_Text As String = ""

            ' Layout-wide settings are read from row 0 only. Val on the string form turns a blank
            ' cell into 0.
            txtSlip_Top.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Slip_Top").ToString)
            txtSlip_Left.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Slip_Left").ToString)

            chkDraw_Box.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Draw_Box") = 0, FalseValue, TrueValue)
            ' A blank flag (a column added to an older table without a value) reads as off.
            chkIs_Preprinted.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Preprinted").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Preprinted") = 0, FalseValue, TrueValue)
            chkIsTwo_Copy_In_One_Page.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("IsTwo_Copy_In_One_Page").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("IsTwo_Copy_In_One_Page") = 0, FalseValue, TrueValue)

            ' For Printing Calculation
            blnIsTwo_Copy_In_One_Page = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("IsTwo_Copy_In_One_Page").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("IsTwo_Copy_In_One_Page") = 0, FalseValue, TrueValue)

            ' The copy count feeds both the text box and iNo_Of_Copy, which printing reads later.
            txtNo_Of_Copy.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("No_Of_Copy").ToString)

            ' For Printing Calculation
            iNo_Of_Copy = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("No_Of_Copy").ToString)
            chkIs_Ticket_Cutting_Line.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Ticket_Cutting_Line") = 0, FalseValue, TrueValue)
            ' For Printing Calculation
            blnIs_Ticket_Cutting_Line = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Ticket_Cutting_Line") = 0, FalseValue, TrueValue)

            ' These two flags go through Val, so a blank cell reads as 0 and the box is left
            ' unchecked.
            chkIs_Manual_Weight_Indication.Checked = IIf(Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Manual_Weight_Indication")) = 0, FalseValue, TrueValue)
            chkPrint_Duplicate_On_RePrinting.Checked = IIf(Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Duplicate_Label_On_RePrint")) = 0, FalseValue, TrueValue)
            blnIs_Manual_Weight_Indication = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Manual_Weight_Indication") = 0, FalseValue, TrueValue)

            txtWidth.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Ticket_Width").ToString)
            txtHeight.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Ticket_Height").ToString)
            txtTotal_Char.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Total_Char").ToString)

            txtHeading_size.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Heading_Size").ToString)
            TxtValue_Size.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Value_Size").ToString)

            ' A blank Is_Print_Entry_Date selects OpsSlip_Print_Date and turns the flag on. A
            ' stored value only sets the flag and leaves the option buttons as they are.
            If DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Print_Entry_Date").ToString = "" Then
                OpsSlip_Print_Date.Checked = True
                blnIs_Print_Entry_Date = True
            Else
                blnIs_Print_Entry_Date = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Print_Entry_Date") = 0, FalseValue, TrueValue)
            End If

            ' The XML import writes no value to these two flags, so a blank one reads as off as well.
            chkActive_Paper_Reverse_Feed.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Active_Paper_Reverse_Feed").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("Active_Paper_Reverse_Feed") = 0, FalseValue, TrueValue)
            chkActive_Paper_Line_Feed.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Active_Paper_Line_Feed").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("Active_Paper_Line_Feed") = 0, FalseValue, TrueValue)
            txtPaper_Reverse_Feed.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Paper_Reverse_Feed").ToString)
            txtPaper_Line_Feed.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Paper_Line_Feed").ToString)

            ' Check Logo Path

            chkIs_Active_Logo.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Logo_Active").ToString = "" OrElse DsTmp.Tables("Visi_Field").Rows(0).Item("Is_Logo_Active") = 0, FalseValue, TrueValue)

            DirectCast(txtLogo_Path, TextBox).Text = DsTmp.Tables("Visi_Field").Rows(0).Item("Logo_Path").ToString

            txtLogo_Top.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Logo_Top").ToString)
            txtLogo_Left.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Logo_Left").ToString)
            txtLogo_Height.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Logo_Height").ToString)
            txtLogo_Width.Text = Val(DsTmp.Tables("Visi_Field").Rows(0).Item("Logo_Width").ToString)

            chkTicket_Print_Set_TopMost.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Ticket_Print_Set_TopMost") = 0, FalseValue, TrueValue)
            chkAsk_To_User_For_Print_Another_Copy.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(0).Item("Ask_User_To_Print_Another_Copy") = 0, FalseValue, TrueValue)
            ' A blank printer name is shown as "Default".
            If DsTmp.Tables("Visi_Field").Rows(0).Item("Printer_Name").ToString = "" Then
                cmbPrinter_Name.Text = "Default"
            Else
                cmbPrinter_Name.Text = DsTmp.Tables("Visi_Field").Rows(0).Item("Printer_Name").ToString
            End If

            ' The panel takes the ticket size from the text boxes filled just above. For example,
            ' Ticket_Width 300 and Ticket_Height 200 make a 300 by 200 panel.
            pnl_Report.Width = Val(txtWidth.Text)
            pnl_Report.Height = Val(txtHeight.Text)

            ' Each row passes through the same shared editor controls before it is applied. After
            ' the loop these editors, and cmbControll, show the last matched row.
            For i As Int16 = 0 To DsTmp.Tables("Visi_Field").Rows.Count - 1
                sField_Name = DsTmp.Tables("Visi_Field").Rows(i).Item("Field_Name").ToString
                sField_Text = DsTmp.Tables("Visi_Field").Rows(i).Item("Field_Text").ToString

                txtTop.Text = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("iTop").ToString)
                txtLeft.Text = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("iLeft").ToString)
                txtField_Width.Text = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("Field_Width").ToString)
                txtField_Height.Text = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("Field_Height").ToString)

                txtFont_Size.Text = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("Font_Size").ToString)

                chkIs_bold.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(i).Item("IsBold") = 0, FalseValue, TrueValue)
                chkIs_Visible.Checked = IIf(DsTmp.Tables("Visi_Field").Rows(i).Item("IsVisible") = 0, FalseValue, TrueValue)

                ' The stored index picks the alignment below: 0 is left, 1 is right and 2 is
                ' centre. Any other index leaves the control's alignment unchanged.
                cmbText_Align.SelectedIndex = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("Text_Align").ToString)

                cmbVisible_On.SelectedIndex = Val(DsTmp.Tables("Visi_Field").Rows(i).Item("Visible_On").ToString)

                For Each Ctrl As Control In pnl_Report.Controls
                    ' A row with a blank Field_Name matches no control and is skipped.
                    If Ctrl.Name = sField_Name And sField_Name <> "" Then
                        ' Ctrl stays declared as Control, so Button members are reached through
                        ' the DirectCast calls below. A matched control that is not a Button
                        ' raises an exception there, which the handler logs.
                        Ctrl = DirectCast(Ctrl, Button)
                        ' Check Language Text Set?
                        If iLanguage_Type <> Language_Type.English Then
                            ' For a non-English language the stored text is used as a resource
                            ' key. If the lookup returns empty, the stored text is shown as is.
                            Ctrl.Text = ResourceString(sField_Text, False)
                            If Ctrl.Text = "" Then Ctrl.Text = sField_Text
                        Else
                            Ctrl.Text = sField_Text
                        End If

                        cmbControll.Text = sField_Name

                        Ctrl.Top = Val(txtTop.Text)
                        Ctrl.Left = Val(txtLeft.Text)
                        Ctrl.Width = Val(txtField_Width.Text)
                        Ctrl.Height = Val(txtField_Height.Text)
                        ' DsTmp holds only rows whose IsVisible equals TrueValue, so this check
                        ' normally shows the control.
                        Ctrl.Visible = IIf(chkIs_Visible.Checked = True, TrueValue, FalseValue)

                        If cmbText_Align.SelectedIndex = 0 Then
                            DirectCast(Ctrl, Button).TextAlign = ContentAlignment.MiddleLeft
                        ElseIf cmbText_Align.SelectedIndex = 1 Then
                            DirectCast(Ctrl, Button).TextAlign = ContentAlignment.MiddleRight
                        ElseIf cmbText_Align.SelectedIndex = 2 Then
                            DirectCast(Ctrl, Button).TextAlign = ContentAlignment.MiddleCenter
                        End If

                        If chkIs_bold.Checked = True Then
                            ' CInt converts the size text that Val filled in. A blank size becomes
                            ' 0, and the Font constructor rejects a size of 0 with an exception,
                            ' which is logged.
                            Ctrl.Font = New Font(Ctrl.Font.FontFamily, CInt(txtFont_Size.Text), FontStyle.Bold)
                        Else
                            Ctrl.Font = New Font(Ctrl.Font.FontFamily, CInt(txtFont_Size.Text), FontStyle.Regular)
                        End If
                        ' The Tag keeps the Visible_On index for later reading.
                        Ctrl.Tag = Val(cmbVisible_On.SelectedIndex)
                        ' Only the first control with the matching name is updated.
                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
            blnIs_Form_Load = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads every row for the ticket type, visible or not, ordered by Sr_No, into table "tbl" of a
    ''' new Ds. The ticket type is the combo box's selected index.
    ''' </summary>
    Private Sub Fill_Ds()
        Try
            Ds = New DataSet
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(" Select * From tblTicket_Net_Print_Setting" _
                                & " Where Ticket_Type =" & Val(cmbTicket_Type.SelectedIndex) _
                                & " Order By Sr_No ", "tbl", Ds, 3, True)
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads only the rows marked visible for the selected ticket type into table "Visi_Field",
    ''' ordered by Sr_No.
    ''' </summary>
    Private Sub Fill_DsTmp()
        Try
            ' DsTmp must already exist, because its tables are cleared before the reload.
            DsTmp.Tables.Clear()

            DsTmp = clsConnection.FillDataTable(" Select * From tblTicket_Net_Print_Setting" _
                                & " Where IsVisible = " & TrueValue _
                                & " And Ticket_Type =" & Val(cmbTicket_Type.SelectedIndex) _
                                & " Order By Sr_No ", "Visi_Field", DsTmp, 3, True)
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the stored layout and size while the setting panel is disabled, so the user cannot
    ''' edit during the reload.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Try
            pnlSetting.Enabled = False

            ' Pr is shown during the reload. The short waits and refreshes give it time to repaint
            ' between steps.
            Pr.Visible = True
            Call Wait(100)
            Call Set_Field_Postion()
            Call Wait(100)
            Pr.Refresh()

            ' Set_Report_Size runs after Set_Field_Postion, so it works on the layout and panel
            ' size just loaded.
            Call Set_Report_Size()

            Call Wait(100)
            Pr.Refresh()
            Pr.Visible = False

            pnlSetting.Enabled = True

        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDefault.Click
        Try
            ' Answering No leaves the stored setting untouched.
            If MsgBox("Are You Sure To Set Default Setting ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            ' Every row of the selected ticket type is removed, hidden fields included.
            sQry = " Delete From tblTicket_Net_Print_Setting" _
                    & " Where Ticket_Type =" & Val(cmbTicket_Type.SelectedIndex)
            clsConnection.ExicuteNoneQuery(sQry, 3, True)
            MsgBox(" Default Setting Set Automatically, Please Open Net Printing Setting Form Again.", MsgBoxStyle.Information)

            ' The form closes because its controls still show the deleted layout. It has to be
            ' reopened to load again.
            Me.Close()

        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
End Class
End Namespace
