Namespace ZenmeVo
Module ModLoad

    Public clsIni As New UsrRegister.clsIniFile
    Public Sub Load_Starter()

        ' DATABASE_TYPE 1=ACCESS_DATABSE, 2 = SQL_SERVER_DATABASE
        '---------Read Values of Connection-------------

        If clsIni.iniFileRead(sIniPath) = False Then
            MsgBox(" Datbase Path No Found ")
            End
        End If

        ReportPath = Application.StartupPath & "\Reports\"
        clsComp.pSqlServerNm = clsIni.Server_Name
        clsComp.pSqlMainDbNm = clsIni.Main_DataBase

        clsComp.pSqlUserNm = clsIni.User_Name
        clsComp.pSqlPass = clsIni.Password

        clsComp.pMode = CInt(clsIni.Mode)
        clsComp.pVersion = CStr(clsIni.Version)
        clsComp.pDataBase_Type = CStr(clsIni.DataBase_Type)
        pDataBase_Type = clsIni.DataBase_Type
        clsComp.pAccess_DataBase_Path = clsIni.Access_Db_Path
        clsComp.pAccess_Main_DataBase_Path = clsIni.Access_Main_Db_Path
        ' The ODBC data source the Crystal reports log on to for the program's database (created
        ' below for Access; set up on the machine for SQL Server).
        sDSN_Name = "CustomDSN"
        If clsComp.pDataBase_Type = DataBase_Type.Access Then
        DFStart = "CDate('"
        DFEnd = "')"

        ' These replace the user name and password read from the ini file with the fixed Access
        ' login.
        clsComp.pSqlUserNm = "Admin"
        clsComp.pSqlPass = Access_DB_Pass

        ' Access stores True as -1 and False as 0.
        TrueValue = CStr(-1)
        FalseValue = CStr(0)

        ' This replaces the Access_Db_Path read from the ini file, so the database always comes
        ' from the System\DataBase folder under the program.
        clsComp.pAccess_DataBase_Path = Application.StartupPath & "\System\DataBase\WehingDB.mdb"

        Check_Access_DataBase(clsComp.pAccess_DataBase_Path, clsComp.pAccess_DataBase_Path)
        ConStrSys = GetConnectionString(clsComp.pAccess_DataBase_Path, "")
        ConStrComp = GetConnectionString("", clsComp.pAccess_DataBase_Path)

        CreateAccessDSN("CustomDSN", clsComp.pAccess_DataBase_Path)
        Else
            ' SQL Server: the one database Main_DataBase holds the main and the company tables. On
            ' the first run it is created, with the procedures; the schema code then brings it to
            ' what this build uses and the program's own routines add the default rows.
            DFStart = "'" : DFEnd = "'" : DFTStart = "'" : DFTEnd = "'"
            TrueValue = "1" : FalseValue = "0"
            clsComp.pSqlCompDbNm = clsComp.pSqlMainDbNm
            If Not CheckServerExist(clsComp.pSqlServerNm, clsComp.pSqlUserNm, clsComp.pSqlPass, "Master", clsComp.pMode) Then End
            Dim blnNew_DataBase As Boolean = Not CheckDatabaseExist(clsComp.pSqlServerNm, clsComp.pSqlUserNm, clsComp.pSqlPass, clsComp.pSqlMainDbNm, clsComp.pMode)
            If blnNew_DataBase AndAlso Not CreateDataBase(clsComp.pSqlServerNm, clsComp.pSqlUserNm, clsComp.pSqlPass, clsComp.pSqlMainDbNm, clsComp.pMode) Then End
            ConStrSys = GetConnectionString(clsComp.pSqlServerNm, clsComp.pSqlUserNm, clsComp.pSqlPass, clsComp.pSqlMainDbNm, clsComp.pMode)
            ConStrComp = ConStrSys
            CreateMainDataBaseTable()
            CreateCompanyDataBaseTable()
            Create_Tool_Table()
            Create_Company_Account_Table()
            Create_Party_Type_Table()
            If blnNew_DataBase Then PrepareSqlProcedure()
            ' Default values first: the default menu takes its master captions from tblField_Setting.
            InsertDefaultValue(1, 1)
            Insert_Account_Default_Year()
            InsertDefaultMenu()
            Insert_Default_Value_For_Help(1, 1)
        End If
        'Change the Regional setting of the system
        SetRegionalSetting("dd/MM/yyyy")
        FillDsGlobalMaster()
        ' The field captions and visibility (ModField_Label) the reports and the ticket prints read.
        Get_Lable_Text()

        ' The form registry is built once by the main window (MDI) under key 1, where FormShow and
        ' GetForm read it; the login form runs this again at each Log In.

        clsComp.pCompCode = 1
        clsComp.pCompNm = GetSettingValues("Company_Name", "Demo Company")
        CoCode = 1
        YearID = 1
        clsComp.pCompAdd = " "
        clsComp.pCompAdd2 = ""
        MDI.StatusBar.Items.Item("UserName_St").Text = UserName
        MDI.Text = " Provide By : " & My.Application.Info.CompanyName & "           Version :- 2.11 [" & My.Application.Info.Version.ToString & "]               [ " & clsComp.pCompNm & " ]"
        ' Type 1 shows Access and any other number shows SQL. A non-numeric type makes CDbl throw.
        MDI.StatusBar.Items.Item("DbType").Text = CStr("DBType: " & IIf(CDbl(clsComp.pDataBase_Type) = 1, "Access", "SQL"))
    End Sub

End Module
End Namespace
