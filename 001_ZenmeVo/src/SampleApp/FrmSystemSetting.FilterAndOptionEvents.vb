' Handlers for the system-settings form: they show one settings group at a time, fill path text
' boxes from file and folder dialogs, and save options as key/value pairs under the "WB_2_11"
' section through clsApp.INIWrite. Some handlers instead update rows of tblMenu, and the executor
' they use is chosen from clsComp.pDataBase_Type. Several handlers set the shared flag
' blnRequire_To_Close after changing menu, field or startup data. Most failures go to
' ErrorLogWrite with the current method's name, so an exception never escapes an event.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbCommand
Imports System.Math
Imports System.Exception
Imports System.Data.Odbc
Imports UsrRegister

Namespace SampleApp
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    'Regarding Query..

#Region "Setting Type"
    ''' <summary>
    ''' Values start at 1, so 0 is not a defined member.
    ''' </summary>
    Private Enum SettingType
        GeneralSettin = 1
        OtherSetting = 2
    End Enum
#End Region

    ''' <summary>
    ''' Hides the six settings groups first, so only the group picked below stays visible.
    ''' </summary>
    Private Sub Visible_Filter(ByVal sSelecetdSetting As String)
        Try
            GrpGeneralSetting.Visible = False
            GrpSlipSetting.Visible = False
            GrpPrintingSetting.Visible = False
            GrpCompanySetting.Visible = False
            GrpCCTV.Visible = False
            Grp_Auto_Backup.Visible = False
            Dim pnl As GroupBox
            ' Sets the general group as the default, so a name that matches no Sett_ value still
            ' shows the general settings.
            pnl = GrpGeneralSetting
            If (Sett_General_Setting = sSelecetdSetting) Then
                pnl = GrpGeneralSetting
            ElseIf (Sett_Slip_Setting = sSelecetdSetting) Then
                pnl = GrpSlipSetting
            ElseIf (Sett_Printing_Setting = sSelecetdSetting) Then
                pnl = GrpPrintingSetting
            ElseIf (Sett_Company_Customization_Setting = sSelecetdSetting) Then
                pnl = GrpCompanySetting
            ElseIf (Sett_CCTV_Setting = sSelecetdSetting) Then
                pnl = GrpCCTV
            ElseIf (Sett_Auto_Backup_Setting = sSelecetdSetting) Then
                pnl = Grp_Auto_Backup
            ElseIf (Sett_System_Setting = sSelecetdSetting) Then
                pnl = GrpSystem
            End If
            ' Brings the chosen group in front of any overlapping groups in the same spot.
            pnl.Visible = True
            pnl.BringToFront()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Wired by Handles to btnPrivelor_Browse. It restricts the dialog to .mdb files and writes the
    ''' chosen full path into the MDB path box. If the dialog is cancelled, the box is left as it
    ''' was.
    ''' </summary>
    Private Sub btnMDB_Connection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrivelor_Browse.Click
        Try
            Dim open_File As New OpenFileDialog

            open_File.Filter = "Access File (*.mdb)|*.mdb"
            If (open_File.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                txtPrivelor_India_MDB_Path.Text = open_File.FileName
            End If
            open_File = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnCCTV_Browse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCCTV_Browse.Click
        Try
            Dim oFD As New FolderBrowserDialog

            ' If the dialog is cancelled, the existing CCTV path is kept.
            If (oFD.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                txtCCTV_File_Path.Text = oFD.SelectedPath
            End If
            oFD = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub btnActive_CCTV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActive_CCTV.Click
        Try
            Dim iSerialMacID As String = ""
            Dim oRegister As New UsrRegister.Register

            ' Builds the code shown to the user from the volume serial of drive "C". It uppercases
            ' the serial, passes it through Numeric_MAC_ID, and keeps the first four characters
            ' with Mid(..., 1, 4).
            iSerialMacID = UCase(oRegister.GetVolumeSerialNumber("C"))
            iSerialMacID = Mid(oRegister.Numeric_MAC_ID(iSerialMacID), 1, 4)
            Dim sRegisterationKey As String = InputBox(" Please Contect To Vendor... " & vbNewLine & " Serial No Is :- CCTV " & iSerialMacID & vbNewLine & " Please Enter Your Registration Code:-", "Registration CCTV", "")
            ' If the input is blank or the box is cancelled, InputBox returns "", so no key is
            ' written.
            If Not (sRegisterationKey = "") Then
                clsApp.INIWrite("", "WB_2_11", "CCTV_Lie_Key", sRegisterationKey)
            End If
            oRegister = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub chkTicket_Print_With_Deaft_Printing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTicket_Print_With_Deaft_Printing.CheckedChanged
        ' When the ticket-print option is checked, the printer type and paper size combos are
        ' locked and the DOS print tab is shown. Unchecking reverses all three.
        If chkTicket_Print_With_Deaft_Printing.Checked = True Then
            cmbPrinter_Type.Enabled = False
            cmbPaperSize.Enabled = False
            Tab_Dos_Print_Setting.Visible = True
        Else
            cmbPrinter_Type.Enabled = True
            cmbPaperSize.Enabled = True
            Tab_Dos_Print_Setting.Visible = False
        End If
    End Sub

    Private Sub cmbPrinter_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrinter_Type.SelectedIndexChanged
        ' Only the first printer type (index 0) allows a paper size choice. For example, selecting
        ' index 2 disables cmbPaperSize.
        If cmbPrinter_Type.SelectedIndex = 0 Then
            cmbPaperSize.Enabled = True
        Else
            cmbPaperSize.Enabled = False
        End If
    End Sub

    Private Sub chkApplication_Initialize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplication_Initialize.CheckedChanged
        Try
            ' Checking this box also checks chkAuto_Modify_Database, which raises that box's
            ' CheckedChanged handler and writes Auto_Modify_Database = "1". Unchecking writes
            ' nothing here, but the close flag is still set.
            If chkApplication_Initialize.Checked = True Then
                clsApp.INIWrite("", "WB_2_11", "Application_Initialize", "1")
                chkAuto_Modify_Database.Checked = True
            End If
            blnRequire_To_Close = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnReset_Field_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset_Field.Click
        Try
            Dim sQry As String
            ' Clears every field-setting row in the Access store and every menu row in SQL Server.
            ' The defaults are then reinserted. The deletes must run first, or they would wipe the
            ' freshly inserted defaults.
            sQry = " Delete From tbl_Field_Setting "
            ExicuteNoneQuery(sQry, DataBaseType.Microsoft_Access)

            ExicuteNoneQuery("Delete From tblMenu", DataBaseType.SQL_Server)

            InsertDefaultMenu()
            ' Reinserts the default values for the current CoCode and YearID.
            InsertDefaultValue(CoCode, YearID)
            MsgBox(" Reset Field Success Fully..")
            blnRequire_To_Close = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnView_Tool_Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView_Tool_Menu.Click
        Try
            ' Writes the combo's SelectedIndex as the MnShowFormInUserRight value for menu keys
            ' 401 to 404. With nothing selected, SelectedIndex is -1, so the statement sets "=
            ' -1".
            sQry = " Update tblMenu Set MnShowFormInUserRight = " & cmb_Dos_Slip_Column.SelectedIndex & " Where " & _
                    " MnKey In(401, 402, 403, 404) " & _
                    " ;" & _
                    "  "
            ' A pDataBase_Type of 0 runs the statement through ExicuteNoneQuery and 1 runs it
            ' through ExicuteNoneQuery_Access. Any other value runs no statement, but
            ' blnRequire_To_Close is still set.
            Select Case clsComp.pDataBase_Type
                Case 0
                    ExicuteNoneQuery(sQry, DataBaseType.SQL_Server)
                Case Else
                    If clsComp.pDataBase_Type = 1 Then
                        ExicuteNoneQuery_Access(sQry, DataBaseType.SQL_Server)
                    End If

            End Select
            blnRequire_To_Close = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    ''' <summary>
    ''' Saves the checkbox as "1" or "0". This handler also runs when chkApplication_Initialize
    ''' checks the box in code. Errors here are swallowed without logging.
    ''' </summary>
    Private Sub chkAuto_Modify_DaTabase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto_Modify_Database.CheckedChanged
        Try
            If chkAuto_Modify_Database.Checked = True Then
                clsApp.INIWrite("", "WB_2_11", "Auto_Modify_Database", "1")
            Else
                clsApp.INIWrite("", "WB_2_11", "Auto_Modify_Database", "0")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkEnable_Photo_Viewer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnable_Photo_Viewer.CheckedChanged
        Try
            ' Menu key 609 is updated only while CCTV is enabled. Toggling the photo viewer with
            ' CCTV off changes no data.
            If chkIs_CCTV_Enable.Checked = True Then

                ' Concatenating the CheckState enum inserts its numeric value: Unchecked gives 0,
                ' Checked gives 1 and Indeterminate gives 2.
                sQry = " Update tblMenu Set MnShowFormInUserRight = " & chkEnable_Photo_Viewer.CheckState & " Where " & _
                        " MnKey = 609" & _
                        " ;" & _
                        "  "
                Select Case clsComp.pDataBase_Type
                    Case 0
                        ExicuteNoneQuery(sQry, DataBaseType.SQL_Server)
                    Case Else
                        If clsComp.pDataBase_Type = 1 Then
                            ExicuteNoneQuery_Access(sQry, DataBaseType.SQL_Server)
                        End If

                End Select

            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub chk_Select_Default_Company_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Select_Default_Company.CheckedChanged
        Try
            ' Stores "1" or "0" on every toggle. As with the auto-modify box, a failure is
            ' swallowed without logging.
            If chk_Select_Default_Company.Checked = True Then
                clsApp.INIWrite("", "WB_2_11", "Select_Default_Company", "1")
            Else
                clsApp.INIWrite("", "WB_2_11", "Select_Default_Company", "0")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSave_Name_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave_Name.Click
        Try
            ' An empty name returns silently, so the saved INI value stays and no message is
            ' shown.
            If txtWeighbridge_Name.Text = "" Then Exit Sub
            clsApp.INIWrite("", "WB_2_11", "Weighbridge_Name", txtWeighbridge_Name.Text)
            MsgBox("Data Save.")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnSave_COM_Name_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave_COM_Name.Click
        Try
            ' Same pattern as the weighbridge name: blank input returns silently, and otherwise
            ' the text is stored under Local_COM_Name.
            If txtLocal_COM_Name.Text = "" Then Exit Sub
            clsApp.INIWrite("", "WB_2_11", "Local_COM_Name", txtLocal_COM_Name.Text)
            MsgBox("Data Save.")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub btn_Modify_Ticket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Modify_Ticket.Click
        Try
            Dim iFile_Name As String
            Dim sSourcePath As String = Application.StartupPath & "\" & "Reports"
            iFile_Name = Application.StartupPath & "\Crystal Report File 8.5"
            ' Opens Windows Explorer on the Reports folder under the application's startup
            ' directory. A failure here is shown in a message box instead of going to the error
            ' log.
            Process.Start("explorer.exe", sSourcePath)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Destination_Path_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Destination_Path.Click
        Try
            Dim oFolder As New FolderBrowserDialog
            ' Starts the dialog at the current destination path when one is filled in. An empty
            ' box leaves the dialog's default starting folder.
            If Not txt_Auto_Backup_Destination_Path.Text = "" Then
                oFolder.SelectedPath = txt_Auto_Backup_Destination_Path.Text
            End If

            ' The chosen folder replaces the text only on OK, so cancelling keeps the previous
            ' destination.
            If (oFolder.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                txt_Auto_Backup_Destination_Path.Text = oFolder.SelectedPath
            End If

            oFolder = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
End Class
End Namespace
