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
        ' Replace with start 1, count -1 and CompareMethod.Text changes every match regardless of
        ' case. With sGross_Label set to Loaded, "Gross Wt / gross date" becomes "Loaded Wt /
        ' Loaded date". Gross is done first, so a Gross caption that itself contains the word Tare
        ' is changed again by the next line. Get_Setting_Variables defaults the captions to Gross
        ' and Tare, and those defaults leave the text as it was.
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
            ' The culture in use can be read-only, so the changes are made on a Clone, which is
            ' writable, and the copy is then installed.
            Dim ci As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone, Globalization.CultureInfo)
            ci.DateTimeFormat.ShortDatePattern = sShortDatePattern
            ' A slash in a date pattern stands for the culture's date separator, so setting the
            ' separator to a slash makes dd/MM/yyyy print and parse with slashes even under a
            ' culture whose separator is a dot or a dash.
            ci.DateTimeFormat.DateSeparator = "/"
            ' This changes only the calling thread. The next line covers threads started
            ' afterwards that set no culture of their own, while threads already running keep
            ' theirs.
            Threading.Thread.CurrentThread.CurrentCulture = ci
            Globalization.CultureInfo.DefaultThreadCurrentCulture = ci
        Catch ex As Exception
            ' On failure the thread culture stays as it was, and the error is logged rather than
            ' thrown.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Registers an ODBC data source for the Access database at sDbPath for the current user, so
    ''' reports that log on through the DSN find the data.
    ''' </summary>
    Public Sub CreateAccessDSN(ByVal sDSN_Name As String, ByVal sDbPath As String)
        Try
            ' CreateSubKey opens the key if it exists and creates it otherwise, so a second call
            ' with the same name rewrites the same values. Under CurrentUser the DSN is visible
            ' only to the Windows user running the program.
            Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN_Name)
                oKey.SetValue("Driver", "odbcjt32.dll")
                oKey.SetValue("DBQ", sDbPath)
                oKey.SetValue("DriverId", 25)
                oKey.SetValue("UID", "Admin")
            End Using
            ' The value written under ODBC Data Sources is what lists the DSN, and it has to be
            ' the name of an installed ODBC driver.
            Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
                oKey.SetValue(sDSN_Name, "Microsoft Access Driver (*.mdb)")
            End Using
        Catch ex As Exception
            ' Any error, such as a registry key that cannot be written, is logged, and the method
            ' returns without the DSN being complete.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Sub

    ''' <summary>
    ''' Title of the main window: provider, version and the company in use.
    ''' </summary>
    Public Sub Set_MDI_Title()
        ' sProvide_By is set by Get_Setting_Variables, so the title shows the provider only when
        ' that method has already run. The version shown is the assembly's own.
        MDI.Text = " Provide By : " & sProvide_By & "           Version :- [" & My.Application.Info.Version.ToString & "]               [ " & clsComp.pCompNm & " ]"
    End Sub

    ''' <summary>
    ''' The Log Out / Log In menu. Logging out closes the open forms and locks the menu and the
    ''' toolbar; after the next login the user's rights are read again and the menu opens by them.
    ''' </summary>
    Public Sub LogInOut()
        Try
            ' LoginStatus decides the direction. LogIn means a user is signed in, so this call
            ' logs out, and any other value logs in.
            If LoginStatus = LoginStatusType.LogIn Then
                ' MdiChildren returns an array, so closing forms does not disturb the loop. A
                ' child whose FormClosing cancels the close stays open.
                For Each frm As Form In MDI.MdiChildren
                    frm.Close()
                Next
                clsMn.Menu_Disable()
                clsMn.Tool_True_False(False)
                ' LoginStatus changes only after the menu and the toolbar have been switched. An
                ' error before this point leaves the status as it was and is only logged.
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
            ' After a logout the label shows "User : " with no name.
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
        ' Each row holds the FormKey, the form name (also saved as the caption), the table, the
        ' key column and the query the search lists. The Weighment Entry query lists only tblSlip
        ' rows with Weighment_No 1 and Is_Deleted 0.
        Dim Arr(,) As String = {
            {"102", "Company Master", "tblCompany", "CoCode", " Select CoCode, CompName, CompShortName, CompCity, PlantID From tblCompany "},
            {"104", "User Master", "tblUser_Master", "UsrCode", " Select UsrCode, UsrName, User_Desription, UsrType From tblUser_Master "},
            {"201", "Item Master", "tblItem_Master", "Item_Code", " Select Item_Code, Item_Name, Item_Code_No, Item_Unit From tblItem_Master "},
            {"202", "Party Master", "tblParty_Master", "Party_Code", " Select Party_Code, Party_Name, Party_Code_No, Party_City, Party_Mobile From tblParty_Master "},
            {"205", "Vehicle Master", "tblVehicle_Master", "Vehicle_Code", " Select Vehicle_Code, Vehicle_No, Driver_Name, Vehicle_Type From tblVehicle_Master "},
            {"209", "Field01", "tblField01", "Field01_Code", " Select Field01_Code, Field01_Name, Code_No, Remarks From tblField01 "},
            {"210", "Field02", "tblField02", "Field02_Code", " Select Field02_Code, Field02_Name, Code_No, Remarks From tblField02 "},
            {"211", "Field03", "tblField03", "Field03_Code", " Select Field03_Code, Field03_Name, Code_No, Remarks From tblField03 "},
            {"212", "Supplier Master", "tblSupplier_Master", "Supplier_Code", " Select Supplier_Code, Supplier_Name, Supplier_Code_No, Supplier_City, Supplier_Mobile From tblSupplier_Master "},
            {"213", "WB Location", "tblWB", "WB_Code", " Select WB_Code, WB_Name, WB_Remark From tblWB "},
            {"301", "Weighment Entry", "tblSlip", "Ticket_No", " Select Ticket_No, Vehicle_No, Party_Name, Item_Name, GrossWt, TareWt, GrossDate From tblSlip Where Weighment_No = 1 And Is_Deleted = 0 "}}
        Try
            For i As Integer = 0 To Arr.GetUpperBound(0)
                ' Val turns the key text into a number that is pasted into the count query. An
                ' entry is written only when tblHelp has no row for that FormKey, so rows already
                ' there stay as they are and a second run inserts nothing.
                If clsConnection.RecordExist(" Select Count(*) as Cnt From tblHelp Where FormKey = " & Val(Arr(i, 0)), 3, True) = 0 Then
                    ' The one @FormName parameter fills both FormName and FormCaption. The command
                    ' is built without a connection and handed whole to Excute_SP.
                    Dim Cmd As New SqlClient.SqlCommand(" Insert Into tblHelp (HelpCode, HelpQry, FormKey, FormName, FormCaption, HelpPkNm, HelpTableName, CoCode, YearID, UserID, EntryDate) " &
                                                        " Values (@HelpCode, @HelpQry, @FormKey, @FormName, @FormName, @HelpPkNm, @HelpTableName, @CoCode, @YearID, @UserID, @EntryDate) ")
                    Cmd.CommandType = CommandType.Text
                    ' A new key is drawn for each inserted row and none for the rows that are
                    ' skipped.
                    Cmd.Parameters.AddWithValue("@HelpCode", clsConnection.GetKey("GetKey", 3, True))
                    Cmd.Parameters.AddWithValue("@HelpQry", Arr(i, 4))
                    Cmd.Parameters.AddWithValue("@FormKey", CInt(Arr(i, 0)))
                    Cmd.Parameters.AddWithValue("@FormName", Arr(i, 1))
                    Cmd.Parameters.AddWithValue("@HelpPkNm", Arr(i, 3))
                    Cmd.Parameters.AddWithValue("@HelpTableName", Arr(i, 2))
                    ' CoCode, YearID and UserID are the session's current values, so the entries
                    ' carry the company, year and user of whichever session runs this first.
                    Cmd.Parameters.AddWithValue("@CoCode", CoCode)
                    Cmd.Parameters.AddWithValue("@YearID", YearID)
                    Cmd.Parameters.AddWithValue("@UserID", UserID)
                    ' Now.Date keeps the day and drops the time of day.
                    Cmd.Parameters.AddWithValue("@EntryDate", Now.Date)
                    clsConnection.Excute_SP(Cmd, 3, True)
                End If
            Next
        Catch ex As Exception
            ' An error ends the loop. Rows already inserted stay, and a later run adds only the
            ' ones that are still missing, because of the count check.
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
            ' The read and the update share one connection to the company database, and Using
            ' closes it at the end, on error as well.
            Using Con As New SqlClient.SqlConnection(clsConnection.ConStrComp)
                Con.Open()
                Dim Cmd As New SqlClient.SqlCommand(" Select No_Of_Copy From tblSlip Where Ticket_No = @Ticket_No ", Con)
                Cmd.Parameters.AddWithValue("@Ticket_No", iTicket_No)
                ' Appending an empty string turns a Null result into text that Val reads as 0, so
                ' a ticket with no count, or no row at all, counts as never printed.
                Dim iCopy As Integer = Val(Cmd.ExecuteScalar() & "")
                Cmd = New SqlClient.SqlCommand(" Update tblSlip Set No_Of_Copy = @No_Of_Copy Where Ticket_No = @Ticket_No ", Con)
                ' The stored count rises by one on every call. If 2 is read, 3 is written and the
                ' re-print label is returned.
                Cmd.Parameters.AddWithValue("@No_Of_Copy", iCopy + 1)
                Cmd.Parameters.AddWithValue("@Ticket_No", iTicket_No)
                Cmd.ExecuteNonQuery()
                ' iCopy is the count read before this print. When 0 is read the label stays empty
                ' even though 1 is now stored, and the next call reads 1 and returns the label.
                If iCopy > 0 Then sLable = IIf(sLable_On_Duplicate_Print = "", "Duplicate", sLable_On_Duplicate_Print)
            End Using
        Catch ex As Exception
            ' On error the returned label is empty, the same as for a first print.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return sLable
    End Function

    ''' <summary>
    ''' Sets this session's weight format and decimal point from the local indicator's tblComPort_Setup
    ''' row (INI Local_Indicator_Name), as the com port setup's Select button does.
    ''' </summary>
    Public Sub Get_Weight_Format()
        Try
            ' The indicator is picked by the name stored in this PC's INI, so each PC reads its
            ' own tblComPort_Setup row.
            Dim sName As String = New clsApplicationSetting().INIRead("", sSection_Name, "Local_Indicator_Name", "")
            Dim dt As DataTable = ModSlip_Sql.Get_Table(" Select sChar_Format, Decimal_Point_In_String From tblComPort_Setup Where Comp_Description = @Name ", "@Name", sName)
            ' With no matching row, sFormat and iDecimal_Point both keep the values they already
            ' had.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
            ' An empty sChar_Format keeps the current sFormat, but iDecimal_Point is always
            ' replaced, and becomes 0 when the column is Null.
            If dt.Rows(0)("sChar_Format").ToString <> "" Then sFormat = dt.Rows(0)("sChar_Format").ToString
            iDecimal_Point = Val(dt.Rows(0)("Decimal_Point_In_String") & "")
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one changed setting to the audit trail: the first change of a save opens a tblAudit_Main
    ''' row ('Edited', the form's name) whose code is kept in iAudit_Pk_Main, and each change adds a
    ''' tblAudit_Detail row numbered by iAudit_Sr_No. An unchanged value writes nothing.
    ''' </summary>
    Public Sub Audit_Trail_Save_Setting(ByVal sForm_Name As String, ByVal sSetting_Name As String, ByVal sOld_Value As String, ByVal sNew_Value As String)
        Try
            ' Both sides are turned into text and trimmed, so Nothing and a string of spaces count
            ' as equal, and " 5" equals "5". The rows written below still store the untrimmed
            ' values.
            If Trim(sOld_Value & "") = Trim(sNew_Value & "") Then Exit Sub
            ' An iAudit_Pk_Main of 0 means no main row exists yet for this save. The caller has to
            ' set it back to 0, and iAudit_Sr_No to its first number, before each save, or the
            ' changes join the previous save's main row.
            If iAudit_Pk_Main = 0 Then
                iAudit_Pk_Main = clsConnection.GetKey("GetKey", 3, True)
                ' The key is taken before the insert and kept in iAudit_Pk_Main, so every detail
                ' row of the save carries the same Audit_Code. Key_Code is 0, Audit_Date also
                ' fills EntryDate, and Audit_Time gets the full current time.
                ModSlip_Sql.Execute_Sql(" Insert Into tblAudit_Main( Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode, YearID, UserId, EntryDate ) " &
                                        " Values ( 'Edited', @Form_Name, @Audit_Date, @Audit_Time, 0, @Audit_Code, @CoCode, @YearID, @UserId, @Audit_Date ) ",
                                        "@Form_Name", sForm_Name, "@Audit_Date", Now.Date, "@Audit_Time", Now, "@Audit_Code", iAudit_Pk_Main, "@CoCode", CoCode, "@YearID", YearID, "@UserId", UserID)
            End If
            ModSlip_Sql.Execute_Sql(" Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) Values ( @Sr_No, @Audit_Code, @Field_Name, @Old_Value, @New_Value, '' ) ",
                                    "@Sr_No", iAudit_Sr_No, "@Audit_Code", iAudit_Pk_Main, "@Field_Name", sSetting_Name, "@Old_Value", sOld_Value & "", "@New_Value", sNew_Value & "")
            ' The number rises only after the detail insert succeeds. An error jumps to the Catch,
            ' and the next change reuses the same number.
            iAudit_Sr_No = iAudit_Sr_No + 1
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The tare weighed is checked against the average of the vehicle's earlier tares: more than
    ''' iTare_Tolerance_Diff_Check_WT away from it gives False and the reason in sMsg. A vehicle with no
    ''' earlier tare passes.
    ''' </summary>
    Public Function Check_Avg_Tare_Tolerance(ByVal lTare_Wt As Long, ByVal sVehicle_No As String, ByRef sMsg As String) As Boolean
        Try
            ' IsNull(Is_Deleted, 0) counts rows with no delete flag as live, and TareWt > 0 keeps
            ' slips without a tare out of the average. An aggregate query always returns one row,
            ' so with no matching slips Avg is Null and the check passes.
            Dim Dt As DataTable = ModSlip_Sql.Get_Table(" Select Avg(TareWt) As Avg_Tare From tblSlip Where Vehicle_No = @Vehicle_No And TareWt > 0 And IsNull(Is_Deleted, 0) = 0 ", "@Vehicle_No", sVehicle_No)
            If Dt.Rows.Count = 0 OrElse IsDBNull(Dt.Rows(0)(0)) Then Return True
            ' The average is rounded to whole units, so 10249.6 becomes 10250.
            Dim dAvg_Tare As Double = Math.Round(CDbl(Dt.Rows(0)(0)), 0)
            ' The limit is inclusive. With an average of 10250 and a tolerance of 500, tares from
            ' 9750 to 10750 pass, while 10800 is 550 away and fails.
            If Math.Abs(lTare_Wt - dAvg_Tare) <= iTare_Tolerance_Diff_Check_WT Then Return True
            ' sMsg is written only when the check fails, so a passing call leaves it as the caller
            ' set it.
            sMsg = "Tare Weight " & lTare_Wt & " Is Out Of Tolerance (" & iTare_Tolerance_Diff_Check_WT & ") Of Average Tare Weight " & dAvg_Tare & " For Vehicle " & sVehicle_No & "."
            Return False
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
            ' Any error, a failed query included, lets the tare through.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' The text box suggests the values the query's first column gives (company data base).
    ''' </summary>
    Public Sub Fill_Text_Auto_Complete(ByVal txt As TextBox, ByVal sQry As String)
        Try
            Dim Ds As New DataSet
            ' The query runs against connection 3, and its rows land in a table named tbl in the
            ' DataSet that comes back.
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3, False)
            Dim oList As New AutoCompleteStringCollection
            For Each oRow As DataRow In Ds.Tables("tbl").Rows
                ' Null values are skipped, and repeated values are added each time they occur.
                If Not IsDBNull(oRow(0)) Then oList.Add(oRow(0).ToString)
            Next
            ' Each call replaces the earlier list, so calling again after the data changes
            ' refreshes the suggestions.
            txt.AutoCompleteCustomSource = oList
            ' SuggestAppend both shows the list of matches and completes the typed text in place.
            txt.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txt.AutoCompleteSource = AutoCompleteSource.CustomSource
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fills an in/out type list from tblInOut_Type (InOut_Type shown, InOut_Code stored).
    ''' </summary>
    Public Sub Fill_In_Out_Type(ByRef cmb As ComboBox, ByVal blnAdd_ALL As Boolean, ByVal blnAdd_None As Boolean)
        ' FillCombo_New takes the None flag before the ALL flag, the reverse of this sub's
        ' parameter order, so the two appear here in swapped places.
        clsConnection.FillCombo_New(cmb, "tblInOut_Type", "InOut_Type", "InOut_Code", "", clsConnection.DB.Comp, blnAdd_None, blnAdd_ALL, "InOut_Type")
    End Sub

    ''' <summary>
    ''' Sets the program's variables from the saved settings: tblCompany_Setting (cached by
    ''' FillDsGlobalMaster, read with GetSettingValues) under the keys the System Setting saves them
    ''' with, and this PC's Application_Info.ini keys.
    ''' </summary>
    Public Sub Get_Setting_Variables()
        ' Flags use Val(...) <> 0, so "1" or "2" turns a feature on, while "0", an empty value or
        ' text that does not start with a digit turns it off. Numbers also go through Val, so a
        ' value like "12kg" gives 12.
        Try
            sGross_Label = GetSettingValues("Gross_Label", "Gross")
            sTare_Label = GetSettingValues("Tare_Label", "Tare")
            blnActive_UDF_Field = Val(GetSettingValues("Active_UDF_Field", "0")) <> 0
            blnActive_Essay_Indicator = Val(GetSettingValues("Active_Essay_Indicator", "0")) <> 0
            blnActive_Check_Avg_Tare_Tolerance = Val(GetSettingValues("Active_Check_Avg_Tare_Tolerance", "0")) <> 0
            ' Check_Avg_Tare_Tolerance compares against this value, so a tolerance that was never
            ' saved means 500.
            iTare_Tolerance_Diff_Check_WT = Val(GetSettingValues("Tare_Tolerance_Diff_Check_WT", "500"))
            blnActive_Supplier_Wt_Facility = Val(GetSettingValues("Active_Supp_Wt_Deduction_Facility", "0")) <> 0
            iSupplier_Wt_Deduction_From = Val(GetSettingValues("Supp_Wt_Deduction_From", "0"))
            blnActive_Bardan_Weight_Deduction_Facility = Val(GetSettingValues("Active_Bardan_Weight_Deduction_Facility", "0")) <> 0
            blnActive_Bardan_Qty_Per_Bardan_Wt = Val(GetSettingValues("Active_Bardan_Qty_Per_Bardan_Wt", "0")) <> 0
            sDed_Wt_Format = GetSettingValues("Ded_Wt_Format", "####.00")
            blnActive_Price_And_Amount_Facility = Val(GetSettingValues("Active_Price_And_Amount_Facility", "0")) <> 0
            blnActive_No_Of_Bag_And_Average_Weight_Facility = Val(GetSettingValues("Active_No_Of_Bag_And_Average_Weight_Facility", "0")) <> 0
            blnActive_Second_Weight_Print_in_Same_Paper_Dordarel = Val(GetSettingValues("Active_Second_Weight_Print_in_Same_Paper_Dordarel", "0")) <> 0
            sExport_Report_Name = GetSettingValues("Export_Report_Name", "Company_Customize_Slip_CCTV.rpt")
            ' The export printing type is the name's text after its first dot, as the System Setting sets it on save.
            If InStr(sExport_Report_Name, ".") > 0 Then sExport_Printing_Type = sExport_Report_Name.Split(New Char() {"."c})(1).ToString
            blnActive_Ticket_Export_In_PDF = Val(GetSettingValues("Active_Ticket_Export_In_PDF", "0")) <> 0
            sExport_PDF_File_Path = GetSettingValues("Export_PDF_File_Path", "")
            blnActive_Auto_Store_PDF_File_in_Date_Wise_Folder = Val(GetSettingValues("Active_Auto_Store_PDF_File_in_Date_Wise_Folder", "0")) <> 0
            blnActive_Disable_to_Save_MAC_ID = Val(GetSettingValues("Active_Disable_to_Save_MAC_ID", "0")) <> 0
            bln_Print_Duplicate_Lable_On_Re_Printing = Val(GetSettingValues("Print_Duplicate_Lable_On_Re_Printing", "0")) <> 0
            blnAsk_To_User_For_Print_Another_Copy = Val(GetSettingValues("Ask_To_User_For_Print_Another_Copy", "0")) <> 0
            blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = Val(GetSettingValues("Ask_To_User_For_Print_1st_2nd_Wt_Copy", "0")) <> 0
            blnAsk_To_User_For_Enter_No_Of_Print_Copy = Val(GetSettingValues("Ask_To_User_For_Enter_No_Of_Print_Copy", "0")) <> 0
            iFirst_Wt_Print_No_Of_Copy = Val(GetSettingValues("First_Wt_Print_No_Of_Copy", "1"))
            iSecond_Wt_Print_No_Of_Copy = Val(GetSettingValues("Second_Wt_Print_No_Of_Copy", "1"))
            bln_Ticket_Print_Not_Require = Val(GetSettingValues("Ticket_Print_Not_Require", "0")) <> 0
            bln_Ticket_First_Print_Not_Require = Val(GetSettingValues("Ticket_First_Print_Not_Require", "0")) <> 0
            sPrint_Report_Name = GetSettingValues("Print_Report_Name", "Company_Customize_Slip.rpt")
            bln_Print_User_Name = Val(GetSettingValues("Print_User_Name", "0")) <> 0
            bln_Disable_Password_Protection = Val(GetSettingValues("Disable_Password_Protection", "0")) <> 0
            blnActive_Add_Dummy_Zero = Val(GetSettingValues("Active_Add_Dummy_Zero", "0")) <> 0
            ' With an empty default, Val returns 0 when the key has no value.
            iAdd_Dummy_Zero = Val(GetSettingValues("Add_Dummy_Zero", ""))
            blnActive_Anti_Theft_Facility = Val(GetSettingValues("Active_Anti_Theft_Facility", "0")) <> 0
            iAnti_Theft_Weight_Limit = Val(GetSettingValues("Anti_Theft_Weight_Limit", "2000"))
            blnDisplay_Stable_Reading = Val(GetSettingValues("Display_Stable_Reading", "0")) <> 0
            iDisplay_Stable_Reading_Cycle = Val(GetSettingValues("Display_Stable_Reading_Cycle", "10"))
            bln_Disable_Print_Slip_Massage = Val(GetSettingValues("Disable_Print_Slip_Massage", "0")) <> 0
            bln_Disable_Save_Slip_Massage = Val(GetSettingValues("Disable_Save_Slip_Massage", "0")) <> 0
            iPrinting_Type = Val(GetSettingValues("Printing_Type", "3"))
            iFeedBlank_Line = Val(GetSettingValues("Feed_Blank_Line", "5"))
            sPrinter_Name_FirstWt = GetSettingValues("Printer_Name_FirstWt", "Default")
            sPrinter_Name_SecondWt = GetSettingValues("Printer_Name_SecondWt", "Default")
            bln_Use_Single_Entry_System = Val(GetSettingValues("Use_Single_Entry", "0")) <> 0
            blnActive_Ticket_Navigation_In_Slip_Entry = Val(GetSettingValues("Active_Ticket_Navigation_In_Slip_Entry", "0")) <> 0
            bln_Active_Disable_Geoss_Tare_Selection_Option = Val(GetSettingValues("Active_Disable_Geoss_Tare_Selection_Option", "0")) <> 0
            blnActive_Disable_Gross_Tare_Selection_Option_Second_Wt = Val(GetSettingValues("Active_Disable_Gross_Tare_Selection_Option_Second_Wt", "0")) <> 0
            bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time = Val(GetSettingValues("Active_Auto_Weight_Capture_In_Ticket_Saving_Time", "0")) <> 0
            blnActive_Auto_Delete_Ticket_on_First_Weight = Val(GetSettingValues("Active_Auto_Delete_Ticket_on_First_Weight", "0")) <> 0
            blnIs_Ticket_Complete = Val(GetSettingValues("Is_Ticket_Complete", "0")) <> 0
            blnActive_Calculate_Pieces_From_Weight = Val(GetSettingValues("Active_Calculate_Pieces_From_Weight", "0")) <> 0
            blnActive_Transfer_Slip_Record_From_PC_To_Server = Val(GetSettingValues("Active_Transfer_Slip_Record_From_PC_To_Server", "0")) <> 0
            blnActive_Make_Net_Weight_Always_Positive = Val(GetSettingValues("Active_Make_Net_Weight_Always_Positive", "0")) <> 0
            ' This flag and blnAskForSlipPrint below default to on. Every other flag read here
            ' defaults to off.
            blnActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry = Val(GetSettingValues("Active_Auto_Save_Current_Date_And_Time_In_Slip_Entry", "1")) <> 0
            blnActive_New_Weighment_Start_After_Weight_Zero = Val(GetSettingValues("Active_New_Weighment_Start_After_Weight_Zero", "0")) <> 0
            blnActive_Allow_New_Ticket_Current_Time = Val(GetSettingValues("Active_Allow_New_Ticket_Current_Time", "0")) <> 0
            blnActive_Allow_Only_Vehicle_Number_Format_XX00XX000 = Val(GetSettingValues("Active_Allow_Only_Vehicle_Number_Format_XX00XX000", "0")) <> 0
            blnActive_Ristrict_Vehicle_More_Then_RTO_Weight = Val(GetSettingValues("Active_Ristrict_Vehicle_More_Then_RTO_Weight", "0")) <> 0
            blnSet_New_Password_For_Manual_Weight_Entry = Val(GetSettingValues("Set_New_Password_For_Manual_Weight_Entry", "0")) <> 0
            sNew_Password_For_Manual_Weight_Entry = GetSettingValues("New_Password_For_Manual_Weight_Entry", "")
            bln_Enable_Manual_Tare_Entry = Val(GetSettingValues("Enable_Manual_Tare_Entry", "0")) <> 0
            bln_Default_Gross_Weight_Select_Firat_Time = Val(GetSettingValues("Default_Gross_Weight_Select_Firat_Time", "0")) <> 0
            bln_Allow_Save_Zero_Weight = Val(GetSettingValues("Allow_Save_Zero_Weight", "0")) <> 0
            bln_Select_Tare_Weight_Automatic = Val(GetSettingValues("Select_Tare_Weight_Automatic", "0")) <> 0
            bln_Select_Tare_Weight_From_Product_Master = Val(GetSettingValues("Select_Tare_Weight_From_Product_Master", "0")) <> 0
            bln_Select_Tare_Date_Automatic_From_Vehicle_Master = Val(GetSettingValues("Select_Tare_Date_Automatic_From_Vehicle_Master", "0")) <> 0
            blnActive_Check_Vehicle_Tare_Tolerance = Val(GetSettingValues("Active_Check_Vehicle_Tare_Tolerance", "0")) <> 0
            blnActive_Check_Vehicle_Previous_Weighment_Completed = Val(GetSettingValues("Active_Check_Vehicle_Previous_Weighment_Completed", "0")) <> 0
            bln_Enable_Manual_Gross_Entry = Val(GetSettingValues("Enable_Manual_Gross_Entry", "0")) <> 0
            bln_Set_New_Pass_For_Edit_Delete_Option = Val(GetSettingValues("Set_New_Pass_For_Edit_Delete_Option", "0")) <> 0
            blnAskForSlipPrint = Val(GetSettingValues("chkAskForSlipPrinting", "1")) <> 0
            ' The three passwords are read only while the option is on. With the option off, the
            ' array keeps whatever it held before. Index 0 holds the print password, 1 the edit
            ' password and 2 the delete password.
            If bln_Set_New_Pass_For_Edit_Delete_Option Then
                sPassword_For_Edit_Delete(0) = GetSettingValues("Password_For_Print", "") : sPassword_For_Edit_Delete(1) = GetSettingValues("Password_For_Edit", "") : sPassword_For_Edit_Delete(2) = GetSettingValues("Password_For_Delete", "")
            End If
            blnActive_Delete_Weighment_Entry_Permanently = Val(GetSettingValues("Active_Delete_Weighment_Entry_Permanently", "0")) <> 0
            blnActive_Add_Other_Charges_In_Amount = Val(GetSettingValues("Active_Add_Other_Charges_In_Amount", "0")) <> 0
            blnActive_Generate_Ticket_Referance_No = Val(GetSettingValues("Active_Generate_Ticket_Referance_No", "0")) <> 0
            iReferance_Ticket_No_Generate_On = Val(GetSettingValues("Referance_Ticket_No_Generate_On", "0"))
            iReferance_Ticket_No_Padding_Digit = Val(GetSettingValues("Referance_Ticket_No_Padding_Digit", "0"))
            sReferance_Ticket_No_Perfix = GetSettingValues("Referance_Ticket_No_Perfix", "")
            blnActive_LxBxH_SFT_Calculation = Val(GetSettingValues("Active_LxBxH_SFT_Calculation", "0")) <> 0
            blnActive_Per_For_Bardan_Weight_Deduction_Facility = Val(GetSettingValues("Active_Per_For_Bardan_Weight_Deduction_Facility", "0")) <> 0
            blnActive_Round_Deduction = Val(GetSettingValues("Active_Round_Deduction", "0")) <> 0
            iRound_Deduction_Weight = Val(GetSettingValues("Round_Deduction_Weight", "0"))
            blnActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges = Val(GetSettingValues("Active_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges", "0")) <> 0
            blnActive_Tea_Leaf_Deduction_Rain_Red_Long = Val(GetSettingValues("Active_Tea_Leaf_Deduction_Rain_Red_Long", "0")) <> 0
            blnActive_Weighbridge_Capacity = Val(GetSettingValues("Active_Weighbridge_Capacity", "0")) <> 0
            iWB_Max_Capacity = Val(GetSettingValues("WB_Max_Capacity", "60000"))
            blnDisable_Charge_Field = Val(GetSettingValues("Disable_Charge_Field", "0")) <> 0
            iDed_Default_Per = Val(GetSettingValues("Ded_Default_Per", "0.0"))
            ' Get_Print_No_Of_Copy uses this label and falls back to Duplicate while the label is
            ' empty.
            sLable_On_Duplicate_Print = GetSettingValues("Lable_On_Duplicate_Print", "")
            sLanguage_Font_Name = GetSettingValues("Font_Name", "")
            sLanguage_Font_Size = Val(GetSettingValues("Font_Size", "12"))
            blnActive_Account_Facility = Val(GetSettingValues("Active_Accounting_Facility", "0")) <> 0
            blnActive_InOut_Entry_Facility = Val(GetSettingValues("Active_InOut_Entry_Facility", "0")) <> 0
            blnActive_Axle_WB_Faiclity = Val(GetSettingValues("Active_Axle_WB_Faiclity", "0")) <> 0
            blnActive_Batch_Entry_Facility = Val(GetSettingValues("Active_Batch_Entry_Facility", "0")) <> 0
            blnActive_Multi_Product_Wt_Entry_Facility = Val(GetSettingValues("Active_Multi_Product_Wt_Entry_Facility", "0")) <> 0
            blnActive_Multi_WB_Facility = Val(GetSettingValues("Active_Multi_WB_Facility", "0")) <> 0
            blnActive_Web_Reporting_Facility = Val(GetSettingValues("Active_Web_Reporting_Facility", "0")) <> 0
            blnActive_VPS_Facility = Val(GetSettingValues("Active_VPS_Facility", "0")) <> 0
            blnActive_Metal_Entry_Facility = Val(GetSettingValues("Active_Metal_Entry_Facility", "0")) <> 0
            ' The settings this PC keeps in Application_Info.ini.
            Dim objAppSetting As New clsApplicationSetting
            ' These values come from this PC's INI file rather than from the company settings, so
            ' they can differ from one PC to the next.
            With objAppSetting
                iLanguage_Type = Val(.INIRead("", sSection_Name, "Language_Type", "0"))
                blnActive_Event_Log_Facility_For_This_PC = Val(.INIRead("", sSection_Name, "Active_Event_Log_Facility_For_This_PC", "0")) <> 0
                sWb_ID = .INIRead("", sSection_Name, "Weighbridge_Name", "WB1")
                ' An empty or missing Provide_By falls back to the fixed name, which Set_MDI_Title
                ' then shows. The INI key is read twice, once for the test and once for the value.
                sProvide_By = IIf(.INIRead("", sSection_Name, "Provide_By", "") = "", "ZenmeVo", .INIRead("", sSection_Name, "Provide_By", ""))
                blnActive_Time_Interval = Val(.INIRead("", sSection_Name, "Active_Time_Interval", "0")) <> 0
                blnActive_Second_Weighbridge_Facility = Val(.INIRead("", sSection_Name, "Active_Second_Weighbridge_Facility", "0")) <> 0
                Dim sTime_Interval As String = .INIRead("", sSection_Name, "DtpTimeInterval", "")
                ' A readable date is stored as an eight-digit number, year then month then day, so
                ' later dates give larger numbers. IsDate and CDate read the text with the current
                ' culture, which SetRegionalSetting may have set. Text that is not a date leaves
                ' iTimeInterval unchanged.
                If IsDate(sTime_Interval) Then iTimeInterval = Val(Format(CDate(sTime_Interval), "yyyyMMdd"))
            End With
            objAppSetting = Nothing
            ' The weight file / ERP export settings (ModExp_File).
            Load_Exp_File_Setting()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

End Module
End Namespace
