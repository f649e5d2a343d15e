' Holds shared helpers for the application's forms. FillDsGlobalMaster loads help rows and the
' company's settings into the shared DsGlobalMaster dataset; GetSettingValues reads from that
' cache, and CheckUserRight and Get_General_Setting both rely on it. SaveSettingValues writes to
' the database, but the cache changes only when FillDsGlobalMaster runs again. The other members
' cover audit names for form keys, grid and combo setup, function-key dispatch, CCTV snapshot
' filing and licence checking, and password expiry.
Imports System.IO
Imports System.Security.Cryptography
Imports CustomDataGridView
Imports UsrRegister
Namespace ZenmeVo
    Partial Module ModFunction
#Region "Enum"
        ''' <summary>
        ''' These are the audit labels that Get_Audit_Form_Name returns for numeric form keys; the
        ''' strings are what the audit trail shows, so editing one changes the stored label.
        ''' </summary>
        Private Const Audit_Company_Master As String = "Company Master"
        Private Const Audit_Year_Master As String = "Year Master"
        Private Const Audit_User_Master As String = "User Master"
        Private Const Audit_Item_Master As String = "Item Master"
        Private Const Audit_Party_Master As String = "Party Master"
        Private Const Audit_Vehicle_Master As String = "Vehicle Master"
        Private Const Audit_Type_Master As String = "Type Master"
        Private Const Audit_Field01_Master As String = "Field01 Master"
        Private Const Audit_Field02_Master As String = "Field02 Master"
        Private Const Audit_Field03_Master As String = "Field03 Master"
        Private Const Audit_Slip_Entry As String = "Slip Entry"
        Private Const Audit_Weighing_Setup As String = "Weighing Setup"
        Private Const Audit_Reports_Group_Master As String = "Report Group Master"

#End Region

        ''' <summary>
        ''' Maps a form key to its audit label, for example 205 gives "Vehicle Master". Keys in the
        ''' gaps, such as 203 or 207, and any unlisted key give an empty string, so callers should
        ''' treat "" as a form with no audit name.
        ''' </summary>
        Public Function Get_Audit_Form_Name(ByVal iFormKey As Integer) As String
            Dim bRetval As String = ""
            Try
                Select Case iFormKey

                    Case 102
                        bRetval = Audit_Company_Master : Exit Select

                    Case 104
                        bRetval = Audit_User_Master : Exit Select
                    Case 106
                        bRetval = Audit_Year_Master : Exit Select


                    Case 201
                        bRetval = Audit_Item_Master : Exit Select

                    Case 202
                        bRetval = Audit_Party_Master : Exit Select
                    Case 204
                        bRetval = Audit_Type_Master : Exit Select
                    Case 205
                        bRetval = Audit_Vehicle_Master : Exit Select
                    Case 206
                        bRetval = Audit_Weighing_Setup : Exit Select


                    Case 209
                        bRetval = Audit_Field01_Master : Exit Select
                    Case 210
                        bRetval = Audit_Field02_Master : Exit Select
                    Case 211
                        bRetval = Audit_Field03_Master : Exit Select


                    Case 301
                        bRetval = Audit_Slip_Entry : Exit Select

                    Case 501
                        bRetval = Audit_Reports_Group_Master : Exit Select

                    Case Else
                        bRetval = "" : Exit Select
                End Select
            Catch ex As Exception

            End Try

            Return bRetval

        End Function
        ''' <summary>
        ''' Clears every cached table, then reloads tblHelp and this company's settings (filtered by
        ''' the global CoCode) into DsGlobalMaster. Settings must be loaded first, because the audit
        ''' and report flags and Get_Setting_Variables read them through GetSettingValues.
        ''' </summary>
        Public Sub FillDsGlobalMaster()
            Try
                DsGlobalMaster.Tables.Clear()
                Dim StrSql As String = " Select * from tblHelp "

                DsGlobalMaster = FillDataTable(StrSql, "tblHelp", DsGlobalMaster, 3)

                StrSql = ""
                StrSql = " Select * From tblCompany_Setting Where CoCode = " & CoCode
                DsGlobalMaster = FillDataTable(StrSql, "tblCompanySetting", DsGlobalMaster, 3)

                ' The setting is stored as a string and compared with 1 through late-bound
                ' conversion, so only a value that converts to 1 turns the flag on; a missing
                ' setting falls back to "0" and gives False.
                bln_Is_Audit_Require = IIf(GetSettingValues("IsAuditRequire", "0") = 1, True, False)
                bln_Is_Reports_Require = IIf(GetSettingValues("IsReportsRightRequire", "0") = 1, True, False)
                Get_Setting_Variables()

            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub
        ''' <summary>
        ''' Looks up a setting by name in the cached tblCompanySetting table and returns the first
        ''' match. The default is returned when the cache is empty, when no row matches, or when the
        ''' stored value is an empty string. For example, a missing "IsAuditRequire" gives "0".
        ''' </summary>
        Public Function GetSettingValues(ByVal iSettingName As String, Optional ByVal iDefaultValues As String = "0") As String
            Dim dv As DataView
            Dim bRetval As String = ""
            Try
                dv = New DataView(DsGlobalMaster.Tables("tblCompanySetting"))
                If dv.Count > 0 Then
                    dv.RowFilter = " SettingName='" & iSettingName & "' "
                    If dv.Count > 0 Then
                        bRetval = dv.Item(0)("SettingValue")
                    End If
                    ' The filter is cleared after the lookup, so the view is left unfiltered.
                    dv.RowFilter = ""
                End If
                If bRetval = "" Then
                    bRetval = iDefaultValues
                End If
                dv = Nothing
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            Finally
                dv = Nothing
            End Try
            Return bRetval
        End Function

        ''' <summary>
        ''' Updates the database row when the cached table already has the name, and inserts a new
        ''' row otherwise, with the current company, year, user and today's date. Returns True
        ''' unless an exception is logged. The cache is not refreshed, so GetSettingValues keeps
        ''' returning the old value until FillDsGlobalMaster reloads it.
        ''' </summary>
        Public Function SaveSettingValues(ByVal SettingName As String, ByVal SettingValue As String, Optional ByVal iSettingType As Integer = 2) As Boolean
            Dim dv As DataView
            Dim bRetval As Boolean = False, StrSql As String = ""
            Try
                dv = New DataView(DsGlobalMaster.Tables("tblCompanySetting"))
                ' An empty cached table still leads to the insert branch below.
                If dv.Table IsNot Nothing Then
                    dv.RowFilter = " SettingName='" & SettingName & "' "
                    If dv.Count > 0 Then
                        ' The update matches on setting type and company as well as name, while
                        ' the cached check above matches on name only.
                        StrSql = " Update tblCompany_Setting Set SettingValue = '" & Replace(SettingValue, "'", "''") & "' " & _
                        " Where SettingType = " & iSettingType & " And SettingName= '" & Replace(SettingName, "'", "''") & "'And CoCode= " & CoCode
                        Call ExicuteNoneQuery(StrSql, 3)
                    Else
                        StrSql = " Insert Into tblCompany_Setting ( SettingName, SettingValue, SettingType, CoCode, YearID, UserID, EntryDate) " & _
                                "Values ('" & Replace(SettingName, "'", "''") & "', '" & Replace(SettingValue, "'", "''") & "', " & iSettingType & ", " & CoCode & ", " & _
                                YearID & ", " & UserID & ",'" & Format(Now.Date, DateFormatStore) & "' ) "
                        Call ExicuteNoneQuery(StrSql, 3)
                    End If
                    dv.RowFilter = ""
                End If
                dv = Nothing
                bRetval = True
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            Finally
                dv = Nothing
            End Try
            Return bRetval
        End Function

#Region "Check User Rights"

        ''' <summary>
        ''' Rights are enforced only when ChkApplyUserRightAddEditDelete is 1; in every other case
        ''' it returns True. When enforcement is on, add, edit and delete map to the RightAdd,
        ''' RightEdit and RightDelete globals. Any other command, and any exception, falls through
        ''' to the Boolean default of False.
        ''' </summary>
        Public Function CheckUserRight(ByVal iCommand As ArCommand) As Boolean
            Try

                If Val(GetSettingValues("ChkApplyUserRightAddEditDelete", "0")) = 1 Then
                    If iCommand = ArCommand.ArCommandAdd Then
                        If RightAdd = True Then
                            Return True
                        Else
                            Return False
                        End If

                    ElseIf iCommand = ArCommand.ArCommandEdit Then
                        If RightEdit = True Then
                            Return True
                        Else
                            Return False
                        End If

                    ElseIf iCommand = ArCommand.ArCommandDelete Then
                        If RightDelete = True Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    Return True
                End If

            Catch ex As Exception

            End Try

        End Function

#End Region

#Region "Form Exit"
        ''' <summary>
        ''' A form named "MDI" is treated as the main window: closing it asks for confirmation and
        ''' ends the whole application. Any other form is simply closed.
        ''' </summary>
        Public Sub FormExit(ByVal Frm As Form)

            Try
                If Frm.Name <> "MDI" Then
                    Frm.Close()
                Else

                    If MsgBox("Do You Want To Close ?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Application.Exit()
                    End If
                End If

            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub
#End Region

#Region "Filling Help Using and Get Grid Cell Help and Fill Help Combo data"

#Region "Get Cell Help Value"
        ''' <summary>
        ''' Writes the value picked from help (the FieldHelpText and FieldHelpVal globals) into the
        ''' grid row, but only when the current column's name matches sColNm, ignoring case. The
        ''' value goes into the column named sColValNm as well when that name is given. If Grd is
        ''' Nothing, the resulting exception is caught and logged.
        ''' </summary>
        Public Sub GetHelp(ByVal CurCol As Integer, ByVal CurRow As Integer, ByVal sColNm As String, ByVal sQry As String, ByVal sTblNm As String, Optional ByVal sColValNm As String = "", Optional ByVal Grd As DataGridView = Nothing)

            Try
                If Grd.Columns(CurCol).Name.ToUpper.Equals(UCase(sColNm)) Then
                    Grd(CurCol, CurRow).Value = FieldHelpText
                    If sColValNm <> "" Then Grd(sColValNm, CurRow).Value = FieldHelpVal
                End If

            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub
#End Region

#Region "Help Combo"
        ''' <summary>
        ''' Fills the combo with the form names and keys from the first form collection, which is
        ''' 1-based, wrapped in StructureCombo items bound through the Name and Id members.
        ''' Selecting index 0 throws when the list is empty; that exception is caught and logged.
        ''' </summary>
        Public Sub FillComboWithForm(ByVal cmb As ComboBox)
            Try
                Dim AL As New ArrayList
                Dim sFmNm As String
                Dim iFmKey As Integer
                For I As Integer = 1 To objFormCol.Item("1").Interface_Count
                    sFmNm = objFormCol.Item("1").Interface_FormItem(I).pFormNm
                    iFmKey = objFormCol.Item("1").Interface_FormItem(I).pFormKey
                    Dim OC As New StructureCombo(sFmNm, iFmKey)
                    AL.Add(OC)
                Next

                With cmb
                    .DataSource = AL
                    .DisplayMember = "Name"
                    .ValueMember = "Id"
                End With
                cmb.SelectedIndex = 0
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub
#End Region

#Region "Set Grid Formating"
        ''' <summary>
        ''' Applies one shared look to a grid: navy bold headers, single borders, fixed 30-pixel
        ''' header sizes, and single-cell selection.
        ''' </summary>
        Public Sub GridFormating(ByVal Grd As DataGridView)
            Try
                With Grd.ColumnHeadersDefaultCellStyle
                    .BackColor = Color.Navy
                    .ForeColor = Color.White
                    .Font = New Font(Grd.Font, FontStyle.Bold)
                End With

                With Grd
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                    .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
                    .CellBorderStyle = DataGridViewCellBorderStyle.Single
                    .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .ColumnHeadersHeight = 30
                    .RowHeadersWidth = 30
                    .GridColor = Color.Black
                    .RowHeadersVisible = True
                    .MultiSelect = False
                    .SelectionMode = DataGridViewSelectionMode.CellSelect
                End With
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub

#End Region

#End Region

#Region "Form Tasks"

#Region "Wait - Pause"
        ''' <summary>
        ''' Pumps the message queue iNo+1 times, so 0 still processes events once and a negative
        ''' count does nothing. The pause depends on pending messages, not on time.
        ''' </summary>
        Public Sub Wait(ByVal iNo As Integer)
            Try
                For i As Integer = 0 To iNo
                    Application.DoEvents()
                Next

            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub

#End Region

#Region "Get General Setting"
        ''' <summary>
        ''' Reads the MDB path setting, then enforces password expiry when
        ''' Is_User_Password_Auto_Expire is 1.
        ''' </summary>
        Public Sub Get_General_Setting()
            Dim StraSQLN As String, tDS As DataSet, iobjrw1 As Integer, Is_Password_expire As Boolean
            Try
                MDB_Path = GetSettingValues("Privelor_India_MDB_Path", "")
                Is_Password_expire = IIf(GetSettingValues("Is_User_Password_Auto_Expire") = 1, True, False)
                If Is_Password_expire = True Then
                    StraSQLN = String.Empty
                    tDS = New DataSet
                    ' Only the signed-in user's own row is checked, and the Admin account is
                    ' excluded, so Admin never expires.
                    StraSQLN = " Select * From tblUser_Master Where CoCode = " & CoCode & " and UsrName <> 'Admin' " & _
                                    " And UsrCode = " & UserID
                    tDS = FillDataTable(StraSQLN, "tbl", tDS, 3)

                    If tDS.Tables(0).Rows.Count > 0 Then
                        For iobjrw1 = 0 To tDS.Tables(0).Rows.Count - 1
                            If Not IsDBNull(tDS.Tables(0).Rows(iobjrw1).Item("Password_Auto_Expire")) And IsDate(tDS.Tables(0).Rows(iobjrw1).Item("Password_Auto_Expire")) Then
                                ' Expiry needs more than 30 whole days since the stored stamp: a
                                ' stamp 31 days old resets the password, while one exactly 30 days
                                ' old does not. The reset also stamps today, which restarts the
                                ' count.
                                If DateDiff(DateInterval.Day, CDate(tDS.Tables(0).Rows(iobjrw1).Item("Password_Auto_Expire")), Now.Date) > 30 Then
                                    Dim sTempPassword As String = New_Temporary_Password()
                                    ExicuteNoneQuery(" Update tblUser_Master Set UsrPassword = '" & sTempPassword & "' , " & _
                                                        " Password_Auto_Expire = '" & Format(Now.Date, DateFormatStore) & "' Where UsrCode= " & Val(tDS.Tables(0).Rows(iobjrw1).Item("UsrCode")), 3)
                                    ' The new password is only shown in this box, so the user must
                                    ' note it before dismissing it.
                                    MsgBox(" Your Password is Expire, Please Change Your Password, Your Temporary Password is : " & sTempPassword)
                                End If
                            End If
                        Next
                    End If
                    tDS = Nothing
                End If
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try
        End Sub

        ''' <summary>
        ''' Builds an 8-character password from a cryptographic random source. Each character comes
        ''' from a separate 4-byte unsigned value taken from the 32 random bytes, reduced modulo the
        ''' alphabet length. The alphabet leaves out easily confused characters such as I, O, l, 0
        ''' and 1.
        ''' </summary>
        Private Function New_Temporary_Password() As String
            Const sChars As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnopqrstuvwxyz23456789"
            Dim bytes(31) As Byte
            Dim sb As New System.Text.StringBuilder
            Using rng As New RNGCryptoServiceProvider
                rng.GetBytes(bytes)
            End Using
            For i As Integer = 0 To 7
                Dim n As UInteger = BitConverter.ToUInt32(bytes, i * 4)
                sb.Append(sChars(CInt(n Mod CUInt(sChars.Length))))
            Next
            Return sb.ToString
        End Function
#End Region

#Region "Show Help File"
        ''' <summary>
        ''' Only builds the path of the help file beside the executable; nothing here opens it.
        ''' </summary>
        Public Sub Show_Help()
            Dim Helpstr As String
            Try
                Dim path As String
                path = Application.StartupPath.ToString
                Helpstr = path & "\WB HELP FILE.HLP"
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Sub
#End Region

#End Region

#Region "CCTV"

#Region "User Defined License key  Checking"

        ''' <summary>
        ''' Compares the stored CCTV key from the settings file with a number derived from this
        ''' machine, and records the result in Is_CCTV_License_Enable. With no stored key, the flag
        ''' is left as it was.
        ''' </summary>
        Public Function CCTV_License_Checking() As Boolean
            Dim sPC_Name As String = "", clsReg As New Register
            Dim lMAC_id As Long, ObjStUser As New clsApplicationSetting, sOldLicKey As String
            Try
                sOldLicKey = ObjStUser.INIRead("", "WB_2_11", "CCTV_Lie_Key", "")
                ObjStUser = Nothing
                If sOldLicKey <> "" Then
                    sPC_Name = UCase(clsReg.GetVolumeSerialNumber("C"))
                    ' The first four characters of the numeric ID are kept, so the derived key
                    ' depends only on those digits; CLng throws if they are not numeric, and the
                    ' exception is swallowed.
                    sPC_Name = Mid(clsReg.get_Numeric_MAC_ID(sPC_Name), 1, 4)
                    lMAC_id = CLng(sPC_Name)
                    ' For example, 1234 gives 1234*110+1982 = 137722, and 137722/21 = 6558.19,
                    ' which CLng rounds to 6558. The string key is then compared against that
                    ' number.
                    lMAC_id = CLng((((lMAC_id * 110) + 1982) / 21))
                    If sOldLicKey = lMAC_id Then
                        Is_CCTV_License_Enable = True
                    Else
                        Is_CCTV_License_Enable = False
                    End If
                End If
                clsReg = Nothing
            Catch ex As Exception

            End Try
        End Function
#End Region

        ''' <summary>
        ''' Returns True even when the CCTV folder is missing or no snapshots exist. It returns
        ''' False only when an exception occurs, for example when File.Move finds that the target
        ''' name is already taken.
        ''' </summary>
        Public Function Get_Image_Path(ByVal sFile_Name As String) As Boolean
            Dim Result As Boolean = False, Image_File As String = ""
            Try
                Dim FFname As String
                ' Each camera's finished snapshot tmp<n>.jpg in the temp folder goes to
                ' sCCTV_Folder_Path under the ticket's file name with [Cam1] made [Cam<n>], the
                ' names the weighment entry records with the ticket. Folder paths are joined by
                ' plain concatenation, so both CCTV folders must end with a separator.
                If Directory.Exists(sCCTV_Folder_Path) = True Then
                    For iCam As Integer = 1 To 4
                        Image_File = sCCTV_Folder_Path_Temp & "tmp" & iCam & ".jpg"
                        If System.IO.File.Exists(Image_File) = True Then
                            ' For a ticket name "T5[Cam1].jpg", camera 3 gives "T5[Cam3].jpg"; a
                            ' name without "[Cam1]" makes every camera target the same file.
                            FFname = sCCTV_Folder_Path & sFile_Name.Replace("[Cam1]", "[Cam" & iCam & "]")
                            System.IO.File.Move(Image_File, FFname)
                        End If
                    Next
                End If
                Result = True
            Catch ex As Exception

            End Try
            Return Result
        End Function

#End Region

#Region "Drive Exist"

        ''' <summary>
        ''' DriveInfo names include the trailing separator, such as "C:\", and the comparison is
        ''' exact and case-sensitive, so a caller passing "C:" or "c:\" gets False. Any exception
        ''' also gives False.
        ''' </summary>
        Public Function Drive_Exist(ByVal pDv As String) As Boolean
            Dim bExist As Boolean = False, drives As System.Array, ctr As Int16
            Try
                drives = IO.DriveInfo.GetDrives()
                For ctr = 0 To drives.Length - 1
                    If drives(ctr).name = pDv Then
                        bExist = True : Exit For
                    End If
                Next
                drives = Nothing
            Catch ex As Exception

            End Try
            Return bExist
        End Function

#End Region

        ''' <summary>
        ''' The key event arrives as Object and is read late-bound, so this needs late binding
        ''' enabled and works with any KeyEventArgs-like object. Each matched key sends a toolbar
        ''' command name to ToolClickHandel along with iKey.
        ''' </summary>
        Public Sub getFunctionKey(ByVal e As Object, Optional ByVal iKey As Short = 0)
            Try
                Select Case e.KeyCode


                    Case Keys.F2, e.control = True And Keys.A
                        ToolClickHandel("TLAdd", iKey)

                    Case Keys.F3, e.control = True And Keys.E
                        ToolClickHandel("TLSearch", iKey)

                    Case e.control = True And Keys.D
                        ToolClickHandel("TLDelete", iKey)

                    ' F5 and F11 are matched but trigger nothing.
                    Case Keys.F5

                    Case Keys.F6, e.control = True And Keys.F
                        ToolClickHandel("TLFirst", iKey)

                    Case Keys.F7, e.control = True And Keys.P
                        ToolClickHandel("TLPrivious", iKey)

                    Case Keys.F8, e.control = True And Keys.N
                        ToolClickHandel("TLNext", iKey)

                    Case Keys.F9, e.control = True And Keys.L
                        ToolClickHandel("TLLast", iKey)

                    Case Keys.F10, e.control = True And Keys.S
                        ToolClickHandel("TLSave", iKey)

                    Case Keys.F11

                    Case Keys.Escape, e.control = True And Keys.X
                        ToolClickHandel("TLExit", iKey)

                End Select

            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            End Try

        End Sub
        ''' <summary>
        ''' Shows the message with a fixed contact footer added below it, in an information box.
        ''' </summary>
        Public Sub General_Massage(ByVal msg As String)
            MsgBox(msg & vbCrLf & vbCrLf & "---------------------------------    Example Software     ---------------------------------" & vbCrLf & "Please Visit: http://www.examplesoftware.example " & vbCrLf & "Email:- support@examplesoftware.example " & vbCrLf & "Mob:- +00 00000 00000", MsgBoxStyle.Information)
        End Sub
    End Module
End Namespace
