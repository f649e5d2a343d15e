' Exports the ticket net print setting table to an XML file in a folder under the application's
' startup path, and lists the files in that folder. It also loads one field's stored layout into
' the editing controls and switches the layout between preprinted and default. Before reading the
' table, the export fills null Field_Text and Total_Char values, so the XML carries them, then
' refreshes the list through Fill_XML_File_List. The field loader reads rows through Fill_Ds into
' the shared Ds and keeps the matching on-screen button in cControl. Several handlers call other
' handlers directly.
Imports System.IO
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub btnExport_To_XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport_To_XML.Click
        Try
            ' Update Blank Field in Field text
            Dim strSql As String = " Update tblTicket_Net_Print_Setting Set Field_Text ='' where Field_Text Is Null "
            ' The null fixes are written to the database before the file name is asked for, so
            ' they stay even if the export is cancelled later.
            clsConnection.ExicuteNoneQuery((strSql), 3, True)

            strSql = " Update tblTicket_Net_Print_Setting Set Total_Char = 80 where Total_Char Is Null "
            clsConnection.ExicuteNoneQuery((strSql), 3, True)

            Dim Ds As New DataSet
            ' Rows come out grouped by Ticket_Type and in Sr_No order within each type, and the
            ' XML follows that order.
            Ds = clsConnection.FillDataTable("Select * From tblTicket_Net_Print_Setting Order By Ticket_Type, Sr_No ", "Net_Print_Setting", Ds, 3, True)
            Dim FilePath As String = Application.StartupPath & "\Net_Printing_Format_XML\"
            If Not Directory.Exists(FilePath) Then Directory.CreateDirectory(FilePath)
            Dim FileName As String = InputBox("Enter XML File Name ?.", "XML Format File Name.", "Net_Print_Setting")
            ' A cancelled or blank name box ends the export here, with nothing written.
            If FileName = "" Then Exit Sub
            If MsgBox(" Are You Sure Do You Want To Export ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If IO.File.Exists(FilePath & FileName & ".XML") = True Then
                If MsgBox("this File Name allready Exist, Do You Want to Owerrite File ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The file name is the typed name plus ".XML", so the default name gives
            ' "Net_Print_Setting.XML".
            Ds.WriteXml(FilePath & FileName & ".XML")
            MsgBox("Data Export sucessfully")
            Ds = Nothing
            ' The list is refilled so the newly written file shows in it.
            Call Fill_XML_File_List()
            MsgBox("Net Priting Setting Exported Succussfully.")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub

    Private Sub Fill_XML_File_List()
        Try
            Dim intCounter As Integer = 0
            Dim arrDir() As String
            Dim arrFile() As String
            Dim intTotalLength As Integer
            ' The list is cleared first so repeated calls don't add duplicates.
            LstFile_List.Items.Clear()
            Dim FilePath As String = Application.StartupPath & "\Net_Printing_Format_XML\"
            If Directory.Exists(FilePath) Then
                For Each Found_File As String In My.Computer.FileSystem.GetFiles(FilePath)
                    ' The last piece of the backslash split is the bare file name.
                    arrDir = Found_File.Split("\")
                    intTotalLength = arrDir.Length
                    ' The name is listed without its extension, so "A.B.XML" shows as "A.B".
                    ' Files of any extension in the folder are listed.
                    arrFile = arrDir(intTotalLength - 1).Split(".")
                    LstFile_List.Items.Add(Path.GetFileNameWithoutExtension(arrDir(intTotalLength - 1)))
                Next
            End If
        Catch ex As Exception
            ' Failures are passed to ErrorLogWrite instead of a message box.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub cmbControll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControll.SelectedIndexChanged
        ' Selection changes are ignored while blnIs_Form_Load is set, so filling the combo during
        ' load doesn't load field values.
        If blnIs_Form_Load = True Then Return
        Try
            ' Ds is reloaded before each search, and rows are matched by Field_Name against the
            ' combo text.
            Call Fill_Ds()
            If Ds.Tables(0).Rows.Count > 0 Then
                For intRow As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    If cmbControll.Text = Ds.Tables(0).Rows(intRow).Item("Field_Name").ToString Then
                        ' Val turns an empty or null value into 0, so a row with no iTop shows 0.
                        txtTop.Text = Val(Ds.Tables(0).Rows(intRow).Item("iTop").ToString)
                        txtLeft.Text = Val(Ds.Tables(0).Rows(intRow).Item("iLeft").ToString)
                        txtField_Width.Text = Val(Ds.Tables(0).Rows(intRow).Item("Field_Width").ToString)
                        txtField_Height.Text = Val(Ds.Tables(0).Rows(intRow).Item("Field_Height").ToString)
                        txtField_Text.Text = Ds.Tables(0).Rows(intRow).Item("Field_Text").ToString
                        txtFont_Size.Text = Val(Ds.Tables(0).Rows(intRow).Item("Font_Size").ToString)
                        cmbFont_Name.Text = Ds.Tables(0).Rows(intRow).Item("Font_Name").ToString
                        txtAll_Controll_Font_Size.Text = Val(Ds.Tables(0).Rows(intRow).Item("Font_Size").ToString)
                        ' A stored value of 0 leaves the box unchecked; any other value checks it.
                        chkIs_bold.Checked = IIf(Ds.Tables(0).Rows(intRow).Item("IsBold") = 0, FalseValue, TrueValue)
                        chkIs_Visible.Checked = IIf(Ds.Tables(0).Rows(intRow).Item("IsVisible") = 0, FalseValue, TrueValue)
                        cmbText_Align.SelectedIndex = Val(Ds.Tables(0).Rows(intRow).Item("Text_align").ToString)
                        cmbVisible_On.SelectedIndex = Val(Ds.Tables(0).Rows(intRow).Item("Visible_On").ToString)
                        txtField_Text.Enabled = True
                        ' These fields and an empty selection don't take editable text.
                        If cmbControll.Text = "Company_Name" Or cmbControll.Text = "Company_Address" Or cmbControll.Text = "Heading_Seprater_Line" Or cmbControll.Text = "Weight_Seprater_Line" Or cmbControll.Text = "Signature_Seprater_Line" Or cmbControll.Text = "" Then
                            txtField_Text.Enabled = False
                        End If
                        ' When a button with the field's name is on pnl_Report, its current
                        ' position replaces the stored iTop and iLeft, and it becomes cControl. If
                        ' no button matches, the stored values stay and the search ends.
                        For Each itm As Control In pnl_Report.Controls
                            If TypeOf (itm) Is Button Then
                                If itm.Name = cmbControll.Text Then
                                    txtTop.Text = itm.Top
                                    txtLeft.Text = itm.Left
                                    cControl = itm
                                    Exit Sub
                                End If
                            End If
                        Next
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub chkIs_Preprinted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIs_Preprinted.Click
        Try
            ' Pr is shown while the layout changes and is hidden in Finally, even when an error
            ' occurs.
            Pr.Visible = True
            Wait(10)
            If chkIs_Preprinted.Checked = True Then
                Call Arrange_PrePrinted()
                Pr.Refresh()
                Wait(10)
                ' The preprinted arrangement is saved at once by calling the save handler
                ' directly, and unchecking restores the default layout.
                Call btnSave_Edited_Click(sender, EventArgs.Empty)
            Else
                Call btnDefault_Click(sender, EventArgs.Empty)
            End If
            Pr.Refresh()
            Wait(10)
        Catch ex As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
            Wait(10)
            Pr.Visible = False
        End Try
    End Sub

    Private Sub btnAuto_Adjust_Field_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Arrange_Blank_Space()
    End Sub

End Class
End Namespace
