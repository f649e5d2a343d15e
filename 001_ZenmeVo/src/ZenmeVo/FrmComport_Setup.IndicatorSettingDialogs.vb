' Handles the indicator-setting parts of the COM port setup form: it deletes saved XML setting
' files from the import list, copies a chosen indicator's stored values into the form's fields,
' and opens the Flexy and Query setting dialogs for the current description. Each dialog is shown
' modally, any results are read from it, and then it is disposed. The Flexy button is visible only
' for weighing type index 1, and the Query button only while the query checkbox is checked.
' Failures go to the error log or a message box.
Imports UsrRegister.ModVariable
Imports UsrRegister.ModFunction
Imports UsrRegister.ModErrorHand

Namespace ZenmeVo
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Delete, removes the settings file named by the selected list text plus ".Xml" under
    ''' ComPort_Setup_XML in the startup folder, so item "Scale1" maps to
    ''' StartupPath\ComPort_Setup_XML\Scale1.Xml. The list is refilled only if that file existed; a
    ''' missing file leaves the list unchanged.
    ''' </summary>
    Private Sub lstImport_Indicator_File_List_KeyDown(sender As Object, e As KeyEventArgs) Handles lstImport_Indicator_File_List.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If Me.lstImport_Indicator_File_List.SelectedItems.Count = 0 Then
                    MsgBox("Please Select File Name Delete.")
                    Exit Sub
                End If
                ' Only a No answer cancels the delete.
                If MsgBox("Are You Sure to Delete Setting file ?.,", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Dim ComPort_File_Path As String = System.Windows.Forms.Application.StartupPath & "\ComPort_Setup_XML\" & Me.lstImport_Indicator_File_List.Items(Me.lstImport_Indicator_File_List.SelectedIndex).ToString & ".Xml"
                If IO.File.Exists(ComPort_File_Path) Then
                    IO.File.Delete(ComPort_File_Path)
                    Fill_XML_Import_Indicator_File_List()
                End If
            End If
        Catch ex As Exception
            ' Logs the failure with the current method's name and this form's name.
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.Error, True)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim bytes As Byte() = {2}
        Console.WriteLine(System.Text.ASCIIEncoding.ASCII.GetChars(bytes))

        Dim s As String = New String(System.Text.ASCIIEncoding.ASCII.GetChars(bytes))
        If txt_String_Starting_Value.Text = s Then
            MsgBox("Eqal")
        Else
            MsgBox("Not Eqal")
        End If
    End Sub
    ''' <summary>
    ''' Opens the Flexy dialog only when a description has been entered, and passes that description
    ''' in sComp_Description.
    ''' </summary>
    Private Sub btnFlexy_Setting_Click(sender As Object, e As EventArgs) Handles btnFlexy_Setting.Click
        Try
            If txtDescription.Text <> "" Then
                Dim FRM As New FrmComport_Setup_Flexy
                FRM.sComp_Description = txtDescription.Text
                FRM.ShowDialog()
                FRM.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmbWeighing_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWeighing_Type.SelectedIndexChanged
        Try
            btnFlexy_Setting.Visible = False
            ' Index 1 is the only weighing type that shows the Flexy button; every other
            ' selection, including -1, hides it.
            If cmbWeighing_Type.SelectedIndex = 1 Then btnFlexy_Setting.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the Query button's visibility matched to the checkbox.
    ''' </summary>
    Private Sub chkIsQuery_Indicator_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsQuery_Indicator.CheckedChanged
        If chkIsQuery_Indicator.Checked = True Then
            btnQuery_Indicator_Setting.Visible = True
        Else
            btnQuery_Indicator_Setting.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on btnLoad_Indcator_Setting clicks. It shows the indicator list, then copies into the
    ''' form every row whose Comp_Description equals the chosen name; if several rows match, the
    ''' last row's values remain. Numeric columns pass through Val, so blank or non-numeric text
    ''' becomes 0.
    ''' </summary>
    Private Sub btnQuery_Indicator_Setting_Click(sender As Object, e As EventArgs) Handles btnLoad_Indcator_Setting.Click
        Try
            Dim Frm As New FrmList_Of_Indicator
            Frm.ShowDialog()
            ' The results are read after the dialog closes and before it is disposed.
            Dim _Indictor_Name As String = Frm.sIndicator_Name
            Dim Ds_Ind_List As DataSet = Frm.Ds_Ind_List

            Frm.Dispose()
            For Each ROW As DataRow In Ds_Ind_List.Tables(0).Rows
                If ROW("Comp_Description") = _Indictor_Name Then
                    ' The port name is always reset to COM1 rather than read from the row.
                    txtPort_Name.Text = "COM1"
                    txtDescription.Text = ROW("Comp_Description").ToString
                    CmbBuad_Rate.Text = Val(ROW("Buad_Rate").ToString)
                    cmbData_Bit.Text = Val(ROW("Data_Bit").ToString)
                    txtStartFrom.Text = ROW("Char_Start_From").ToString
                    txtChar_Len.Text = Val(ROW("Char_Len").ToString)
                    txtFormat.Text = ROW("sChar_Format").ToString
                    ' Case-insensitive match against "true"; any other text clears the checkbox.
                    chk_Is_Reverse_String.Checked = IIf(UCase(ROW("Is_Reverse_String").ToString) = UCase("true"), TrueValue, FalseValue)
                    txt_String_Starting_Value.Text = ROW("Start_Char").ToString
                    ' If a stored index is outside a combo's range, this assignment throws. The
                    ' catch then shows the message, and the fields already copied stay filled.
                    cmbWeighing_Type.SelectedIndex = Val(ROW("Weighing_Type").ToString)
                    txtTotal_String_Len.Text = Val(ROW("Total_String_Len").ToString)
                    txtDecimal_Point_In_String.Text = Val(ROW("Decimal_Point_In_String").ToString)
                    chkIsDecimal_Point_In_String.Checked = IIf(UCase(ROW("Is_Decimal_Point")) = UCase("true"), TrueValue, FalseValue)
                    cmbParity.SelectedIndex = Val(ROW("Parity").ToString)
                    cmbStopBits.SelectedIndex = Val(ROW("StopBits").ToString)
                    cmbFlow_Control.SelectedIndex = Val(ROW("Flow_Control").ToString)
                    txtRefresh_Rate.Text = Val(ROW("TM_Interval").ToString)
                    txtRs232_Ethernet.Text = Val(ROW("Indicator_Type").ToString)

                    ' Indicator_Type 0 selects RS232; any other value selects Ethernet.
                    If txtRs232_Ethernet.Text = 0 Then
                        opsRS232.Checked = True
                    Else
                        opsEthernet.Checked = True
                    End If
                    txtPort_IP.Text = Val(ROW("Indicator_Port").ToString)
                    txtIP.Text = ROW("Indicator_IP").ToString
                End If
            Next
            Ds_Ind_List = Nothing
            _Indictor_Name = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on btnQuery_Indicator_Setting clicks. It opens the Query dialog only when a description
    ''' is entered and the query checkbox is checked, and passes the description in
    ''' sComp_Description.
    ''' </summary>
    Private Sub btnLoad_Indcator_Setting_Click_1(sender As Object, e As EventArgs) Handles btnQuery_Indicator_Setting.Click
        Try
            If txtDescription.Text <> "" And chkIsQuery_Indicator.Checked = True Then
                Dim FRM As New FrmComport_Setup_Query
                FRM.sComp_Description = txtDescription.Text
                FRM.ShowDialog()
                FRM.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
