Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Math

''' <summary>
''' Wraps a 1-based VB Collection with optional string keys; the constructor also calls
''' Check_Developer_License after creating it.
''' </summary>
Public Class clsFormCollection
    Private mCol As Collection
    Const isDebug As Boolean = True
    Public Sub New()
        mCol = New Collection
        Check_Developer_License()
    End Sub
    ''' <summary>
    ''' Shows the current Err number and description in a message box titled CCollectionEx.
    ''' </summary>
    Private Sub displayError()
        Dim br As Boolean
        br = True
        MsgBox(Err.Number & vbCrLf & Err.Description, vbExclamation, "CCollectionEx")
    End Sub
    ''' <summary>
    ''' Picks one Collection.Add form: After wins over Before when both are given, and a Nothing Key
    ''' adds the item unkeyed; a duplicate key makes Collection.Add throw, and that is not caught
    ''' here.
    ''' </summary>
    Public Sub Add(ByRef newObj As Object, _
                   Optional ByRef Key As Object = Nothing, _
                   Optional ByRef Before As Object = Nothing, _
                   Optional ByRef After As Object = Nothing)
        '---------------------------
        Dim bAfter As Boolean = Not IsNothing(After)
        Dim bBefore As Boolean = Not IsNothing(Before)
        If IsNothing(Key) Then
            If bAfter Then
                mCol.Add(newObj, , , After)
            ElseIf bBefore Then
                mCol.Add(newObj, , Before)
            Else
                mCol.Add(newObj)
            End If
        Else
            If bAfter Then
                mCol.Add(newObj, Key, , After)
            ElseIf bBefore Then
                mCol.Add(newObj, Key, Before)
            Else
                mCol.Add(newObj, Key)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes by position or key under On Error Resume Next, so failures never throw; on failure
    ''' the caller's ByRef Index is set to Nothing and the error is shown.
    ''' </summary>
    Public Sub Remove(ByRef Index As Object)
        On Error Resume Next
        Dim key As Object = Index
        mCol.Remove(Index)
        If Err.Number Then
            Index = Nothing
        Else
            Index = key
        End If
        If Err.Number Then
            Call displayError()
        End If
    End Sub
    ''' <summary>
    ''' Any lookup failure, such as an unknown key or an out-of-range index, yields Nothing instead
    ''' of an exception.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Object
        Get
            Try
                Return mCol(Index)
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
    End Property
    ''' <summary>
    ''' Same lookup and Nothing-on-failure rule as the default Item property, reachable by name.
    ''' </summary>
    ReadOnly Property FormItem(ByVal Index As Object) As Object
        Get
            Try
                Return mCol(Index)
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
    End Property
    Public Sub Clear()
        '-----------------
        Dim i As Short
        Dim c As Short
        '----- do nothing if the object is not initialized
        If mCol Is Nothing Then Exit Sub
        '-----------------
        c = CShort(mCol.Count)
        ' Removes from the last position down so the lower indices stay valid; counts above
        ' Short's range make CShort throw before the loop starts.
        For i = c To 1 Step -1
            mCol.Remove(i)
        Next

    End Sub
    ''' <summary>
    ''' Returns 0 rather than failing when mCol is Nothing.
    ''' </summary>
    ReadOnly Property Count() As Integer
        Get
            If mCol Is Nothing Then Return 0
            Return mCol.Count
        End Get
    End Property
End Class
