Imports System.Data.SqlClient
Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' Parameterised statements for the program's screens (slip entry, ticket edit, user master ...), run on the company
''' database (clsConnection.ConStrComp). Values are passed as name/value pairs, e.g.
''' Execute_Sql("Update tblSlip Set Is_Deleted = 1 Where Ticket_No = @T", "@T", 12).
''' </summary>
Friend Module ModSlip_Sql

    Private Sub Add_Params(ByVal Cmd As SqlCommand, ByVal pNameValue() As Object)
        For i As Integer = 0 To pNameValue.Length - 2 Step 2
            Cmd.Parameters.AddWithValue(CStr(pNameValue(i)), IIf(pNameValue(i + 1) Is Nothing, DBNull.Value, pNameValue(i + 1)))
        Next
    End Sub

    ''' <summary>
    ''' Runs the statements in one transaction; False (and an error log entry) when any fails.
    ''' </summary>
    Public Function Execute_Sql(ByVal sSql As String, ByVal ParamArray pNameValue() As Object) As Boolean
        Dim Con As SqlConnection = Nothing
        Dim Tran As SqlTransaction = Nothing
        Try
            Con = New SqlConnection(clsConnection.ConStrComp)
            Con.Open()
            Tran = Con.BeginTransaction()
            Dim Cmd As New SqlCommand(sSql, Con, Tran)
            Add_Params(Cmd, pNameValue)
            Cmd.ExecuteNonQuery()
            Tran.Commit()
            Return True
        Catch ex As Exception
            Try
                If Tran IsNot Nothing Then Tran.Rollback()
            Catch
            End Try
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "ModSlip_Sql", ex.Message, sSql, BtMsgType.BtError, True)
            Return False
        Finally
            If Con IsNot Nothing Then Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the rows as a DataTable named "tbl"; an empty table when the query fails.
    ''' </summary>
    Public Function Get_Table(ByVal sSql As String, ByVal ParamArray pNameValue() As Object) As DataTable
        Dim dt As New DataTable("tbl")
        Try
            Using Con As New SqlConnection(clsConnection.ConStrComp)
                Dim Cmd As New SqlCommand(sSql, Con)
                Add_Params(Cmd, pNameValue)
                Dim Da As New SqlDataAdapter(Cmd)
                Da.Fill(dt)
            End Using
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "ModSlip_Sql", ex.Message, sSql, BtMsgType.BtError, True)
        End Try
        Return dt
    End Function

End Module
End Namespace
