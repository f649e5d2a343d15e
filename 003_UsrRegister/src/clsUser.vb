' Loads the current user's rights rows into a DataView and turns the row for a given form key into
' the add, edit, delete and view flags, while also switching the main tool strip items on or off.
' Fill_User_Right_Data_Set must run before GetUserRight for any user whose iUserType is not 0,
' because the view is shared through pDsUserRight. Option Compare Text makes string comparisons,
' such as the TLExit name check, case-insensitive.
Option Compare Text

Public Class clsUser

#Region "Variable Declaration"
    Private m_pDsUserRight
    Dim Ds As New Data.DataSet
    Private Dw As DataView
#End Region

    Public Sub Fill_User_Right_Data_Set()
        Try
            Dim sSql_Select As String
            sSql_Select = " Select * From tblUser_Right Where UsrRightUsrCode = " & UserID
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sSql_Select, "tbl", Ds, 3, True)
            ' The view wraps the table named tbl, which GetUserRight later narrows with RowFilter.
            Dw = New DataView(Ds.Tables("tbl"))
            pDsUserRight = Dw

        Catch ex As Exception
            pDsUserRight = Nothing
            MsgBox(ex.Message, vbOKOnly, sMSG_Title)
        End Try
    End Sub

    Public Sub GetUserRight(ByVal iFormKey As Integer)
        Try
            ' Tool strip items are enabled before any rights are checked, whatever the outcome
            ' below.
            Tool_True_False(True)
            ' User type 0 gets every right without consulting the view.
            If iUserType = 0 Then
                RightAdd = True
                RightEdit = True
                RightDelete = True
                RightView = True
            Else
                ' If Fill_User_Right_Data_Set has not run, this is Nothing, so the access throws
                ' and no rights are granted.
                With CType(pDsUserRight, DataView)
                    ' For example, iFormKey 5 gives the filter UsrRightUsrCode = <UserID> And
                    ' FormKey = 5. The filter stays on the shared view until the next call
                    ' replaces it, and only the first matching row is used.
                    .RowFilter = "UsrRightUsrCode = " & UserID & " And FormKey = " & iFormKey
                    If .Count <> 0 Then
                        ' A DBNull right counts as no right.
                        RightAdd = Not IsDBNull(.Item(0).Item("RightAdd")) AndAlso CBool(.Item(0).Item("RightAdd"))
                        RightEdit = Not IsDBNull(.Item(0).Item("RightEdit")) AndAlso CBool(.Item(0).Item("RightEdit"))
                        RightDelete = Not IsDBNull(.Item(0).Item("RightDelete")) AndAlso CBool(.Item(0).Item("RightDelete"))
                        RightView = Not IsDBNull(.Item(0).Item("RightView")) AndAlso CBool(.Item(0).Item("RightView"))
                    Else
                        RightAdd = False
                        RightEdit = False
                        RightDelete = False
                        RightView = False
                    End If
                End With
            End If
        Catch ex As Exception
            RightAdd = False
            RightEdit = False
            RightDelete = False
            RightView = False
            MsgBox(ex.Message, vbOKOnly, sMSG_Title)
        End Try
    End Sub
    Public Property pDsUserRight()
        Get
            Return m_pDsUserRight
        End Get
        Set(ByVal value)
            m_pDsUserRight = value
        End Set
    End Property

    Public Sub Tool_True_False(ByVal iBool As Boolean)
        Dim iCount As Short

        Try
            If iMDI_ToolStrip Is Nothing Then Exit Sub
            For iCount = 0 To iMDI_ToolStrip.Items.Count - 1
                ' Under Option Compare Text, an item named tlexit is also left unchanged.
                If iMDI_ToolStrip.Items(iCount).Name <> "TLExit" Then
                    iMDI_ToolStrip.Items(iCount).Enabled = iBool
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly, sMSG_Title)
        End Try
    End Sub

End Class
