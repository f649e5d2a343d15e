Namespace SampleApp
Public Class clsUser
    Dim m_pDsUserRight As Object
    Dim Ds As New DataSet
    Dim Dw As DataView

    ''' <summary>
    ''' Loads the current UserID's rows from tblUserRight and exposes them as a DataView through
    ''' pDsUserRight. On failure it is Nothing and the error is shown.
    ''' </summary>
    Public Sub Fill_User_Right_Data_Set()
        Try
            Dim sQry As String
            sQry = " Select * From tblUserRight Where UsrRightUsrCode = " & UserID
            Ds.Tables.Clear()
            Ds = FillDataTable(sQry, "tbl", Ds, 3)
            Dw = New DataView(Ds.Tables("tbl"))
            pDsUserRight = Dw
        Catch ex As Exception
            pDsUserRight = Nothing
            MsgBox(ex.Message)
        End Try
    End Sub

    Property pDsUserRight() As Object
        Get
            Return m_pDsUserRight
        End Get
        Set(ByVal Value As Object)
            m_pDsUserRight = Value
        End Set
    End Property

End Class
End Namespace
