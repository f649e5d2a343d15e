' Checks whether tables, views, Oracle sequences, SQL Server databases and an Access database file
' exist, and creates a database, reporting views or a missing Access file when needed. The back
' end is chosen by pDataBase_Type: 0 uses the SQL Server catalog views, 1 uses an OleDb schema
' lookup or a probe query for Access, and 2 uses Oracle dictionary views. Most checks build their
' SQL in the shared sQry and treat a positive RecordExist count as found. When an exception is
' caught, it is logged through ErrorLogWrite and the Boolean result stays at its default of False.
' Create_View relies on Check_View_Name to decide whether to drop each view before recreating it
' on connection type 3.
Imports ZenmeVo.UsrRegister
Imports ZenmeVo.UsrRegister.ModVariable
Imports ZenmeVo.UsrRegister.ModConstant
Imports ZenmeVo.UsrRegister.ModFunction
Imports ZenmeVo.UsrRegister.ModErrorHand
Imports ZenmeVo.UsrRegister.clsConnection
Imports ZenmeVo.CustomControls
Imports System.Reflection
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math


Namespace ZenmeVo
Partial Module ModDataBase


    ''' <summary>
    ''' Returns True when the table exists on the current back end; a pDataBase_Type other than 0, 1
    ''' or 2 falls through every branch and returns False.
    ''' </summary>
    Public Function CheckTableName(ByVal sTableName As String, ByVal ConType As Integer) As Boolean

        Try
            If clsComp.pDataBase_Type = 0 Then

                ' Single quotes are doubled so a name such as O'Brien becomes O''Brien and the
                ' string literal stays closed.
                sQry = " select count(*) as cnt from sys.Tables A Where A.Name = '" & Replace(sTableName, "'", "''") & "'"
                If RecordExist(sQry, ConType, True) > 0 Then
                    CheckTableName = True
                Else
                    CheckTableName = False
                End If

            ElseIf clsComp.pDataBase_Type = 1 Then


                ' The four slots follow the OleDb Tables restriction order (catalog, schema, table
                ' name, table type); only slot 2 is set, so the lookup filters on the table name
                ' alone.
                Dim str(3) As String
                str(2) = sTableName
                Dim dt As DataTable = GetSchema("Tables", str, ConType, True)

                If dt.Rows.Count = 0 Then
                    CheckTableName = False
                Else
                    CheckTableName = True
                End If
                ' The schema table is released once its row count has been read.
                dt.Dispose()

            ElseIf pDataBase_Type = 2 Then
                ' Oracle keeps unquoted identifiers in upper case, so the name is trimmed and
                ' upper-cased; " tblSlip " becomes 'TBLSLIP'.
                sQry = " select Count(1) from all_tables where table_name ='" & UCase(sTableName.Trim().Replace("'", "''")) & "' "
                If RecordExist(sQry, ConType, True) > 0 Then
                    CheckTableName = True
                Else
                    CheckTableName = False
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function


    ''' <summary>
    ''' Returns True when a view with this name exists; the check for each back end is independent
    ''' of the others.
    ''' </summary>
    Public Function Check_View_Name(ByVal sViewName As String, ByVal ConType As Integer) As Boolean

        Try
            If clsComp.pDataBase_Type = 0 Then
                sQry = " select count(*) as cnt from sys.Views A Where A.Name = '" & Replace(sViewName, "'", "''") & "'"
                If RecordExist(sQry, ConType, True) > 0 Then
                    Check_View_Name = True
                Else
                    Check_View_Name = False
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                ' ALL_OBJECTS is matched by name only, so any object type with that upper-cased
                ' name counts as a hit.
                sQry = " select count(*) as cnt from ALL_OBJECTS  where OBJECT_NAME = '" & UCase(Replace(sViewName, "'", "''")) & "'"
                If RecordExist(sQry, ConType, True) > 0 Then
                    Check_View_Name = True
                Else
                    Check_View_Name = False
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' Access has no catalog query here, so the view is probed by selecting from it; if
                ' the probe throws, the inner empty catch keeps the result False and nothing is
                ' logged.
                Try
                    Check_View_Name = False
                    sQry = " select *  from " & sViewName & " "
                    ' A positive value from RecordExist_For_Access_View is the only case that
                    ' reports the view as present.
                    If RecordExist_For_Access_View(sQry, ConType, True) > 0 Then
                        Check_View_Name = True
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function


    ''' <summary>
    ''' Acts only when pDataBase_Type is 2; user_sequences limits the search to the connected user's
    ''' schema, and other back ends return False.
    ''' </summary>
    Public Function check_Oracle_Sequence(ByVal sSequenceName As String, ByVal ConType As Integer) As Boolean
        Try
            If pDataBase_Type = 2 Then
                sQry = " select count(*)  from user_sequences where sequence_name = '" & UCase(sSequenceName.Trim().Replace("'", "''")) & "' "
                If RecordExist(sQry, ConType, True) > 0 Then
                    check_Oracle_Sequence = True
                Else
                    check_Oracle_Sequence = False
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function


    ''' <summary>
    ''' Works on connection type 1 and returns True both when the database already exists and when
    ''' the CREATE statement succeeds.
    ''' </summary>
    Public Function CreateDataBase(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean

        Try
            Dim rsTemp As New DataSet

            CreateDataBase = False
            ' SysDatabases holds one row per database on the server, so any row means the name is
            ' already taken.
            sQry = "Select * from SysDatabases Where name='" & sDBaseName.Trim.Replace("'", "''") & "'"
            rsTemp = FillDataSet(sQry, 1, True)
            If rsTemp.Tables(0).Rows.Count > 0 Then
                CreateDataBase = True
                Exit Function
            End If

            rsTemp = Nothing

            'Create Database 
            sQry = "Create Database [" & Trim(sDBaseName).Replace("]", "]]") & "]"

            ' The name is wrapped in brackets with each ] doubled, so a]b becomes [a]]b]; the
            ' result becomes True only when the execute call returns True.
            If Not ExicuteNoneQueryWithoutTransection(sQry, 1, True) Then
            Else
                CreateDataBase = True
            End If


        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the shared ConStrMaster against the Master database as a side effect, so later code
    ''' reading it sees this server; a failed connection shows a message box, and exceptions are
    ''' swallowed without logging.
    ''' </summary>
    Public Function CheckServerExist(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean

        Try
            Dim rsTemp As New DataSet

            CheckServerExist = False

            'Set Connection String
            ConStrMaster = GetConnectionString(sServerName, sUID, sPWD, "Master", sMode)

            'Open Connection
            If Not CheckConnection(ConStrMaster) Then
                MsgBox("Could Not Connect to Server " & sServerName, vbOKOnly)
                Exit Function
            Else
                CheckServerExist = True
            End If


        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Checks the connection first so an unreachable server stops with a message before the
    ''' SysDatabases query runs on connection type 1.
    ''' </summary>
    Public Function CheckDatabaseExist(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean

        Try
            Dim rsTemp As New DataSet

            CheckDatabaseExist = False

            'Set Connection String
            ConStrMaster = GetConnectionString(sServerName, sUID, sPWD, "Master", sMode)

            'Open Connection
            If Not CheckConnection(ConStrMaster) Then
                MsgBox("Could Not Connect to Server " & sServerName, vbOKOnly)
                Exit Function
            End If

            sQry = "Select * from SysDatabases Where name='" & sDBaseName.Trim.Replace("'", "''") & "'"
            rsTemp = FillDataSet(sQry, 1, True)

            ' No matching row leaves the result at its initial False.
            If rsTemp.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If

            rsTemp = Nothing
            CheckDatabaseExist = True

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function

    ''' <summary>
    ''' Ensures the Access database file exists, copying a template into place on first use; returns
    ''' True whether the file was already there or was just created.
    ''' </summary>
    Public Function [Check_Access_DataBase](ByVal pAccess_Main_DataBase_Path As String, ByVal pAccess_DataBase_Path As String) As Boolean
        Check_Access_DataBase = False

        Try

            Dim sTmpPath As String = ""
            ' Keeps everything up to and including the last backslash; for C:\Data\WB.mdb InStrRev
            ' returns 8 and the folder is C:\Data\. A path with no backslash gives an empty
            ' folder, CreateDirectory throws, and the error is logged with a False result.
            sTmpPath = pAccess_DataBase_Path.Substring(0, InStrRev(pAccess_DataBase_Path, "\", Len(pAccess_DataBase_Path), CompareMethod.Text))
            If Not System.IO.Directory.Exists(sTmpPath) Then
                System.IO.Directory.CreateDirectory(sTmpPath)
            End If


            ' The template is copied from the Script folder under the startup path only when the
            ' target file is missing, so an existing database is never overwritten.
            If Not System.IO.File.Exists(pAccess_DataBase_Path) Then
                'Copy File 
                System.IO.File.Copy(Application.StartupPath + "\Script\Bank WeighingDB.mdb", pAccess_DataBase_Path)

                Dim ClsNewAppSetting As New clsApplicationSetting
                ' Sets Application_Initialize to 1 in the section named by sSection_Name once a
                ' fresh database file has been copied in.
                ClsNewAppSetting.INIWrite("", sSection_Name, "Application_Initialize", "1")
                ClsNewAppSetting = Nothing

                MsgBox("System Created Data Base Successfully.")
            End If

            Check_Access_DataBase = True

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function

    ''' <summary>
    ''' The local sQry shadows the shared one, so Check_View_Name overwriting the shared variable
    ''' cannot disturb the statement built here; the result is True only if all three
    ''' drop-and-create steps finish without an exception.
    ''' </summary>
    Public Function [Create_View]() As Boolean
        Dim sQry As String = ""
        Try
            ' Each view is dropped first when present because CREATE VIEW fails if the name
            ' already exists; the drop-then-create order refreshes the definition.
            If Check_View_Name("Party_Master", 3) Then
                sQry = " Drop View Party_Master "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
            ' Bracketed aliases with spaces give the view user-facing column headings over
            ' tblParty_Master.
            sQry = " Create View Party_Master AS SELECT Party_Name As [Party Name], PartyFirstName As [First Name], PartyMidName As [Midle Name], PartyLastName as [Last Name], Party_Code_No as [Party Code No.],  Party_Add1 as [Party Add], Party_City as [City], Party_Phone as [Phone], Party_Mobile as [Mobile], Party_Vat_No as [Vat No] FROM tblParty_Master "
            clsConnection.ExicuteNoneQuery(sQry, 3, True)

            If Check_View_Name("Item_Master", 3) Then
                sQry = " Drop View Item_Master "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If

            sQry = " Create View Item_Master AS Select Item_Name As [Item Name], Item_Code_No as [Item Code No], Item_Unit as [Unit], itemPrise as [Prise], Item_Max_Qty as [Max Qty], Item_Min_Qty as [Min Qty] From tblItem_Master "
            clsConnection.ExicuteNoneQuery(sQry, 3, True)

            If Check_View_Name("Slip_Transaction", 3) Then
                sQry = " Drop View Slip_Transaction "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)

            End If
            ' Unlike the other two views, this one exposes the tblSlip columns under their stored
            ' names without aliases.
            sQry = " Create View Slip_Transaction AS SELECT Ticket_No, Vehicle_No, Charges, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, PaymentMode, Party_Name, Item_Name, Field01_Name,  Field03_Name, Field02_Name, Pcs, Field04_Name, Field05_Name, Field06_Name FROM tblSlip "
            clsConnection.ExicuteNoneQuery(sQry, 3, True)
            Create_View = True

        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, MethodBase.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Function

    ''' <summary>
    ''' Delegates to ModFunction.ImportHelpEntry; any exception is swallowed with no logging or
    ''' message.
    ''' </summary>
    Public Sub Insert_Default_Value_For_Help(ByVal iCoCode As Integer, ByVal iYearID As Integer)
        Try

            ModFunction.ImportHelpEntry()



        Catch ex As Exception
        End Try
    End Sub

End Module

End Namespace
