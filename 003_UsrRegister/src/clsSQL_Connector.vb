Option Compare Text

Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' SQL Server connector behind clsConnection (pDataBase_Type 0). Every method opens a new
''' connection for the call and keeps it, the command, the adapter and the transaction in the fields
''' below, so one instance must not run two calls at the same time. A failure is passed to
''' ErrorLogWrite with pRise_Error, and the method returns the value noted at it.
''' </summary>
Friend Class clsSQL_Connector

    Private Con As SqlConnection
    Private bTran As SqlTransaction
    Private Adp As SqlDataAdapter
    Private Cmd As SqlCommand
    Private TmpDs As DataSet

    ''' <summary>
    ''' Returns a new DataSet with the query's tables; on failure the empty DataSet.
    ''' </summary>
    Public Function FillDataSet(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As DataSet
        Try
            Con = New SqlConnection(sConStr)
            TmpDs = New DataSet
            Cmd = New SqlCommand(sStr, Con)
            Adp = New SqlDataAdapter(Cmd)
            Adp.Fill(TmpDs)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
        Return TmpDs
    End Function

    ''' <summary>
    ''' Fills the caller's Ds (under TblNm, or the adapter's "Table" when TblNm is empty) and returns it.
    ''' </summary>
    Public Function FillDataTable(ByVal sStr As String, ByVal sConStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal pRise_Error As Boolean = True) As DataSet
        Try
            Con = New SqlConnection(sConStr)
            Cmd = New SqlCommand(sStr, Con)
            Adp = New SqlDataAdapter(Cmd)
            If Ds Is Nothing Then Ds = New DataSet
            If TblNm = "" Then
                Adp.Fill(Ds)
            Else
                Adp.Fill(Ds, TblNm)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Cmd = Nothing
            Adp = Nothing
            Con = Nothing
        End Try
        Return Ds
    End Function

    ''' <summary>
    ''' Runs the text in one transaction; True only after Commit.
    ''' </summary>
    Public Function ExicuteNoneQuery(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ExicuteNoneQuery = False
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            bTran = Con.BeginTransaction
            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.Transaction = bTran
            Cmd.ExecuteNonQuery()
            bTran.Commit()
            Con.Close()
            ExicuteNoneQuery = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            Try
                If bTran IsNot Nothing Then bTran.Rollback()
            Catch
            End Try
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' Runs the text in autocommit mode: statements before a failing one stay applied.
    ''' </summary>
    Public Function ExicuteNoneQueryWithoutTransection(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        ExicuteNoneQueryWithoutTransection = False
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.ExecuteNonQuery()
            Con.Close()
            ExicuteNoneQueryWithoutTransection = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' The query's first value as a number (a COUNT gives the count, no row gives 0); -1 on failure.
    ''' </summary>
    Public Function RecordExist(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer
        Dim I As Integer = 0
        RecordExist = 0
        Try
            Con = New SqlConnection(sConStr)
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
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
            Try
                If bTran IsNot Nothing Then bTran.Rollback()
            Catch
            End Try
            RecordExist = -1
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' The query's first value as an Integer; 0 on failure.
    ''' </summary>
    Public Function ExecuteScalar(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer
        ExecuteScalar = 0
        Try
            Con = New SqlConnection(sConStr)
            Cmd = New SqlCommand(sStr, Con)
            Cmd.CommandType = CommandType.Text
            Con.Open()
            ExecuteScalar = Cmd.ExecuteScalar
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' Runs the stored procedure Sp_Name with the given parameters. A SqlParameter belongs to one
    ''' command only, so each call needs new parameters.
    ''' </summary>
    Public Function Excute_SP(ByVal Sp() As SqlParameter, ByVal Sp_Name As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        Excute_SP = False
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd = New SqlCommand(Sp_Name, Con)
            Cmd.Parameters.AddRange(Sp)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            Con.Close()
            Excute_SP = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, Sp_Name, BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' Runs the caller's command (its text, type and parameters as set) on a new connection, and
    ''' detaches the connection afterwards so the caller can read output parameters or reuse it.
    ''' </summary>
    Public Function Excute_SP(ByVal Cmd As SqlCommand, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
        Excute_SP = False
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd.Connection = Con
            Cmd.ExecuteNonQuery()
            Cmd.Connection = Nothing
            Con.Close()
            Excute_SP = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' Next key from the procedure SP_Name (GetKey), through its output parameter @Val; 0 on failure.
    ''' </summary>
    Public Function GetKey(ByVal SP_Name As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Long
        GetKey = 0
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd = New SqlCommand(SP_Name, Con)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@Val", SqlDbType.Int).Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            GetKey = Cmd.Parameters("@Val").Value
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, SP_Name, BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' New ticket number from the procedure Get_Max_Ticket_No for the current CoCode, YearID and
    ''' UserID (output @pTicket_No); Nothing on failure.
    ''' </summary>
    Public Function Get_Max_Slip_Ticket_No(ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As String
        Get_Max_Slip_Ticket_No = Nothing
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd = New SqlCommand("Get_Max_Ticket_No", Con)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@pCoCode", SqlDbType.NVarChar).Value = CoCode
            Cmd.Parameters.Add("@pYearID", SqlDbType.NVarChar).Value = YearID
            Cmd.Parameters.Add("@pUserID", SqlDbType.NVarChar).Value = UserID
            Cmd.Parameters.Add("@pTicket_No", SqlDbType.Int).Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            Get_Max_Slip_Ticket_No = Cmd.Parameters("@pTicket_No").Value
            Con.Close()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "Get_Max_Ticket_No", BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    ''' <summary>
    ''' Runs the insert sQry and returns the identity it created (SELECT @@IDENTITY on the same
    ''' connection); Nothing on failure.
    ''' </summary>
    Public Function Get_Last_Inserted_Ticket_No(ByVal sQry As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As String
        Get_Last_Inserted_Ticket_No = Nothing
        Try
            Con = New SqlConnection(sConStr)
            Con.Open()
            Cmd = New SqlCommand(sQry, Con)
            Cmd.CommandType = CommandType.Text
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "SELECT @@IDENTITY"
            Get_Last_Inserted_Ticket_No = CStr(Cmd.ExecuteScalar())
            Con.Close()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sQry, BtMsgType.BtError, pRise_Error)
        Finally
            Close_Connection()
        End Try
    End Function

    Private Sub Close_Connection()
        Cmd = Nothing
        bTran = Nothing
        If Con IsNot Nothing AndAlso Con.State = ConnectionState.Open Then Con.Close()
        Con = Nothing
    End Sub

End Class
