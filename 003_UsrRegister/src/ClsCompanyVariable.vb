' Holds one shared set of settings as read/write properties: company and user identifiers and
' names, password strings, SQL Server, Access and database names and paths, a year identifier,
' start and end date strings, a registration key and flags. Each property only stores and returns
' its private field, with no validation, trimming or change notification. Callers set values after
' construction and read them back later. Until a property is set, numbers read as 0, Booleans as
' False, Date as its default value and strings as Nothing.
Option Explicit On
Imports System 
Public Class clsCompanyVariable
    ''' <summary>
    ''' Construction always runs Check_Developer_License before any property is set, so anything
    ''' that check needs must already be in place when the object is created.
    ''' </summary>
    Public Sub New()
        Call Check_Developer_License()
    End Sub
    ''' <summary>
    ''' Stays 0 until a caller sets it, so code that reads this value cannot tell "never set" from
    ''' an explicit 0.
    ''' </summary>
    Private m_Application_Initialize As Integer
    Public Property Application_Initialize() As Integer
        Get
            Return Me.m_Application_Initialize
        End Get
        Set(ByVal value As Integer)
            Me.m_Application_Initialize = value
        End Set
    End Property

    Private m_pDataBase_Type As String
    Public Property pDataBase_Type() As String
        Get
            Return Me.m_pDataBase_Type
        End Get
        Set(ByVal value As String)
            Me.m_pDataBase_Type = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as plain text in memory, with no masking or encoding in this class.
    ''' </summary>
    Private m_pSqlPass As String
    Public Property pSqlPass() As String
        Get
            Return Me.m_pSqlPass
        End Get
        Set(ByVal value As String)
            Me.m_pSqlPass = value
        End Set
    End Property

    ''' <summary>
    ''' Along with pUserId and pYearId, this defaults to 0 rather than Nothing, so an unset
    ''' identifier still passes as a valid Integer.
    ''' </summary>
    Private m_pCompCode As Integer
    Public Property pCompCode() As Integer
        Get
            Return Me.m_pCompCode
        End Get
        Set(ByVal value As Integer)
            Me.m_pCompCode = value
        End Set
    End Property

    Private m_pUserId As Integer
    Public Property pUserId() As Integer
        Get
            Return Me.m_pUserId
        End Get
        Set(ByVal value As Integer)
            Me.m_pUserId = value
        End Set
    End Property

    Private m_pUserNM As String
    Public Property pUserNM() As String
        Get
            Return Me.m_pUserNM
        End Get
        Set(ByVal value As String)
            Me.m_pUserNM = value
        End Set
    End Property

    Private m_pCompNm As String
    Public Property pCompNm() As String
        Get
            Return Me.m_pCompNm
        End Get
        Set(ByVal value As String)
            Me.m_pCompNm = value
        End Set
    End Property

    Private m_pPass As String
    Public Property pPass() As String
        Get
            Return Me.m_pPass
        End Get
        Set(ByVal value As String)
            Me.m_pPass = value
        End Set
    End Property

    Private m_pSqlServerNm As String
    Public Property pSqlServerNm() As String
        Get
            Return Me.m_pSqlServerNm
        End Get
        Set(ByVal value As String)
            Me.m_pSqlServerNm = value
        End Set
    End Property

    Private m_pSqlCompDbNm As String
    Public Property pSqlCompDbNm() As String
        Get
            Return Me.m_pSqlCompDbNm
        End Get
        Set(ByVal value As String)
            Me.m_pSqlCompDbNm = value
        End Set
    End Property

    Private m_pSqlMainDbNm As String
    Public Property pSqlMainDbNm() As String
        Get
            Return Me.m_pSqlMainDbNm
        End Get
        Set(ByVal value As String)
            Me.m_pSqlMainDbNm = value
        End Set
    End Property

    Private m_pYearId As Integer
    Public Property pYearId() As Integer
        Get
            Return Me.m_pYearId
        End Get
        Set(ByVal value As Integer)
            Me.m_pYearId = value
        End Set
    End Property

    Private m_pVersion As String
    Public Property pVersion() As String
        Get
            Return Me.m_pVersion
        End Get
        Set(ByVal value As String)
            Me.m_pVersion = value
        End Set
    End Property

    Private m_pMode As Integer
    Public Property pMode() As Integer
        Get
            Return Me.m_pMode
        End Get
        Set(ByVal value As Integer)
            Me.m_pMode = value
        End Set
    End Property

    Private m_pSqlUserNm As String
    Public Property pSqlUserNm() As String
        Get
            Return Me.m_pSqlUserNm
        End Get
        Set(ByVal value As String)
            Me.m_pSqlUserNm = value
        End Set
    End Property

    ''' <summary>
    ''' Start and end dates are kept as strings and are never parsed here, so any format the caller
    ''' stores is passed through unchanged. PDt, further down, is the only Date-typed value.
    ''' </summary>
    Private m_pStartDate As String
    Public Property pStartDate() As String
        Get
            Return Me.m_pStartDate
        End Get
        Set(ByVal value As String)
            Me.m_pStartDate = value
        End Set
    End Property

    Private m_pEndDate As String
    Public Property pEndDate() As String
        Get
            Return Me.m_pEndDate
        End Get
        Set(ByVal value As String)
            Me.m_pEndDate = value
        End Set
    End Property

    Private m_pCurentYear As String
    Public Property pCurentYear() As String
        Get
            Return Me.m_pCurentYear
        End Get
        Set(ByVal value As String)
            Me.m_pCurentYear = value
        End Set
    End Property

    ''' <summary>
    ''' False until set, so a newly created instance reports the year as not closed.
    ''' </summary>
    Private m_pClosedYear As Boolean
    Public Property pClosedYear() As Boolean
        Get
            Return Me.m_pClosedYear
        End Get
        Set(ByVal value As Boolean)
            Me.m_pClosedYear = value
        End Set
    End Property

    Private m_pRegKey As String
    Public Property pRegKey() As String
        Get
            Return Me.m_pRegKey
        End Get
        Set(ByVal value As String)
            Me.m_pRegKey = value
        End Set
    End Property

    Private m_pCompAdd As String
    Public Property pCompAdd() As String
        Get
            Return Me.m_pCompAdd
        End Get
        Set(ByVal value As String)
            Me.m_pCompAdd = value
        End Set
    End Property

    Private m_pCompAdd2 As String
    Public Property pCompAdd2() As String
        Get
            Return Me.m_pCompAdd2
        End Get
        Set(ByVal value As String)
            Me.m_pCompAdd2 = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Date, unlike pStartDate and pEndDate, so it defaults to the Date type's minimum
    ''' value rather than Nothing.
    ''' </summary>
    Private m_PDt As Date
    Public Property PDt() As Date
        Get
            Return Me.m_PDt
        End Get
        Set(ByVal value As Date)
            Me.m_PDt = value
        End Set
    End Property

    ''' <summary>
    ''' The two Access path properties use the field without Me, which behaves the same as the other
    ''' properties.
    ''' </summary>
    Private m_pAccess_DataBase_Path As String
    Public Property pAccess_DataBase_Path() As String
        Get
            Return m_pAccess_DataBase_Path
        End Get
        Set(ByVal value As String)
            m_pAccess_DataBase_Path = value
        End Set
    End Property

    Private m_pAccess_Main_DataBase_Path As String
    Public Property pAccess_Main_DataBase_Path() As String
        Get
            Return m_pAccess_Main_DataBase_Path
        End Get
        Set(ByVal value As String)
            m_pAccess_Main_DataBase_Path = value
        End Set
    End Property
End Class
