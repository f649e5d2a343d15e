Namespace SampleApp
Module ModErrorHand

    ''' <summary>
    ''' Set only while ErrorLogWrite is logging its own failure, so a second failure inside that
    ''' nested call stops instead of recursing again.
    ''' </summary>
    Private bLogFailing As Boolean

    Function ErrorLogWrite(ByVal sCallingProcedureName As String, Optional ByVal sFormName As String = "", Optional ByVal sCustomMsg As String = "", Optional ByVal sErrorSorce As String = "", Optional ByVal ErrorType As BtMsgType = BtMsgType.BtError, Optional ByVal RaiseError As Boolean = True) As Boolean
        Try

            ' User name and ID come from clsComp, so without it the method returns without logging
            ' or showing any message.
            If clsComp Is Nothing Then
                Exit Function
            End If
            Dim oErrorWriter As IO.StreamWriter
            Dim objFileStream As IO.FileStream
            Dim objBinaryWriter As IO.BinaryWriter
            Dim sFilenm As String
            ' The month number is not zero-padded, and month and year are the only date parts, so
            ' all entries for one calendar month share a single file.
            sFilenm = Application.StartupPath & "\ErrorLog\Log-" & Now.Month & "-" & Now.Year & ".txt"
            If (IO.File.Exists(sFilenm) = False) Then
                If (IO.Directory.Exists(Application.StartupPath + "\ErrorLog") = False) Then
                    IO.Directory.CreateDirectory(Application.StartupPath + "\ErrorLog")
                End If
                ' CreateNew throws if the file appears between the existence check and this line,
                ' and the outer Catch then handles it.
                objFileStream = New IO.FileStream(sFilenm, IO.FileMode.CreateNew)
                objBinaryWriter = New IO.BinaryWriter(objFileStream)
                ' BinaryWriter.Write(String) writes a length prefix before the text, so the header
                ' line starts with that byte.
                objBinaryWriter.Write(" Log File Create ")
                objBinaryWriter.Close()
                objFileStream.Close()
            End If
            oErrorWriter = IO.File.AppendText(sFilenm)
            Try
                oErrorWriter.Write(vbNewLine + " Log Entry : ")
                oErrorWriter.WriteLine("{0} {1}", System.DateTime.Now.ToLongTimeString, System.DateTime.Now.ToLongDateString())
                oErrorWriter.WriteLine(" Form Name : {0} ", sFormName)
                oErrorWriter.WriteLine(" Procedure Name : {0} ", sCallingProcedureName)
                oErrorWriter.WriteLine(" Msg : {0} ", sCustomMsg)
                oErrorWriter.WriteLine(" Error Source/String : {0} ", sErrorSorce)
                oErrorWriter.WriteLine(" User Name : {0} ", clsComp.pUserNM)
                oErrorWriter.WriteLine(" User ID : {0} ", clsComp.pUserId)
                ' Err.Erl is the line number held by the VB Err object, not an error code.
                oErrorWriter.WriteLine(" Error No : {0} ", Err.Erl)
                oErrorWriter.WriteLine(vbNewLine + "--------------END---------------")
                oErrorWriter.Flush()
                oErrorWriter.Close()
            Finally
                If (Not oErrorWriter Is Nothing) Then
                    oErrorWriter.Dispose()
                End If
            End Try
            ' The dialog is shown only after the entry is flushed and closed, so the log is
            ' complete even while the dialog is open.
            If RaiseError = True Then
                Call GiveMsg( _
                " Form Name :- " & sFormName & "," & vbNewLine & _
                                " Proceure Name :-" & sCallingProcedureName & "," & vbNewLine & _
                                " Msg :- " & sCustomMsg & "," & vbNewLine & _
                                " ErrorSource :- " & sErrorSorce, ErrorType)
            End If
            Exit Function
        Catch ex As Exception
            ' On any failure, the failure itself is logged once through a nested call with this
            ' method's name, and RaiseError defaults to True there, so the user sees it too.
            If Not bLogFailing Then
                bLogFailing = True
                Try
                    ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
                Finally
                    ' The flag is reset even if the nested call throws, so later failures can
                    ' still be logged.
                    bLogFailing = False
                End Try
            End If
        End Try
    End Function

    ''' <summary>
    ''' Any message type other than the four listed shows nothing, and the button the user clicks is
    ''' discarded.
    ''' </summary>
    Private Sub GiveMsg(Optional ByVal Str As String = "", Optional ByVal Typ As BtMsgType = BtMsgType.BtError)
        If Typ = BtMsgType.BtError Then
            MsgBox(Str, MsgBoxStyle.Critical, "Error")
        ElseIf Typ = BtMsgType.BtMessage Then
            MsgBox(Str, MsgBoxStyle.Information, "Message")
        ElseIf Typ = BtMsgType.BtQuestion Then
            MsgBox(Str, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Select")
        ElseIf Typ = BtMsgType.BtAbortRetry Then
            MsgBox(Str, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "Select")
        End If
    End Sub

End Module
End Namespace
