Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' The rest of ModFunction: routines the start, the MDI window and the forms call that the first
''' part does not hold.
''' </summary>
Partial Module ModFunction

    ''' <summary>
    ''' Puts the captions chosen for Gross and Tare (sGross_Label, sTare_Label) into a label text;
    ''' with no caption chosen the text stays as it is.
    ''' </summary>
    Public Function Change_Gross_Tare_Label(ByVal sText As String) As String
        If sGross_Label <> "" Then sText = Replace(sText, "Gross", sGross_Label, 1, -1, CompareMethod.Text)
        If sTare_Label <> "" Then sText = Replace(sText, "Tare", sTare_Label, 1, -1, CompareMethod.Text)
        Return sText
    End Function

    ''' <summary>
    ''' Makes the date pattern the one the program writes and reads dates in (dd/MM/yyyy) for this
    ''' run, whatever the machine's regional setting is.
    ''' </summary>
    Public Sub SetRegionalSetting(ByVal sShortDatePattern As String)
        Try
            Dim ci As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone, Globalization.CultureInfo)
            ci.DateTimeFormat.ShortDatePattern = sShortDatePattern
            ci.DateTimeFormat.DateSeparator = "/"
            Threading.Thread.CurrentThread.CurrentCulture = ci
            Globalization.CultureInfo.DefaultThreadCurrentCulture = ci
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Registers an ODBC data source for the Access database at sDbPath for the current user, so
    ''' reports that log on through the DSN find the data.
    ''' </summary>
    Public Sub CreateAccessDSN(ByVal sDSN_Name As String, ByVal sDbPath As String)
        Try
            Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN_Name)
                oKey.SetValue("Driver", "odbcjt32.dll")
                oKey.SetValue("DBQ", sDbPath)
                oKey.SetValue("DriverId", 25)
                oKey.SetValue("UID", "Admin")
            End Using
            Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
                oKey.SetValue(sDSN_Name, "Microsoft Access Driver (*.mdb)")
            End Using
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Sub

    ''' <summary>
    ''' Title of the main window: provider, version and the company in use.
    ''' </summary>
    Public Sub Set_MDI_Title()
        MDI.Text = " Provide By : " & sProvide_By & "           Version :- [" & My.Application.Info.Version.ToString & "]               [ " & clsComp.pCompNm & " ]"
    End Sub

    ''' <summary>
    ''' The Log Out / Log In menu. Logging out closes the open forms and locks the menu and the
    ''' toolbar; after the next login the user's rights are read again and the menu opens by them.
    ''' </summary>
    Public Sub LogInOut()
        Try
            If LoginStatus = LoginStatusType.LogIn Then
                For Each frm As Form In MDI.MdiChildren
                    frm.Close()
                Next
                clsMn.Menu_Disable()
                clsMn.Tool_True_False(False)
                LoginStatus = LoginStatusType.LogOut
            Else
                clsMn.Fill_User_Right_Data_Set()
                clsMn.Menu_Enable()
                ' Menu_Disable renamed the top Log Out menu; Menu_Enable only renames drop-down items.
                For Each itm As ToolStripItem In MDI.MN.Items
                    If itm.Text = "&Log In" Then itm.Text = "&Log Out"
                Next
                clsMn.Tool_True_False(True)
                LoginStatus = LoginStatusType.LogIn
            End If
            MDI.StatusBar.Items("UserName_St").Text = "User : " & IIf(LoginStatus = LoginStatusType.LogIn, UserName, "")
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills tblHelp, the search (F3 / TLSearch) definitions FrmFormHelp reads, for the master
    ''' forms that have none yet: the query listed, its table and its key column.
    ''' </summary>
    Public Sub ImportHelpEntry()
        Dim Arr(,) As String = {
            {"102", "Company Master", "tblCompany", "CoCode", " Select CoCode, CompName, CompShortName, CompCity, PlantID From tblCompany "},
            {"201", "Item Master", "tblItem_Master", "Item_Code", " Select Item_Code, Item_Name, Item_Code_No, Item_Unit From tblItem_Master "},
            {"202", "Party Master", "tblParty_Master", "Party_Code", " Select Party_Code, Party_Name, Party_Code_No, Party_City, Party_Mobile From tblParty_Master "},
            {"205", "Vehicle Master", "tblVehicle_Master", "Vehicle_Code", " Select Vehicle_Code, Vehicle_No, Driver_Name, Vehicle_Type From tblVehicle_Master "},
            {"213", "WB Location", "tblWB", "WB_Code", " Select WB_Code, WB_Name, WB_Remark From tblWB "}}
        Try
            For i As Integer = 0 To Arr.GetUpperBound(0)
                If clsConnection.RecordExist(" Select Count(*) as Cnt From tblHelp Where FormKey = " & Val(Arr(i, 0)), 3, True) = 0 Then
                    Dim Cmd As New SqlClient.SqlCommand(" Insert Into tblHelp (HelpCode, HelpQry, FormKey, FormName, FormCaption, HelpPkNm, HelpTableName, CoCode, YearID, UserID, EntryDate) " &
                                                        " Values (@HelpCode, @HelpQry, @FormKey, @FormName, @FormName, @HelpPkNm, @HelpTableName, @CoCode, @YearID, @UserID, @EntryDate) ")
                    Cmd.CommandType = CommandType.Text
                    Cmd.Parameters.AddWithValue("@HelpCode", clsConnection.GetKey("GetKey", 3, True))
                    Cmd.Parameters.AddWithValue("@HelpQry", Arr(i, 4))
                    Cmd.Parameters.AddWithValue("@FormKey", CInt(Arr(i, 0)))
                    Cmd.Parameters.AddWithValue("@FormName", Arr(i, 1))
                    Cmd.Parameters.AddWithValue("@HelpPkNm", Arr(i, 3))
                    Cmd.Parameters.AddWithValue("@HelpTableName", Arr(i, 2))
                    Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                    Cmd.Parameters.AddWithValue("@YearID", YearID)
                    Cmd.Parameters.AddWithValue("@UserID", UserID)
                    Cmd.Parameters.AddWithValue("@EntryDate", Now.Date)
                    clsConnection.Excute_SP(Cmd, 3, True)
                End If
            Next
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Counts one more print of the ticket in tblSlip.No_Of_Copy and gives the label a re-print
    ''' carries (sLable_On_Duplicate_Print, "Duplicate" when none is set); the first print gets "".
    ''' </summary>
    Public Function Get_Print_No_Of_Copy(ByVal iTicket_No As Integer) As String
        Dim sLable As String = ""
        Try
            Using Con As New SqlClient.SqlConnection(clsConnection.ConStrComp)
                Con.Open()
                Dim Cmd As New SqlClient.SqlCommand(" Select No_Of_Copy From tblSlip Where Ticket_No = @Ticket_No ", Con)
                Cmd.Parameters.AddWithValue("@Ticket_No", iTicket_No)
                Dim iCopy As Integer = Val(Cmd.ExecuteScalar() & "")
                Cmd = New SqlClient.SqlCommand(" Update tblSlip Set No_Of_Copy = @No_Of_Copy Where Ticket_No = @Ticket_No ", Con)
                Cmd.Parameters.AddWithValue("@No_Of_Copy", iCopy + 1)
                Cmd.Parameters.AddWithValue("@Ticket_No", iTicket_No)
                Cmd.ExecuteNonQuery()
                If iCopy > 0 Then sLable = IIf(sLable_On_Duplicate_Print = "", "Duplicate", sLable_On_Duplicate_Print)
            End Using
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return sLable
    End Function

End Module
End Namespace
