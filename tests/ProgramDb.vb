Imports System.IO

''' <summary>
''' Fixture code shared by the test classes whose tests read and write the company database: the
''' program's own start (ModLoad.Load_Starter) on a copy of the program files with a database of
''' its own on the SQL Server stand-in, which gives the connection strings, schema and default data.
''' Set up as My.Application's Startup does (company 1, year 1) with the paths on the program copy.
''' </summary>
Public Module ProgramDb
    Private sDir As String = ""

    Public Function Start_Program_Database() As String
        If sDir <> "" Then Return sDir
        Dim sDataBase As String = "WB_Test_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        sDir = Path.Combine(Path.GetTempPath(), sDataBase)
        Directory.CreateDirectory(Path.Combine(sDir, "Script"))
        For Each f As String In Directory.GetFiles(TestContext.CurrentContext.TestDirectory)
            File.Copy(f, Path.Combine(sDir, Path.GetFileName(f)))
        Next
        For Each f As String In Directory.GetFiles(Path.Combine(TestContext.CurrentContext.TestDirectory, "Script"))
            File.Copy(f, Path.Combine(sDir, "Script", Path.GetFileName(f)))
        Next
        Dim sIni As String = Path.Combine(sDir, "IniAsset.xml")
        File.WriteAllText(sIni, File.ReadAllText(sIni).Replace("<DataBase>WeighingDB</DataBase>", "<DataBase>" & sDataBase & "</DataBase>"))
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.sSection_Name = "WB_2_11"
        UsrRegister.ModVariable.sSection_Name_DEV = "WB_2_11"
        UsrRegister.ModVariable.CoCode = 1
        UsrRegister.ModVariable.YearID = 1
        ZenmeVo.ModVariable.sIniPath = sIni
        ' The first-run code reads Script\*.sql beside the running program (Application.StartupPath),
        ' which in the test process is NUnit's agent folder, not the program copy: they are put there.
        Dim sScript As String = Path.Combine(Windows.Forms.Application.StartupPath, "Script")
        Directory.CreateDirectory(sScript)
        For Each f As String In Directory.GetFiles(Path.Combine(sDir, "Script"))
            File.Copy(f, Path.Combine(sScript, Path.GetFileName(f)), True)
        Next
        ZenmeVo.ModLoad.Load_Starter()
        ZenmeVo.ModVariable.ReportPath = Path.Combine(sDir, "Reports") & Path.DirectorySeparatorChar
        Return sDir
    End Function

    ''' <summary>Runs a statement on the company database.</summary>
    Public Sub Execute(ByVal sQry As String)
        Using Con As New SqlClient.SqlConnection(UsrRegister.clsConnection.ConStrComp), Cmd As New SqlClient.SqlCommand(sQry, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The first value of a query on the company database.</summary>
    Public Function Scalar(ByVal sQry As String) As Object
        Using Con As New SqlClient.SqlConnection(UsrRegister.clsConnection.ConStrComp), Cmd As New SqlClient.SqlCommand(sQry, Con)
            Con.Open()
            Return Cmd.ExecuteScalar()
        End Using
    End Function
End Module
