' Lets the user change the print-layout settings stored in tblTicket_Net_Print_Setting: font,
' size, height, width and printer. It also sets the unit shown on the two rulers and adds a button
' to pnl_Report for each visible row of tblUDF_Master. Every update is scoped by the ticket type,
' which is the SelectedIndex of cmbTicket_Type. Each statement is built in the shared sQry and
' passed to ExicuteNoneQuery. Most update handlers then call btnRefresh_Click so the form reloads
' what was written.
Imports UsrRegister
Imports UsrRegister.clsConnection
Imports UsrRegister.ModVariable
Imports UsrRegister.ModErrorHand

Imports System.Drawing.Printing

Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Extractor
Imports NPOI.XSSF.UserModel
Imports NPOI.XSSF.Extractor
Imports NPOI.SS.UserModel
Imports NPOI.POIFS.FileSystem

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

#Region "Ruler Controll Code"
#End Region
    Public Enum Text_Align
        Left
        Right
        Center
    End Enum

    ''' <summary>
    ''' Builds one UPDATE from whichever apply boxes are checked, for every field of the ticket type
    ''' or for one field. For example, with font and size checked, "Arial" and "12", the SET clause
    ''' becomes "Font_Name = 'Arial' , Font_Size = '12'".
    ''' </summary>
    Private Sub btnSet_All_Control_Font_Size_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_All_Control_Font_Size.Click
        Try
            ' sQry is shared, so it is cleared first. If nothing applies below, it stays empty and
            ' the final check runs no query.
            sQry = ""
            ' Blank font and zero or non-numeric size fall back to Courier New and 10. The
            ' fallback is written back into the controls.
            If cmbFont_Name.Text = "" Then cmbFont_Name.Text = "Courier New"
            If Val(txtAll_Controll_Font_Size.Text) = 0 Then txtAll_Controll_Font_Size.Text = 10
            If opsAll_Controll.Checked = True Then
                Dim sQry1 As String = ""
                ' Doubling single quotes keeps a font name containing an apostrophe inside the SQL
                ' string literal.
                sQry1 = IIf(chkApply_Font.Checked, " Font_Name = '" & cmbFont_Name.Text.Replace("'", "''") & "' ", "")
                ' A comma is added only when an earlier column is already in sQry1. This keeps the
                ' column list well formed for any mix of boxes.
                If chkApply_Font_Size.Checked Then sQry1 = sQry1 & IIf(sQry1 = "", "", ", ") & IIf(chkApply_Font_Size.Checked, " Font_Size = '" & Val(txtAll_Controll_Font_Size.Text) & "'", "")
                If chkApply_Height_all.Checked Then sQry1 = sQry1 & IIf(sQry1 = "", "", ", ") & IIf(chkApply_Height_all.Checked, " Field_Height = '" & Val(txtApply_Height_All.Text) & "'", "")
                If chkApply_Width_All.Checked Then sQry1 = sQry1 & IIf(sQry1 = "", "", ", ") & IIf(chkApply_Width_All.Checked, " Field_Width = '" & Val(txtApply_Width_All.Text) & "'", "")
                ' With no box checked, sQry1 is empty and no statement is built. The three
                ' separator-line fields are never touched.
                If sQry1 <> "" Then sQry = " Update tblTicket_Net_Print_Setting " & _
                                                " Set  " & sQry1 & " Where Ticket_Type = " & Val(cmbTicket_Type.SelectedIndex) & " And Field_Name Not In ( 'Heading_Seprater_Line', 'Weight_Seprater_Line', 'Signature_Seprater_Line') "

            ElseIf opsSelected_Controll.Checked = True Then
                ' In this mode both font and size are always written, whatever the apply boxes
                ' say. A blank control name leaves sQry empty.
                If cmbControll.Text <> "" Then sQry = " Update tblTicket_Net_Print_Setting " & _
                                                    " Set  Font_Name = '" & cmbFont_Name.Text.Replace("'", "''") & "', " & _
                                                    " Font_Size = '" & Val(txtAll_Controll_Font_Size.Text) & "' " & _
                                                    " Where Field_Name ='" & cmbControll.Text.Replace("'", "''") & "' And Ticket_Type = " & Val(cmbTicket_Type.SelectedIndex) & " And Field_Name Not In ( 'Heading_Seprater_Line', 'Weight_Seprater_Line', 'Signature_Seprater_Line') "
            End If
            If sQry <> "" Then
                ' The form is refreshed only when ExicuteNoneQuery returns True.
                If ExicuteNoneQuery(sQry, 3, True) Then
                    btnRefresh_Click(sender, System.EventArgs.Empty)
                End If
            End If
        Catch ex As Exception
            ' Failures are logged with the handler and form names instead of being rethrown.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every field of the ticket type to Courier New size 10. It skips the separator lines
    ''' and also Company_Name and Company_Address, which keep their own fonts.
    ''' </summary>
    Private Sub btnSet_Default_All_Control_Font_Size_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_Default_All_Control_Font_Size.Click
        Try
            sQry = " Update tblTicket_Net_Print_Setting " & _
                    " Set  Font_Name = '" & "Courier New" & "', " & _
                    " Font_Size = '" & 10 & "'  Where Ticket_Type = " & Val(cmbTicket_Type.SelectedIndex) & " And Field_Name Not In ( 'Company_Name', 'Company_Address',  'Heading_Seprater_Line', 'Weight_Seprater_Line', 'Signature_Seprater_Line') "
            ExicuteNoneQuery(sQry, 3, True)
            ' The refresh runs here whether or not the update succeeded.
            btnRefresh_Click(sender, System.EventArgs.Empty)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the field setting text, pauses briefly, then reloads the form.
    ''' </summary>
    Private Sub btnRefresh_Field_Setting_From_Master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh_Field_Setting_From_Master.Click
        Try
            Update_Field_Setting_Text()
            Wait(100)

            btnRefresh_Click(sender, System.EventArgs.Empty)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSet_Printer_Name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_Printer_Name.Click
        Try
            ' A blank printer name is stored as the text "Default".
            If cmbPrinter_Name.Text = "" Then cmbPrinter_Name.Text = "Default"

            ' There is no field filter, so every row of the ticket type gets the same printer.
            sQry = " Update tblTicket_Net_Print_Setting " & _
                    " Set  Printer_Name = '" & cmbPrinter_Name.Text.Trim.Replace("'", "''") & "' " & _
                    " Where Ticket_Type = " & Val(cmbTicket_Type.SelectedIndex) & " "
            If sQry <> "" Then
                ' The result is not acted on, and no refresh follows.
                If ExicuteNoneQuery(sQry, 3, True) Then
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 to 4 maps to points, pixels, centimetres, inches and millimetres. Both rulers always
    ''' get the same unit, and any other index leaves them unchanged.
    ''' </summary>
    Private Sub btnSet_Change_Ruler_Type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_Change_Ruler_Type.Click
        If cmbRuler_Type.SelectedIndex = 0 Then
            hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPoints
            vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPoints
        End If
        If cmbRuler_Type.SelectedIndex = 1 Then
            hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPixels
            vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smPixels
        End If
        If cmbRuler_Type.SelectedIndex = 2 Then
            hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smCentimetres
            vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smCentimetres
        End If
        If cmbRuler_Type.SelectedIndex = 3 Then
            hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smInches
            vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smInches
        End If
        If cmbRuler_Type.SelectedIndex = 4 Then
            hrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smMillimetres
            vrulerControl.ScaleMode = Lyquidity.UtilityLibrary.Controls.enumScaleMode.smMillimetres
        End If
    End Sub


    ''' <summary>
    ''' Adds one flat grey button to pnl_Report per visible row of tblUDF_Master, in Seq_No order.
    ''' </summary>
    Private Sub arrange_Field()
        Try
            Dim dsT As New DataSet, iDistance As Integer = 15
            sQry = " Select *  From tblUDF_Master " & _
                    " Where IsVisible = " & TrueValue & " " & _
                    " Order By Seq_No "
            ' The rows are read from the table named "tblFld" inside dsT.
            dsT = FillDataTable(sQry, "tblFld", dsT, 3, True)
            ' With no visible rows, no buttons are added.
            If dsT.Tables("tblFld").Rows.Count > 0 Then
                For i As Integer = 0 To dsT.Tables("tblFld").Rows.Count - 1
                    Dim btnBtn As New Button
                    btnBtn.Width = 83

                    btnBtn.Height = 27
                    ' X starts at 15 and moves right by Width + 15 = 98 per button (15, 113,
                    ' 211...), while Y stays at iBottom_Of_Last_Ctrl for every button.
                    btnBtn.Location = New System.Drawing.Point(iDistance, iBottom_Of_Last_Ctrl)
                    btnBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    btnBtn.Font = New System.Drawing.Font(Me.Font.FontFamily, 11.25)
                    btnBtn.ForeColor = Color.Black
                    btnBtn.BackColor = Color.DarkGray
                    btnBtn.FlatStyle = FlatStyle.Flat
                    btnBtn.TabStop = False
                    ' Every generated button shares the same Click and Resize handlers.
                    AddHandler btnBtn.Click, AddressOf All_Button1_Click
                    AddHandler btnBtn.Resize, AddressOf All_Button1_Resize


                    ' The name is "btn" plus UDF_Name, and the caption shows underscores as
                    ' spaces. For example, "Gross_Wt" becomes "Gross Wt".
                    btnBtn.Name = "btn" & dsT.Tables("tblFld").Rows(i)("UDF_Name").ToString()
                    btnBtn.Text = dsT.Tables("tblFld").Rows(i)("UDF_Name").ToString().Replace("_", " ")
                    ' Tag keeps the UDF_ID as a string, so a button can be matched back to its
                    ' master row.
                    btnBtn.Tag = dsT.Tables("tblFld").Rows(i)("UDF_ID").ToString()
                    pnl_Report.Controls.Add(btnBtn)
                    ' This advances X for the next button, using the current Width.
                    iDistance = iDistance + btnBtn.Width + 15
                Next
            End If
            dsT = Nothing
        Catch ex As Exception
            ' Errors here are shown in a message box rather than written to the error log.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
