Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
''' <summary>
''' Holder for one form's settings: no logic runs on get or set, so each value is returned exactly
''' as it was stored.
''' </summary>
Public Class ClsFormProparty

    Private m_pIsMdi As Boolean

    Public Property pIsMdi() As Boolean
        Get
            Return Me.m_pIsMdi
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pIsMdi = Value
        End Set
    End Property
    ''' <summary>
    ''' Boolean flags here default to False until a caller sets them.
    ''' </summary>
    Private m_pIsModel As Boolean

    Public Property pIsModel() As Boolean
        Get
            Return Me.m_pIsModel
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pIsModel = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed Object, so any form instance or other value fits; callers must cast it before using
    ''' form members.
    ''' </summary>
    Private m_pFormObj As Object
    Public Property pFormObj() As Object
        Get
            Return Me.m_pFormObj
        End Get
        Set(ByVal Value As Object)
            Me.m_pFormObj = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer key with no uniqueness check here; it reads 0 until set.
    ''' </summary>
    Private m_pFormKey As Integer
    Public Property pFormKey() As Integer
        Get
            Return Me.m_pFormKey
        End Get
        Set(ByVal Value As Integer)
            Me.m_pFormKey = Value
        End Set
    End Property
    Private m_pFormNm As String

    Public Property pFormNm() As String
        Get
            Return Me.m_pFormNm
        End Get
        Set(ByVal Value As String)
            Me.m_pFormNm = Value
        End Set
    End Property
End Class
