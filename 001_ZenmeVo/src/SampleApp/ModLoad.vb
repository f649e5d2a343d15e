Namespace SampleApp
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
        clsComp.pAccess_DataBase_Path = clsIni.Access_Db_Path
        clsComp.pAccess_Main_DataBase_Path = clsIni.Access_Main_Db_Path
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
        'Change the Regional setting of the system
        SetRegionalSetting("dd/MM/yyyy")
        FillDsGlobalMaster()

        StartMainFillForm(301)

        clsComp.pCompCode = 1
        clsComp.pCompNm = GetSettingValues("Company_Name", "Demo Company")
        CoCode = 1
        YearID = 1
        clsComp.pCompAdd = " "
        clsComp.pCompAdd2 = ""
        FrmSlipEntry.StatusBar.Items.Item("UserName_St").Text = UserName
        FrmSlipEntry.Text = " Provide By : " & My.Application.Info.CompanyName & "           Version :- 2.11 [" & My.Application.Info.Version.ToString & "]               [ " & clsComp.pCompNm & " ]"
        ' Type 1 shows Access and any other number shows SQL. A non-numeric type makes CDbl throw.
        FrmSlipEntry.StatusBar.Items.Item("DbType").Text = CStr("DBType: " & IIf(CDbl(clsComp.pDataBase_Type) = 1, "Access", "SQL"))
    End Sub

End Module
End Namespace
