' Backs the admin settings form. A tree of setting categories picks which group box is shown,
' because Visible_Filter matches the selected node's text against the same Sett_ names that
' Create_TreeView used to build the nodes. Buttons rebuild the menu and field-setting tables, load
' com-port indicator rows from a text file, write per-PC values to the local INI, and export the
' net-print settings to XML. Saved values are read from the shared DwTmp view. After destructive
' actions, blnRequire_To_Close is set.
Imports UsrRegister
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports System.IO
Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds a setting by briefly filtering DwTmp on SettingName and reading SettingValue from the
    ''' first matching row. DefaultVal is returned when the view is empty or nothing matches, and ""
    ''' when the stored value is DBNull. If DwTmp is Nothing, for example after the form is closed,
    ''' Count throws; the error is logged and "" is returned.
    ''' </summary>
    Private Function GetSetting_Local(ByVal SettingName As String, Optional ByVal DefaultVal As String = "0") As String
        Dim GetSetting As String = ""
        Try
            ' An empty view skips filtering entirely and yields the default.
            If DwTmp.Count > 0 Then
                DwTmp.RowFilter = " SettingName='" & SettingName & "' "
                If DwTmp.Count > 0 Then
                    GetSetting = IIf(IsDBNull(DwTmp.Item(0)("SettingValue")), "", DwTmp.Item(0)("SettingValue"))
                Else
                    GetSetting = DefaultVal
                End If
                ' The filter is cleared so that later lookups and other readers of DwTmp see every
                ' row again.
                DwTmp.RowFilter = ""
            Else
                GetSetting = DefaultVal
            End If
            ' Tildes are turned back into apostrophes, including in the default, so a stored A~B
            ' comes back as A'B.
            GetSetting = GetSetting.Replace("~", "'")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
        Return GetSetting
    End Function

    ''' <summary>
    ''' Handles btnClose. It drops the shared DsTmp and DwTmp references before closing, so any
    ''' later GetSetting_Local call on this instance returns "".
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            DsTmp = Nothing
            DwTmp = Nothing
            clsMn.Tool_True_False(True)
            Me.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Disables Save and Close while the menu is rebuilt so the form cannot be left mid-reset. It
    ''' then sets blnRequire_To_Close so the caller knows the menu changed.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        Try
            If MsgBox("Are You Sure To Reset Menu ?.", vbYesNo) = vbYes Then
                Pr.Visible = True
                Pr.Refresh()
                btnSave.Enabled = False
                btnClose.Enabled = False
                ' tblMenu is emptied on connection 2 first, so InsertDefaultMenu and
                ' Update_Other_Facility_Menu write into an empty table instead of adding to old
                ' rows.
                clsConnection.ExicuteNoneQuery("Delete From tblMenu", 2)
                InsertDefaultMenu()
                Update_Other_Facility_Menu()
                MsgBox(" Menu Reset Success Fully..")
                btnSave.Enabled = True
                btnClose.Enabled = True
                blnRequire_To_Close = True
                Pr.Visible = False
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Each child node uses the same Sett_ value for key and text, and Visible_Filter compares
    ''' against that text, so the two must stay equal. Image 8 is the root icon; 5 and 6 are the
    ''' normal and selected images. Clearing the nodes first keeps repeated calls from duplicating
    ''' entries.
    ''' </summary>
    Private Sub Create_TreeView()
        Try

            With Me.TrvReports
                .Nodes.Clear()

                .ImageList = Me.ImgList
                .Nodes.Add("Setting", "Setting", 8, 8)
                .Nodes(0).Nodes.Add(Sett_General_Setting, Sett_General_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_Printing_Setting, Sett_Printing_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_Slip_Setting, Sett_Slip_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_PDF_Export_Setting, Sett_PDF_Export_Setting, 5, 6)

                ' Multi-WB, VPS and Batch nodes only appear when their active flags are set; Batch
                ' also needs its license.
                If blnActive_Multi_WB_Facility = True Then
                    .Nodes(0).Nodes.Add(Sett_Multi_WB_Setting, Sett_Multi_WB_Setting, 5, 6)
                End If

                .Nodes(0).Nodes.Add(Sett_Anti_Theft_Setting, Sett_Anti_Theft_Setting, 5, 6)

                .Nodes(0).Nodes.Add(Sett_License_Detail, Sett_License_Detail, 5, 6)
                .Nodes(0).Nodes.Add(Sett_OEM_Setting, Sett_OEM_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_Other_Setting, Sett_Other_Setting, 5, 6)
                .Nodes(0).Nodes.Add(Sett_LED_Display_Setting, Sett_LED_Display_Setting, 5, 6)

                If blnActive_VPS_Facility = True Then
                    .Nodes(0).Nodes.Add(Sett_VPS_Setting, Sett_VPS_Setting, 5, 6)
                End If
                ' These license flags show or hide sub-groups inside the category panels,
                ' independent of which tree node is selected.
                grpSub_Account_Setting.Visible = Is_GST_License_Enable
                grpSub_InOut.Visible = Is_In_Out_License_Enable
                grpSub_Axle_WB_Setting.Visible = Is_Axle_License_Enable
                grpSub_Batch_Entry_Setting.Visible = Is_Batch_License_Enable
                grpSub_Multi_Product_Wt_Setting.Visible = Is_Multi_Product_License_Enable
                grpSub_Muti_WB_Setting.Visible = Is_Multi_WB_License_Enable
                grpSub_Web_Reporting.Visible = Is_Web_Rep_License_Enable

                grpSub_VPS_Facility.Visible = Is_VPS_License_Enable
                grpSub_VPS.Visible = Is_VPS_License_Enable
                grpSub_Metal_Entry_Facility.Visible = Is_Cust_License_Enable

                If Is_Batch_License_Enable = True And blnActive_Batch_Entry_Facility Then
                    .Nodes(0).Nodes.Add(Sett_Batch_Setting, Sett_Batch_Setting, 5, 6)
                End If


                Dim objFacility As New clsxFacility

                ' The Language node is added only when the facility INI reads successfully and
                ' Para3 evaluates to 1. Val gives 0 for non-numeric text, so text such as "yes"
                ' hides the node.
                If objFacility.iniFileRead(sIni_xFacility) = True Then
                    If Val(objFacility.Para3) = 1 Then
                    .Nodes(0).Nodes.Add(Sett_Language_Setting, Sett_Language_Setting, 5, 6)
                    End If
                End If


                ' System is added last so it sits at the bottom of the list. ExpandAll then shows
                ' every child under the root.
                .Nodes(0).Nodes.Add(Sett_System_Setting, Sett_System_Setting, 5, 6)
                .ExpandAll()
            End With
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' The selected node's text, not its key, drives which panel is shown.
            Visible_Filter(TrvReports.SelectedNode.Text.ToString)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the listed group boxes, then shows, raises and blanks the caption of the one matching
    ''' the given text. Text that matches none of the Sett_ values, such as the root node's, falls
    ''' back to the general group.
    ''' </summary>
    Private Sub Visible_Filter(ByVal sSelecetdSetting As String)
        Try
            Dim pnl As GroupBox

            Grp_Batch_Setting.Visible = False
            GrpGeneralSetting.Visible = False
            GrpSlipSetting.Visible = False
            GrpPrintingSetting.Visible = False
            Grp_Auto_Backup.Visible = False
            GrpSystem.Visible = False
            GrpPDF_Export.Visible = False
            grpMulti_WB.Visible = False
            grpOEM_Setting.Visible = False
            GrpAnti_Theft.Visible = False
            grpLanguage_Setting.Visible = False
            GrpOther_Setting.Visible = False
            grpSub_VPS.Visible = False
            GrpLED_Display.Visible = False

            ' Defaults to the general group so pnl is never Nothing at the Visible assignment
            ' below.
            pnl = GrpGeneralSetting
            If Sett_General_Setting = sSelecetdSetting Then
                pnl = GrpGeneralSetting
            ElseIf Sett_Slip_Setting = sSelecetdSetting Then
                pnl = GrpSlipSetting
            ElseIf Sett_Printing_Setting = sSelecetdSetting Then
                pnl = GrpPrintingSetting
            ElseIf Sett_Auto_Backup_Setting = sSelecetdSetting Then
                pnl = Grp_Auto_Backup
            ElseIf Sett_System_Setting = sSelecetdSetting Then
                pnl = GrpSystem
            ElseIf Sett_PDF_Export_Setting = sSelecetdSetting Then
                pnl = GrpPDF_Export
            ElseIf Sett_License_Detail = sSelecetdSetting Then
                pnl = grpLicense_Detail
            ElseIf Sett_OEM_Setting = sSelecetdSetting Then
                pnl = grpOEM_Setting
            ElseIf Sett_VPS_Setting = sSelecetdSetting Then
                pnl = grpSub_VPS
            ElseIf Sett_Multi_WB_Setting = sSelecetdSetting Then
                pnl = grpMulti_WB
            ElseIf Sett_Anti_Theft_Setting = sSelecetdSetting Then
                pnl = GrpAnti_Theft
            ElseIf Sett_Language_Setting = sSelecetdSetting Then
                pnl = grpLanguage_Setting
            ElseIf Sett_Other_Setting = sSelecetdSetting Then
                pnl = GrpOther_Setting
            ElseIf Sett_Batch_Setting = sSelecetdSetting Then
                pnl = Grp_Batch_Setting
            ElseIf Sett_LED_Display_Setting = sSelecetdSetting Then
                pnl = GrpLED_Display
            End If
            pnl.Visible = True
            pnl.BringToFront()
            ' The group's own caption is blanked because lblSetting, raised above it, shows the
            ' category name instead.
            pnl.Text = ""

            lblSetting.Text = sSelecetdSetting
            lblSetting.BringToFront()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Only a check writes Application_Initialize=1 to the local INI and restarts. Unchecking
    ''' writes nothing but still sets blnRequire_To_Close.
    ''' </summary>
    Private Sub chkApplication_Initialize_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkApplication_Initialize.CheckedChanged
        Try
            If chkApplication_Initialize.Checked = True Then

                clsApp.INIWrite("", sSection_Name, "Application_Initialize", "1")

                Call RunApplicationEnd()
                ServerStatus = False
                ' Under a debugger the app exits instead of restarting, because
                ' Application.Restart would launch a new process that the debugger is not attached
                ' to.
                If System.Diagnostics.Debugger.IsAttached = True Then
                    Application.Exit()
                Else

                    Application.Restart()
                End If
            End If
            blnRequire_To_Close = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike btnReset, this also empties tblField_Setting on connection 3 and reinserts default
    ''' values for the current CoCode and YearID. It does not call Update_Other_Facility_Menu or
    ''' disable the buttons.
    ''' </summary>
    Private Sub btnReset_Field_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset_Field.Click
        Try
            If MsgBox("Are You Sure To Reset Field Setting ?. " & ControlChars.NewLine & "Field Setting Reset It Will Not Back. " & ControlChars.NewLine & "System Set Default Field Seting.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Pr.Visible = True
                Dim sTmp As String
                sTmp = " Delete From tblField_Setting "
                clsConnection.ExicuteNoneQuery(sTmp, 3)

                clsConnection.ExicuteNoneQuery("Delete From tblMenu", 2)
                InsertDefaultMenu()
                InsertDefaultValue(CoCode, YearID)
                MsgBox(" Reset Field Success Fully..")
                blnRequire_To_Close = True
                Pr.Visible = False
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnView_Tool_Menu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub


    Private Sub btn_Destination_Path_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Destination_Path.Click
        Try
            Dim Fdlig As New FolderBrowserDialog
            ' The dialog opens at the current path when one is set. Cancelling leaves the text
            ' unchanged, but the tooltip is refreshed either way.
            If txt_Auto_Backup_Destination_Path.Text <> "" Then Fdlig.SelectedPath = txt_Auto_Backup_Destination_Path.Text
            If Fdlig.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txt_Auto_Backup_Destination_Path.Text = Fdlig.SelectedPath
            End If
            Fdlig = Nothing
            Set_ToolTip2_Value(txt_Auto_Backup_Destination_Path, "1")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        Import_Indicator_Setting()
    End Sub
    ''' <summary>
    ''' Replaces every Company_Type 1 row in tblComPort_Setup with rows read from
    ''' Script\Indicator_Setting.txt under the startup folder. The delete runs before the file
    ''' check, so a missing file still leaves no Company_Type 1 rows.
    ''' </summary>
    Public Sub Import_Indicator_Setting()
        Try
            If MsgBox("Are You Sure To Import Comport Setting ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            clsConnection.ExicuteNoneQuery("Delete From tblComPort_Setup Where Company_Type = 1", 3)

            Dim DATAFILE As String
            DATAFILE = System.Windows.Forms.Application.StartupPath & "\Script\Indicator_Setting.txt"

            If File.Exists(DATAFILE) = False Then
                MsgBox("Indicator Setting.txt File Not Found")
                Exit Sub
            End If

            Using reader As StreamReader = New StreamReader(DATAFILE)
                Dim mdbline As String
                Dim MDBDATA() As String
                Dim i As Integer

                Dim sValue As String = ""
                ' There are 20 columns; the last four are filled by code. Each data line therefore
                ' needs a leading marker field plus 16 values, 17 comma-separated fields in all.
                Dim sColumn As String = "Insert Into tblComPort_Setup( Port_Name, Buad_Rate, Data_Bit, " & _
                                        " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, " & _
                                        " PrintSize, Is_Selected, Weighing_Type, Decimal_Point_In_String, " & _
                                        " Is_Decimal_Point, Comp_Description, SrNo, " & _
                                        " Start_Char, Company_Type, " & _
                                        " ComPort_Setup_Code, CoCode, YearID, EntryDate)"
                Dim srCrNo As String = ""
                Do
                    ' At end of file ReadLine returns Nothing. Split then yields one empty
                    ' element, and Nothing compares equal to "", so that final pass inserts
                    ' nothing and Loop Until stops.
                    mdbline = reader.ReadLine()


                    MDBDATA = Split(mdbline, ",")
                    System.Windows.Forms.Application.DoEvents()
                    ' Lines whose first field is "--" or "Sample", and blank lines, are skipped.
                    ' The first field of every other line is dropped.
                    If MDBDATA(0) <> "--" And mdbline <> "" And MDBDATA(0) <> "Sample" Then
                        sQry = ""
                        srCrNo = ""
                        sValue = ""
                        For i = 1 To MDBDATA.Length - 1
                            ' Example: the line X,COM1,9600 gives ' COM1', ' 9600'. Apostrophes
                            ' are doubled so a value like O'Neil stays a valid SQL literal. Commas
                            ' inside a value would split it into extra fields.
                            sValue = sValue & IIf(sValue = "", "", ",") & " '" & MDBDATA(i).Replace("'", "''") & "'"
                        Next
                        ' A line with no comma leaves sValue empty and is not inserted.
                        If sValue <> "" Then
                            ' Appends a fresh GetKey value, the current company and year, and the
                            ' current time in DateFormatStore format.
                            sValue = "( " & sValue & ",'" & GetKey("GetKey", 3) & "' , '" & CoCode & "', '" & YearID & "', '" & Format(Now(), DateFormatStore) & "' )"
                            sQry = sColumn & " Values " & sValue

                            ' On the first failed insert the loop stops and the success message is
                            ' skipped. srCrNo is still empty here, so the message reads only "
                            ' Error".
                            If clsConnection.ExicuteNoneQuery(sQry, 3) = False Then
                                MsgBox(srCrNo & " Error")
                                GoTo Close_Reader
                            End If
                        End If
                    End If
                    ' DoEvents keeps the form repainting during long imports.
                    System.Windows.Forms.Application.DoEvents()
                Loop Until mdbline Is Nothing
                MsgBox("Import Indicator Setting Successfully.")

Close_Reader:
                reader.Close()
            End Using
        Catch ex As Exception
            ' Errors here are shown to the user rather than written to the error log as the other
            ' handlers do.
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

    Private Sub btnReport_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the help file through Explorer only if it exists; otherwise clicking does nothing.
        Dim TextFile As String = System.Windows.Forms.Application.StartupPath & "\Pre Print Stationary Help.txt"
        If File.Exists(TextFile) = True Then
            System.Diagnostics.Process.Start("explorer.exe", TextFile)
        End If
    End Sub


    Private Sub chk_Select_Automatically_Default_Printer_Paper_Size_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Select_Automatically_Default_Printer_Paper_Size.CheckedChanged
        ' While the default printer's paper size is used automatically, manual paper selection is
        ' locked.
        If chk_Select_Automatically_Default_Printer_Paper_Size.Checked = True Then
            cmbPaperSize.Enabled = False
        Else
            cmbPaperSize.Enabled = True
        End If
    End Sub

    Private Sub btnImport_Data_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport_Data.Click
        Try
            ' Any exception from the import dialog is dropped without a message or log entry.
            FrmImport_Data.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSystem_Info_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSystem_Info.Click
    End Sub

    ''' <summary>
    ''' Stores the weighbridge name in this PC's INI and updates sWb_ID so the running session uses
    ''' it at once. An empty name returns before anything is written.
    ''' </summary>
    Private Sub btnSave_Name_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave_Name.Click
        Try
            If cmbWeighbridge_Name.Text = "" Then Exit Sub
            clsApp.INIWrite("", sSection_Name, "Weighbridge_Name", IIf(cmbWeighbridge_Name.Text = "", "WB1", cmbWeighbridge_Name.Text))
            sWb_ID = cmbWeighbridge_Name.Text
            MsgBox("Data Save Successfully. On Local PC.")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnSave_Indicator_Name_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave_Indicator_Name.Click
        Try
            ' An empty indicator name returns early, so the INI value is never cleared from here.
            If cmbLocal_Indicator_Name.Text = "" Then Exit Sub
            clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name", cmbLocal_Indicator_Name.Text)
            MsgBox("Data Save Successfully. On Local PC.")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnDEP_Off_ForWin7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDEP_Off_ForWin7.Click
        ' The check is a plain substring test on the OS name. On a non-matching OS nothing runs
        ' and no message appears.
        If My.Computer.Info.OSFullName.Contains("7") Then
            ''Win7 DEP OFF.BAT
            If IO.File.Exists(Application.StartupPath & "\Win7 DEP OFF.BAT") = False Then
                MsgBox("Win7 DEP OFF.BAT :- File Not Found")
                Exit Sub
            End If

            ' Shell with Wait=True blocks until the batch file finishes.
            Shell(Application.StartupPath & "\Win7 DEP OFF.BAT", AppWinStyle.NormalFocus, True)
        End If
    End Sub

    ''' <summary>
    ''' All printing sub-panels are reset, then the selected printing type reveals its own group: 1
    ''' draft, 2 Windows .rpt, 3 net, 4 Windows .frx, 5 DOS dot-matrix.
    ''' </summary>
    Private Sub cmbPrinting_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrinting_Type.SelectedIndexChanged

        Grp_Sub_DRAFT_Printing.Visible = False
        Grp_Sub_Windows_Printing.Visible = False
        Grp_Sub_Net_Printing.Visible = False
        pnlWin_Print_Sub_Setting.Visible = False
        pnlTest_Print.Visible = True
        btnDesign_Print.Visible = True
        pnlPrinter_Type.Visible = True
        grpSub_Dotmatrix_DOS_Printing_Setup.Visible = False

        ' Captured before Fill_Ticket_Reports_Name runs so the user's report choice can be put
        ' back after the list is refilled.
        Dim PreSelectedReportName As String = cmbPrint_Report_Name.Text
        If cmbPrinting_Type.SelectedIndex = 0 Then
            ' Assigning SelectedIndex raises this event again, so index 0 ends up laid out by the
            ' index-3 branch.
            cmbPrinting_Type.SelectedIndex = 3
        ElseIf cmbPrinting_Type.SelectedIndex = 1 Then
            Grp_Sub_DRAFT_Printing.Visible = True
        ElseIf cmbPrinting_Type.SelectedIndex = 2 Then
            Grp_Sub_Windows_Printing.Visible = True

            btnDesign_Print.Visible = False

            cmbPaperSize.Text = "A4"
            Fill_Ticket_Reports_Name()

            cmbPrint_Report_Name.Text = PreSelectedReportName
            ' With no previous choice, each Windows mode falls back to its own default slip, .rpt
            ' here and .frx for index 4.
            If cmbPrint_Report_Name.Text = "" Then cmbPrint_Report_Name.Text = "Company_Customize_Slip_CCTV.rpt"

        ElseIf cmbPrinting_Type.SelectedIndex = 3 Then
            Grp_Sub_Net_Printing.Visible = True

            pnlTest_Print.Visible = False
        ElseIf cmbPrinting_Type.SelectedIndex = 4 Then
            Grp_Sub_Windows_Printing.Visible = True

            pnlPrinter_Type.Visible = False
            Fill_Ticket_Reports_Name()

            cmbPrint_Report_Name.Text = PreSelectedReportName
            If cmbPrint_Report_Name.Text = "" Then cmbPrint_Report_Name.Text = "Company_Customize_Slip.frx"

            Initilize_Frx_Preview_Toolbar()
        ElseIf cmbPrinting_Type.SelectedIndex = 5 Then
            grpSub_Dotmatrix_DOS_Printing_Setup.Visible = True
        End If
    End Sub

    Private Sub BtnNetPrintSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNetPrintSetting.Click
        Dim ObjFrmPrint As New FrmNetPrintSetting
        ObjFrmPrint.StartPosition = FormStartPosition.CenterScreen
        ObjFrmPrint.ShowDialog()
        ' The settings form is shown modally and disposed once it closes.
        ObjFrmPrint.Dispose()
    End Sub

    Private Sub btnData_Export_In_XML_Click(sender As Object, e As EventArgs)
        Try
            Dim sTmp As String
            ' Nulls are filled in first because DataSet.WriteXml leaves out DBNull columns, which
            ' would drop Field_Text or Total_Char elements from those rows.
            sTmp = " Update tblTicket_Net_Print_Setting Set Field_Text ='' where Field_Text Is Null "
            clsConnection.ExicuteNoneQuery(sTmp, 3)
            sTmp = " Update tblTicket_Net_Print_Setting Set Total_Char =80 where Total_Char Is Null "
            clsConnection.ExicuteNoneQuery(sTmp, 3)
            Dim DsDataImport As New DataSet
            ' Rows are ordered by Ticket_Type and Sr_No so the XML lists each ticket's fields in
            ' sequence.
            DsDataImport = clsConnection.FillDataTable("Select * From tblTicket_Net_Print_Setting Order By Ticket_Type, Sr_No ", "Net_Print_Setting", DsDataImport, 3)
            ' The relative file name resolves against the current working directory, not
            ' necessarily the startup folder.
            DsDataImport.WriteXml("Net_Print_Setting.xml")
            MsgBox("Data Export sucessfully")
            DsDataImport = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

End Class
End Namespace
