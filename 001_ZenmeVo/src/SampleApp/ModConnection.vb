Imports System.Data.SqlClient
Imports System.Data.OleDb

Namespace SampleApp
Module ModConnection
    ''' <summary>
    ''' Scratch SQL connection that CheckConnection creates fresh on every test, so a trial open
    ''' never disturbs the shared Con or DataCon; its Finally sets it back to Nothing only when it
    ''' is still open.
    ''' </summary>
    Private ConTest As SqlConnection
    ''' <summary>
    ''' Shared SQL connection reused by almost every query method here. Each method closes it if
    ''' open, swaps in the connection string picked by ConType, then uses it. Calls must therefore
    ''' not overlap: a second call closes the connection under a reader or transaction the first one
    ''' is still using.
    ''' </summary>
    Private Con As New SqlConnection
    ''' <summary>
    ''' OLE DB connection with two jobs. CheckConnection replaces it with a new instance for a trial
    ''' open, and OpenDataConnection/CloseDataConnection use it as the long-lived OLE DB connection
    ''' in Access mode.
    ''' </summary>
    Private Access_ConTest As New OleDbConnection
    ''' <summary>
    ''' OLE DB counterpart of Con, handled the same way: close if open, reassign the connection
    ''' string, then use. Every OLE DB query method shares it.
    ''' </summary>
    Private Access_Con As New OleDbConnection
    ''' <summary>
    ''' Long-lived SQL connection for callers. OpenDataConnection opens it and leaves it open; it
    ''' stays open until CloseDataConnection, or the next OpenDataConnection, closes it.
    ''' </summary>
    Public DataCon As New SqlConnection

    ''' <summary>
    ''' Connection, command, path and string used only by ExicuteNoneQuery_MDB. MDB_Path must be set
    ''' before that call. ConStr_MDB is rebuilt from MDB_Path on every call, so assigning it from
    ''' outside has no lasting effect.
    ''' </summary>
    Private Con_MDB As OleDbConnection
    Private Cmd_MDB As OleDbCommand
    Public MDB_Path As String
    Public ConStr_MDB As String

    ''' <summary>
    ''' OLE DB command, transaction and adapter held at module level. Each method sets them to
    ''' Nothing in its Finally once its OLE DB branch is done.
    ''' </summary>
    Private Access_Cmd As OleDbCommand
    Private Access_Tran As OleDbTransaction
    Private Access_Adp As OleDbDataAdapter

    ''' <summary>
    ''' SQL transaction field shared by ExicuteNoneQuery and RecordExist. Because their Catch blocks
    ''' test it against Nothing before rolling back, each Finally resets it to Nothing.
    ''' </summary>
    Private bTran As SqlTransaction
    ''' <summary>
    ''' Shared result DataSet. FillDataSet returns this same reference, and GetMaxCode and
    ''' GetCode2Name reassign it, so a caller holding FillDataSet's result should not expect this
    ''' field to keep pointing at it.
    ''' </summary>
    Private TmpDs As DataSet
    Private Adp As SqlDataAdapter
    Private Cmd As SqlCommand
    Public DataTransection As SqlTransaction
    Public DataCmd As SqlCommand
    ''' <summary>
    ''' The three connection strings that ConType chooses between. 1 selects ConStrMaster, 2 selects
    ''' ConStrSys, and any other value, including the default 3, selects ConStrComp. They must be
    ''' set before any query method runs.
    ''' </summary>
    Public ConStrSys As String
    Public ConStrComp As String
    Public ConStrMaster As String
    ''' <summary>
    ''' Runs a select into a brand-new DataSet and returns it. The branch is chosen by
    ''' clsComp.pDataBase_Type: 0 for SQL Server, 1 for OLE DB. For any other type nothing runs, and
    ''' the value TmpDs already held comes back. On an error the message is logged and TmpDs is
    ''' still returned, so the result may be an empty or partly filled set.
    ''' </summary>
    Public Function FillDataSet(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As DataSet
        Try
REM 0 = Sql Server, 1= Access
            If clsComp.pDataBase_Type = 0 Then
                ' The connection has to be closed first, because ADO.NET refuses to change
                ' ConnectionString on an open connection.
                If Con.State = ConnectionState.Open Then Con.Close()
                ' Example: ConType 2 gives ConStrSys, while ConType 5 falls to the Else branch and
                ' uses ConStrComp, just like the default 3.
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                TmpDs = New DataSet
                Cmd = New SqlCommand(sStr, Con)
                Adp = New SqlDataAdapter(Cmd)
                ' There is no explicit Open here. A data adapter opens a closed connection for the
                ' Fill and closes it again afterwards, so Con is left closed.
                Adp.Fill(TmpDs)
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                TmpDs = New DataSet
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Adp = New OleDbDataAdapter(Access_Cmd)
                Access_Adp.Fill(TmpDs)
            End If

        Catch ex As Exception
            ' The failing query text is passed on to the log so that the statement which broke is
            ' recorded along with the method and module names.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
            ' Only the command and adapter references are dropped here, since Fill has already
            ' returned the connection to its closed state.
            If clsComp.pDataBase_Type = 0 Then
                Cmd = Nothing
                Adp = Nothing
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Adp = Nothing
            End If
        End Try
        Return TmpDs
    End Function
    ''' <summary>
    ''' Fills the DataSet the caller passes in and returns that same object, so callers can chain
    ''' the call. With a TblNm the rows go into a table of that name; without one the adapter's
    ''' default table name is used. Filling into a table that already exists adds the rows to it
    ''' rather than replacing them. If Ds is Nothing, Fill throws, the error is logged, and Nothing
    ''' is returned.
    ''' </summary>
    Public Function FillDataTable(ByVal sStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal ConType As Integer = 3) As DataSet
        Try
            REM 0 = Sql Server, 1= Access
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Cmd = New SqlCommand(sStr, Con)
                Adp = New SqlDataAdapter(Cmd)
                ' An empty TblNm calls the unnamed Fill overload, so the rows land in the
                ' adapter's default table. FillCombo, GetCode2Name and GetMaxCode always pass a
                ' name.
                If TblNm = "" Then
                    Adp.Fill(Ds)
                Else
                    Adp.Fill(Ds, TblNm)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Adp = New OleDbDataAdapter(Access_Cmd)
                If TblNm = "" Then
                    Access_Adp.Fill(Ds)
                Else
                    Access_Adp.Fill(Ds, TblNm)
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
            If clsComp.pDataBase_Type = 0 Then
                Cmd = Nothing
                Adp = Nothing
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Adp = Nothing
            End If
        End Try
        Return Ds
    End Function
    ''' <summary>
    ''' Runs one write statement inside an explicit transaction. The result is True only after the
    ''' commit succeeds. If any step throws, the error is logged, whichever transaction field is set
    ''' is rolled back, and the result stays False. For a database type other than 0 or 1 nothing
    ''' runs and False comes back.
    ''' </summary>
    Public Function ExicuteNoneQuery(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As Boolean
        ExicuteNoneQuery = False
        Try
            'Data Save Integer Value With Method ExecuteNonQuery.
            'Return Value int. Return the number of Rows Affected 
            'no data return Sp return do the data write Method.
            REM 0 = Sql Server, 1= Access
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Con.Open()
                ' The transaction can only start once the connection is open. The command must be
                ' given the transaction, because SqlClient rejects a command run without it on a
                ' connection that has a pending local transaction.
                bTran = Con.BeginTransaction
                Cmd = New SqlCommand(sStr, Con)
                Cmd.CommandType = CommandType.Text
                Cmd.Transaction = bTran
                    Cmd.ExecuteNonQuery()
                    bTran.Commit()
                    Con.Close()
                ExicuteNoneQuery = True
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Con.Open()
                Access_Tran = Access_Con.BeginTransaction
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Cmd.CommandType = CommandType.Text
                Access_Cmd.Transaction = Access_Tran
                    Access_Cmd.ExecuteNonQuery()
                    Access_Tran.Commit()
                    Access_Con.Close()
                ExicuteNoneQuery = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            ' Both fields are checked because this handler is shared by the two branches. Only the
            ' transaction started in this call should be non-Nothing, since each Finally clears
            ' the field its branch used.
            If Not bTran Is Nothing Then bTran.Rollback()
            If Not Access_Tran Is Nothing Then Access_Tran.Rollback()
        Finally
            ' The Finally clears the command and transaction for the active branch and closes the
            ' connection if an exception left it open after Open.
            If clsComp.pDataBase_Type = 0 Then
                Cmd = Nothing
                bTran = Nothing
                If Con.State = ConnectionState.Open Then Con.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Tran = Nothing
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs several statements as one OLE DB transaction, so either all of them commit or, on the
    ''' first failure, the earlier ones are rolled back. It only acts in OLE DB mode (type 1); in
    ''' SQL mode it returns False without touching the database.
    ''' </summary>
    Public Function ExicuteNoneQuery_Access(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As Boolean
        ExicuteNoneQuery_Access = False
        Try
            'Data Save Integer Value With Method ExecuteNonQuery.
            'Return Value int. Return the number of Rows Affected 
            'no data return Sp return do the data write Method.
            REM 0 = Sql Server, 1= Access
            If clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Con.Open()
                Access_Tran = Access_Con.BeginTransaction
                Dim ar As String = String.Empty
                ' The separator must be exactly two spaces, a semicolon and two spaces, and the
                ' limit -1 means there is no cap on the number of pieces. Example: "A  ;  B  ;  "
                ' splits into "A", "B" and "", so A and B run and the empty tail is skipped. "A;B"
                ' stays a single statement.
                Dim ArrStr() As String = Split(sStr, "  ;  ", -1, CompareMethod.Text)
                For i As Integer = 0 To ArrStr.Length - 1
                    If ArrStr(i) = "" Then
                        Continue For
                    End If
                    Access_Cmd = New OleDbCommand(ArrStr(i), Access_Con)
                    Access_Cmd.CommandType = CommandType.Text
                    Access_Cmd.Transaction = Access_Tran
                    Access_Cmd.ExecuteNonQuery()
                Next
                Access_Tran.Commit()
                Access_Con.Close()
                ExicuteNoneQuery_Access = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            If Not Access_Tran Is Nothing Then Access_Tran.Rollback()
        Finally
            If clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Tran = Nothing
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same branch and ConType handling as ExicuteNoneQuery, but with no transaction. The statement
    ''' commits on its own as it runs, and nothing is rolled back when an error is caught. Returns
    ''' True only after ExecuteNonQuery finishes without throwing.
    ''' </summary>
    Public Function ExicuteNoneQueryWithoutTransection(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As Boolean
        Try
            ExicuteNoneQueryWithoutTransection = False
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Con.Open()
                Cmd = New SqlCommand(sStr, Con)
                Cmd.CommandType = CommandType.Text
                Cmd.ExecuteNonQuery()
                Con.Close()
                ExicuteNoneQueryWithoutTransection = True
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Con.Open()
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Cmd.CommandType = CommandType.Text
                Access_Cmd.ExecuteNonQuery()
                Access_Con.Close()
                ExicuteNoneQueryWithoutTransection = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
            If clsComp.pDataBase_Type = 0 Then
                Cmd = Nothing
                bTran = Nothing
                If Con.State = ConnectionState.Open Then Con.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Tran = Nothing
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs a scalar query and returns its value as an Integer. Examples: "Select Count(*) ..."
    ''' returning 3 gives 3. A query that returns no row gives CInt(Nothing), which is 0. A NULL
    ''' value makes CInt throw, which gives -1. Any error returns -1, so failure can be told apart
    ''' from a zero count.
    ''' </summary>
    Public Function RecordExist(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As Integer
        Dim Affect As Integer = 0
        Try
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Cmd = New SqlCommand(sStr, Con)
                Cmd.CommandType = CommandType.Text
                Con.Open()
                ' The read runs inside a transaction that is committed straight after the scalar
                ' comes back, in the same way the write methods handle theirs.
                bTran = Con.BeginTransaction
                Cmd.Transaction = bTran
                    Affect = CInt(Cmd.ExecuteScalar())
                    bTran.Commit()
                    Con.Close()
                RecordExist = Affect
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Cmd.CommandType = CommandType.Text
                Access_Con.Open()
                Access_Tran = Access_Con.BeginTransaction
                Access_Cmd.Transaction = Access_Tran
                    Affect = CInt(Access_Cmd.ExecuteScalar())
                    Access_Tran.Commit()
                    Access_Con.Close()
                RecordExist = Affect
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            ' -1 is set before the rollbacks so that the return value is already decided even if a
            ' rollback throws out of the Catch.
            Affect = -1
            RecordExist = Affect
            If Not bTran Is Nothing Then bTran.Rollback()
            If Not Access_Tran Is Nothing Then Access_Tran.Rollback()
        Finally
            If clsComp.pDataBase_Type = 0 Then
                Cmd = Nothing
                bTran = Nothing
                If Con.State = ConnectionState.Open Then Con.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_Cmd = Nothing
                Access_Tran = Nothing
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Tests whether a connection string can open, using a new connection object of the current
    ''' database type. Returns True only when Open and Close both succeed. Failures are logged with
    ''' an empty query text, and False comes back; for an unknown database type it is also False.
    ''' </summary>
    Public Function CheckConnection(ByVal sConStr As String) As Boolean
        CheckConnection = False
        Try
            If clsComp.pDataBase_Type = 0 Then
                ConTest = New SqlConnection
                ConTest.ConnectionString = sConStr
                ConTest.Open()
                ConTest.Close()
                CheckConnection = True
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_ConTest = New OleDbConnection
                Access_ConTest.ConnectionString = sConStr
                Access_ConTest.Open()
                Access_ConTest.Close()
                CheckConnection = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            If clsComp.pDataBase_Type = 0 Then
                ' The Finally only acts when the test connection is still open, which happens when
                ' Close was never reached. After a successful test the object stays referenced
                ' until the next check replaces it.
                If Not ConTest Is Nothing AndAlso ConTest.State = ConnectionState.Open Then
                    ConTest.Close()
                    ConTest = Nothing
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Not Access_ConTest Is Nothing AndAlso Access_ConTest.State = ConnectionState.Open Then
                    Access_ConTest.Close()
                    Access_ConTest = Nothing
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns an open SqlDataReader on the shared Con, whatever pDataBase_Type is. Con has to stay
    ''' open while the reader is read, so the caller must close the reader. Any later method that
    ''' uses Con closes the connection first, which cuts off a reader still in use. On an error the
    ''' result is Nothing.
    ''' </summary>
    Public Function ExecuteReader(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As SqlDataReader
        ExecuteReader = Nothing
        Dim objReader As SqlDataReader = Nothing
        Try
            If Con.State = ConnectionState.Open Then Con.Close()
            If ConType = 1 Then
                Con.ConnectionString = ConStrMaster
            ElseIf ConType = 2 Then
                Con.ConnectionString = ConStrSys
            Else
                Con.ConnectionString = ConStrComp
            End If
            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ExecuteReader = Cmd.ExecuteReader
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            objReader = Nothing
        Finally

        End Try
    End Function
    ''' <summary>
    ''' OLE DB version of ExecuteReader: it leaves Access_Con open for the returned reader, with the
    ''' same ownership rule. GetKey also calls it to run an update and then closes Access_Con
    ''' itself.
    ''' </summary>
    Public Function ExecuteReader_Access(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As OleDbDataReader
        ExecuteReader_Access = Nothing
        Dim objReader As OleDbDataReader = Nothing
        Try
            If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            If ConType = 1 Then
                Access_Con.ConnectionString = ConStrMaster
            ElseIf ConType = 2 Then
                Access_Con.ConnectionString = ConStrSys
            Else
                Access_Con.ConnectionString = ConStrComp
            End If
            Access_Cmd = New OleDbCommand(sStr, Access_Con)
            Access_Cmd.CommandType = CommandType.Text
            Access_Con.Open()
            ExecuteReader_Access = Access_Cmd.ExecuteReader
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
            objReader = Nothing
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Runs a command the caller has already built, with its CommandType and parameters, against
    ''' the shared Con. The parameter Cmd hides the module field of the same name inside this
    ''' method. Output parameter values can be read from the caller's command after a True result.
    ''' </summary>
    Public Function Excute_SP(ByVal Cmd As SqlCommand, Optional ByVal ConType As Integer = 3) As Boolean
        Excute_SP = False
        Try
            If Con.State = ConnectionState.Open Then Con.Close()
            If ConType = 1 Then
                Con.ConnectionString = ConStrMaster
            ElseIf ConType = 2 Then
                Con.ConnectionString = ConStrSys
            Else
                Con.ConnectionString = ConStrComp
            End If
            Con.Open()
            ' The connection is attached only for the duration of the call and detached again
            ' after it, so the caller's command does not keep a reference to the shared Con and
            ' can be run again later.
            Cmd.Connection = Con
            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing
            Con.Close()
            Excute_SP = True
        Catch ex As Exception
            ' Here the log gets ex.Source where the other methods pass the query text, because
            ' there is no single SQL string available.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
            TmpDs = Nothing
            Adp = Nothing
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try
    End Function
    ''' <summary>
    ''' Builds a SQL Server connection string; it returns "" unless the database type is 0. sMode 0
    ''' uses Windows integrated security, and any other value uses the UID/PWD pair. Example: server
    ''' " srv ", database "Acc", sMode 0 gives "SERVER=srv;Integrated Security=SSPI;Persist Security
    ''' Info=False;DATABASE=Acc". All values are trimmed, and a Nothing argument makes Trim throw,
    ''' which is logged, and "" comes back.
    ''' </summary>
    Public Function GetConnectionString(ByVal sServer As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As String
        GetConnectionString = ""
        Try
            If clsComp.pDataBase_Type = 0 Then
                If sMode = 0 Then
                    GetConnectionString = "SERVER=" & sServer.Trim & ";Integrated Security=SSPI;Persist Security Info=False;DATABASE=" & sDBaseName.Trim & ""
                Else
                    GetConnectionString = "SERVER=" & sServer.Trim & ";UID=" & sUID.Trim & ";PWD=" & sPWD.Trim & ";DATABASE=" & sDBaseName.Trim & ""
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' OLE DB overload: it returns "" unless the database type is 1. Access_Main_Db wins when both
    ''' paths are given, and if both are empty the result stays "". Paths are not trimmed. The
    ''' database password comes from Access_DB_Pass, and the user is always Admin.
    ''' </summary>
    Public Function GetConnectionString(Optional ByVal Access_Main_Db As String = "", Optional ByVal Access_Db As String = "") As String
        GetConnectionString = ""
        Try
            If clsComp.pDataBase_Type = 1 Then
                If Access_Main_Db <> "" Then
                    GetConnectionString = " Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Access_Main_Db & "; User ID=Admin; Jet OLEDB:Database Password=" & Access_DB_Pass & ""
                ElseIf Access_Db <> "" Then
                    GetConnectionString = " Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Access_Db & "; User ID=Admin; Jet OLEDB:Database Password=" & Access_DB_Pass & ""
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    Public Function GetKey(ByVal SP_Name As String, Optional ByVal ConType As Integer = 3) As Long
        Try
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Con.Open()
                Cmd = New SqlCommand(SP_Name)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Connection = Con
                Cmd.Parameters.Add("@Val", SqlDbType.Int).Value = "tbkKey"
                ' With the direction set to Output, once ExecuteNonQuery returns the parameter
                ' holds whatever the procedure assigned to @Val, and that value is read back
                ' below.
                Cmd.Parameters("@Val").Direction = ParameterDirection.Output
                Cmd.ExecuteNonQuery()
                Cmd.Connection = Nothing
                GetKey = CLng(Cmd.Parameters("@Val").Value)
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Access_Con.Open()
                GetKey = GetMaxCode("iKey", "tblKey", "", 3, CStr(0))
                ExecuteReader_Access(" Update tblKey Set iKey = " & Val(GetKey), 3)
                ' ExecuteReader_Access leaves Access_Con open for its reader, so the connection is
                ' closed here once the update has run.
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        Finally
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Binds a ComboBox to the first two selected columns of TblNm. The query is "Select D , V From
    ''' T [Where W] Order By S", loaded through FillDataTable into a table named "tbl". The combo is
    ''' changed in place and also returned, including after an error, because the return is set in
    ''' Finally. When no rows come back, DataSource stays Nothing and nothing is selected.
    ''' </summary>
    Public Function FillCombo(ByRef Cmb As System.Windows.Forms.ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, ByVal ValueMem As String, Optional ByVal Whr As String = "", Optional ByVal ConType As ModVariable.DB = DB.Comp, Optional ByVal pSortOrd As String = "") As System.Windows.Forms.ComboBox
        Try
            REM This Method Is Used To fill Any Combo Box With Specified Field
            REM Define Sql String
            Dim Str As String = " Select " & DisplayMem & " , " & ValueMem & " From " & TblNm
            If Whr <> "" Then
                Str += " Where " & Whr
            End If
            ' When DisplayMem contains "Distinct" anywhere, ignoring case, its first 8 characters
            ' are cut off after the SQL has been built. So the query keeps the keyword, and the
            ' binding and default sort use the bare column. Example: "Distinct City" gives the
            ' query "Select Distinct City , CityId ..." and the order column " City", which is
            ' trimmed to "City" for DisplayMember.
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then
                DisplayMem = DisplayMem.Remove(0, 8)
            End If
            If pSortOrd = "" Then
                pSortOrd = DisplayMem
            End If
            Str += " Order By " & pSortOrd
            Cmb.DataSource = Nothing
            Dim Ds As New DataSet
            REM Fill Data Set With Specified Field
            Ds = FillDataTable(Str, "tbl", Ds, ConType)
            If Ds.Tables(0).Rows.Count > 0 Then
                REM Set Combo Box Properties
                Cmb.DataSource = Ds.Tables(0)
                Cmb.DisplayMember = DisplayMem.Trim
                Cmb.ValueMember = ValueMem
            End If
            ' The first item is selected whenever anything was bound, so the combo does not open
            ' with no selection.
            If Cmb.Items.Count > 0 Then
                Cmb.SelectedIndex = 0
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillCombo = Cmb
        End Try
    End Function
    ''' <summary>
    ''' Builds the combo items from StructureCombo objects instead of binding the table directly.
    ''' Column 0 becomes Name, and column 1 goes through Val and CInt to become Id. Rows whose first
    ''' column is empty or NULL are skipped, and there is no Order By, so rows keep the database's
    ''' order. The extra pairs in Arr are added after the database rows.
    ''' </summary>
    Public Function FillComboManualy(ByRef Cmb As System.Windows.Forms.ComboBox, ByVal TblNm As String, ByVal DisplayMem As String, ByVal ValueMem As String, Optional ByVal Whr As String = "", Optional ByVal Arr(,) As String = Nothing, Optional ByVal ConTyp As ModVariable.DB = DB.Comp) As System.Windows.Forms.ComboBox
        Try
            REM This Method Is Used To fill Any Combo Box With Specified Field
            REM Define Sql String
            Dim ArrLst As ArrayList = New ArrayList
            Dim Str As String = " Select " & DisplayMem & " , " & ValueMem & " From " & TblNm
            If Whr <> "" Then
                Str += " Where " & Whr
            End If
            If InStr(DisplayMem, "Distinct", CompareMethod.Text) <> 0 Then
                DisplayMem = DisplayMem.Remove(0, 8)
            End If
            ' DataSource has to be cleared before Items.Clear, because WinForms will not let the
            ' Items collection be changed while a data source is bound.
            Cmb.DataSource = Nothing
            Cmb.Items.Clear()
            Dim Ds As New DataSet
            REM Fill Data Set With Specified Field
            Ds = FillDataTable(Str, "tbl", Ds, ConTyp)
            With ArrLst
                If Ds.Tables(0).Rows.Count > 0 Then
                    Dim Strc As StructureCombo
                    For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                        If Not String.IsNullOrEmpty(Ds.Tables(0).Rows(i).Item(0).ToString) Then
                            ' Val reads the leading number and ignores the rest, so "12abc"
                            ' becomes Id 12 and a non-numeric value becomes 0, rather than
                            ' throwing the way CInt would on its own.
                            Strc = New StructureCombo(Ds.Tables(0).Rows(i).Item(0).ToString, CInt(Val(Ds.Tables(0).Rows(i).Item(1))))
                            .Add(Strc)
                        End If
                    Next
                End If
            End With
            ' Arr is read as rows of name/id pairs: Arr(x, 0) is the display text and Arr(x, 1)
            ' must be numeric text for CInt. A non-numeric id throws into the Catch, leaving the
            ' combo cleared and unbound.
            If Not Arr Is Nothing AndAlso Not Arr.Length = 0 Then
                Dim Strc As StructureCombo
                For x As Integer = 0 To Arr.GetLength(0) - 1
                    Strc = New StructureCombo(Arr(x, 0), CInt(Arr(x, 1)))
                    ArrLst.Add(Strc)
                Next
            End If

            ' DisplayMember "Name" and ValueMember "Id" refer to properties of StructureCombo,
            ' which is why each item was built with that type.
            With Cmb
                .DataSource = ArrLst
                .DisplayMember = "Name"
                .ValueMember = "Id"
            End With
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
        Finally
            FillComboManualy = Cmb
        End Try
    End Function
    ''' <summary>
    ''' Returns the current maximum of sCodeField plus 1, for generating codes. Example: a maximum
    ''' of 41 gives 42. For an empty table or an empty WHERE match, Max gives NULL, and ToString
    ''' turns that into "". Val("") is 0, so the result is 1. Any error is logged and the Integer
    ''' result is 0.
    ''' </summary>
    Public Function GetMaxCode(ByVal sCodeField As String, ByVal sTableName As String, Optional ByVal sWhereCondition As String = "", Optional ByVal ConType As Integer = 3, Optional ByVal sDefaultValue As String = "0") As Integer
        Try
            REM Function used only for code generate
            REM Define Sql String
            Dim sStr As String
            If sWhereCondition = "" Then
                sStr = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName
            Else
                sStr = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName & " Where " & sWhereCondition
            End If
            REM Create New Data Set
            TmpDs = Nothing
            TmpDs = New DataSet
            REM Fill Data Set With Specified Field
            TmpDs = FillDataTable(sStr, sTableName, TmpDs, ConType)
            REM Check Rows Greater Then Zero
            If TmpDs.Tables(0).Rows.Count > 0 Then
                REM Increment Maximum Value By one
                GetMaxCode = CInt(IIf(IsDBNull(TmpDs.Tables(0).Rows(0).Item(0).ToString), 0, Val(TmpDs.Tables(0).Rows(0).Item(0).ToString) + 1))
            Else
                REM Set Default Value Zero If No Rows In Table
                GetMaxCode = 0
            End If
            REM Destroy Data Set
            TmpDs = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        End Try
    End Function
    ''' <summary>
    ''' Runs any query and returns the first column of its first row as text. Example: "Select Name
    ''' From tblItem Where Code = 5" returns that row's name. It shares TmpDs with GetMaxCode and
    ''' FillDataSet and sets it to Nothing before returning.
    ''' </summary>
    Public Function GetCode2Name(ByVal sQueryString As String, Optional ByVal ConType As Integer = 3, Optional ByVal sDefaultValue As String = "") As String
        GetCode2Name = sDefaultValue

        Try
            REM Create New Data Set
            TmpDs = Nothing
            TmpDs = New DataSet
            REM Fill Data Set With Specified Field
            TmpDs = FillDataTable(sQueryString, "tbl", TmpDs, ConType)
            REM Check Rows Greater Then Zero
            If TmpDs.Tables(0).Rows.Count > 0 Then
                ' The value comes from ToString, so a NULL first column comes back as "" rather
                ' than the default. sDefaultValue only survives when no row is returned or an
                ' error occurs.
                GetCode2Name = CStr(IIf(IsDBNull(TmpDs.Tables(0).Rows(0).Item(0).ToString), 0, TmpDs.Tables(0).Rows(0).Item(0).ToString))
            End If
            REM Destroy Data Set
            TmpDs = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        End Try
    End Function
    ''' <summary>
    ''' Opens the long-lived connection for the current database type and leaves it open for the
    ''' caller: DataCon for SQL Server, Access_ConTest for OLE DB. ConType picks the connection
    ''' string as elsewhere. Returns True only when Open succeeds. On failure it logs and closes
    ''' whatever it had opened.
    ''' </summary>
    Public Function OpenDataConnection(Optional ByVal ConType As Integer = 3) As Boolean
        OpenDataConnection = False
        Try
            '0 = Sql Server, 1= MsAccess
            If clsComp.pDataBase_Type = 0 Then
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
                If ConType = 1 Then
                    DataCon.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    DataCon.ConnectionString = ConStrSys
                Else
                    DataCon.ConnectionString = ConStrComp
                End If
                DataCon.Open()
                OpenDataConnection = True
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
                If ConType = 1 Then
                    Access_ConTest.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_ConTest.ConnectionString = ConStrSys
                Else
                    Access_ConTest.ConnectionString = ConStrComp
                End If
                Access_ConTest.Open()
                OpenDataConnection = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
            If clsComp.pDataBase_Type = 0 Then
                If DataCon.State = ConnectionState.Open Then DataCon.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_ConTest.State = ConnectionState.Open Then Access_ConTest.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Closes the connection that OpenDataConnection opened for the current type. The Finally also
    ''' closes DataCon whatever the type is, so the SQL connection is closed even if the first Close
    ''' threw.
    ''' </summary>
    Public Sub CloseDataConnection()
        Try
            'Close Connection
            If clsComp.pDataBase_Type = 0 Then
                DataCon.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                Access_ConTest.Close()
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, False)
        Finally
            If DataCon.State = ConnectionState.Open Then DataCon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Like RecordExist but without a transaction, and it returns 0 on an error instead of -1. A
    ''' zero result and a failure therefore look the same to the caller. A query that returns no row
    ''' also gives 0 through CInt(Nothing).
    ''' </summary>
    Public Function ExecuteScalar(ByVal sStr As String, Optional ByVal ConType As Integer = 3) As Integer
        ExecuteScalar = 0
        Try
            'Data Save Integer Value With Method ExecuteScalar.
            'Return Value Interger.
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
                If ConType = 1 Then
                    Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Con.ConnectionString = ConStrSys
                Else
                    Con.ConnectionString = ConStrComp
                End If
                Dim objReader As SqlDataReader = Nothing
                Cmd = New SqlCommand(sStr, Con)
                Cmd.CommandType = CommandType.Text
                Con.Open()
                ExecuteScalar = CInt(Cmd.ExecuteScalar())
                objReader = Nothing
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
                If ConType = 1 Then
                    Access_Con.ConnectionString = ConStrMaster
                ElseIf ConType = 2 Then
                    Access_Con.ConnectionString = ConStrSys
                Else
                    Access_Con.ConnectionString = ConStrComp
                End If
                Dim objReader As OleDbDataReader = Nothing
                Access_Cmd = New OleDbCommand(sStr, Access_Con)
                Access_Cmd.CommandType = CommandType.Text
                Access_Con.Open()
                ExecuteScalar = CInt(Access_Cmd.ExecuteScalar())
                objReader = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, True)
        Finally
            If clsComp.pDataBase_Type = 0 Then
                If Con.State = ConnectionState.Open Then Con.Close()
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Reads OLE DB schema metadata through Access_Con whatever the database type is. "Views" is
    ''' fetched with no restrictions. Any other collection name is filtered by the tblName
    ''' restriction values, which are matched position by position against that collection's
    ''' restriction columns. Returns Nothing after logging an error.
    ''' </summary>
    Public Function GetSchema(ByVal objType As String, ByVal tblName() As String, Optional ByVal ConType As Integer = 3) As DataTable
        GetSchema = Nothing
        Try
            If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
            If ConType = 1 Then
                Access_Con.ConnectionString = ConStrMaster
            ElseIf ConType = 2 Then
                Access_Con.ConnectionString = ConStrSys
            Else
                Access_Con.ConnectionString = ConStrComp
            End If
            Access_Con.Open()
            If objType = "Views" Then
                GetSchema = Access_Con.GetSchema("Views")
            Else
                GetSchema = Access_Con.GetSchema(objType, tblName)
            End If
            Access_Con.Close()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
            If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs one statement against the separate database file at MDB_Path. It opens a new connection
    ''' for each call and uses no password and no transaction. An empty MDB_Path returns False
    ''' without trying. Errors are shown in a message box instead of being written to the log, and
    ''' the connection is closed if it was left open.
    ''' </summary>
    Public Function ExicuteNoneQuery_MDB(ByVal sStr As String) As Boolean
        ExicuteNoneQuery_MDB = False
        Try
            If MDB_Path = "" Then Exit Function
            ConStr_MDB = " Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & MDB_Path & "; User ID=Admin; "
            Con_MDB = New System.Data.OleDb.OleDbConnection(ConStr_MDB)
            If Con_MDB.State = ConnectionState.Open Then Con_MDB.Close()
            Con_MDB.Open()
            Cmd_MDB = New OleDbCommand(sStr, Con_MDB)
            Cmd_MDB.CommandType = CommandType.Text
            Cmd_MDB.ExecuteNonQuery()
            Con_MDB.Close()
            ExicuteNoneQuery_MDB = True

        Catch ex As Exception
            MsgBox(ex.Message)
            If Not Con_MDB Is Nothing AndAlso Con_MDB.State = ConnectionState.Open Then Con_MDB.Close()
        End Try
    End Function
End Module
End Namespace
