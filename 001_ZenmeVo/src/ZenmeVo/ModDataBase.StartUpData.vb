' Seeds a new company and year with default rows, installs stored procedures from script files,
' and adds missing table columns for MS SQL, Access or Oracle. InsertDefaultValue checks each
' table for an existing row before it inserts, so running it again only fills gaps. On Oracle it
' needs the GETKEY procedure, which PrepareSqlProcedure creates by running GetKey.sql through
' Execute_SqlProcedure, so the procedures have to be prepared before defaults are seeded.
' CheckField is the column-upgrade helper and picks its lookup query and type mapping by database
' type.
Imports UsrRegister
Imports UsrRegister.ModErrorHand
Imports UsrRegister.ModMain
Imports UsrRegister.ModVariable
Namespace ZenmeVo
Partial Module ModDataBase
#Region "Start Up Data"

    ''' <summary>
    ''' Every insert is guarded by a count query, so existing rows are never duplicated or
    ''' overwritten. The steps are not wrapped in a transaction here, so a failure part way leaves
    ''' the earlier inserts in place, and the exception is only logged.
    ''' </summary>
    Public Sub InsertDefaultValue(ByVal iCoCode As Integer, ByVal iYearID As Integer)
       
        ' Field and port rows below take their keys from clsConnection.GetKey("GetKey"). On Oracle
        ' the whole seeding is skipped when the GETKEY procedure is not yet in USER_OBJECTS.
        If clsComp.pDataBase_Type = DataBaseType.Oracle Then
            If clsConnection.RecordExist(" SELECT count(*) FROM USER_OBJECTS  WHERE object_type = 'PROCEDURE' AND object_name = 'GETKEY'", 3, True) = 0 Then
                Exit Sub
            End If

        End If
        Dim strQuery As String

        Try

            ' tblKey gets a starting row with iKey 2500 only when the table is empty, so a key
            ' counter that is already in use is left alone.
            sQry = " Select Count(*) as cnt From tblKey"
            If clsConnection.RecordExist(sQry, 3, True) = 0 Then
                sQry = " insert into tblKey (iKey) Values(2500)"
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If


            Dim iUsercode As Integer
            ' The code filter uses the module-level CoCode, while the inserted row stores the
            ' iCoCode parameter.
            iUsercode = clsConnection.GetMaxCode("UsrCode", "tblUser_Master", "CoCode = " & CoCode, 3)
            ' The existence check matches on UsrName alone, not on company or year, so one Admin
            ' row in any company prevents another.
            If clsConnection.RecordExist("Select count(*) as Cnt From tblUser_Master where UsrName = 'Admin' ", 3, True) = 0 Then
                strQuery = "Insert Into tblUser_Master(UsrCode, UserId,UsrName,UsrPassword,UsrType,  Active_Edit, Active_Delete, Active_Print, Active_Right_User_Wise, Active_Manual_Weight_Entry, Block_User,   CoCode, YearID, EntryDate) Values " & _
                              " (" & iUsercode & ", 1 ,'Admin', '', 0,  1, 1, 1, 1, 1, 0,   " & iCoCode & ", " & iYearID & "," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If

            ' The max code is read again after the possible Admin insert, so the EndAdmin lookup
            ' reflects that new row.
            iUsercode = clsConnection.GetMaxCode("UsrCode", "tblUser_Master", "CoCode = " & CoCode, 3)
            If clsConnection.RecordExist("Select count(*) as Cnt From tblUser_Master where UsrName = 'EndAdmin' ", 3, True) = 0 Then
                strQuery = "Insert Into tblUser_Master(UsrCode, UserId,UsrName,UsrPassword,UsrType,  Active_Edit, Active_Delete, Active_Print, Active_Right_User_Wise,  Active_Manual_Weight_Entry, Block_User,   CoCode, YearID, EntryDate) Values " & _
                              " (" & iUsercode & ", 2, 'EndAdmin', 'ENDADMIN_PASSWORD', 0,  1, 1, 1, 1, 1, 0,  " & iCoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If

            ' iSrNo goes up after every field block, whether or not that row was inserted, so each
            ' field keeps a fixed display position. Party_Name is 1, Supplier_Name 2, Vehicle_No
            ' 3, Item_Name 4, Charges 5, Field01_Name to Field03_Name 6 to 8, Pcs 9, and
            ' Field04_Name to Field06_Name 10 to 12.
            Dim iSrNo As Int16 = 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Party_Name' ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Party_Name','Party_Name'," & TrueValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If

            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Supplier_Name' ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Supplier_Name','Supplier_Name'," & TrueValue & "," & FalseValue & ", " & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Vehicle_No' ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "','" & iSrNo & "', 'Vehicle_No','Vehicle_No'," & TrueValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Item_Name'", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code,SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "','" & iSrNo & "', 'Item_Name','Item_Name'," & TrueValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            ' Charges and every field after it are inserted with IsVisible set to FalseValue, so
            ' they start hidden.
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Charges' ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "','" & iSrNo & "', 'Charges','Charges'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field01_Name') ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Field01_Name','Field01_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field02_Name') ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Field02_Name','Field02_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field03_Name') ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Field03_Name','Field03_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where Field_Name = 'Pcs' ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Pcs','Pcs'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field04_Name') ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "','" & iSrNo & "', 'Field04_Name','Field04_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field05_Name')", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code,SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Field05_Name','Field05_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If
            iSrNo = iSrNo + 1
            If clsConnection.RecordExist("Select count(*) as Cnt From tblField_Setting Where (Field_Name = 'Field06_Name') ", 3, True) = 0 Then
                strQuery = "Insert Into tblField_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, IsCheck_From_Master, CoCode, YearID, EntryDate) Values " & _
                              " ('" & clsConnection.GetKey("GetKey", 3, True) & "', '" & iSrNo & "', 'Field06_Name','Field06_Name'," & FalseValue & "," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)
            End If

            ' The port setup is seeded only when tblComPort_Setup has no rows at all, for any
            ' company, and then exactly one selected default row is written.
            Dim ComPort_Setup_Code As Long = 0
            If clsConnection.RecordExist("Select count(*) as Cnt From tblComPort_Setup ", 3, True) = 0 Then
                ComPort_Setup_Code = clsConnection.GetKey("GetKey", 3, True)
                strQuery = "Insert Into tblComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                              " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected, Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                              " Start_Char, Company_Type, Parity, StopBits, Flow_Control, TM_Interval," & _
                              " Indicator_Type, Indicator_Port, Indicator_IP, Is_Reverse_String, " & _
                              "  IP_User_Name, Dtr_Enable, CoCode, YearID, UserID, EntryDate) Values " & _
                              " (" & ComPort_Setup_Code & ", 'COM1', '2400',8, 10, 2, 7,'#######', 1," & TrueValue & ", 0, 0," & FalseValue & ", 'IT Kit', 1, '', 0, 0, 1, 0, 100, 0, 0, '192.168.1.100', " & _
                              " " & FalseValue & ", '', " & FalseValue & ", " & CoCode & ", " & iYearID & ", " & UserID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(strQuery, 3, True)

            End If
            
        Catch ex As Exception
            ' Any failure ends the remaining seeding steps. The method name, type, message and
            ' source are logged and nothing is rethrown.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)

        End Try

    End Sub

#End Region

#Region "SQL Store Proc"
    ''' <summary>
    ''' Script paths are taken relative to the executable's folder under Script. GetKey.sql and
    ''' Get_Max_Ticket_No.sql are always attempted, and the InOut script only when it exists.
    ''' </summary>
    Public Sub PrepareSqlProcedure()
        On Error GoTo L0
        sQry = Application.StartupPath + "\Script\GetKey.sql"
        ' Execute_SqlProcedure has its own On Error handler, so an error inside it, such as a
        ' missing script file, is logged there and does not reach L0. In that case this method
        ' goes on to the next script.
        Execute_SqlProcedure(sQry)


        sQry = Application.StartupPath + "\Script\Get_Max_Ticket_No.sql"
        Execute_SqlProcedure(sQry)

        sQry = Application.StartupPath + "\Script\Get_Max_InOut_Ticket_No.sql"

        If System.IO.File.Exists(sQry) = True Then
            Execute_SqlProcedure(sQry)
        End If
        Exit Sub
L0:
        ' Only errors raised directly in this method reach this point, and they are shown to the
        ' user in a message box rather than logged.
        MsgBox("Error In Create Procedure " & vbCrLf & Err.Description, MsgBoxStyle.Information, "BasDatabase")
    End Sub

    ''' <summary>
    ''' Reads a whole script file and runs it batch by batch on connection type 3.
    ''' </summary>
    Private Sub Execute_SqlProcedure(ByVal sPath As String)
        Dim FileName As String
        Dim fnum As Short
        Dim TextLine As String
        Dim strComQry() As String
        Dim i As Short

        On Error GoTo L0

        FileName = sPath
        ' FreeFile supplies an unused file number for the legacy FileOpen, LineInput and EOF
        ' calls.
        fnum = FreeFile()
        FileOpen(fnum, FileName, OpenMode.Input)

        ' The script is read line by line until the end of the file.
        TextLine = ""
        Do While Not EOF(fnum)
            ' LineInput drops the line ending, so vbCrLf is appended to keep lines apart. Without
            ' it, the last token of one line would run into the first token of the next.
            TextLine = TextLine & LineInput(fnum) & vbCrLf
        Loop
        FileClose(fnum)
        ' Split is case-sensitive and matches "GO" anywhere in the text, not only on a line by
        ' itself. A script with N separators gives N+1 parts, including any empty text after the
        ' final GO.
        strComQry = Split(TextLine, "GO")

        For i = 0 To UBound(strComQry)
            ' DoEvents lets the UI process messages between batches while a long script runs.
            Application.DoEvents()
            ' The result of each batch is ignored, so a failed batch does not stop the ones after
            ' it.
            If clsConnection.ExicuteNoneQuery(strComQry(i), 3, True) = False Then
            End If
        Next
        Exit Sub
L0:
        ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, Err.Description)
    End Sub
#End Region

#Region "Check New Fields"

    ''' <summary>
    ''' Adds FldName to TableName only when the column is not already there, so repeated calls at
    ''' startup are harmless. FieldType is written in Access-style names and is translated only on
    ''' the MS SQL branch. ConType defaults to 3, the same connection type used elsewhere in this
    ''' module.
    ''' </summary>
    Public Sub CheckField(ByVal FldName As String, ByVal FieldType As String, ByVal TableName As String, Optional ByVal ConType As Integer = 3)
        Dim strGetQuery As String
        Dim TMS As String
        Dim TblData As System.Data.DataSet
        Dim Found As Boolean
        Try
            If clsComp.pDataBase_Type = DataBaseType.MsSQL Then
                ' Counts columns of user table TableName that have the name FldName. A left join
                ' with a filter on B.name still returns 0 when the table or the column is missing.
                strGetQuery = " select Count(B.Name) as cnt " & _
                              " from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id " & _
                              "  where A.type = 'u' and A.name = '" & TableName.Trim.Replace("'", "''") & "' and B.name = '" & FldName.Trim.Replace("'", "''") & "' "
                If clsConnection.RecordExist(strGetQuery, ConType, True) = 0 Then

                    ' Access-style type names map to SQL Server types. YesNo becomes a non-null
                    ' Bit defaulting to 0, Double becomes Float, Single becomes Real, Integer
                    ' becomes SmallInt, and any other string passes through unchanged.
                    If FieldType = "YesNo" Then
                        FieldType = "Bit NOT NULL DEFAULT 0"
                    ElseIf InStr(FieldType, "Text") <> 0 Then
                        ' Any type containing "Text" is reduced to its digits. For example,
                        ' "Text(50)" becomes "(50)", then "50", then VarChar(50).
                        TMS = Replace(FieldType, "Text", "")
                        TMS = Replace(TMS, "(", "")
                        TMS = Replace(TMS, ")", "")
                        FieldType = "VarChar(" & Val(TMS) & ")"
                    ElseIf FieldType = "Double" Then
                        FieldType = "Float"
                    ElseIf FieldType = "Single" Then
                        FieldType = "Real"
                    ElseIf FieldType = "Integer" Then
                        FieldType = "SmallInt"
                    End If
                    strGetQuery = "Alter Table " & TableName & " Add " & FldName & " " & FieldType
                    clsConnection.ExicuteNoneQuery(strGetQuery, ConType, True)

                End If
            ElseIf clsComp.pDataBase_Type = DataBaseType.MsAccess Then

                ' Access has no catalog query here, so every row of the table is loaded just to
                ' read its column names from the schema.
                strGetQuery = " Select * From " & TableName & " "

                TblData = New System.Data.DataSet
                TblData = clsConnection.FillDataTable(strGetQuery, "tbl", TblData, ConType, True)
                If TblData.Tables(0).Columns.Count > 0 Then
                    For C As Integer = 0 To TblData.Tables(0).Columns.Count - 1
                        ' Column names are compared in upper case, so "custname" matches an
                        ' existing "CustName" column.
                        If UCase(FldName) = UCase(TblData.Tables(0).Columns.Item(C).ColumnName.ToString) Then
                            Found = True
                            Exit For
                        End If
                    Next
                End If
                ' Found stays False if the loop ends without a match or the table has no columns,
                ' and then the column is added with FieldType unchanged.
                If Not Found = True Then
                    strGetQuery = "Alter Table " & TableName & " Add " & FldName & " " & FieldType
                    clsConnection.ExicuteNoneQuery(strGetQuery, ConType, True)
                End If
                TblData = Nothing
            ElseIf UsrRegister.ModVariable.pDataBase_Type = DataBaseType.Oracle Then

                ' Oracle stores unquoted identifiers in upper case, so both names are upper-cased
                ' and trimmed before they are matched against USER_TAB_COLUMNS.
                strGetQuery = " SELECT  count(*) FROM USER_TAB_COLUMNS " & _
                           " WHERE   TABLE_NAME = '" & UCase(TableName.Trim).Replace("'", "''") & "' " & _
                              " AND COLUMN_NAME = '" & UCase(FldName.Trim).Replace("'", "''") & "' "

                If clsConnection.RecordExist(strGetQuery, ConType, True) = 0 Then
                    ' FieldType is used as given, so Oracle callers must pass a native Oracle
                    ' type.
                    strGetQuery = "Alter Table " & UCase(TableName.Trim) & " Add " & UCase(FldName.Trim) & " " & FieldType
                    clsConnection.ExicuteNoneQuery(strGetQuery, ConType, True)
                End If

            End If
        Catch ex As Exception
            ' Failures are logged and swallowed, so a column that could not be added is only
            ' visible in the error log.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

#End Region

End Module

End Namespace
