' Part of the SQL Server stand-in (see Program.vb): the data folder with one SQLite file per database,
' the schema look-ups (declared column types, identity columns) and the sys.* / INFORMATION_SCHEMA views.
Imports System.IO
Imports Microsoft.Data.Sqlite


Public Class ColumnInfo
    Public Name As String
    Public Decl As String
    Public NotNull As Boolean
    Public Pk As Boolean
End Class

Public Class TableInfo
    Public Name As String
    Public Columns As New List(Of ColumnInfo)
    Public Identity As String
    Public IsView As Boolean

    Public Function Col(n As String) As ColumnInfo
        Return Columns.FirstOrDefault(Function(c) c.Name.Equals(n, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

''' <summary>The databases: &lt;folder&gt;/&lt;name&gt;.db, shared by all sessions.</summary>
Public Class DbStore
    Public ReadOnly Folder As String
    Private ReadOnly _schema As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
    Public Shared ReadOnly SystemDbs As String() = {"master", "tempdb", "model", "msdb"}

    Public Sub New(folder As String)
        Me.Folder = Path.GetFullPath(folder)
        Directory.CreateDirectory(Me.Folder)
    End Sub

    ''' <summary>The file of a database, matched without regard to case; Nothing when there is none.</summary>
    Public Function FileOf(name As String) As String
        If String.IsNullOrEmpty(name) Then Return Nothing
        For Each f In Directory.GetFiles(Folder, "*.db")
            If Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase) Then Return f
        Next
        If SystemDbs.Contains(name.ToLowerInvariant()) Then Return Path.Combine(Folder, name.ToLowerInvariant() & ".db")
        Return Nothing
    End Function

    ''' <summary>The database name as stored (its file name), or the name given.</summary>
    Public Function ProperName(name As String) As String
        Dim f = FileOf(name)
        Return If(f Is Nothing, name, Path.GetFileNameWithoutExtension(f))
    End Function

    Public Function Names() As List(Of String)
        Dim r As New List(Of String)(SystemDbs)
        For Each f In Directory.GetFiles(Folder, "*.db").OrderBy(Function(x) x)
            Dim n = Path.GetFileNameWithoutExtension(f)
            If Not r.Contains(n, StringComparer.OrdinalIgnoreCase) Then r.Add(n)
        Next
        Return r
    End Function

    Public Sub Create(name As String)
        If name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Trim() = "" Then Throw New TsqlException(102, "Incorrect syntax near '" & name & "'.")
        If FileOf(name) IsNot Nothing AndAlso (File.Exists(FileOf(name)) OrElse SystemDbs.Contains(name.ToLowerInvariant())) Then
            Throw New TsqlException(1801, "Database '" & name & "' already exists. Choose a different database name.")
        End If
        Using c = Open(Path.Combine(Folder, name & ".db"))
        End Using
    End Sub

    Public Sub Drop(name As String)
        Dim f = FileOf(name)
        If f Is Nothing OrElse Not File.Exists(f) OrElse SystemDbs.Contains(name.ToLowerInvariant()) Then
            Throw New TsqlException(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        End If
        SqliteConnection.ClearAllPools()
        For Each x In {f, f & "-wal", f & "-shm"}
            If File.Exists(x) Then File.Delete(x)
        Next
        Invalidate(f)
    End Sub

    ''' <summary>Opens a database file and prepares it: functions, WAL, the procedure table and the catalog views.</summary>
    Public Function Open(file As String) As SqliteConnection
        Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False, .DefaultTimeout = 30}.ToString())
        c.Open()
        TsqlFunctions.Register(c)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL; PRAGMA case_sensitive_like=OFF; " &
                "CREATE TABLE IF NOT EXISTS __tsql_procs (name TEXT PRIMARY KEY COLLATE NOCASE, source TEXT, create_date TEXT);" & CatalogViews
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function

    ''' <summary>
    ''' The views below put every object in schema 'dbo' with schema_id 1 and leave TABLE_CATALOG
    ''' NULL where SQL Server gives the database name. They also set is_identity for any INTEGER
    ''' primary key column, even without AUTOINCREMENT, whereas SQL Server sets it only for IDENTITY
    ''' columns.
    ''' </summary>
    Private Const UserObj As String = " name NOT LIKE 'sqlite%' AND substr(name, 1, 7) <> '__tsql_' "

    ''' <summary>sys.*, INFORMATION_SCHEMA and SysDatabases as temp views over SQLite's own catalog.</summary>
    Private Shared ReadOnly CatalogViews As String =
        "CREATE TEMP VIEW IF NOT EXISTS sys_objects AS " &
        " SELECT rowid AS object_id, name COLLATE NOCASE AS name, (CASE type WHEN 'table' THEN 'U' ELSE 'V' END) COLLATE NOCASE AS type, " &
        " (CASE type WHEN 'table' THEN 'USER_TABLE' ELSE 'VIEW' END) AS type_desc, 1 AS schema_id, 0 AS parent_object_id, 0 AS is_ms_shipped " &
        " FROM main.sqlite_master WHERE type IN ('table', 'view') AND" & UserObj &
        " UNION ALL SELECT 1000000 + rowid, name COLLATE NOCASE, 'P' COLLATE NOCASE, 'SQL_STORED_PROCEDURE', 1, 0, 0 FROM main.__tsql_procs;" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_tables AS SELECT object_id, name, type, type_desc, schema_id FROM sys_objects WHERE type = 'U';" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_views AS SELECT object_id, name, type, type_desc, schema_id FROM sys_objects WHERE type = 'V';" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_procedures AS SELECT object_id, name, type, type_desc, schema_id FROM sys_objects WHERE type = 'P';" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_columns AS SELECT m.rowid AS object_id, p.name COLLATE NOCASE AS name, p.cid + 1 AS column_id, " &
        " p.type AS type_name, (CASE WHEN p.""notnull"" THEN 0 ELSE 1 END) AS is_nullable, " &
        " (CASE WHEN p.pk AND upper(p.type) = 'INTEGER' THEN 1 ELSE 0 END) AS is_identity " &
        " FROM main.sqlite_master m JOIN pragma_table_info(m.name, 'main') p WHERE m.type IN ('table', 'view') AND" & UserObj.Replace("name", "m.name") & ";" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_schemas AS SELECT 1 AS schema_id, 'dbo' AS name;" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_sysobjects AS SELECT object_id AS id, name, type AS xtype, type, 1 AS uid FROM sys_objects;" &
        "CREATE TEMP VIEW IF NOT EXISTS sys_syscolumns AS SELECT object_id AS id, name, column_id AS colid FROM sys_columns;" &
        "CREATE TEMP VIEW IF NOT EXISTS information_schema_tables AS SELECT NULL AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, " &
        " (CASE type WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END) AS TABLE_TYPE FROM sys_objects WHERE type IN ('U', 'V');" &
        "CREATE TEMP VIEW IF NOT EXISTS information_schema_columns AS SELECT NULL AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, o.name AS TABLE_NAME, " &
        " c.name AS COLUMN_NAME, c.column_id AS ORDINAL_POSITION, c.type_name AS DATA_TYPE, (CASE c.is_nullable WHEN 1 THEN 'YES' ELSE 'NO' END) AS IS_NULLABLE " &
        " FROM sys_objects o JOIN sys_columns c ON c.object_id = o.object_id;" &
        "CREATE TEMP VIEW IF NOT EXISTS information_schema_routines AS SELECT name AS ROUTINE_NAME, 'dbo' AS ROUTINE_SCHEMA, 'PROCEDURE' AS ROUTINE_TYPE FROM sys_objects WHERE type = 'P';" &
        "CREATE TEMP TABLE IF NOT EXISTS sys_databases (name nvarchar(128) COLLATE NOCASE, database_id int, dbid smallint, create_date datetime, crdate datetime, filename nvarchar(260), state tinyint, state_desc nvarchar(60));"

    ''' <summary>Fills the temp table behind SysDatabases / sys.databases from the files in the folder.</summary>
    Public Sub FillDatabases(c As SqliteConnection)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "DELETE FROM temp.sys_databases"
            cmd.ExecuteNonQuery()
            Dim id = 0
            ' Here database_id is the position in Names(): the four system databases come first,
            ' then the files in sorted order. Ids therefore shift when a database is created or
            ' dropped, unlike SQL Server's ids, which stay fixed for a database's life.
            For Each n In Names()
                id += 1
                Dim f = FileOf(n)
                ' A system database with no file on disk gets one fixed creation time here instead
                ' of a time of its own.
                Dim created = If(File.Exists(f), Canon(File.GetCreationTime(f)), Canon(New DateTime(2003, 4, 8, 9, 13, 36)))
                cmd.CommandText = "INSERT INTO temp.sys_databases VALUES ($n, $i, $i, $d, $d, $f, 0, 'ONLINE')"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("$n", n)
                cmd.Parameters.AddWithValue("$i", id)
                cmd.Parameters.AddWithValue("$d", created)
                cmd.Parameters.AddWithValue("$f", f)
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub

    Public Sub Invalidate(file As String)
        SyncLock _schema
            For Each k In _schema.Keys.Where(Function(x) x.StartsWith(file & "|", StringComparison.OrdinalIgnoreCase)).ToList()
                _schema.Remove(k)
            Next
        End SyncLock
    End Sub

    ''' <summary>Columns of a table or view with their declared types; Nothing when there is no such object.</summary>
    Public Function Table(c As SqliteConnection, name As String) As TableInfo
        If String.IsNullOrEmpty(name) Then Return Nothing
        Dim key = c.DataSource & "|" & name
        SyncLock _schema
            Dim ti As TableInfo = Nothing
            If _schema.TryGetValue(key, ti) Then Return ti
        End SyncLock
        Dim t As TableInfo = Nothing
        Using cmd = c.CreateCommand()
            Dim schema = If(name.StartsWith("#"), "temp", "main")
            cmd.CommandText = "SELECT name, type, sql FROM " & schema & ".sqlite_master WHERE type IN ('table','view') AND name = $n COLLATE NOCASE"
            cmd.Parameters.AddWithValue("$n", name)
            Dim sql As String = ""
            Using r = cmd.ExecuteReader()
                If Not r.Read() Then Return Nothing
                t = New TableInfo With {.Name = r.GetString(0), .IsView = r.GetString(1) = "view"}
                sql = If(r.IsDBNull(2), "", r.GetString(2))
            End Using
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT name, type, ""notnull"", pk FROM pragma_table_info($n, '" & schema & "')"
            cmd.Parameters.AddWithValue("$n", t.Name)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    t.Columns.Add(New ColumnInfo With {.Name = r.GetString(0), .Decl = If(r.IsDBNull(1), "", r.GetString(1)), .NotNull = r.GetInt64(2) <> 0, .Pk = r.GetInt64(3) <> 0})
                End While
            End Using
            If sql.IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Dim pk = t.Columns.FirstOrDefault(Function(x) x.Pk AndAlso x.Decl.Equals("INTEGER", StringComparison.OrdinalIgnoreCase))
                If pk IsNot Nothing Then t.Identity = pk.Name
            End If
        End Using
        If Not name.StartsWith("#") Then
            SyncLock _schema
                _schema(key) = t
            End SyncLock
        End If
        Return t
    End Function
End Class

