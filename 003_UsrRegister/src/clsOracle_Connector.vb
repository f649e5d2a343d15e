' Runs SQL text and stored procedures against Oracle through System.Data.OracleClient, opening a
' new connection on each call from the connection string that call receives. Every method follows
' the same pattern: create a fresh connection in the shared Con field, build a command, execute
' it, then close the connection and clear the fields in Finally. Exceptions are caught and passed
' to ErrorLogWrite with the method name, class name, message, SQL text and pRise_Error; if control
' comes back, the method returns a fallback value. ExecuteReader departs from this cleanup because
' its open connection passes to the reader it returns.
Option Compare Text
Option Strict On
Imports System.Data.OleDb

Class clsOracle_Connector

    ''' <summary>
    ''' Con, bTran, Adp and Cmd are shared by all methods and are reassigned and cleared on every
    ''' call, so calls on one instance must not overlap.
    ''' </summary>
    Private Con As System.Data.OracleClient.OracleConnection
    Private bTran As System.Data.OracleClient.OracleTransaction
    Private Adp As System.Data.OracleClient.OracleDataAdapter
    Private Cmd As System.Data.OracleClient.OracleCommand

    ''' <summary>
    ''' TmpDs is not cleared in Finally, so it keeps the last DataSet that FillDataSet built until
    ''' that method runs again.
    ''' </summary>
    Private TmpDs As DataSet

    Public Sub New()
        Con = New System.Data.OracleClient.OracleConnection
    End Sub

    ''' <summary>
    ''' Returns the result sets of sStr as tables in a new DataSet. On failure it returns whatever
    ''' TmpDs holds at that point, which is the new, possibly partly filled DataSet once TmpDs has
    ''' been replaced.
    ''' </summary>
    Public Function FillDataSet(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As DataSet
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            TmpDs = New DataSet
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Adp = New System.Data.OracleClient.OracleDataAdapter(Cmd)
            ' The connection is never opened here; DataAdapter.Fill opens a closed connection
            ' itself and closes it again after reading.
            Adp.Fill(TmpDs)
            FillDataSet = TmpDs
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
        Return TmpDs
    End Function

    ''' <summary>
    ''' Tests a connection string by opening and closing it. Returns True only when both steps
    ''' succeed and False after any exception.
    ''' </summary>
    Public Function Ora_Check_Connection(sConStr As String, Optional pRise_Error As Boolean = True) As Boolean
        Ora_Check_Connection = False
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            Con.Open()
            Con.Close()
            Ora_Check_Connection = True
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the rows of sStr into Ds and returns it. When the caller passes its own DataSet, that
    ''' object is filled in place, so several calls can add tables to the same DataSet.
    ''' </summary>
    Public Function FillDataTable(sStr As String, sConStr As String, Optional TblNm As String = "", Optional ByVal Ds As System.Data.DataSet = Nothing, Optional pRise_Error As Boolean = True) As DataSet
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Adp = New System.Data.OracleClient.OracleDataAdapter(Cmd)
            If Ds Is Nothing Then
                Ds = New DataSet
            End If
            ' With no table name Fill uses the adapter's default table name; with TblNm the rows
            ' go into the table of that name, which is created if it does not exist.
            If TblNm = "" Then
                Adp.Fill(Ds)
            Else
                Adp.Fill(Ds, TblNm)
            End If

        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try
        ' Ds is returned after a failure as well, so the caller gets its own DataSet back, or the
        ' new empty one.
        Return Ds
    End Function

    ''' <summary>
    ''' Runs one or more non-query statements separated by semicolons and returns True only if all
    ''' of them succeed.
    ''' </summary>
    Public Function ExicuteNoneQuery(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As Boolean
        ExicuteNoneQuery = False
        Try
            Con = New System.Data.OracleClient.OracleConnection

            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()

            ' Each non-blank piece gets its own transaction and is committed at once. For "INSERT
            ' A; INSERT B;" the pieces are "INSERT A", " INSERT B" and "", and the empty last
            ' piece is skipped. If B fails, A stays committed, and only B's transaction is rolled
            ' back in the Catch.
            If InStr(sStr, ";") > 0 Then
                Dim AllStr() As String = Split(sStr, ";")
                For ii As Integer = 0 To AllStr.Length - 1
                    If AllStr(ii).Trim <> "" Then
                        bTran = Con.BeginTransaction
                        Cmd = New System.Data.OracleClient.OracleCommand(AllStr(ii), Con)
                        Cmd.CommandType = CommandType.Text
                        Cmd.Transaction = bTran
                        Cmd.ExecuteNonQuery()
                        bTran.Commit()
                    End If
                Next
            Else
                bTran = Con.BeginTransaction
                Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
                Cmd.CommandType = CommandType.Text
                Cmd.Transaction = bTran
                Cmd.ExecuteNonQuery()
                bTran.Commit()
            End If
            Con.Close()
            ExicuteNoneQuery = True
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            ' bTran holds the transaction of the statement that failed, or Nothing if the failure
            ' came before any BeginTransaction, because Finally resets it at the end of every
            ' call.
            If bTran IsNot Nothing Then
                bTran.Rollback()
            End If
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
    ''' Runs sStr as one command with no explicit transaction, so OracleClient commits it as soon as
    ''' it runs. The text is not split on semicolons.
    ''' </summary>
    Public Function ExicuteNoneQueryWithoutTransection(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As Boolean
        ExicuteNoneQueryWithoutTransection = False
        Try
            Con = New System.Data.OracleClient.OracleConnection

            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.ExecuteNonQuery()
            Con.Close()
            ExicuteNoneQueryWithoutTransection = True
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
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
    ''' Sends the whole of sStr as one command inside one transaction. Unlike ExicuteNoneQuery it
    ''' does not split on semicolons, so text with inner semicolons, such as a BEGIN ... END block,
    ''' reaches the server intact.
    ''' </summary>
    Public Function Execute_Oracle_Batch_Statment(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As Boolean
        Execute_Oracle_Batch_Statment = False
        Try
            Con = New System.Data.OracleClient.OracleConnection

            Con.ConnectionString = sConStr

            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()
            bTran = Con.BeginTransaction
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.Transaction = bTran
            Cmd.ExecuteNonQuery()
            bTran.Commit()
            Con.Close()
            Execute_Oracle_Batch_Statment = True
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            If bTran IsNot Nothing Then
                bTran.Rollback()
            End If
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
    ''' Returns the first column of the first row of sStr as an Integer, typically a count. It
    ''' returns -1 on any failure, which callers can tell apart from a real count of 0.
    ''' </summary>
    Public Function RecordExist(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As Integer
        RecordExist = 0
        Dim Rtn As Integer = 0
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            bTran = Con.BeginTransaction
            Cmd.Transaction = bTran
            ' When no row comes back, ExecuteScalar gives Nothing and CInt turns it into 0. A
            ' database NULL comes back as DBNull, which CInt cannot convert, so it ends in the
            ' Catch and gives -1.
            Rtn = CInt(Cmd.ExecuteScalar)
            bTran.Commit()
            Con.Close()
            RecordExist = Rtn
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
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

    ''' <summary>
    ''' Like RecordExist but with no transaction, and after a failure the result stays 0, so an
    ''' error looks the same as a genuine 0.
    ''' </summary>
    Public Function ExecuteScalar(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As Integer
        ExecuteScalar = 0
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Dim rdr As System.Data.OracleClient.OracleDataReader = Nothing
            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ExecuteScalar = CInt(Cmd.ExecuteScalar)
            rdr = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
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
    ''' Returns an open reader over the rows of sStr, or Nothing on failure. Because of
    ''' CommandBehavior.CloseConnection, the connection closes only when the caller closes the
    ''' reader, so the caller must always close it.
    ''' </summary>
    Public Function ExecuteReader(sStr As String, sConStr As String, Optional pRise_Error As Boolean = True) As System.Data.OracleClient.OracleDataReader
        ExecuteReader = Nothing
        Dim rdr As System.Data.OracleClient.OracleDataReader = Nothing
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr

            Cmd = New System.Data.OracleClient.OracleCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ExecuteReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            ' The connection is closed here and not in Finally, because on success it must stay
            ' open for the reader.
            If Con IsNot Nothing AndAlso Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Calls the stored procedure named SP_Name, which must declare a numeric output parameter
    ''' called pKey, and returns that value as a Long. After a failure it returns 0, the default for
    ''' Long.
    ''' </summary>
    Public Function GetKey(SP_Name As String, sConStr As String, Optional pRise_Error As Boolean = True) As Long
        Dim lVal As Long
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()
            Cmd = New System.Data.OracleClient.OracleCommand(SP_Name)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Connection = Con
            Cmd.Parameters.Add("pKey", Data.OracleClient.OracleType.Number).Value = 0
            Cmd.Parameters("pKey").Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            ' The output value stays in the command's parameter collection after the command is
            ' detached from the connection, so it can still be read on the next line.
            Cmd.Connection = Nothing
            lVal = CLng(Cmd.Parameters("pKey").Value)
            GetKey = lVal
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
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
    ''' Calls the stored procedure Get_Max_Ticket_No with the company, year and user from
    ''' ModVariable and returns its pTicket_No output as text. After a failure the result stays "0".
    ''' </summary>
    Public Function Get_Max_Slip_Ticket_No(sConStr As String, Optional pRise_Error As Boolean = True) As String
        Dim sVal As String = CStr(0)
        Get_Max_Slip_Ticket_No = sVal
        Try
            Con = New System.Data.OracleClient.OracleConnection
            Con.ConnectionString = sConStr
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

            Con.Open()
            Cmd = New System.Data.OracleClient.OracleCommand("Get_Max_Ticket_No")
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Connection = Con
            ' The three inputs are read from ModVariable when the call runs, so they must be set
            ' before this method is called.
            Cmd.Parameters.Add("pCoCode", Data.OracleClient.OracleType.Number).Value = ModVariable.CoCode
            Cmd.Parameters.Add("pYearID", Data.OracleClient.OracleType.Number).Value = ModVariable.YearID
            Cmd.Parameters.Add("pUserID", Data.OracleClient.OracleType.Number).Value = ModVariable.UserID
            Cmd.Parameters.Add("pTicket_No", Data.OracleClient.OracleType.Number).Value = 0
            Cmd.Parameters("pTicket_No").Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing
            ' CStr converts the numeric output to its string form. For example, an output of 105
            ' comes back as "105".
            sVal = CStr(Cmd.Parameters("pTicket_No").Value)
            Con.Close()
            Get_Max_Slip_Ticket_No = sVal
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            bTran = Nothing
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con = Nothing
        End Try
    End Function

End Class
