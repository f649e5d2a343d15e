' Rebuilds the default ticket print layout for the chosen ticket type and switches the form
' between picking a ticket type and editing its layout. Insert_Default_Setting deletes the stored
' rows for the type in cmbTicket_Type, hides labels for facilities that the global flags switch
' off, then writes one row per control in pnl_Report. Each row holds the control's position, size,
' font and visibility, plus form-wide print options repeated on every row. btnOK_Click saves the
' chosen type and reloads data, and builds defaults only when DsTmp's Visi_Field table is empty.
' Enable_Button flips the form's lock state and btnClear_Click returns it to selection.
Imports UsrRegister.ModVariable
Imports UsrRegister.ModFunction
Imports UsrRegister
Imports Microsoft.Win32
Imports System.Net.Mail
Imports Microsoft.Win32.TaskScheduler
Imports Lib_Modbus

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every stored flag is read from the controls' current Visible state inside the loop, so all
    ''' the hiding steps before it must run first. The delete at the top means a repeated call
    ''' replaces rows instead of adding duplicates.
    ''' </summary>
    Private Sub Insert_Default_Setting()
        Try
            Dim blnBold As Boolean = False
            Dim iFont_Size As Int16 = 10
            Dim iText_Align As Int16 = 0
            Dim sVisible As String = ""
            ' The ticket type is the combo's index, so index 2 deletes rows with Ticket_Type = 2,
            ' and the same value is written into every inserted row.
            sQry = " Delete From tblTicket_Net_Print_Setting Where Ticket_Type =" & Val(cmbTicket_Type.SelectedIndex)
            clsConnection.ExicuteNoneQuery(sQry, 3, True)
            ' Forcing this box on makes each inserted row store TrueValue in
            ' Ticket_Print_Set_TopMost.
            chkTicket_Print_Set_TopMost.Checked = True
            ' Extra1 to Extra4 are hidden unconditionally, so their rows are always stored with
            ' IsVisible set to FalseValue.
            Extra1.Visible = False
            Extra2.Visible = False
            Extra3.Visible = False
            Extra4.Visible = False

            ' Each facility block only ever sets Visible to False, never True, so a label that is
            ' already hidden stays hidden even when its facility is on.
            If blnActive_Bardan_Weight_Deduction_Facility = False Then
                Deduction_Kg.Visible = False
                Deduction_Weight.Visible = False
                Deduction_Wt.Visible = False
                Final_Kg.Visible = False
                Final_Weight.Visible = False
                Final_Wt.Visible = False
                Deduction_Per.Visible = False
            End If

            If blnActive_Bardan_Qty_Per_Bardan_Wt = False Then
                Bardan_Qty.Visible = False
                Bardan_Wt.Visible = False
            End If

            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = False Then
                Rain_Leaf.Visible = False
                Red_Leaf.Visible = False
                Long_Leaf.Visible = False
            End If

            If blnActive_Add_Other_Charges_In_Amount = False Then
                Add_Charges.Visible = False
            End If

            If blnActive_LxBxH_SFT_Calculation = False Then
                SFT_L.Visible = False
                SFT_B.Visible = False
                SFT_H.Visible = False
                SFT_LBH.Visible = False
            End If

            If blnActive_Generate_Ticket_Referance_No = False Then
                Daily_Ref_Ticket_No.Visible = False
            End If

            If blnActive_Carton_Weight_Deduction_Facility = False Then
                Carton_Wt.Visible = False
            End If

            If blnActive_Price_And_Amount_Facility = False Then
                Price.Visible = False
                Price_Text.Visible = False
                Amount.Visible = False
                Amount_text.Visible = False
            End If

            If blnActive_Supplier_Wt_Facility = False Then
                Supplier_Wt.Visible = False
                Supplier_Wt_Text.Visible = False
                Supplier_Wt_Diffrence.Visible = False
                Supplier_Wt_Diffrence_Text.Visible = False
            End If

            If blnActive_Batch_Entry_Facility = False Then
                Batch_No.Visible = False
                Reel_No.Visible = False
            End If

            If blnActive_InOut_Entry_Facility = False Then
                InOut_Type.Visible = False
            End If

            ' A blank printer name is stored as the text "Default".
            If cmbPrinter_Name.Text = "" Then
                cmbPrinter_Name.Text = "Default"
            End If

            Dim ctlLable As Control
            ' This alignment is applied to the control itself. The Text_Align value stored for
            ' Operator_sign still comes from iText_Align, which stays 0 for it.
            Operator_sign.TextAlign = ContentAlignment.TopCenter

            For Each ctlLable In pnl_Report.Controls
                ' Reset for each control: not bold, the control's current font size, and alignment
                ' code 0. The Val result is converted to Int16, so a size of 8.25 becomes 8.
                blnBold = False
                iFont_Size = Val(ctlLable.Font.Size)
                iText_Align = 0
                sVisible = IIf(ctlLable.Visible = True, TrueValue, FalseValue)

                ' The name rules are applied one after another and a later match overrides an
                ' earlier one. For example, Gross_Weight ends up bold, size 12 and alignment code
                ' 1.
                If ctlLable.Name = "Ticket_No" Then
                    blnBold = True
                    iFont_Size = 12
                End If

                If ctlLable.Name = "Gross_Weight" Or ctlLable.Name = "Tare_Weight" Or ctlLable.Name = "Net_Weight" Then
                    blnBold = True
                    iFont_Size = 12
                    iText_Align = 1
                End If

                If ctlLable.Name = "Charges" Then
                    iText_Align = 1
                End If

                If ctlLable.Name = "Company_Name" Or ctlLable.Name = "Company_Address" Then
                    blnBold = True
                    iFont_Size = 12
                    iText_Align = 2
                End If

                If ctlLable.Name = "Print_Date" Or ctlLable.Name = "Print_Time" Or
                    ctlLable.Name = "Gross_Date" Or ctlLable.Name = "Tare_Date" Or
                    ctlLable.Name = "Gross_Time" Or ctlLable.Name = "Tare_Time" Or
                    ctlLable.Name = "InOut_Type" Then

                    iFont_Size = 12
                End If

                ' Deduction_Weight and Final_Weight get the emphasis only while the facility is
                ' on. Otherwise they were hidden above and keep the per-control defaults.
                If blnActive_Bardan_Weight_Deduction_Facility = True Then
                    If ctlLable.Name = "Deduction_Weight" Or ctlLable.Name = "Final_Weight" Then
                        blnBold = True
                        iFont_Size = 12
                        iText_Align = 1
                    End If
                End If

                If blnActive_Price_And_Amount_Facility = True Then
                    If ctlLable.Name = "Price" Or ctlLable.Name = "Price_Text" Or ctlLable.Name = "Amount" Or ctlLable.Name = "Amount_text" Then
                        blnBold = True
                        iFont_Size = 12
                        iText_Align = 1
                    End If
                End If

                If blnActive_Supplier_Wt_Facility = True Then
                    If ctlLable.Name = "Supplier_Wt_Text" Or ctlLable.Name = "Supplier_Wt" Or ctlLable.Name = "Supplier_Wt_Diffrence_Text" Or ctlLable.Name = "Supplier_Wt_Diffrence" Then
                        blnBold = True
                        iFont_Size = 12
                        iText_Align = 1
                    End If
                End If

                ' A blank, zero or non-numeric heading or value size becomes 13. The check sits
                ' inside the loop, so only the first pass can change it, and every row gets the
                ' same value.
                If Val(txtHeading_size.Text) = 0 Then
                    txtHeading_size.Text = 13
                End If

                If Val(TxtValue_Size.Text) = 0 Then
                    TxtValue_Size.Text = 13
                End If

                ' Sr_No comes from TabIndex, and every row repeats the panel width and height.
                ' Text values have single quotes doubled, and each quoted literal is preceded by
                ' sPrefix_Word except Printer_Name. Slip_Top and Slip_Left are fixed at 5,
                ' Draw_Box and Is_Preprinted at FalseValue, and Font_Name at Courier New.
                ' Visible_On gets Visible_On.First when the second-weight flag is on, otherwise
                ' Visible_On.Both.
                sQry = " Insert Into tblTicket_Net_Print_Setting (Sr_No, Field_Name, Field_Text, Ticket_Width, Ticket_Height," &
                    " iTop, iLeft, Field_Width, Field_Height, Font_Size, " &
                    " IsBold, IsVisible, Text_Align, Slip_Top, Slip_Left," &
                    " Draw_Box, Ticket_Type,Heading_Size,Value_Size, Is_Preprinted, Total_Char, " &
                    " Is_Print_Entry_Date, " &
                    " IsTwo_Copy_In_One_Page, Is_Logo_Active, Logo_Path, Logo_Top, Logo_Left," &
                    " Logo_Width, Logo_Height, Font_Name, No_Of_Copy, " &
                    " Is_Ticket_Cutting_Line,Ticket_Print_Set_TopMost, Ask_User_To_Print_Another_Copy, Printer_Name, " &
                    " Is_Manual_Weight_Indication, Is_Duplicate_Label_On_RePrint, Visible_On, " &
                    " Active_Paper_Line_Feed, Active_Paper_Reverse_Feed, Paper_Line_Feed, Paper_Reverse_Feed " &
                    " )  Values (  " & ctlLable.TabIndex & ", " & sPrefix_Word & "'" & ctlLable.Name & "', " & sPrefix_Word & "'" & Replace(ctlLable.Text, "'", "''") & "', " &
                    Val(pnl_Report.Width) & ", " & Val(pnl_Report.Height) & ", " & Val(ctlLable.Top) & "," & Val(ctlLable.Left) &
                    ", " & Val(ctlLable.Width) & ", " & Val(ctlLable.Height) & ",  " & Val(iFont_Size) & "," & sPrefix_Word & "'" &
                    IIf(blnBold = True, TrueValue, FalseValue) & "',  " & sPrefix_Word & "'" & sVisible & "', " & sPrefix_Word & "'" &
                    iText_Align & "', 5, 5," & sPrefix_Word & "'" & FalseValue & "', " & " " & Val(cmbTicket_Type.SelectedIndex) & "," &
                    Val(txtHeading_size.Text) & "," & Val(TxtValue_Size.Text) & ", " & sPrefix_Word & "'" & FalseValue & "', " &
                    Val(txtTotal_Char.Text) & ", " & " " & sPrefix_Word & "'" & IIf(OpsSlip_Print_Date.Checked = True, TrueValue, FalseValue) & "', " & sPrefix_Word & "'" &
                   IIf(chkIsTwo_Copy_In_One_Page.Checked = True, TrueValue, FalseValue) & "', " & " " & sPrefix_Word & "'" & IIf(chkIs_Active_Logo.Checked = True, TrueValue, FalseValue) & "', " & sPrefix_Word & "'" & Replace(CType(txtLogo_Path, TextBox).Text, "'", "''") & "', " & sPrefix_Word & "'" & Replace(txtLogo_Top.Text, "'", "''") & "', " & sPrefix_Word & "'" & Replace(txtLogo_Left.Text, "'", "''") & "', " & sPrefix_Word & "'" & Replace(txtLogo_Width.Text, "'", "''") & "', " & sPrefix_Word & "'" & Replace(txtLogo_Height.Text, "'", "''") & "', " & sPrefix_Word & "'Courier New', " & " " & sPrefix_Word & "'" & Val(txtNo_Of_Copy.Text) & "', " &
                   sPrefix_Word & "'" & IIf(chkIs_Ticket_Cutting_Line.Checked = True, TrueValue, FalseValue) & "', " & sPrefix_Word & "'" & IIf(chkTicket_Print_Set_TopMost.Checked = True, TrueValue, FalseValue) & "', " & " " & sPrefix_Word & "'" & IIf(chkAsk_To_User_For_Print_Another_Copy.Checked = True, TrueValue, FalseValue) & "', '" & Replace(cmbPrinter_Name.Text, "'", "''") &
                       "', " & " " & sPrefix_Word & "'" & IIf(chkIs_Manual_Weight_Indication.Checked = True, TrueValue, FalseValue) & "' , " & sPrefix_Word & "'" & IIf(chkPrint_Duplicate_On_RePrinting.Checked = True, TrueValue, FalseValue) & "', " &
                       " " & sPrefix_Word & "'" & Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel = True, Visible_On.First, Visible_On.Both)) & "', " & " " & sPrefix_Word & "'" & IIf(chkActive_Paper_Line_Feed.Checked = True, TrueValue, FalseValue) & "', " & " " & sPrefix_Word & "'" & IIf(chkActive_Paper_Reverse_Feed.Checked = True, TrueValue, FalseValue) & "', " & " " & sPrefix_Word & "'" & Val(txtPaper_Line_Feed.Text) & "', " & " " & sPrefix_Word & "'" & Val(txtPaper_Reverse_Feed.Text) & "' " & " )"
                ' Each row is executed separately. An exception leaves the loop for the Catch
                ' block, so controls after the failing one get no row.
                Call clsConnection.ExicuteNoneQuery(sQry, 3, True)
            Next

        Catch ex As Exception
            ' Errors are logged with the method and form name and are not rethrown to the caller.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Fill_Net_Print_Data runs before the ticket check. A ticket number that is blank, zero or
    ''' non-numeric shows a prompt and returns without printing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Fill_Net_Print_Data()
            If Val(txtTicket_No.Text) = 0 Then
                MsgBox("Please Enter Ticket_No For Test Print.")
                txtTicket_No.Select()
                Exit Sub
            End If
            ' The test print passes the fixed arguments "None" and 0 along with the ticket number.
            Call Net_Printing(Val(txtTicket_No.Text), "None", 0)
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Concatenates sStr the requested number of times, so ("-", 3) gives "---" and a count of 0 or
    ''' less gives "". The Int16 loop counter overflows for counts above 32767; that exception is
    ''' logged and the string built so far is returned.
    ''' </summary>
    Private Function Get_Repeat_String(ByVal sStr As String, ByVal iNo_Of_Reapeat As Integer) As String
        Dim Str As String = ""
        Try
            Str = ""
            For ii As Int16 = 1 To iNo_Of_Reapeat
                Str &= sStr
            Next
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return Str
    End Function

    ''' <summary>
    ''' Unlocks editing, then reloads global and temporary data for the chosen ticket type.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Call Enable_Button(True)
            pnl_Report.Enabled = True
            tabSetting.Enabled = True
            pnlTest_Print.Enabled = True
            ' The ticket type index is persisted under "Net_Print_Ticket_Type" before any of the
            ' reloads run.
            Call SaveSettingValues("Net_Print_Ticket_Type", Val(cmbTicket_Type.SelectedIndex), 1)
            Call FillDsGlobalMaster()
            Pr.Refresh()
            Call Wait(10)
            Call Fill_DsTmp()
            ' Defaults are built only when Visi_Field has no rows. After Set_Default_Setting and
            ' Insert_Default_Setting, Fill_DsTmp must run again so that Update_Field_Setting_Text
            ' and Fill_Control read the newly inserted rows.
            If DsTmp.Tables("Visi_Field").Rows.Count = 0 Then
                Call Set_Default_Setting()
                Call Insert_Default_Setting()
                Call Fill_DsTmp()
                Call Update_Field_Setting_Text()
                Call Fill_Control()
            End If
            ' The refresh runs whether or not defaults were built, and OK ends up disabled.
            Call btnRefresh_Click(sender, System.EventArgs.Empty)
            btnOK.Enabled = False
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to ticket-type selection: Enable_Button(False) re-enables the combo and OK and locks
    ''' the layout panels, and the tab control goes back to its first page.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call Enable_Button(False)
        tabSetting.SelectedIndex = 0
        tabSetting.Enabled = False
        pnlTest_Print.Enabled = False
    End Sub

    ''' <summary>
    ''' With True the form is in edit mode: the ticket-type combo and OK are disabled and the layout
    ''' panels are enabled. False does the reverse.
    ''' </summary>
    Private Sub Enable_Button(ByVal bln As Boolean)
        Try
            cmbTicket_Type.Enabled = Not bln
            pnl_Hight_Wedth.Enabled = bln
            pnl_Field_Proparty.Enabled = bln
            pnl_Save.Enabled = bln
            pnl_Heading_Size.Enabled = bln
            pnl_Report.Enabled = bln
            btnOK.Enabled = Not bln
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
