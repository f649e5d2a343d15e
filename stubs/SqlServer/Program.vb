' SqlServer — a stand-in for Microsoft SQL Server, for running the weighbridge program where no SQL Server
' can be had. It is not SQL Server and holds no SQL Server code.
'
' What it is: a console program that listens on 127.0.0.1 and speaks enough of the TDS 7.4 protocol for
' Mono's System.Data.SqlClient (PRELOGIN without encryption, LOGIN7, SQL batches, RPC with sp_executesql
' and stored procedures, transactions, COLMETADATA/ROW/DONE/ERROR/ENVCHANGE). Every statement is run on
' SQLite (Microsoft.Data.Sqlite), one file per database: <data folder>/<database>.db. Answers come from
' the stored data only.
'
' Start:   mono stubs/SqlServer/bin/Debug/SqlServer.exe --port 14330 --data <folder>
'          (or SQLSERVER_STUB_PORT / SQLSERVER_STUB_DATA, or Port / DataFolder in SqlServer.exe.config;
'          default 14330 and ./data; --log prints each batch). Connect with
'          "Data Source=127.0.0.1,14330;Initial Catalog=<db>;User ID=sa;Password=<any>".
'
' T-SQL it takes (rewritten for SQLite in Translator.vb / Engine.vb):
'   - batches of several statements, with or without ';'; IF / ELSE, BEGIN...END, WHILE, DECLARE, SET @v,
'     SELECT @v = ..., EXEC / EXECUTE (also sp_executesql, sp_rename, EXEC('...')), PRINT, RETURN,
'     RAISERROR, THROW, TRY...CATCH, BEGIN TRAN / COMMIT / ROLLBACK, USE, CREATE / DROP DATABASE;
'   - CREATE / ALTER / DROP PROCEDURE: the text is kept in the database and its body run when called;
'     GetKey and Get_Max_Ticket_No work from tblKey / tblSlip when the database holds no such procedure;
'   - CREATE TABLE with IDENTITY(s,i), DEFAULT(...), PRIMARY KEY / CONSTRAINT clauses, the declared types
'     kept (they choose the TDS column type: int, bigint, bit, float, decimal(p,s), datetime, nvarchar,
'     varbinary); ALTER TABLE ADD / ALTER COLUMN / DROP COLUMN; CREATE / ALTER / DROP VIEW (also PIVOT);
'     CREATE / DROP INDEX; TRUNCATE TABLE; SELECT ... INTO;
'   - TOP n, ISNULL, GETDATE(), CONVERT / CAST (with date styles), LEN, LEFT, RIGHT, SUBSTRING, CHARINDEX,
'     DATEADD, DATEDIFF, DATEPART, DATENAME, YEAR/MONTH/DAY, STUFF, REPLICATE, STR, ROUND, FORMAT, ...;
'     string + (when an operand is text), SELECT alias = expr, FOR XML PATH('') lists, [names], dbo.,
'     db..name, N'...', table hints; @@IDENTITY, SCOPE_IDENTITY(), IDENT_CURRENT, @@ROWCOUNT, OBJECT_ID;
'   - sys.tables / views / objects / columns / procedures, sysobjects, syscolumns, INFORMATION_SCHEMA
'     TABLES / COLUMNS / ROUTINES, SysDatabases / sys.databases (the database files);
'   - text comparisons ignore case (as SQL Server's default collation does); datetimes are stored as
'     'yyyy/MM/dd[ HH:mm:ss[.fff]]' so that comparing and ordering them as text follows time.
' Not covered: cursors, table variables, functions, triggers, MERGE, OUTPUT, UPDATE/DELETE with FROM
' joins, TLS, integrated security, MARS; a + between two text columns (no literal or text function
' beside it) is added as numbers; after an error the batch goes on with the next statement.
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading


Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port = 14330
        Dim folder = "data"
        Dim log = False
        Try
            Dim s = ConfigurationManager.AppSettings("Port")
            If Not String.IsNullOrEmpty(s) Then port = CInt(s)
            s = ConfigurationManager.AppSettings("DataFolder")
            If Not String.IsNullOrEmpty(s) Then folder = s
        Catch
        End Try
        If Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT") <> "" Then port = CInt(Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT"))
        If Environment.GetEnvironmentVariable("SQLSERVER_STUB_DATA") <> "" Then folder = Environment.GetEnvironmentVariable("SQLSERVER_STUB_DATA")
        For i = 0 To args.Length - 1
            Select Case args(i).ToLowerInvariant()
                Case "--port", "-p" : port = CInt(args(i + 1)) : i += 1
                Case "--data", "-d" : folder = args(i + 1) : i += 1
                Case "--log" : log = True
                Case "--help", "-h", "/?"
                    Console.WriteLine("SqlServer stand-in: SqlServer.exe [--port 14330] [--data <folder>] [--log]")
                    Return 0
            End Select
        Next
        Engine.Log = log
        Dim store As New DbStore(folder)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port & ", databases in " & store.Folder)
        While True
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New TdsSession(client, store, log).Run()) With {.IsBackground = True}
            t.Start()
        End While
        Return 0
    End Function

End Module

