''' <summary>
''' Declares an immutable name-and-integer pair, a message-kind enumeration and a collection
''' contract. The pair's fields are set only by its constructor and read through getters. A default
''' instance holds Nothing and zero.
''' </summary>
Public Structure StructureCombo
    Private divName As String
    Private divID As Integer
    Public Sub New(ByVal name As String, ByVal id As Integer)
        Me.divName = name
        Me.divID = id
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return Me.divName
        End Get
    End Property

    Public ReadOnly Property Id() As Integer
        Get
            Return Me.divID
        End Get
    End Property
End Structure 'StructureCombo

''' <summary>
''' Members are numbered from zero in declaration order, so BtError is 0 and Tag is 21. Inserting a
''' member shifts every later value. Error is bracketed because it is a keyword.
''' </summary>
Public Enum BtMsgType
    BtError
    BtMessage
    BtQuestion
    BtAbortRetry
    ' The names the program also passes: they log without a box.
    [Error]
    Err
    Errr
    Exception
    Critical
    Warning
    None
    Information
    OkOnly
    OnlyMsg
    ShowOnlyMessage
    ShowMessage
    Show
    Hide
    StopMess
    Err_Log_Msg
    Development_Mode
    Tag
End Enum 'BtMsgType

Public Interface ICollectionEx
    ''' <summary>
    ''' Key, Before and After default to Nothing when omitted.
    ''' </summary>
    Sub Add(ByRef newObj As Object, Optional ByRef Key As Object = Nothing, Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing)
    Sub Remove(ByRef Index As Object)
    Sub Clear()
    ReadOnly Property FormItem(ByVal Index As Object) As Object
    ReadOnly Property Count() As Integer
End Interface 'Interface
