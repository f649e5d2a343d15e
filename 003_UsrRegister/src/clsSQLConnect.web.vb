' Wraps SQL Server access through SqlClient. Each method builds a new SqlConnection from the
' connection string it is given, runs one fill or command, and clears its objects in a Finally
' block. Con, Cmd, Adp and bTran are instance fields that all methods share, so calls on one
' instance must not overlap. Each Catch passes the method name, declaring type, error text, SQL
' text and pRise_Error to ErrorLogWrite_Web, and the method then returns a failure value such as
' False, -1, 0 or Nothing. ExecuteReader is the one method that leaves its connection open, for
' the caller to release through the reader.
Option Compare Text

#Region " Imports "
#End Region

Imports System.Data.OleDb
Imports System.Data.SqlClient

Friend Class clsSQL_Connector_Web

#Region " Variable Declaration "

    Private Con As SqlConnection
    ''' <summary>
    ''' Assigned only by ExicuteNoneQuery and RecordExist, and reset to Nothing in every Finally
    ''' that touches it. A Catch therefore sees it set only when BeginTransaction ran in that same
    ''' call.
    ''' </summary>
    Private bTran As SqlTransaction
    Private Adp As SqlDataAdapter
    Private Cmd As SqlCommand
    Private TmpDs As DataSet

#End Region

#Region " Oral Database Operations "

    '-------------------------- FUNCTION ************FILL DATASET**************************
    Public Function FillDataSet(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As DataSet

        ' Adp.Fill opens the closed connection itself and closes it afterwards, so no Open or
        ' Close is needed here. TmpDs is created before the fill, so a query that fails during the
        ' fill returns the new DataSet, empty or partly filled.
        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr

            TmpDs = New DataSet
            Cmd = New SqlCommand(sStr, Con)
            Adp = New SqlDataAdapter(Cmd)
            Adp.Fill(TmpDs)

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
        Return TmpDs

    End Function

    '-------------------------- FUNCTION ************FILL DATATABLE**************************
    Public Function FillDataTable(ByVal sStr As String, ByVal sConStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal pRise_Error As Boolean = True) As DataSet

        ' Fills the caller's Ds and returns that same object, so several calls can add tables to
        ' one DataSet. With TblNm empty, the adapter maps results to its default table Table, so a
        ' second such call adds rows to that same table; naming each call keeps results apart. Ds
        ' must be supplied: with Nothing the fill fails, is logged, and Nothing is returned.
        Try


            Con = New SqlConnection
            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Cmd = New SqlCommand(sStr, Con)

            Adp = New SqlDataAdapter(Cmd)
            If TblNm = "" Then
                Adp.Fill(Ds)
            Else
                Adp.Fill(Ds, TblNm)
            End If

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
        Return Ds

    End Function


    '-------------------------- FUNCTION **************EXICUTE NONE QUERY*******************
    Public Function ExicuteNoneQuery(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Returns True only when the statement ran and its transaction committed; every other path
        ' leaves False.
        ExicuteNoneQuery = False

        Try


            Con = New SqlConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()
            ' All of sStr runs in this one transaction, so a batch of several statements either
            ' commits together or is rolled back in the Catch.
            bTran = Con.BeginTransaction

            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.Transaction = bTran

            Cmd.ExecuteNonQuery()
            bTran.Commit()

            Con.Close()

            ExicuteNoneQuery = True
        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            If bTran IsNot Nothing Then
                bTran.Rollback()
            End If
        Finally
            Cmd = Nothing
            bTran = Nothing
            ' Runs on every path and closes a connection left open when the command or the commit
            ' threw.
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try

    End Function


    '-------------------------- FUNCTION **************EXICUTE NONE QUERY Without Transection*******************
    Public Function ExicuteNoneQueryWithoutTransection(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Same flow as ExicuteNoneQuery but without a transaction. Each statement in sStr commits
        ' on its own, so statements that ran before a failing one stay applied.
        ExicuteNoneQueryWithoutTransection = False

        Try


            Con = New SqlConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text

            Cmd.ExecuteNonQuery()

            Con.Close()

            ExicuteNoneQueryWithoutTransection = True
        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try

    End Function

    '-------------------------- FUNCTION **************RECORD EXICUTE NONE QUERY*******************
    Public Function RecordExist(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer

        Dim I As Integer = 0
        ' Returns the first column of the first row converted to Integer; for example, a SELECT
        ' COUNT(*) matching 3 rows returns 3. No rows gives Nothing, which converts to 0. Any
        ' error, including a NULL or non-numeric value that cannot convert, rolls back and returns
        ' -1, so callers can tell failure from zero.
        RecordExist = 0

        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            bTran = Con.BeginTransaction
            Cmd.Transaction = bTran
            I = Cmd.ExecuteScalar
            bTran.Commit()
            Con.Close()

            RecordExist = I

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            If bTran IsNot Nothing Then
                bTran.Rollback()
            End If
            RecordExist = -1
        Finally
            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try

    End Function

    '-------------------------- FUNCTION **************EXECUTE SCALAR*******************
    Public Function ExecuteScalar(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer

        Dim Rdr As SqlDataReader
        ' Like RecordExist but with no transaction, and a failure returns 0, the same as a query
        ' with no rows or a real zero. A decimal result is rounded to Integer with halves going to
        ' even, so 2.5 gives 2.
        ExecuteScalar = 0
        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Rdr = Nothing

            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ExecuteScalar = Cmd.ExecuteScalar

            Rdr = Nothing
        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally

            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing

        End Try


    End Function

    '-------------------------- FUNCTION **************EXECUTE DATA READER*******************
    Public Function ExecuteReader(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As SqlDataReader

        Dim Rdr As SqlDataReader = Nothing

        ExecuteReader = Nothing
        Try

            ' Nothing is cleaned up here: the caller owns the returned reader. A later call on
            ' this instance replaces Con without closing the reader's connection.
            Con = New SqlConnection
            Con.ConnectionString = sConStr
            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ' The connection stays open for the returned reader. CommandBehavior.CloseConnection is
            ' given, so closing the reader closes the connection. Nothing is returned on failure.
            ExecuteReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
        End Try


    End Function

    '-------------------------- FUNCTION **************EXICUTE STORED PROCEDURE*******************
    Public Function Excute_SP(ByVal Sp() As SqlParameter, ByVal Sp_Name As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean

        ' Runs Sp_Name as a stored procedure and returns True once it completes. AddRange attaches
        ' each SqlParameter to this command's collection, and a parameter already held by another
        ' collection is rejected, so build new parameters for each call. After the call, output
        ' values can be read from the caller's array.
        Excute_SP = False

        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            Cmd = New SqlCommand

            Cmd.CommandText = Sp_Name
            Cmd.Parameters.AddRange(Sp)                 'Add Stored Procedure Parameters.
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Connection = Con

            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing

            Con.Close()

            Excute_SP = True

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally

            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing

        End Try

    End Function


    ''' <summary>
    ''' The caller builds the whole command, including CommandText, CommandType and parameters; only
    ''' the connection is supplied here. The parameter Cmd hides the Cmd field, so the Finally
    ''' clears only the local reference. The caller's object keeps its parameters and output values,
    ''' and on success its Connection is set back to Nothing.
    ''' </summary>
    Public Function Excute_SP(ByVal Cmd As SqlCommand, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean

        Excute_SP = False

        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            Cmd.Connection = Con
            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing

            Con.Close()

            Excute_SP = True

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally

            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing

        End Try

    End Function

    Public Function GetKey(ByVal SP_Name As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Long

        GetKey = Nothing
        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            Cmd = New SqlCommand(SP_Name)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Connection = Con

            Cmd.Parameters.Add("@Val", SqlDbType.Int).Value = "tbkKey"
            Cmd.Parameters("@Val").Direction = ParameterDirection.Output

            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing
            GetKey = Cmd.Parameters("@Val").Value

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try

    End Function

    Public Function Get_Max_Slip_Ticket_No(ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As String

        ' Calls Get_Max_Ticket_No with CoCode, YearID and UserID as nvarchar inputs and returns
        ' the int output @pTicket_No as a String; for example, 57 becomes "57". On failure the
        ' result stays Nothing.
        Get_Max_Slip_Ticket_No = Nothing
        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            Cmd = New SqlCommand("Get_Max_Ticket_No")

            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Connection = Con

            Cmd.Parameters.Add("@pCoCode", SqlDbType.NVarChar).Value = CoCode
            Cmd.Parameters.Add("@pYearID", SqlDbType.NVarChar).Value = YearID
            Cmd.Parameters.Add("@pUserID", SqlDbType.NVarChar).Value = UserID
            Cmd.Parameters.Add("@pTicket_No", SqlDbType.Int).Value = 0

            Cmd.Parameters("@pTicket_No").Direction = ParameterDirection.Output

            Cmd.ExecuteNonQuery()

            Cmd.Connection = Nothing
            Get_Max_Slip_Ticket_No = Cmd.Parameters("@pTicket_No").Value

            Con.Close()

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True only if a connection opens and closes with sConStr. The log call always passes
    ''' True for pRise_Error and a fixed description in place of SQL text.
    ''' </summary>
    Public Function CheckConnection(ByVal sConStr As String) As Boolean

        CheckConnection = False

        Try

            Con = New SqlConnection
            Con.ConnectionString = sConStr
            Con.Open()
            Con.Close()

            CheckConnection = True

        Catch ex As Exception
            ErrorLogWrite_Web(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "SQL Server Connection Error", BtMsgType.BtError, True)
        Finally
            ' Con is set to Nothing only when Open succeeded but the Close after it did not run.
            ' Otherwise the field keeps the closed connection until the next call replaces it.
            If Not Con Is Nothing Then
                If Con.State = ConnectionState.Open Then
                    Con.Close()
                    Con = Nothing
                End If
            End If
        End Try

    End Function

#End Region

End Class
