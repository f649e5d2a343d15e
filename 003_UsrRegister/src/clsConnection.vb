Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Management
Imports System.Xml

''' <summary>
''' Every method here is Shared, so callers use the class without an instance. ConType chooses which
''' stored connection string a call uses, and pDataBase_Type chooses the back end: 0 is SQL Server,
''' 1 is Access and 2 is Oracle. Most dispatchers create a fresh connector object for that back end,
''' hand it the query and the chosen string, and drop it afterwards. Most failures are caught and
''' passed to ErrorLogWrite, and the method then returns its default result instead of throwing.
''' </summary>
Public Class clsConnection

    ''' <summary>
    ''' The values line up with the integer ConType the dispatchers test. 1 selects ConStrMaster, 2
    ''' selects ConStrSys, and any other value selects ConStrComp. So DB.None (0) also ends up on
    ''' ConStrComp rather than on no connection.
    ''' </summary>
    Public Enum DB
        None = 0
        Mater = 1
        Sys = 2
        ''' <summary>
        ''' Comp is 3, the same as the default ConType of the integer overloads. Leaving ConType out
        ''' and passing DB.Comp therefore reach the same ConStrComp string.
        ''' </summary>
        Comp = 3
        ' The names the forms use for the company data base, where the tables they name are made.
        Data = 3
        Access_DB = 3
    End Enum
    ''' <summary>
    ''' Password_Encript_Decript compares these values with its Short iType argument. 1 shifts each
    ''' character up and 2 shifts it back down. Any other value matches neither branch, so the
    ''' result is an empty string.
    ''' </summary>
    Public Enum Encript_Decript_Type
        Enctrypt = 1
        Decript = 2
    End Enum
    ''' <summary>
    ''' FillCombo_New and FillCombo_Groupby write these values into the value column of the extra
    ''' "None" and "ALL" rows. A caller then reads 0 or -1 from SelectedValue when the user picks
    ''' one of those rows.
    ''' </summary>
    Public Enum None_All
        ALL = -1
        None = 0
    End Enum
    ''' <summary>
    ''' These are the same codes pDataBase_Type holds, and the dispatchers compare against it. A
    ''' value outside 0 to 2 matches no branch, so the call returns its untouched default.
    ''' </summary>
    Public Enum DataBase_Type
        SQL_Server = 0
        Access = 1
        Oracle = 2
    End Enum
    ''' <summary>
    ''' ConType 2 selects this string. ExicuteNoneQuery_DataCon also copies it into ConStrComp when
    ''' ConStrComp is empty.
    ''' </summary>
    Public Shared ConStrSys As String
    ''' <summary>
    ''' Any ConType other than 1 or 2 selects this string. It is also the fixed target of the
    ''' parameter-array Excute_SP and of Get_Max_Slip_Ticket_No, which take no ConType.
    ''' </summary>
    Public Shared ConStrComp As String
    ''' <summary>
    ''' ConType 1 selects this string. Check_Oracle_Connection overwrites it with whatever string it
    ''' builds, whether or not the connection test then succeeds.
    ''' </summary>
    Public Shared ConStrMaster As String
    ''' <summary>
    ''' This OleDb connection is shared by CheckConnection, for its Access test, and by
    ''' OpenDataConnection and CloseDataConnection in Access mode. OpenDataConnection creates it
    ''' lazily when it is still Nothing.
    ''' </summary>
    Private Shared Access_ConTest As OleDbConnection
    Private Shared Access_Con As OleDbConnection
    Private Shared Con As New SqlConnection
    ''' <summary>
    ''' This SQL Server connection stays open between OpenDataConnection and CloseDataConnection.
    ''' CheckConnection replaces it with a new object, so a later OpenDataConnection works on that
    ''' replacement and resets its connection string.
    ''' </summary>
    Public Shared DataCon As New SqlConnection
    ''' <summary>
    ''' GetMaxCode, GetMaxIDENTITY and GetCode2Name all reuse this scratch DataSet. Each sets it to
    ''' Nothing before filling it and again after reading, so it holds rows only for the length of
    ''' one call.
    ''' </summary>
    Private Shared TmpDs As DataSet
    ''' <summary>
    ''' Only ExicuteNoneQuery_MDB reads this path. While it is empty, that method runs nothing and
    ''' returns False.
    ''' </summary>
    Public Shared MDB_Path As String


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' Abstraction Point To Access SQL Server ,Access Or Oracle Database
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Shared Function FillDataSet(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As DataSet
        ' The query goes to the connector for the current back end together with the connection
        ' string that ConType selects. DsTmp stays Nothing when pDataBase_Type matches no branch
        ' or when the connector throws, so callers must check the result for Nothing before
        ' reading tables.
        Dim DsTmp As DataSet = Nothing
        Try

            ''Abstraction code
            ' Type DataBase 0=Sql,1=Access,2=Oracle


            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                ' IIf evaluates all three strings and then picks one. ConType 1 gives ConStrMaster
                ' and 2 gives ConStrSys; 3, 0 or any other value gives ConStrComp. The same
                ' selection appears in nearly every dispatcher below.
                DsTmp = SQL_Con.FillDataSet(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                DsTmp = Access_Con.FillDataSet(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                DsTmp = oracle_Con.FillDataSet(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If


        Catch ex As Exception
            ' Here the last argument to ErrorLogWrite is fixed at True, whereas FillDataTable
            ' forwards the caller's pRise_Error in the same position.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
        End Try
        Return DsTmp
    End Function

    Public Shared Function FillDataTable(ByVal sStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As DataSet
        ' TblNm and the caller's Ds are forwarded so the connector can load the rows into a named
        ' table of an existing DataSet. FillCombo, GetMaxCode and GetCode2Name read the rows back
        ' from Tables(0) of the returned set.
        Dim DsTmp As DataSet = Nothing
        Try
            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                DsTmp = SQL_Con.FillDataTable(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), TblNm, Ds, pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                DsTmp = Access_Con.FillDataTable(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), TblNm, Ds, pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                DsTmp = oracle_Con.FillDataTable(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), TblNm, Ds, pRise_Error)
                oracle_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return DsTmp
    End Function

    Public Shared Function ExicuteNoneQuery(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' The result is the connector's Boolean. It stays False when pDataBase_Type matches no
        ' branch or the call throws.
        Dim blnResult As Boolean = False

        Try


            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                blnResult = SQL_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                blnResult = oracle_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function ExicuteNoneQuery_Access(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' This variant acts only in Access mode and calls the connector's Access-specific method.
        ' For SQL Server or Oracle it runs nothing and returns False. Restore_All_Setting_In_XML
        ' uses it to send its Delete-and-Insert batch when the back end is Access.
        Dim blnResult As Boolean = False
        Try
            If pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQuery_Access(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function ExicuteNoneQuery_Access_DataCon(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' The body is identical to ExicuteNoneQuery_Access: the same connector method, the same
        ' connection-string choice and the same Access-only guard.
        Dim blnResult As Boolean = False
        Try
            If pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQuery_Access(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function ExicuteNoneQuery_DataCon(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Despite the name, this method does not touch the shared DataCon. Each back end gets a
        ' fresh connector, exactly as in ExicuteNoneQuery.
        Dim blnResult As Boolean = False

        Try

            If pDataBase_Type = 0 Then
                ' This writes ConStrSys into the shared ConStrComp, so the fallback outlasts this
                ' call. Every later call that defaults to ConType 3 then targets the system data
                ' base until ConStrComp is assigned again.
                If ConStrComp = "" Then ConStrComp = ConStrSys
                Dim SQL_Con As New clsSQL_Connector
                blnResult = SQL_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                blnResult = oracle_Con.ExicuteNoneQuery(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function ExicuteNoneQueryWithoutTransection(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Each back end's connector is called through its own ExicuteNoneQueryWithoutTransection
        ' method rather than ExicuteNoneQuery. The result is False when no branch runs.
        Dim blnResult As Boolean
        Try
            blnResult = False

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                blnResult = SQL_Con.ExicuteNoneQueryWithoutTransection(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQueryWithoutTransection(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                blnResult = oracle_Con.ExicuteNoneQueryWithoutTransection(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function RecordExist(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Integer
        ' The result is whatever the connector returns for the query, read by callers as a count.
        ' It is -1 after an exception and 0 when pDataBase_Type matches no branch. CheckTableName
        ' tests for a result above 0 and CheckField_1 tests for exactly 0, so a -1 reads as
        ' "missing table" in the first and "column present" in the second.
        Dim Icnt As Integer = 0
        Dim nRes As Integer
        Try

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                nRes = SQL_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                nRes = Access_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                nRes = oracle_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            nRes = -1
        Finally
        End Try
        Return nRes
    End Function

    Public Shared Function RecordExist_DataCon(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Integer
        ' The body is the same as RecordExist: the same connectors, the same -1 after an exception
        ' and 0 when no branch matches.
        Dim Icnt As Integer = 0
        Dim nRes As Integer
        Try

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                nRes = SQL_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                nRes = Access_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                nRes = oracle_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            nRes = -1
        Finally
        End Try
        Return nRes
    End Function

    Public Shared Function RecordExist_For_Access_View(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Integer
        ' This variant works only in Access mode; other back ends get 0 without a query. Its error
        ' log call passes False as the last argument, unlike RecordExist.
        Dim Icnt As Integer = 0
        Dim nRes As Integer
        Try
            If pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                nRes = Access_Con.RecordExist(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, False)
            nRes = -1
        Finally
        End Try
        Return nRes
    End Function

    Public Shared Function CheckConnection(ByVal sConStr As String) As Boolean
        ' The method tests sConStr by opening and immediately closing a connection. It does not
        ' store sConStr in any of the ConStr fields. The result is True only if the open
        ' succeeded, or for Oracle if Ora_Check_Connection reported success.
        Dim blnResult As Boolean = False
        Try

            If pDataBase_Type = 0 Then
                ' A new SqlConnection replaces the shared DataCon, so whatever DataCon held before
                ' is no longer referenced here.
                DataCon = New SqlClient.SqlConnection
                DataCon.ConnectionString = sConStr
                DataCon.Open()
                DataCon.Close()
                blnResult = True
            ElseIf pDataBase_Type = 1 Then
                Access_ConTest = New OleDbConnection
                Access_ConTest.ConnectionString = sConStr
                Access_ConTest.Open()
                Access_ConTest.Close()
                blnResult = True
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                blnResult = oracle_Con.Ora_Check_Connection(sConStr, True)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ' A failed test is logged under the fixed text "Connection Error" rather than the
            ' connection string, and blnResult stays False.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "Connection Error", BtMsgType.BtError, True)
        Finally
            ' The cleanup closes and clears a connection only if it is still open. That happens
            ' only when an exception follows a successful Open. After a clean test the closed
            ' object stays in DataCon or Access_ConTest.
            If pDataBase_Type = 0 Then
                If Not DataCon Is Nothing Then
                    If DataCon.State = ConnectionState.Open Then
                        DataCon.Close()
                        DataCon = Nothing
                    End If
                End If
            ElseIf pDataBase_Type = 1 Then
                If Not Access_ConTest Is Nothing Then
                    If Access_ConTest.State = ConnectionState.Open Then
                        Access_ConTest.Close()
                        Access_ConTest = Nothing
                    End If
                End If
            ElseIf pDataBase_Type = 2 Then
            End If
        End Try

        Return blnResult
    End Function

    Public Shared Function Execute_Oracle_Batch_Statment(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Only Oracle mode runs the batch. Other back ends return False without executing
        ' anything.
        Dim blnResult As Boolean = False
        Try

            If pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                blnResult = oracle_Con.Execute_Oracle_Batch_Statment(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function Excute_SP(ByVal Sp() As SqlClient.SqlParameter, ByVal Sp_Name As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ' This overload always uses the SQL Server connector and ConStrComp, whatever
        ' pDataBase_Type and the caller's target are.
        Dim blnResult As Boolean
        Try
            blnResult = False
            Dim SQL_Con As New clsSQL_Connector
            blnResult = SQL_Con.Excute_SP(Sp, Sp_Name, ConStrComp, pRise_Error)
            SQL_Con = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function Excute_SP(ByVal Cmd As SqlClient.SqlCommand, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ' This overload takes a prepared SqlCommand. It also always goes through the SQL Server
        ' connector, but it honours ConType for the connection string.
        Dim blnResult As Boolean
        Try

            blnResult = False
            Dim SQL_Con As New clsSQL_Connector
            blnResult = SQL_Con.Excute_SP(Cmd, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
            SQL_Con = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function GetConnectionString(ByVal sServer As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As String
        ' The result is an empty string when pDataBase_Type is Access or outside 0 to 2. The
        ' Access overloads below build those strings.
        Dim sTmpStr As String = ""
        Try

            If pDataBase_Type = 0 Then
                ' In SQL Server mode, sMode 0 builds a Windows-authentication string and sUID and
                ' sPWD are ignored. Any other sMode embeds the trimmed user name and password
                ' instead.
                If sMode = 0 Then
                    sTmpStr = "SERVER=" & sServer.Trim & ";Integrated Security=SSPI;Persist Security Info=False;DATABASE=" & sDBaseName.Trim & "" & ""
                Else
                    sTmpStr = "SERVER=" & sServer.Trim & ";UID=" & sUID.Trim & ";PWD=" & sPWD.Trim & ";DATABASE=" & sDBaseName.Trim & "" & ""
                End If
            ElseIf pDataBase_Type = 2 Then
                ' In Oracle mode sMode supplies the port, so a call with sMode 1521 yields
                ' "(PORT=1521)" in the DESCRIPTION block. sDBaseName becomes SERVICE_NAME.
                sTmpStr = "Data Source=(DESCRIPTION=(ADDRESS=(PROTOCOL=TCP)(HOST=" + sServer.Trim + ")(PORT=" & sMode & "))(CONNECT_DATA=(SERVICE_NAME=" + sDBaseName.Trim + "))); User Id=" & sUID.Trim & "; Password=" & sPWD.Trim & " ;"
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return sTmpStr
    End Function

    Public Shared Function GetConnectionString(Optional ByVal Access_Main_Db As String = "", Optional ByVal Access_Db As String = "") As String
        ' This overload works only in Access mode. Each of the two paths fills in for the other
        ' when it is empty, but only Access_Db reaches the string. The password comes from
        ' Access_DB_Pass. Unlike the server overload, the paths are not trimmed.
        Dim sTmpStr As String = ""
        Try
            If pDataBase_Type = 1 Then
                If Access_Main_Db = "" Then Access_Main_Db = Access_Db
                If Access_Db = "" Then Access_Db = Access_Main_Db
                sTmpStr = " Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Access_Db & "; User ID=Admin; Jet OLEDB:Database Password=" & Access_DB_Pass & ""
            End If


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return sTmpStr
    End Function

    Public Shared Function GetConnectionString(ByVal Access_Main_Db As String, ByVal Access_Db As String, ByVal iAccess_OLEDB_Type As Integer) As String
        ' iAccess_OLEDB_Type 0 selects the Jet 4.0 provider and any other value selects ACE 12.0.
        ' The rest of the string matches the two-argument overload.
        Dim sTmpStr As String = ""
        Try
            If pDataBase_Type = 1 Then
                If Access_Main_Db = "" Then Access_Main_Db = Access_Db
                If Access_Db = "" Then Access_Db = Access_Main_Db
                If iAccess_OLEDB_Type = 0 Then
                    sTmpStr = " Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Access_Db & "; User ID=Admin; Jet OLEDB:Database Password=" & Access_DB_Pass & ""
                Else
                    sTmpStr = " Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & Access_Db & "; User ID=Admin; Jet OLEDB:Database Password=" & Access_DB_Pass & ""
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return sTmpStr
    End Function

    Public Shared Function FillCombo(ByRef Cmb As ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, ByVal ValueMem As String, Optional ByVal Whr As String = "", Optional ByVal ConType As DB = DB.Comp, Optional ByVal pSortOrd As String = "") As ComboBox
        ' The query is built as "Select D , V From T", optionally followed by "Where" and the
        ' caller's condition, then always "Order By". The table's rows are bound to the combo.
        ' Column and table names are concatenated into the SQL as given.
        Try
            Dim TmpStrr As String
            TmpStrr = " Select " & DisplayMem & " , " & ValueMem & " From " & TblNm
            If Whr <> "" Then TmpStrr = TmpStrr & " Where " & Whr
            ' The test finds "Distinct" anywhere in DisplayMem, case-insensitively, but then
            ' removes the first 8 characters, so it expects the word at the start. For example,
            ' "Distinct Name" becomes " Name", and Trim below cleans the binding name.
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then DisplayMem = DisplayMem.Remove(0, 8)
            ' The strip above runs before this default, so the Order By gets the bare column.
            ' "Distinct Name" sorts by " Name", not by "Distinct Name".
            If pSortOrd = "" Then pSortOrd = DisplayMem
            TmpStrr = TmpStrr & " Order By " & pSortOrd

            ' Clearing the DataSource first drops the old binding. When the query returns no rows,
            ' the combo is left unbound and empty rather than showing stale items.
            Cmb.DataSource = Nothing
            Dim Ds As New DataSet
            Ds = FillDataTable(TmpStrr, "tbl", Ds, ConType, True)
            ' If FillDataTable returns Nothing, this line throws. The catch logs the error and the
            ' combo stays unbound.
            If Ds.Tables(0).Rows.Count > 0 Then
                With Cmb
                    .DataSource = Ds.Tables(0)
                    .DisplayMember = DisplayMem.Trim
                    .ValueMember = ValueMem
                End With
            End If
            ' SelectedIndex is set only when items exist; setting 0 on an empty combo would throw.
            If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillCombo = Cmb
        End Try
    End Function

    Public Shared Function FillCombo_New(ByRef Cmb As ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, ByVal ValueMem As String, Optional ByVal Whr As String = "", Optional ByVal ConType As DB = DB.Comp, Optional ByVal Add_None As Boolean = False, Optional ByVal Add_ALL As Boolean = False, Optional ByVal Sort_By As String = "") As ComboBox
        ' This variant builds the same query as FillCombo, but it can append "None" and "ALL" rows
        ' to the result before binding.
        Try
            Dim TmpStrr As String
            TmpStrr = " Select " & DisplayMem & " , " & ValueMem & " From " & TblNm
            If Whr <> "" Then TmpStrr = TmpStrr & " Where " & Whr
            ' A sort is added only when Sort_By is given; unlike FillCombo there is no default on
            ' the display column. The Distinct strip below therefore affects only the binding
            ' names, not the SQL.
            If Sort_By <> "" Then TmpStrr = TmpStrr & " Order By " & Sort_By
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then DisplayMem = DisplayMem.Remove(0, 8)

            Cmb.DataSource = Nothing
            Dim Ds As New DataSet
            Ds = FillDataTable(TmpStrr, "tbl", Ds, ConType, True)

            Dim dtr2 As DataRow
            ' The extra rows go after the query rows, "None" before "ALL". For example, query rows
            ' A(5) and B(7) with both flags set show A, B, None(0), ALL(-1), and SelectedIndex 0
            ' then picks A.
            If Add_None Then
                dtr2 = Ds.Tables(0).NewRow
                dtr2(DisplayMem) = "None"
                dtr2(ValueMem) = None_All.None
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            If Add_ALL Then
                dtr2 = Ds.Tables(0).NewRow
                dtr2(DisplayMem) = "ALL"
                dtr2(ValueMem) = None_All.ALL
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            dtr2 = Nothing

            If Ds.Tables(0).Rows.Count > 0 Then
                With Cmb
                    .DataSource = Ds.Tables(0)
                    .DisplayMember = DisplayMem.Trim
                    .ValueMember = ValueMem
                End With
            End If
            If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillCombo_New = Cmb
        End Try
    End Function

    Public Shared Function FillCombo_Distinct(ByRef Cmb As ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, Optional ByVal Whr As String = "", Optional ByVal ConType As DB = DB.Comp, Optional ByVal Add_None As Boolean = False, Optional ByVal Add_ALL As Boolean = False, Optional ByVal Sort_By As String = "") As ComboBox
        ' Only one column is selected, with Distinct, so the same name serves as both display
        ' member and value member.
        Try
            Dim TmpStrr As String
            TmpStrr = " Select Distinct " & DisplayMem & " From " & TblNm
            If Whr <> "" Then TmpStrr = TmpStrr & " Where " & Whr
            If Sort_By <> "" Then TmpStrr = TmpStrr & " Order By " & Sort_By
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then DisplayMem = DisplayMem.Remove(0, 8)

            Cmb.DataSource = Nothing
            Dim Ds As New DataSet
            Ds = FillDataTable(TmpStrr, "tbl", Ds, ConType, True)

            Dim dtr2 As DataRow
            If Add_None Then
                ' NewRow comes from the table named "tbl" and Add goes to Tables(0). FillDataTable
                ' was asked to load into "tbl", so both refer to that table when it is the set's
                ' only table.
                dtr2 = Ds.Tables("tbl").NewRow
                dtr2(DisplayMem) = "None"
                dtr2(DisplayMem) = None_All.None
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            If Add_ALL Then
                dtr2 = Ds.Tables("tbl").NewRow
                dtr2(DisplayMem) = "ALL"
                dtr2(DisplayMem) = None_All.ALL
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            dtr2 = Nothing

            If Ds.Tables(0).Rows.Count > 0 Then
                With Cmb
                    .DataSource = Ds.Tables(0)
                    .DisplayMember = DisplayMem.Trim
                    .ValueMember = DisplayMem
                End With
            End If
            If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillCombo_Distinct = Cmb
        End Try
    End Function

    Public Shared Function FillCombo_Groupby(ByRef Cmb As ComboBox, ByVal pQry As String, ByVal pDisplayMem As String, ByVal pValueMem As String, Optional ByVal ConType As DB = DB.Comp, Optional ByVal Add_None As Boolean = False, Optional ByVal Add_ALL As Boolean = False) As ComboBox
        ' The caller supplies the whole query. pDisplayMem and pValueMem must name columns of its
        ' result, or the None/ALL assignments and the binding throw and are logged.
        Try
            Cmb.DataSource = Nothing
            Dim Ds As New DataSet
            Ds = FillDataTable(pQry, "tbl", Ds, ConType, True)
            Dim dtr2 As DataRow
            If Add_None Then
                dtr2 = Ds.Tables(0).NewRow
                dtr2(pDisplayMem) = "None"
                dtr2(pValueMem) = None_All.None
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            If Add_ALL Then
                dtr2 = Ds.Tables(0).NewRow
                dtr2(pDisplayMem) = "ALL"
                dtr2(pValueMem) = None_All.ALL
                Ds.Tables(0).Rows.Add(dtr2)
            End If
            dtr2 = Nothing
            If Ds.Tables(0).Rows.Count > 0 Then
                With Cmb
                    .DataSource = Ds.Tables(0)
                    .DisplayMember = pDisplayMem.Trim
                    .ValueMember = pValueMem
                End With
            End If
            If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillCombo_Groupby = Cmb
        End Try
    End Function

    Public Shared Function FillComboManualy(ByRef Cmb As ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, ByVal ValueMem As String, Optional ByVal Whr As String = "", Optional ByVal Arr(,) As String = Nothing, Optional ByVal ConTyp As DB = DB.Comp) As ComboBox
        ' Unlike the other combo fillers, this one copies the rows into an ArrayList of
        ' StructureCombo items and binds to that list through the members "Name" and "Id". Extra
        ' hard-coded entries can then be mixed in. The query has no Order By, so items keep the
        ' order the data base returns them in.
        Try
            Dim dsTmp As New ArrayList
            Dim TmpStrr As String
            TmpStrr = " Select " & DisplayMem & " , " & ValueMem & " From " & TblNm
            If Whr <> "" Then TmpStrr = TmpStrr & " Where " & Whr
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then DisplayMem = DisplayMem.Remove(0, 8)

            Cmb.DataSource = Nothing
            ' Items.Clear is allowed only after DataSource is Nothing. Clearing a bound combo's
            ' Items throws.
            Cmb.Items.Clear()
            Dim Ds As New DataSet
            Ds = FillDataTable(TmpStrr, "tbl", Ds, ConTyp, True)
            With dsTmp
                If Ds.Tables(0).Rows.Count > 0 Then
                    For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                        ' Rows whose first column is null or empty are skipped. The second column
                        ' goes through Val, so a non-numeric value becomes 0 and "12abc" becomes
                        ' 12.
                        If String.IsNullOrEmpty(Ds.Tables(0).Rows(i).Item(0).ToString) = False Then
                            .Add(New StructureCombo(Ds.Tables(0).Rows(i).Item(0).ToString, Val(Ds.Tables(0).Rows(i).Item(1))))
                        End If
                    Next
                End If
            End With

            ' Arr is two-dimensional: column 0 holds the name and column 1 the value of each extra
            ' entry. These entries are added after the queried rows, in array order.
            If Arr IsNot Nothing AndAlso Arr.Length <> 0 Then
                For ix As Integer = 0 To Arr.GetLength(0) - 1
                    dsTmp.Add(New StructureCombo(Arr(ix, 0), Arr(ix, 1)))
                Next
            End If
            With Cmb
                .DataSource = dsTmp
                .DisplayMember = "Name"
                .ValueMember = "Id"
            End With

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillComboManualy = Cmb
        End Try
    End Function

    Public Shared Function GetKey(ByVal SP_Name As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Int64
        ' The result is 0 when pDataBase_Type matches no branch or the connector throws, so a 0
        ' key signals failure.
        Dim nKey As Int64
        Try

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                nKey = SQL_Con.GetKey(SP_Name, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                ' The Access connector ignores SP_Name and reads the fixed column iKey from tblKey
                ' instead.
                nKey = Access_Con.GetKey("iKey", "tblKey", "", IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                nKey = oracle_Con.GetKey(SP_Name, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return nKey
    End Function

    Public Shared Function GetMaxCode(ByVal sCodeField As String, ByVal sTableName As String, Optional ByVal sWhereCondition As String = "", Optional ByVal ConType As Integer = 3, Optional ByVal sDefaultValue As String = "0") As Integer
        ' The query fetches Max of sCodeField, optionally filtered by sWhereCondition, and the
        ' method returns that maximum plus one. It returns 0 when no row comes back or when an
        ' error is logged, which passes False as its last argument.
        Dim sStr As String, lngMax As Integer
        Try
            If sWhereCondition = "" Then
                sStr = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName
            Else
                sStr = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName & " Where " & sWhereCondition
            End If
            TmpDs = Nothing
            TmpDs = New DataSet
            TmpDs = FillDataTable(sStr, sTableName, TmpDs, ConType)
            If TmpDs.Tables(0).Rows.Count > 0 Then

                ' A null Max turns into "" through ToString, and Val("") is 0, so an empty table
                ' yields 1. A stored maximum of 41 yields 42.
                lngMax = IIf(IsDBNull(TmpDs.Tables(0).Rows(0)(0).ToString) = True, 0, Val(TmpDs.Tables(0).Rows(0)(0).ToString) + 1)
            Else
                lngMax = 0
            End If
            TmpDs = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        Finally
        End Try
        Return lngMax
    End Function

    Public Shared Function GetMaxIDENTITY(ByVal sTableName As String, Optional ByVal ConType As Integer = 3) As Integer
        Dim sStr As String, iMax As Integer
        Try

            ' IDENT_CURRENT is a SQL Server function, so this method assumes the SQL Server back
            ' end. Single quotes in the table name are doubled before it is embedded in the
            ' literal.
            sStr = " Select IDENT_CURRENT( '" & Replace(sTableName, "'", "''") & "' ) "
            TmpDs = Nothing
            TmpDs = New DataSet
            TmpDs = FillDataTable(sStr, sTableName, TmpDs, ConType, True)
            If TmpDs.Tables(0).Rows.Count > 0 Then

                iMax = Val(TmpDs.Tables(0).Rows(0)(0).ToString)

                ' A current identity of 1 is returned unchanged and any other value is returned
                ' plus one. So 10 gives 11, 1 gives 1, and a null result (Val("") = 0) gives 1.
                If iMax = 1 Then
                    iMax = 1
                Else
                    iMax = iMax + 1
                End If

            Else
                iMax = 0
            End If
            TmpDs = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        Finally
        End Try
        Return iMax
    End Function

    Public Shared Function GetCode2Name(ByVal sQueryString As String, Optional ByVal ConType As Integer = 3, Optional ByVal sDefaultValue As String = "", Optional ByVal pRise_Error As Boolean = True) As String
        ' The result is the first column of the first row, or sDefaultValue when there are no rows
        ' or that cell is DBNull. sDefaultValue is also returned when an error is logged. The fill
        ' always passes True for error raising; pRise_Error affects only this method's own log
        ' call.
        Dim sTemp As String
        sTemp = sDefaultValue
        Try
            TmpDs = Nothing
            TmpDs = New DataSet
            TmpDs = FillDataTable(sQueryString, "tbl", TmpDs, ConType, True)
            If TmpDs.Tables(0).Rows.Count > 0 Then
                sTemp = IIf(IsDBNull(TmpDs.Tables(0).Rows(0)(0)) = True, sDefaultValue, TmpDs.Tables(0).Rows(0)(0).ToString)
            End If
            TmpDs = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        GetCode2Name = sTemp
    End Function

    Public Shared Function OpenDataConnection(Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ' This method opens the shared connection and leaves it open for callers, who must pair it
        ' with CloseDataConnection. It returns True only if the Open succeeded.
        Dim blnResult As Boolean = False
        Try

            If pDataBase_Type = 0 Then
                ' The connection is closed before its string is changed, because assigning
                ' ConnectionString on an open connection throws.
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
                If ConType = 1 Then
                    DataCon.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    DataCon.ConnectionString = ConStrSys
                Else
                    DataCon.ConnectionString = ConStrComp
                End If
                DataCon.Open()
                blnResult = True
            ElseIf pDataBase_Type = 1 Then
                If Access_ConTest Is Nothing Then Access_ConTest = New OleDbConnection
                If Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
                If ConType = 1 Then
                    Access_ConTest.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_ConTest.ConnectionString = ConStrSys
                Else
                    Access_ConTest.ConnectionString = ConStrComp
                End If

                Access_ConTest.Open()
                blnResult = True
            ElseIf pDataBase_Type = 2 Then
                ' Oracle mode is not supported here. The user is shown a message box and the
                ' result stays False.
                MsgBox("Direct Connection Open In Oracle Not Support.")
                blnResult = False
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
            ' After a failure, whichever connection was left open is closed, so a half-open shared
            ' connection does not remain.
            If pDataBase_Type = 0 Then
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
            ElseIf pDataBase_Type = 1 Then
                If Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
            ElseIf pDataBase_Type = 2 Then
            End If
        End Try
        Return blnResult
    End Function

    Public Shared Sub CloseDataConnection()
        ' The cleanup runs in the Try body and again in the Finally. The State check makes the
        ' second Close a no-op when the first succeeded. The Access branch also guards against
        ' Access_ConTest never having been created.
        Try

            If pDataBase_Type = 0 Then
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
            ElseIf pDataBase_Type = 1 Then
                If Access_ConTest IsNot Nothing AndAlso Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
            ElseIf pDataBase_Type = 2 Then
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        Finally
            If pDataBase_Type = 0 Then
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
            ElseIf pDataBase_Type = 1 Then
                If Access_ConTest IsNot Nothing AndAlso Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
            ElseIf pDataBase_Type = 2 Then
            End If
        End Try
    End Sub

    Public Shared Function ExecuteScalar(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Integer
        ' The connector's result is held in an Integer. It is 0 when no branch runs or the call
        ' throws.
        Dim iTmp As Integer = 0
        Try

            'Abstraction code
            'Use it Only For Select Statment To Find Max Code


            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                iTmp = SQL_Con.ExecuteScalar(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                iTmp = Access_Con.ExecuteScalar(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                iTmp = oracle_Con.ExecuteScalar(sStr, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                oracle_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return iTmp
    End Function

    Public Shared Function GetSchema(ByVal objType As String, ByVal tblName() As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As DataTable

        ' This method always uses the Access connector, whatever pDataBase_Type is. tblName is the
        ' restriction array passed straight through, as CheckTableName does with its four slots.
        Dim dataTableTmp As DataTable = Nothing
        Try
            Dim Access_Con As New clsAccess_Connector
            dataTableTmp = Access_Con.GetSchema(objType, tblName, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
            Access_Con = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
        End Try
        Return dataTableTmp


    End Function

    Public Shared Function ExicuteNoneQuery_MDB(ByVal sStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ' This method does not use the ConStr fields. It builds its own ACE 12.0 connection string
        ' around MDB_Path and always uses the Access connector.
        Dim blnResult As Boolean = False

        Try

            ' With no MDB_Path set, nothing runs and the result is False.
            If MDB_Path = "" Then
            Else
                Dim strConnectionStr As String = " Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & MDB_Path & "; User ID=Admin; Jet OLEDB:Database Password=YOUR_MDB_PASSWORD"
                Dim Access_Con As New clsAccess_Connector
                blnResult = Access_Con.ExicuteNoneQuery(sStr, strConnectionStr, pRise_Error)
                Access_Con = Nothing
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)

        Finally

        End Try
        Return blnResult
    End Function

    Public Shared Sub Wait(ByVal iNo As Integer)
        ' DoEvents is called iNo + 1 times, since the loop includes both 0 and iNo. Wait(0) pumps
        ' messages once and a negative count pumps none.
        Try
            For i As Integer = 0 To iNo
                Application.DoEvents()
            Next
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub
    Public Shared Function Get_Max_Slip_Ticket_No(Optional ByVal pRise_Error As Boolean = True) As String
        ' This method always reads from ConStrComp and takes no ConType. It returns an empty
        ' string when no branch runs or an error is logged.
        Dim sTmpStr As String = ""
        Try

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                sTmpStr = SQL_Con.Get_Max_Slip_Ticket_No(ConStrComp, pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                sTmpStr = Access_Con.Get_Max_Slip_Ticket_No(ConStrComp, pRise_Error)
                Access_Con = Nothing
            ElseIf pDataBase_Type = 2 Then
                Dim oracle_Con As New clsOracle_Connector
                sTmpStr = oracle_Con.Get_Max_Slip_Ticket_No(ConStrComp, pRise_Error)
                oracle_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return sTmpStr
    End Function
    Public Shared Function Get_Last_Inserted_Ticket_No(ByVal sQry As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As String
        ' The integer 0 is converted to the string "0". That is the result in Oracle mode, where
        ' no branch runs, and after an error.
        Dim sTmpStr As String = 0
        Try

            If pDataBase_Type = 0 Then
                Dim SQL_Con As New clsSQL_Connector
                sTmpStr = SQL_Con.Get_Last_Inserted_Ticket_No(sQry, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                SQL_Con = Nothing
            ElseIf pDataBase_Type = 1 Then
                Dim Access_Con As New clsAccess_Connector
                sTmpStr = Access_Con.Get_Last_Inserted_Ticket_No(sQry, IIf(ConType = 1, ConStrMaster, IIf(ConType = 2, ConStrSys, ConStrComp)), pRise_Error)
                Access_Con = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sQry, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return sTmpStr
    End Function

    Public Shared Function Password_Encript_Decript(ByVal sPass As String, ByVal iType As Short) As String
        ' Each character's code is shifted by 11, up for Enctrypt and down for Decript. Decript
        ' therefore undoes Enctrypt character by character.
        Dim sTmpStr As String = ""
        Try

            Dim sTmp As String = ""
            Dim I As Char
            If iType = Encript_Decript_Type.Enctrypt Then
                For Each I In sPass
                    ' "a" (97) becomes code 108, "l", so "abc" encodes to "lmn". Decript subtracts
                    ' 11 and turns "lmn" back into "abc".
                    sTmp = sTmp & Chr(Asc(I) + 11)
                Next
            ElseIf iType = Encript_Decript_Type.Decript Then
                For Each I In sPass
                    sTmp = sTmp & Chr(Asc(I) - 11)
                Next
            End If
            sTmpStr = sTmp

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return sTmpStr
    End Function

    Public Shared Function Backup_All_Setting_In_XML() As Boolean
        ' The user picks a folder and the three setting columns of tblCompany_Setting are written
        ' there as XML. Restore_All_Setting_In_XML reads them back by position, so the column
        ' order in the Select must stay SETTINGNAME, SETTINGVALUE, SETTINGTYPE.
        Dim blnResult As Boolean = False
        Try
            Dim sDir As String = ""
            Dim objFileDialog As New FolderBrowserDialog
            If objFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                sDir = objFileDialog.SelectedPath
            End If
            ' If the dialog is cancelled, sDir stays empty and the method returns False without
            ' querying.
            If sDir = "" Then
                GoTo ExitHere
            End If


            Dim mStr As String
            mStr = " Select SETTINGNAME,SETTINGVALUE,SETTINGTYPE From tblCompany_Setting "
            Dim xControl As New DataSet
            xControl = FillDataTable(mStr, "Company_Setting", xControl)
            ' The file name carries only the day, so a second backup on the same date writes to
            ' the same path and replaces the first.
            xControl.WriteXml(sDir + "\Company_Setting_" & Now.Date.ToString("dd_MM_yyyy") & ".xml")
            xControl = Nothing
            blnResult = True

        Catch ex As Exception
            ' Unlike the other methods, errors here are shown to the user in a message box rather
            ' than passed to ErrorLogWrite.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, sMSG_Title)
        Finally
        End Try
ExitHere:
        Return blnResult
    End Function

    Public Shared Function Restore_All_Setting_In_XML() As Boolean
        ' The user picks an XML file. All rows of tblCompany_Setting are deleted and the file's
        ' rows are reinserted in one batch, stamped with CoCode, YearID, UserID and today's date.
        ' It returns True only if that batch reports success.
        Dim blnResult As Boolean = False
        Try
            Dim sFormat_dd_MM_yyyy As String = "dd/MM/yyyy"
            Dim sFormat_dd_MM_yyyy_New As String = "yyyy/MM/dd"
            Dim sFormat_dd_MM_yyyy_Time_New As String = "hh:mm:ss"

            Dim CDateSt As String = String.Empty
            Dim CDateEn As String = String.Empty
            ' Date delimiters and the shared TrueValue/FalseValue globals are set per back end:
            ' plain quotes with 1/0 for SQL Server, CDate('…') with -1/0 for Access. In Oracle
            ' mode neither is set and nothing is executed later.
            If pDataBase_Type = DataBase_Type.SQL_Server Then
                CDateSt = "'"
                CDateEn = "'"
                TrueValue = 1
                FalseValue = 0
            ElseIf pDataBase_Type = DataBase_Type.Access Then
                CDateSt = "CDate('"
                CDateEn = "')"
                TrueValue = -1
                FalseValue = 0
            End If
            Dim sDir As String = ""
            Dim objFileDialog As New OpenFileDialog
            If objFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                sDir = objFileDialog.FileName
            End If
            If sDir = "" Then
                GoTo ExitHere
            End If


            Dim m1, m2, m3 As String, i11 As Integer
            Dim ds1 As New DataSet
            Using xReader As XmlReader = XmlReader.Create(sDir, New XmlReaderSettings)
                ds1.ReadXml(xReader)
            End Using
            Dim sStr As String = ""
            ' Columns are read by position (name, value, type), matching the order
            ' Backup_All_Setting_In_XML writes. Only the first table in the file is used.
            For i11 = 0 To ds1.Tables(0).Rows.Count - 1
                m1 = "" : m2 = "" : m3 = ""
                m1 = ds1.Tables(0).Rows(i11).Item(0).ToString
                m2 = ds1.Tables(0).Rows(i11).Item(1).ToString
                m3 = ds1.Tables(0).Rows(i11).Item(2).ToString
                ' The type is parsed with the invariant culture and rewritten as a bare number
                ' literal. " 3 " becomes 3. "1,5" throws, because the invariant culture uses "."
                ' and Float does not allow thousands separators. A throw here aborts before
                ' anything is deleted, since the batch runs only after the loop.
                m3 = Decimal.Parse(m3.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
                ' Each row adds one "; Insert …" statement with quotes doubled in the name and
                ' value. For example, a row (Theme, O'Hara, 2) produces Values ('Theme',
                ' 'O''Hara', 2, …).
                sStr = sStr & "     ;       Insert Into tblCompany_Setting ( SettingName, SettingValue, SettingType, CoCode, YearID, UserID, EntryDate) Values ('" & Replace(m1, "'", "''") & "', '" & Replace(m2, "'", "''") & "', " & m3 & ", " & CoCode & ", " & YearID & ", " & UserID & ", " & CDateSt & Format(Now.Date, sFormat_dd_MM_yyyy_New) & CDateEn & " ) "
            Next i11
            If sStr <> "" Then
                ' The Delete is put in front of the whole insert chain, so the table is cleared
                ' and refilled in one call. A file with no rows leaves sStr empty, and nothing is
                ' deleted.
                sStr = " Delete From tblCompany_Setting " & sStr
                If pDataBase_Type = DataBase_Type.SQL_Server Then
                    If ExicuteNoneQuery(sStr) = True Then
                        blnResult = True
                    End If

                ElseIf pDataBase_Type = DataBase_Type.Access Then
                    If ExicuteNoneQuery_Access(sStr) = True Then
                        blnResult = True
                    End If
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
ExitHere:
        Return blnResult
    End Function

    Public Shared Function Check_Company_Table_Oracle() As Boolean
        ' The result is True for SQL Server and Access. In Oracle mode it is True only if tblKey
        ' exists in the company data base (ConType 3).
        Dim blnResult As Boolean
        Try
            blnResult = True
            If pDataBase_Type = DataBase_Type.Oracle Then
                If CheckTableName("tblKey", 3) = False Then
                    blnResult = False
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function CheckTableName(ByVal sTableName As String, ByVal ConType As Integer) As Boolean
        ' Each back end has its own catalogue query. The result is False when the table is not
        ' found, when RecordExist returns -1 after an error, or when an exception is logged.
        Dim blnResult As Boolean
        Try
            Dim sTmpStr = ""
            If pDataBase_Type = DataBase_Type.SQL_Server Then
                sTmpStr = " select count(*) as cnt from sys.Tables A Where A.Name = '" & Replace(sTableName, "'", "''") & "'"
                If RecordExist(sTmpStr, ConType) > 0 Then
                    blnResult = True
                Else
                    blnResult = False
                End If
            ElseIf pDataBase_Type = DataBase_Type.Oracle Then
                ' Oracle keeps unquoted table names in upper case, so the name is trimmed and
                ' upper-cased before it is compared. The lookup in all_tables covers any schema
                ' the connection can see.
                sTmpStr = " select Count(1) from all_tables where table_name ='" & Replace(UCase(sTableName.Trim), "'", "''") & "' "
                If RecordExist(sTmpStr, ConType) > 0 Then
                    blnResult = True
                Else
                    blnResult = False
                End If
            ElseIf pDataBase_Type = DataBase_Type.Access Then
                ' The four slots are the standard OLE DB Tables restrictions: catalog, schema,
                ' table name and table type. Only the name is fixed, so tables of any type with
                ' that name count.
                Dim schemaMaster() As String = {Nothing, Nothing, sTableName, Nothing}
                Dim tblFieldsMaster As DataTable = GetSchema("Tables", schemaMaster, ConType)
                If tblFieldsMaster.Rows.Count = 0 Then
                    blnResult = False
                Else
                    blnResult = True
                End If
                tblFieldsMaster.Dispose()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Sub CheckField_1(ByVal FldName As String, ByVal FieldType As String, ByVal TableName As String, Optional ByVal ConType As Integer = 3)
        ' The column is added only when a lookup for the current back end does not find it. For
        ' SQL Server, Access-style type names are first translated. On SQL Server and Oracle a -1
        ' from RecordExist is not 0, so a failed lookup attempts no ALTER.
        Dim sTmpStr As String
        Try
            If pDataBase_Type = DataBase_Type.SQL_Server Then
                sTmpStr = " select Count(B.Name) as cnt  from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id   where A.type = 'u' and A.name = '" & Replace(TableName.Trim, "'", "''") & "' and B.name = '" & Replace(FldName.Trim, "'", "''") & "' "
                If RecordExist(sTmpStr, ConType) = 0 Then
                    ' Option Compare Text makes these equality tests case-insensitive, so "double"
                    ' maps to Float just as "Double" does. Type names not listed pass through
                    ' unchanged.
                    If FieldType = "YesNo" Then
                        FieldType = "Bit NOT NULL DEFAULT 0"
                    ElseIf InStr(FieldType, "Text", CompareMethod.Text) <> 0 Then
                        Dim sTmp As String
                        sTmp = Replace(FieldType, "Text", "", , , CompareMethod.Text)
                        sTmp = Replace(sTmp, "(", "", , , CompareMethod.Text)
                        sTmp = Replace(sTmp, ")", "", , , CompareMethod.Text)
                        ' "Text(50)" loses "Text" and both brackets, leaving "50", and becomes
                        ' "VarChar(50)".
                        FieldType = "VarChar(" & Val(sTmp) & ")"
                    ElseIf FieldType = "Double" Then
                        FieldType = "Float"
                    ElseIf FieldType = "Single" Then
                        FieldType = "Real"
                    ElseIf FieldType = "Integer" Then
                        FieldType = "SmallInt"
                    End If
                    sTmpStr = "Alter Table " & TableName & " Add " & FldName & " " & FieldType
                    ExicuteNoneQuery(sTmpStr, ConType)
                End If
            ElseIf pDataBase_Type = DataBase_Type.Access Then
                ' Access mode reads every column of the table, rows included, and compares the
                ' names in upper case. FieldType is used exactly as the caller gave it.
                sTmpStr = " Select * From " & TableName & " "
                Dim ds As New DataSet
                Dim blnRes As Boolean = False
                ds = FillDataTable(sTmpStr, "tbl", ds, ConType)
                If ds.Tables(0).Columns.Count > 0 Then
                    For ix As Integer = 0 To ds.Tables(0).Columns.Count - 1
                        If UCase(FldName) = UCase(ds.Tables(0).Columns(ix).ColumnName.ToString) Then
                            blnRes = True
                            Exit For
                        End If
                    Next
                End If
                If blnRes = False Then

                    sTmpStr = "Alter Table " & TableName & " Add " & FldName & " " & FieldType
                    ExicuteNoneQuery(sTmpStr, ConType)
                End If
                ds = Nothing
            ElseIf pDataBase_Type = DataBase_Type.Oracle Then
                ' USER_TAB_COLUMNS lists only the connected user's own tables. Both names are
                ' upper-cased to match how Oracle stores unquoted identifiers.
                sTmpStr = " SELECT  count(*) FROM USER_TAB_COLUMNS  WHERE   TABLE_NAME = '" & Replace(UCase(TableName.Trim), "'", "''") & "'  AND COLUMN_NAME = '" & Replace(UCase(FldName.Trim), "'", "''") & "' "
                If RecordExist(sTmpStr, ConType) = 0 Then
                    sTmpStr = "Alter Table " & UCase(TableName.Trim) & " Add " & UCase(FldName.Trim) & " " & FieldType
                    ExicuteNoneQuery(sTmpStr, ConType)
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
        End Try
    End Sub

    Public Shared Function Check_Oracle_Connection(sServerName As String, sUID As String, sPWD As String, sDBaseName As String, sMode As Integer) As Boolean
        ' ConStrMaster is overwritten with the built string even when the test then fails. The
        ' string's format follows pDataBase_Type, not Oracle specifically. A failure is reported
        ' by message box and the result is False.
        Dim tblTmp As New DataSet
        Dim blnResult As Boolean = False
        Try
            ConStrMaster = GetConnectionString(sServerName, sUID, sPWD, sDBaseName, sMode)
            If CheckConnection(ConStrMaster) = False Then
                MsgBox("Could Not Connect to Server " & sServerName, MsgBoxStyle.OkOnly, sMSG_Title)
                GoTo ExitHere
            End If
            tblTmp = Nothing
            blnResult = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
ExitHere:
        Return blnResult
    End Function

    Public Shared Function ExicuteNoneQuery_SMS(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = False) As Boolean

        ' This is a thin pass-through to ExicuteNoneQuery whose only difference is that
        ' pRise_Error defaults to False.
        Dim blnResult As Boolean = False
        Try
            blnResult = ExicuteNoneQuery(sStr, ConType, pRise_Error)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

    Public Shared Function FillDataSet_SMS(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = False) As DataSet
        ' This delegates to FillDataSet with pRise_Error defaulting to False. FillDataSet still
        ' logs its own errors with True, whatever is passed.
        Dim DsTmp As DataSet = Nothing
        Try

            DsTmp = FillDataSet(sStr, ConType, pRise_Error)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return DsTmp
    End Function
    Public Shared Function FillDataTable_SMS(ByVal sStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = False) As DataSet
        ' This delegates to FillDataTable, forwarding TblNm and Ds, with pRise_Error defaulting to
        ' False.
        Dim DsTmp As DataSet = Nothing
        Try
            DsTmp = FillDataTable(sStr, TblNm, Ds, ConType, pRise_Error)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return DsTmp
    End Function
    Public Shared Function ExicuteNoneQuery_Access_SMS(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = False) As Boolean

        ' This delegates to ExicuteNoneQuery_Access with pRise_Error defaulting to False, so it
        ' too runs only in Access mode.
        Dim blnResult As Boolean = False
        Try
            blnResult = ExicuteNoneQuery_Access(sStr, ConType, pRise_Error)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function
    Public Shared Function RecordExist_SMS(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = False) As Integer
        ' RecordExist catches its own errors and returns -1. If this method's own catch does run,
        ' the function value is never assigned and the result is 0.
        Try

            RecordExist_SMS = RecordExist(sStr, ConType, pRise_Error)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
    End Function
    Public Shared Function RecordExist_BKP(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Integer
        ' This delegates to RecordExist with pRise_Error defaulting to True. If this method's own
        ' catch runs, the result is 0.
        Try

            RecordExist_BKP = RecordExist(sStr, ConType, pRise_Error)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
    End Function
    Public Shared Function ExicuteNoneQuery_BKP(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' This delegates to ExicuteNoneQuery with pRise_Error defaulting to True. It returns False
        ' when the command fails.
        Dim blnResult As Boolean = False
        Try
            blnResult = ExicuteNoneQuery(sStr, ConType, pRise_Error)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try
        Return blnResult
    End Function

End Class
