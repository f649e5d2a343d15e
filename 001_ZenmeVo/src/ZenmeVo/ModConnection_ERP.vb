' Builds ODBC connection strings for an ERP data source, tests them, runs single SQL statements in
' their own transaction, and fills placeholder tokens in SQL templates. ExicuteNoneQuery_ERP reads
' the shared ConStrComp_ERP field, so that field must be set before it is called. The output of
' Replace_parameter_in_Query is plain SQL text that can then go to ExicuteNoneQuery_ERP. The
' module-level connection, command and transaction fields are shared by every call.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports UsrRegister
Namespace ZenmeVo
Module ModConnection_ERP
    Dim ConTest_ODBC As New OdbcConnection
    Dim Con_ODBC As New OdbcConnection

    Dim Con_Cmd_ERP As OdbcCommand
    Dim Con_Tran_ERP As OdbcTransaction

    Public sDrop_Table_Query As String = ""
    Public sCreate_Query As String = ""
    Public sInsert_Query As String = ""
    Public sUpdate_Query As String = ""
    Public sDelete_Query As String = ""

    Public sODBC_Name As String
    Public sUserName As String
    Public sPassword As String
    Public ConStrComp_ERP As String

   
    ''' <summary>
    ''' Trims the DSN, UID and PWD and joins them as "DSN=x;UID=y;PWD=z;". A Nothing argument throws
    ''' inside the Try, the error is logged, and the result stays "".
    ''' </summary>
    Public Function GetConnectionString_ERP_MsSQL_Oracle_Access(ByVal sDSN_Name As String, ByVal sUID As String, ByVal sPWD As String) As String
        GetConnectionString_ERP_MsSQL_Oracle_Access = ""
        Try
            GetConnectionString_ERP_MsSQL_Oracle_Access = "DSN=" & sDSN_Name.Trim & ";UID=" & sUID.Trim & ";PWD=" & sPWD.Trim & ";"
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString(), ex.Message, ex.Source)
        End Try
    End Function


    ''' <summary>
    ''' Opens and then closes a new connection to prove that the string works. The result is True
    ''' only when both steps succeed. On failure the connection string and pRiseError are passed to
    ''' ErrorLogWrite.
    ''' </summary>
    Public Function CheckConnection_ERP(ByVal sConStr As String, Optional ByVal pRiseError As Boolean = False) As Boolean
        CheckConnection_ERP = False
        Try
            ConTest_ODBC = New OdbcConnection
            ConTest_ODBC.ConnectionString = sConStr
            ConTest_ODBC.Open()
            ConTest_ODBC.Close()
            CheckConnection_ERP = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString(), ex.Message, sConStr, , pRiseError)
        Finally
            ' After a normal run the connection is already closed. This step closes and releases
            ' only a connection left open by an exception.
            If ConTest_ODBC IsNot Nothing Then
                If ConTest_ODBC.State = ConnectionState.Open Then
                    ConTest_ODBC.Close()
                    ConTest_ODBC = Nothing
                End If
            End If

        End Try
    End Function
    ''' <summary>
    ''' Returns False without touching the database when the SQL text or ConStrComp_ERP is empty.
    ''' Otherwise it runs the statement, commits, and returns True. On failure it logs the error and
    ''' rolls back. ConType is not read.
    ''' </summary>
    Public Function ExicuteNoneQuery_ERP(ByVal sStr As String, Optional ByVal ConType As Integer = 3, Optional ByVal pRiseError As Boolean = False) As Boolean
        ExicuteNoneQuery_ERP = False
        If sStr = "" Then Exit Function
        If ConStrComp_ERP = "" Then Exit Function
        Try
            ' The connection is closed first because an OdbcConnection rejects a new
            ' ConnectionString while it is open.
            If Con_ODBC.State = ConnectionState.Open Then Con_ODBC.Close()
            Con_ODBC.ConnectionString = ConStrComp_ERP
            Con_ODBC.Open()
            Con_Tran_ERP = Con_ODBC.BeginTransaction
            Con_Cmd_ERP = New OdbcCommand(sStr, Con_ODBC)
            Con_Cmd_ERP.CommandType = CommandType.Text
            Con_Cmd_ERP.Transaction = Con_Tran_ERP
            Con_Cmd_ERP.ExecuteNonQuery()
            Con_Tran_ERP.Commit()
            Con_ODBC.Close()
            ExicuteNoneQuery_ERP = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString(), ex.Message, sStr, , pRiseError)
            If Con_Tran_ERP IsNot Nothing Then Con_Tran_ERP.Rollback()
        Finally
            Con_Cmd_ERP = Nothing
            ' Clearing the transaction keeps a later call that fails before BeginTransaction from
            ' rolling back a finished transaction.
            Con_Tran_ERP = Nothing
            If Con_ODBC.State = ConnectionState.Open Then Con_ODBC.Close()
        End Try
    End Function


    ''' <summary>
    ''' Replaces [#?WT#] with iWt, [#?NOW_DATE#] with the current time, and any [#?Column#] with
    ''' that column's value for ticket sTk_No. For example, [#?Ticket_No#] with ticket 12 becomes "
    ''' '12' ". Any error returns "".
    ''' </summary>
    Public Function Replace_parameter_in_Query(ByVal sQry As String, ByVal iWt As String, Optional ByVal sTk_No As Integer = 0, Optional ByVal iWeight_Transfer_In As Integer = 0, Optional ByVal pRiseError As Boolean = False) As String
        Replace_parameter_in_Query = ""
        Try
            Dim DS_Main As New DataSet
            'field parameter replace in query 
            sQry = sQry.Replace("[#?WT#]", iWt)
            ' When iWeight_Transfer_In is 6, the timestamp is wrapped in Oracle's TO_DATE.
            ' Otherwise it is inserted as a quoted text literal.
            If iWeight_Transfer_In = 6 Then
                sQry = sQry.Replace("[#?NOW_DATE#]", "TO_DATE('" & Format(Now, DateFormatStore & " HH:mm:ss") & "','YYYY/MM/DD HH24:MI:SS') ")
            Else
                sQry = sQry.Replace("[#?NOW_DATE#]", " '" & Format(Now, DateFormatStore & " HH:mm:ss") & "' ")
            End If
            DS_Main = clsConnection.FillDataTable("Select A.* From View_Slip_ALL_UDF A Where A.Ticket_No = " & Val(sTk_No), "tbl", DS_Main, 3, True)
            For i As Int16 = 0 To DS_Main.Tables(0).Columns.Count - 1
                If Not (sQry.ToString.IndexOf("[#?" & DS_Main.Tables(0).Columns(i).ToString & "#]") < 0) Then
                    ' When no row exists for the ticket, every column token found in the query
                    ' becomes '0'.
                    If DS_Main.Tables(0).Rows.Count = 0 Then
                        sQry = sQry.Replace("[#?" & DS_Main.Tables(0).Columns(i).ToString & "#]", "'0'")
                    Else
                        ' Single quotes in the value are doubled so that the SQL literal stays
                        ' closed.
                        sQry = sQry.Replace("[#?" & DS_Main.Tables(0).Columns(i).ToString & "#]", " '" & DS_Main.Tables(0).Rows(0)(i).ToString.Replace("'", "''") & "' ")
                    End If
                End If
            Next

            Replace_parameter_in_Query = sQry
            DS_Main = Nothing
        Catch ex As Exception
            If pRiseError Then MsgBox(ex.Message)
        End Try
    End Function


End Module
End Namespace
