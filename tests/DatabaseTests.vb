Imports System.IO
Imports UsrRegister

''' <summary>
''' Database: UsrRegister.clsConnection on the company database that the program's own start
''' (ProgramDb, ModLoad.Load_Starter) makes on the SQL Server stand-in (stubs/SqlServer), and the
''' INI settings through clsApplicationSetting (kernel32 profile stand-in).
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DatabaseTests

    ''' <summary>
    ''' Runs once for the whole fixture, so tblDb_Test and every row the tests insert stay in place
    ''' from one test to the next. That is why Failing_Batch_Leaves_Nothing_Behind compares against
    ''' a count taken first rather than a fixed number.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Start_Values()
        ProgramDb.Start_Program_Database()
        clsConnection.ExicuteNoneQuery("Create Table tblDb_Test (iCode int, sName nvarchar(50))", 3, False)
    End Sub

    <Test>
    Public Sub Rows_Written_Are_Read_Counted_And_Numbered()
        ' Both inserts go in as one batch, separated by a semicolon, in a single call, and the
        ' call returns True.
        Assert.That(clsConnection.ExicuteNoneQuery("Insert Into tblDb_Test (iCode, sName) Values (4, 'Wheat'); Insert Into tblDb_Test (iCode, sName) Values (9, 'Rice')", 3, False), [Is].True)
        Dim Ds As DataSet = clsConnection.FillDataTable("Select iCode, sName From tblDb_Test Order By iCode", "tblDb_Test", New DataSet, 3, False)
        Assert.That(Ds.Tables("tblDb_Test").Rows.Count, [Is].EqualTo(2))
        ' With Order By iCode, Rows(0) is iCode 4 and Rows(1) is iCode 9, so the second row is
        ' 'Rice'.
        Assert.That(Ds.Tables("tblDb_Test").Rows(1)("sName"), [Is].EqualTo("Rice"))
        Assert.That(clsConnection.RecordExist("Select Count(*) From tblDb_Test Where sName = 'Wheat'", 3, False), [Is].EqualTo(1))
        ' GetMaxCode gives the highest value plus one. The highest iCode is 9, so the result is
        ' 10. With the filter iCode < 5 only 4 is left, so the result is 5.
        Assert.That(clsConnection.GetMaxCode("iCode", "tblDb_Test"), [Is].EqualTo(10))
        Assert.That(clsConnection.GetMaxCode("iCode", "tblDb_Test", "iCode < 5"), [Is].EqualTo(5))
    End Sub

    <Test>
    Public Sub Failing_Batch_Leaves_Nothing_Behind()
        Dim iBefore As Integer = clsConnection.RecordExist("Select Count(*) From tblDb_Test", 3, False)
        ' The second statement names a table that does not exist. The False result and the
        ' unchanged count show the first insert is not kept either.
        Assert.That(clsConnection.ExicuteNoneQuery("Insert Into tblDb_Test (iCode, sName) Values (20, 'Maize'); Insert Into tblNo_Such_Table (iCode) Values (1)", 3, False), [Is].False)
        Assert.That(clsConnection.RecordExist("Select Count(*) From tblDb_Test", 3, False), [Is].EqualTo(iBefore))
        ' RecordExist gives -1 when its query fails, here because the table is missing.
        Assert.That(clsConnection.RecordExist("Select Count(*) From tblNo_Such_Table", 3, False), [Is].EqualTo(-1))
    End Sub

    <Test>
    Public Sub GetKey_Gives_A_New_Key_Each_Call()
        Dim nFirst As Long = clsConnection.GetKey("GetKey", 3, False)
        Assert.That(nFirst, [Is].GreaterThan(0))
        ' Two calls with the same name give keys that are one apart.
        Assert.That(clsConnection.GetKey("GetKey", 3, False), [Is].EqualTo(nFirst + 1))
    End Sub

    <Test>
    Public Sub Second_Start_Reuses_The_Schema_And_Its_Rows()
        clsConnection.ExicuteNoneQuery("Insert Into tblDb_Test (iCode, sName) Values (30, 'Kept')", 3, False)
        ' Load_Starter runs the program start again on the database that already exists, and the
        ' row inserted just before is still there afterwards.
        ZenmeVo.ModLoad.Load_Starter()
        Assert.That(clsConnection.RecordExist("Select Count(*) From tblDb_Test Where sName = 'Kept'", 3, False), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Ini_Value_Written_Is_Read_Back()
        Dim oSetting As New clsApplicationSetting
        Dim sIni As String = Path.Combine(ModVariable.Setting_Folder_Path, "Db_Test.ini")
        oSetting.INIWrite(sIni, "WB_Test", "Printer_Name", "PDF")
        Assert.That(oSetting.INIRead(sIni, "WB_Test", "Printer_Name", "None"), [Is].EqualTo("PDF"))
        ' A key that is absent returns the default passed in, here "None".
        Assert.That(oSetting.INIRead(sIni, "WB_Test", "No_Such_Key", "None"), [Is].EqualTo("None"))
    End Sub
End Class
