Option Compare Text
Imports System.Data.OleDb
Imports System.Reflection
''' <summary>
''' Wraps OLE DB access to a database named by the caller's connection string. Each method opens its
''' own connection, runs the SQL it is given and reports failures through ErrorLogWrite, passing
''' pRise_Error through. Under Option Compare Text, every string equality test in this class ignores
''' case, including the lock-message checks and the "Views" test.
''' </summary>
Friend Class clsAccess_Connector

   ''' <summary>
   ''' Connection, command, transaction, adapter and DataSet are instance fields that every public
   ''' method overwrites and then clears, so calls on one instance must not overlap.
   ''' </summary>
   Private Access_Con As OleDbConnection
   Private Access_Cmd As OleDbCommand
   Private Access_Tran As OleDb.OleDbTransaction
   Private Access_Adp As OleDbDataAdapter
   Private TmpDs As DataSet

   ''' <summary>
   ''' Runs one query and returns all of its result sets in a new DataSet. The adapter's Fill opens
   ''' the closed connection and closes it again, so no explicit Open is needed.
   ''' </summary>
   Public Function FillDataSet(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As DataSet

      Try
         Access_Con = New OleDbConnection
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()

         TmpDs = New DataSet
         Access_Cmd = New OleDbCommand(sStr, Access_Con)
         Access_Adp = New OleDbDataAdapter(Access_Cmd)

         Access_Adp.Fill(TmpDs)
         Return TmpDs

      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         Access_Adp = Nothing
         Access_Con = Nothing
      End Try

      Return TmpDs
   End Function

   ''' <summary>
   ''' Like FillDataSet, but it can add results to a DataSet the caller passes in. Repeated calls
   ''' with different TblNm values can collect several tables in one set.
   ''' </summary>
   Public Function FillDataTable(ByVal sStr As String, ByVal sConStr As String, Optional ByVal TblNm As String = "", Optional ByVal Ds As DataSet = Nothing, Optional ByVal pRise_Error As Boolean = True) As DataSet


      Try
         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()

         Access_Cmd = New OleDbCommand(sStr, Access_Con)
         Access_Adp = New OleDbDataAdapter(Access_Cmd)

         If Ds Is Nothing Then Ds = New DataSet
         ' With no name, Fill uses the adapter's default table name ("Table"), so a second unnamed
         ' fill into the same Ds merges rows into that table instead of adding a new one.
         If TblNm = "" Then
            Access_Adp.Fill(Ds)
         Else
            Access_Adp.Fill(Ds, TblNm)
         End If
         Return Ds

      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         Access_Adp = Nothing
         Access_Con = Nothing
      End Try

      Return Ds
   End Function

   ''' <summary>
   ''' Runs one or more action statements inside a single transaction and returns True only after
   ''' the commit succeeds. Statements are separated by exactly two spaces, a semicolon and two
   ''' spaces. For example, "DELETE FROM a  ;  INSERT INTO a VALUES (1)" runs as two commands, and
   ''' they commit or roll back together.
   ''' </summary>
   Public Function ExicuteNoneQuery(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
      Dim sSqlSt() As String
      ExicuteNoneQuery = False
      Dim i As Integer
      Dim TmpTweak As String
      Try

         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()

         Access_Con.Open()
         Access_Tran = Access_Con.BeginTransaction()

         ' Without the separator, the whole string runs as one command in the else branch below.
         If (InStr(sStr, "  ;  ", CompareMethod.Text)) Then
            TmpTweak = String.Empty
            sSqlSt = Split(sStr, "  ;  ", , CompareMethod.Text)
            For i = 0 To sSqlSt.Length - 1
               ' Blank pieces, such as the empty string produced by a trailing separator, are
               ' skipped.
               If sSqlSt(i).Trim = "" Then Continue For
               Access_Cmd = New OleDbCommand(sSqlSt(i), Access_Con)
               Access_Cmd.CommandType = System.Data.CommandType.Text
               ' Each command must be enlisted in the open transaction, or OLE DB refuses to run
               ' it on a connection that has a pending transaction.
               Access_Cmd.Transaction = Access_Tran

retryInPara:
               Try
                  Access_Cmd.ExecuteNonQuery()
               Catch ex As Exception
                  ' A lock conflict is retried on the same command after a 10 ms pause. Each
                  ' attempt is logged with False, so the log call never raises here, and the loop
                  ' keeps going until the statement succeeds or fails with a different message.
                  If ex.Message = "Could not update; currently locked." Then
                     Threading.Thread.Sleep(10)
                     ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, False)
                     GoTo retryInPara
                  Else
                     ' Any other error undoes every statement already run in this call. The jump
                     ' to Bye then skips the commit, so the function returns False.
                     Access_Tran.Rollback()
                     ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
                     GoTo Bye
                  End If
               End Try
            Next
         Else
            Access_Cmd = New OleDbCommand(sStr, Access_Con)
            Access_Cmd.CommandType = System.Data.CommandType.Text
            Access_Cmd.Transaction = Access_Tran

retryInPara2:
            Try
               Access_Cmd.ExecuteNonQuery()
            Catch ex As Exception
               If ex.Message = "Could not update; currently locked." Then
                  Threading.Thread.Sleep(10)
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, False)
                  GoTo retryInPara2
               Else
                  Access_Tran.Rollback()
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
                  GoTo Bye
               End If
            End Try
         End If
         ' The commit is reached only after every piece has succeeded.
         Access_Tran.Commit()
         Access_Con.Close()
         ExicuteNoneQuery = True
Bye:
      Catch ex As Exception
         ' This catches failures outside the per-statement handler, such as an open, a
         ' BeginTransaction or a commit failure. The rollback happens only if a transaction was
         ' started.
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
         If Access_Tran IsNot Nothing Then Access_Tran.Rollback()
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         ' The state check is needed because the success path has already closed the connection.
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
      End Try

   End Function

   ''' <summary>
   ''' Same transactional batch as ExicuteNoneQuery, but it always splits. A string without the
   ''' separator yields a one-element array and runs as a single command.
   ''' </summary>
   Public Function ExicuteNoneQuery_Access(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
      Dim sSqlSt() As String
      ExicuteNoneQuery_Access = False
      Dim i As Integer
      Dim TmpTweak As String
      Try

         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()

         Access_Con.Open()
         Access_Tran = Access_Con.BeginTransaction()

         TmpTweak = String.Empty
         sSqlSt = Split(sStr, "  ;  ", , CompareMethod.Text)
         For i = 0 To sSqlSt.Length - 1
            If sSqlSt(i).Trim = "" Then Continue For
            Access_Cmd = New OleDbCommand(sSqlSt(i), Access_Con)
            Access_Cmd.CommandType = System.Data.CommandType.Text
            Access_Cmd.Transaction = Access_Tran
retryInPara:
            Try
               Access_Cmd.ExecuteNonQuery()
            Catch ex As Exception
               If ex.Message = "Could not update; currently locked." Then
                  Threading.Thread.Sleep(10)
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, False)
                  GoTo retryInPara
               Else
                  ' Rolling back here discards every earlier piece of the batch, and the function
                  ' returns False.
                  Access_Tran.Rollback()
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
                  GoTo Bye
               End If
            End Try
         Next
         Access_Tran.Commit()
         Access_Con.Close()
         ExicuteNoneQuery_Access = True
Bye:
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
         If Access_Tran IsNot Nothing Then Access_Tran.Rollback()
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
      End Try

   End Function

   ''' <summary>
   ''' Runs the separated statements one by one with no transaction, so each succeeds on its own. If
   ''' statement three fails, statements one and two stay applied and the function still returns
   ''' False.
   ''' </summary>
   Public Function ExicuteNoneQueryWithoutTransection(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Boolean
      Dim sSqlSt() As String
      ExicuteNoneQueryWithoutTransection = False
      Dim i As Integer
      Dim TmpTweak As String
      Try

         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con.Open()

         TmpTweak = String.Empty
         sSqlSt = Split(sStr, "  ;  ", , CompareMethod.Text)
         For i = 0 To sSqlSt.Length - 1
            If sSqlSt(i).Trim = "" Then Continue For
            Access_Cmd = New OleDbCommand(sSqlSt(i), Access_Con)
            Access_Cmd.CommandType = System.Data.CommandType.Text

retryInPara:
            Try
               Access_Cmd.ExecuteNonQuery()
            Catch ex As Exception
               If ex.Message = "Could not update; currently locked." Then
                  Threading.Thread.Sleep(10)
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, False)
                  GoTo retryInPara
               Else
                  ' There is no rollback in this method, so jumping to Bye only stops the
                  ' remaining statements.
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
                  GoTo Bye
               End If
            End Try
         Next
         Access_Con.Close()
         ExicuteNoneQueryWithoutTransection = True
Bye:
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
      End Try
   End Function

   ''' <summary>
   ''' Runs a scalar query, typically a count, and returns it as an Integer. It returns -1 on any
   ''' failure, which lets callers tell an error apart from a result of 0.
   ''' </summary>
   Public Function RecordExist(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer
      RecordExist = 0
      Dim iRetVal As Integer = 0
      Try
         Access_Con = New OleDbConnection
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Cmd = New OleDbCommand(sStr, Access_Con)
         Access_Cmd.CommandType = CommandType.Text
         Access_Con.Open()
         Access_Tran = Access_Con.BeginTransaction()
         Access_Cmd.Transaction = Access_Tran

         ' ExecuteScalar returns Nothing when there are no rows, and that converts to 0. A DBNull
         ' value cannot convert to Integer, so it throws, and the catch block turns it into -1.
         iRetVal = Access_Cmd.ExecuteScalar()

         Access_Tran.Commit()
         Access_Con.Close()
         RecordExist = iRetVal
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
         If Access_Tran IsNot Nothing Then Access_Tran.Rollback()
         RecordExist = -1
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
      End Try
   End Function

   ''' <summary>
   ''' Returns an open reader, or Nothing on failure. Because of CommandBehavior.CloseConnection,
   ''' the caller owns the connection through the reader and must close the reader to release it.
   ''' </summary>
   Public Function ExecuteReader_Access(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As OleDbDataReader
      ExecuteReader_Access = Nothing
      Dim DR As OleDbDataReader = Nothing
      Try
         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Cmd = New OleDbCommand(sStr, Access_Con)
         Access_Cmd.CommandType = CommandType.Text
         Access_Con.Open()
         DR = Access_Cmd.ExecuteReader(CommandBehavior.CloseConnection)
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
      Finally

      End Try
      Return DR
   End Function

   ''' <summary>
   ''' Returns the first column of the first row as an Integer with no transaction. Because errors
   ''' and a no-row result both leave the value at 0, 0 cannot be told apart from failure here,
   ''' unlike RecordExist.
   ''' </summary>
   Public Function ExecuteScalar(ByVal sStr As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Integer
      ExecuteScalar = 0
      Dim iReturnVal As Integer = 0
      Try
         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Dim DRR As OleDbDataReader = Nothing
         Access_Cmd = New OleDbCommand(sStr, Access_Con)
         Access_Cmd.CommandType = CommandType.Text
         Access_Con.Open()
         iReturnVal = Access_Cmd.ExecuteScalar()
         DRR = Nothing

      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, sStr, BtMsgType.BtError, pRise_Error)
      Finally
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
      End Try

      Return iReturnVal
   End Function

   ''' <summary>
   ''' Returns a schema collection from the open connection, or Nothing if it fails.
   ''' </summary>
   Public Function GetSchema(ByVal objType As String, ByVal tblName() As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As DataTable
      GetSchema = Nothing
      Try

         Access_Con = New OleDbConnection ' Must be declared inside the Try Block
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con.Open()
         ' "Views" is requested without restrictions. Any other collection name is filtered by
         ' tblName, whose positions follow that collection's restriction columns.
         If objType = "Views" Then
            GetSchema = Access_Con.GetSchema("Views")
         Else
            GetSchema = Access_Con.GetSchema(objType, tblName)
         End If

         Access_Con.Close()
      Catch ex As Exception
         ' This log call passes True as the raise flag, not pRise_Error.
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, True)
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
      End Try

   End Function

   ''' <summary>
   ''' Computes the next key as one more than the current maximum of sCodeField, optionally filtered
   ''' by sWhereCondition, and then writes that value into tblKey.
   ''' </summary>
   Public Function GetKey(ByVal sCodeField As String, ByVal sTableName As String, ByVal sWhereCondition As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As Long
      Dim strSql As String
      Try
         Access_Con = New OleDbConnection
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         If sWhereCondition = "" Then
            strSql = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName
         Else
            strSql = " Select Max(" & sCodeField & ") as MaxCode  From " & sTableName & " Where " & sWhereCondition
         End If
         TmpDs = New DataSet
         Access_Cmd = New OleDbCommand(strSql, Access_Con)
         Access_Adp = New OleDbDataAdapter(Access_Cmd)

         ' With a table name, the result table is named after sTableName. Tables(0) is read either
         ' way.
         If sTableName = "" Then
            Access_Adp.Fill(TmpDs)
         Else
            Access_Adp.Fill(TmpDs, sTableName)
         End If

         If TmpDs.Tables(0).Rows.Count > 0 Then
            ' The value is read as text and passed through Val. A maximum of 41 gives Val("41") +
            ' 1 = 42. An empty table gives DBNull, whose text is "", so Val("") + 1 = 1.
            GetKey = IIf(IsDBNull(TmpDs.Tables(0).Rows(0)(0).ToString), 0, Val(TmpDs.Tables(0).Rows(0)(0).ToString()) + 1)
         Else
            GetKey = 0
         End If

         ' The Update has no Where clause, so it sets iKey on every row of tblKey to the new key.
         If GetKey > 0 Then
            Access_Con.Open()
            Access_Cmd = New OleDbCommand(" Update tblKey Set iKey = " & CStr(Val(GetKey)), Access_Con)
            Access_Cmd.CommandType = System.Data.CommandType.Text
            ' Access_Tran is Nothing at this point, so the update runs outside any transaction.
            Access_Cmd.Transaction = Access_Tran
retry:
            Try
               Access_Cmd.ExecuteNonQuery()
            Catch ex As Exception
               If ex.Message = "Could not update; currently locked." Then
                  Threading.Thread.Sleep(10)
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, strSql, BtMsgType.BtError, False)
                  GoTo retry
               Else
                  ' A failure other than a lock is logged, but GetKey still returns the computed
                  ' key.
                  ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, strSql, BtMsgType.BtError, pRise_Error)
               End If
            End Try
         End If
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
         TmpDs = Nothing
      End Try
      Return GetKey
   End Function

   ''' <summary>
   ''' Inserts a new tblSlip row for the current CoCode, YearID and UserID, and returns the
   ''' AutoNumber that the insert generated.
   ''' </summary>
   Public Function Get_Max_Slip_Ticket_No(ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = True) As String
      Dim iMaxKey As Integer
      Try
         Access_Con = New OleDbConnection
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con.Open()
         Access_Cmd = New OleDbCommand
         Access_Cmd.CommandType = System.Data.CommandType.Text
         Access_Cmd.Connection = Access_Con
         ' OLE DB binds ? placeholders by position, not by name, so the AddWithValue calls must
         ' stay in the column order used here.
         Access_Cmd.CommandText = " Insert Into tblSlip ( CoCode, YearID, UserID,  EntryDate  )  Values  ( ?, ?, ? , CDate(?)) "
         Access_Cmd.Parameters.AddWithValue("@CoCode", CoCode)
         Access_Cmd.Parameters.AddWithValue("@YearID", YearID)
         Access_Cmd.Parameters.AddWithValue("@UserID", UserID)
         ' The timestamp is passed as formatted text, and CDate in the SQL converts it to a date
         ' inside the database.
         Access_Cmd.Parameters.AddWithValue("@EntryDate", Format(Now(), "yyyy/MM/dd HH:mm:ss"))
         Access_Cmd.ExecuteNonQuery()
         ' The parameters are cleared because the identity query has no placeholders.
         Access_Cmd.Parameters.Clear()
         ' @@IDENTITY reports the last AutoNumber generated on this connection. That is why it
         ' runs on the same open connection, straight after the insert.
         Access_Cmd.CommandText = "SELECT @@IDENTITY"
         iMaxKey = Access_Cmd.ExecuteScalar()
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         ' The Integer key is returned through the String return type. After a logged error the
         ' function ends without a Return, so the caller gets Nothing.
         Return iMaxKey
      Catch ex As Exception
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
         TmpDs = Nothing
      End Try
   End Function

   Public Function Get_Last_Inserted_Ticket_No(ByVal sQry As String, ByVal sConStr As String, Optional ByVal pRise_Error As Boolean = False) As String
      Dim iMaxKey As Integer
      Try
         Access_Con = New OleDbConnection
         Access_Con.ConnectionString = sConStr
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con.Open()
         Access_Cmd = New OleDbCommand
         Access_Cmd.CommandType = System.Data.CommandType.Text
         Access_Cmd.Connection = Access_Con
         Access_Cmd.CommandText = sQry
         Access_Cmd.ExecuteNonQuery()
         Access_Cmd.CommandText = "SELECT @@IDENTITY"
         iMaxKey = Access_Cmd.ExecuteScalar()
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Return iMaxKey
      Catch ex As Exception
         ' The flag is forced to True, so every failure here is logged with True whatever the
         ' caller passed.
         pRise_Error = True
         ErrorLogWrite(MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.BtError, pRise_Error)
      Finally
         Access_Cmd = Nothing
         Access_Tran = Nothing
         If Access_Con.State = ConnectionState.Open Then Access_Con.Close()
         Access_Con = Nothing
         TmpDs = Nothing
      End Try
   End Function

End Class
