Namespace ZenmeVo
''' <summary>
''' Ticket search (key 610). Print_Ticket prints a saved ticket in the printing type of the system
''' setting through the printing modules: 1 DOS print, 3 net printing, 4 report designer print.
''' Types 2 (report preview) and 5 (pre-printed draft) are printed from the slip entry screen.
''' </summary>
Public Class FrmTicket_Serach
    Inherits Form

    Public Sub Print_Ticket(ByVal lTicket_No As Long)
        Try
            If iPrinting_Type = 1 Then
                Print_DosBase(lTicket_No, "PRINT")
            ElseIf iPrinting_Type = 3 Then
                Net_Printing(lTicket_No, "PRINT", 0)
            ElseIf iPrinting_Type = 4 Then
                Frx_Report_Designer_Preview(1, lTicket_No, "PRINT", bln_Print_Duplicate_Lable_On_Re_Printing, "", "")
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
