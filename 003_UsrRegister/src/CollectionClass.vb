''' <summary>
''' Wraps a Visual Basic Collection behind ICollectionEx. It adds a Count that is zero while the
''' inner collection does not exist, lookups that give Nothing instead of raising, and a Remove that
''' shows failures in a message box instead of throwing. The constructor creates the collection
''' first and then calls Check_Developer_License, so that call runs for every new instance.
''' </summary>
Public Class CollectionClass
    Implements ICollectionEx

    Private mCol As Collection

    Private Const isDebug = True

    Sub New()
        mCol = New Collection
        Check_Developer_License()
    End Sub
    Private Sub displayError()
        Const MODULE_NAME As String = "CCollectionEx"
        Dim isDebug As Boolean = True

        MsgBox(Err.Number & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, MODULE_NAME)
    End Sub
    ''' <summary>
    ''' Key, Before and After are passed on only when they are not Nothing. When both positions are
    ''' given, After wins and Before is ignored. A duplicate Key still raises from Collection.Add to
    ''' the caller.
    ''' </summary>
    Public Sub Add(ByRef newObj As Object, _
                      Optional ByRef Key As Object = Nothing, _
                        Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing) Implements ICollectionEx.Add
        Dim fAfterObjSpecified As Boolean = Not IsNothing(After)
        Dim fBeforeObjSpecified As Boolean = Not IsNothing(Before)

        If IsNothing(Key) Then
            If fAfterObjSpecified Then
                mCol.Add(newObj, , , After)
            ElseIf fBeforeObjSpecified Then
                mCol.Add(newObj, , Before)
            Else
                mCol.Add(newObj)
            End If
        Else
            If fAfterObjSpecified Then
                mCol.Add(newObj, Key, , After)
            ElseIf fBeforeObjSpecified Then
                mCol.Add(newObj, Key, Before)
            Else
                mCol.Add(newObj, Key)
            End If
        End If
    End Sub
    Public Sub Remove(ByRef Index As Object) Implements ICollectionEx.Remove
        ' An unknown key or an out-of-range index is shown through displayError, and the call then
        ' returns normally.
        On Error Resume Next
        mCol.Remove(Index)
        If Err.Number Then DisplayError()
    End Sub
    Public Sub Clear() Implements ICollectionEx.Clear
        If mCol Is Nothing Then Exit Sub
        Dim i As Short
        ' Removing from the last index down keeps each remaining index valid while the loop runs.
        ' The Short counter overflows on a collection of more than 32767 items.
        For i = mCol.Count To 1 Step -1
            mCol.Remove(i)
        Next i
    End Sub

    Public ReadOnly Property Item(ByVal Index As Object) As Object
        Get
            Try
                ' A missing key or index returns Nothing, which looks the same as a stored
                ' Nothing. FormItem behaves the same way.
                Return mCol.Item(Index)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get

    End Property


    Public ReadOnly Property FormItem(ByVal Index As Object) As Object Implements ICollectionEx.FormItem
        Get

            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property Count() As Integer Implements ICollectionEx.Count
        Get
            If mCol Is Nothing Then
                Count = 0
            Else
                Count = mCol.Count()
            End If
        End Get
    End Property
End Class
