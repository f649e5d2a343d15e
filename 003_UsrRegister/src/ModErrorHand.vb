Imports System
Imports VB = Microsoft.VisualBasic
Imports System.IO

Public Module ModErrorHand

    Private bLogWriteFailing As Boolean = False

    Public Function ErrorLogWrite(ByVal sCallingProcedureName As String, Optional ByVal sFormName As String = "", Optional ByVal sCustomMsg As String = "", Optional ByVal sErrorSorce As String = "", Optional ErrorType As BtMsgType = BtMsgType.BtError, Optional RaiseError As Boolean = True) As Boolean
        Try

            ' The month is not zero-padded, so March gives Log-3-YYYY.txt. All errors for one
            ' calendar month go to one file.
            Dim LogPth As String = Application.StartupPath & "\ErrorLog\Log-" & VB.Now.Month & "-" & VB.Now.Year & ".txt"
            If Not File.Exists(LogPth) Then

                If Not Directory.Exists(Application.StartupPath & "\ErrorLog") Then Directory.CreateDirectory(Application.StartupPath & "\ErrorLog")

                ' This runs only when the file is missing, so the header is written once per file.
                ' BinaryWriter writes the string with a length prefix, so the file starts with
                ' that byte before the header text.
                Dim fs As New FileStream(LogPth, FileMode.CreateNew)
                Dim sw As New BinaryWriter(fs)
                sw.Write(" Log File Create ")
                sw.Close()
                fs.Close()
            End If

            Using objWriter As StreamWriter = File.AppendText(LogPth)

                ' Each entry starts with CRLF because the header ends without a line break.
                objWriter.Write(vbCrLf & " Log Entry : ")
                objWriter.WriteLine("{0} {1}", DateTime.Now.ToLongTimeString(), DateTime.Now.ToLongDateString() & ", PC Name :- " & Environment.MachineName)

                objWriter.WriteLine(" Form Name : {0} ", sFormName)
                objWriter.WriteLine(" Procedure Name : {0} ", sCallingProcedureName)
                objWriter.WriteLine(" Msg : {0} ", sCustomMsg)
                objWriter.WriteLine(" Error Source/String : {0} ", sErrorSorce)
                objWriter.WriteLine(" From : {0} ", "USER DLL")
                objWriter.WriteLine(" Error No : {0} ", VB.Err.Erl)
                objWriter.WriteLine(vbCrLf & "--------------END---------------")

                objWriter.Flush()
                objWriter.Close()
            End Using

            ' The message box opens only after the entry is written. With RaiseError False, the
            ' error is logged silently.
            If RaiseError = True Then GiveMsg(" Form Name :- " & sFormName & "," & vbCrLf & " Proceure Name :-" & sCallingProcedureName & "," & vbCrLf & " Msg :- " & sCustomMsg & "," & vbCrLf & " ErrorSource :- " & sErrorSorce, ErrorType)

        Catch ex As Exception
            ' A failure to write the log is itself logged through ErrorLogWrite, under this
            ' method's name and the module type, and shows a critical message box.
            If Not bLogWriteFailing Then
                bLogWriteFailing = True
                Try
                    ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError)
                Finally
                    bLogWriteFailing = False
                End Try
            End If
        End Try

    End Function

    Public Function ErrorLogWrite_Web(ByVal sCallingProcedureName As String, Optional ByVal sFormName As String = "", Optional ByVal sCustomMsg As String = "", Optional ByVal sErrorSorce As String = "", Optional ErrorType As BtMsgType = BtMsgType.BtError, Optional RaiseError As Boolean = True) As Boolean
        Try

            ' Year, month and day are joined zero-padded with no separator, giving one web report
            ' file per day.
            Dim LogPth As String = Application.StartupPath & "\ErrorLog\Web_Rep_Log-" & Format(VB.Now, "yyyyMMdd") & ".txt"
            If Not File.Exists(LogPth) Then

                If Not Directory.Exists(Application.StartupPath & "\ErrorLog") Then Directory.CreateDirectory(Application.StartupPath & "\ErrorLog")

                Dim fs As New FileStream(LogPth, FileMode.CreateNew)
                Dim sw As New BinaryWriter(fs)
                sw.Write(" Log File Create ")
                sw.Close()
                fs.Close()
            End If

            Using objWriter As StreamWriter = File.AppendText(LogPth)

                objWriter.Write(vbCrLf & " Log Entry : ")
                objWriter.WriteLine("{0} {1}", DateTime.Now.ToLongTimeString(), DateTime.Now.ToLongDateString() & ", PC Name :- " & Environment.MachineName)

                objWriter.WriteLine(" Msg : {0} ", sCustomMsg)
                objWriter.WriteLine(" Error Source/String : {0} ", sErrorSorce)
                objWriter.WriteLine(vbCrLf & "--------------END---------------")


                objWriter.Flush()
                objWriter.Close()
            End Using

            ' Form and procedure names are shown in the box even though this log file omits them.
            If RaiseError = True Then GiveMsg(" Form Name :- " & sFormName & "," & vbCrLf & " Proceure Name :-" & sCallingProcedureName & "," & vbCrLf & " Msg :- " & sCustomMsg & "," & vbCrLf & " ErrorSource :- " & sErrorSorce, ErrorType)

        Catch ex As Exception
            ' Failures here go to the monthly error log, not the web report log.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError)
        End Try

    End Function

    ''' <summary>
    ''' Any exception is swallowed, so a logging failure never reaches the e-mail or SMS sending
    ''' code.
    ''' </summary>
    Public Function Email_SMS_Log_Write(ByVal sEMail_SMS_Type As String, Optional ByVal sMsg As String = "") As Boolean

        Try

            ' The folder is named MMyyyy, zero-padded, so there is one folder per month. Inside it
            ' is one file per day, named Log-dd.txt.
            Dim LogPth As String = Application.StartupPath & "\Email_SMS_Log\" & Format(DateTime.Now, "MM") & Format(DateTime.Now, "yyyy")

            Dim LogFile As String = LogPth & "\Log-" & Format(DateTime.Now, "dd") & ".txt"

            If Not File.Exists(LogFile) Then

                If Not Directory.Exists(LogPth) Then Directory.CreateDirectory(LogPth)

                Dim fs As New FileStream(LogFile, FileMode.CreateNew)
                Dim sw As New BinaryWriter(fs)
                sw.Write(" Log File Create ")
                sw.Close()
                fs.Close()
            End If

            Using objWriter As StreamWriter = File.AppendText(LogFile)

                'shift to start on new line
                objWriter.Write(vbCrLf & " Log Entry Type :- " & sEMail_SMS_Type & ", PC Name :- " & Environment.MachineName)
                'A write is often directed to the underlying Stream, which can affect performance. 
                'Big performance gains can be realized by invoking the Flush method when you know the stream will not be written to again. 
                'The excessive use of the Flush method can result in extremes of performance degradation.
                'Microsoft suggest that you use a Using block to make sure the Dispose method of StreamWriter is invoked, and you should not call Flush on the StreamWriter

                objWriter.WriteLine("{0} {1}", DateTime.Now.ToLongTimeString(), DateTime.Now.ToLongDateString())
                objWriter.WriteLine(" Detail : {0} ", sMsg)
                objWriter.WriteLine(vbCrLf & "--------------END---------------")

                objWriter.Flush()
                objWriter.Close()
            End Using

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' The event log is cleared by deleting it and creating an empty file. If no log existed,
    ''' nothing is created. Errors are ignored.
    ''' </summary>
    Public Sub Event_Log_Delete()
        Try
            If IO.File.Exists(Application.StartupPath & "\Event_Log.txt") Then
                IO.File.Delete(Application.StartupPath & "\Event_Log.txt")
                If Not IO.File.Exists(Application.StartupPath & "\Event_Log.txt") Then
                    Dim Fs1 As IO.FileStream = New IO.FileStream(Application.StartupPath & "\Event_Log.txt", IO.FileMode.CreateNew)
                    Fs1.Close()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The file lives directly in the startup folder, so no directory check is needed.
    ''' </summary>
    Public Function Event_Log_Write(Optional ByVal sMsg As String = "") As Boolean
        Try

            Dim LogFile As String = Application.StartupPath & "\Event_Log.txt"

            If Not File.Exists(LogFile) Then
                Dim fs As New FileStream(LogFile, FileMode.CreateNew)
                Dim sw As New BinaryWriter(fs)
                sw.Write(" Log File Create ")
                sw.Close()
                fs.Close()
            End If

            Using objWriter As StreamWriter = File.AppendText(LogFile)

                'shift to start on new line
                objWriter.Write(vbCrLf & " PC Name :- " & Environment.MachineName)
                'A write is often directed to the underlying Stream, which can affect performance. 
                'Big performance gains can be realized by invoking the Flush method when you know the stream will not be written to again. 
                'The excessive use of the Flush method can result in extremes of performance degradation.
                'Microsoft suggest that you use a Using block to make sure the Dispose method of StreamWriter is invoked, and you should not call Flush on the StreamWriter

                objWriter.WriteLine("{0} {1}", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), " - " & sMsg)

                objWriter.Flush()
                objWriter.Close()
            End Using

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Only these four types show a box. Any other value shows nothing. The button the user clicks
    ''' is discarded, so Question and AbortRetry boxes cannot steer the caller.
    ''' </summary>
    Private Sub GiveMsg(Optional ByVal Str As String = "", Optional ByVal Typ As BtMsgType = BtMsgType.BtError)
        If Typ = BtMsgType.BtError Then
            MsgBox(Str, MsgBoxStyle.Critical, sMSG_Title)
        ElseIf Typ = BtMsgType.BtMessage Then
            MsgBox(Str, MsgBoxStyle.Information, sMSG_Title)
        ElseIf Typ = BtMsgType.BtQuestion Then
            MsgBox(Str, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sMSG_Title)
        ElseIf Typ = BtMsgType.BtAbortRetry Then
            MsgBox(Str, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, sMSG_Title)
        End If
    End Sub

End Module
