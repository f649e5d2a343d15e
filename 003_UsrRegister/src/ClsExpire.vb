''' <summary>
''' Expiry check that always returns False, so callers never see expiry.
''' </summary>
Public Class ClsExpire
    Public Function Expire_Check() As Boolean
        Dim bReturn As Boolean
        Try
            bReturn = False
        Catch ex As Exception
        End Try
        Return bReturn
    End Function
End Class
