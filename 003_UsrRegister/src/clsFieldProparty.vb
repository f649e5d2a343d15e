Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Data.OracleClient
Imports System.Data.OleDb
Imports System.Math
''' <summary>
''' Per-field settings record; most properties store and return values unchanged, but pFldName and
''' pControlNm consult ClsExpire on every access.
''' </summary>
Public Class clsFieldProparty
    ''' <summary>
    ''' Each instance creates its own ClsExpire; since Expire_Check returns False, the gated
    ''' properties behave as plain stores.
    ''' </summary>
    Dim clsExp As New ClsExpire

    ''' <summary>
    ''' Integer settings such as this default to 0, so callers cannot tell an unset value from an
    ''' explicit 0.
    ''' </summary>
    Private m_pComboValueType As Integer
    Public Property pComboValueType() As Integer
        Get
            Return Me.m_pComboValueType
        End Get
        Set(ByVal Value As Integer)
            Me.m_pComboValueType = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored without trimming or case change; empty and Nothing are both accepted.
    ''' </summary>
    Private m_TblName As String
    Public Property pTblName() As String
        Get
            Return Me.m_TblName
        End Get
        Set(ByVal Value As String)
            Me.m_TblName = Value
        End Set
    End Property
    ''' <summary>
    ''' Backing value reached only through the expiry-gated accessors below.
    ''' </summary>
    Private m_FldName As String
    Public Property pFldName() As String
        Get
            ' When the check reports True, the stored name is hidden and an empty string is
            ' returned instead.
            If clsExp.Expire_Check() = True Then Return ""
            Return Me.m_FldName
        End Get
        Set(ByVal Value As String)
            ' The setter also checks, so while the check reports True it overwrites any earlier
            ' value with an empty string rather than keeping it.
            If clsExp.Expire_Check() = True Then
                Me.m_FldName = ""
            Else
                Me.m_FldName = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' String settings default to Nothing, not an empty string, until assigned.
    ''' </summary>
    Private m_DataType As String
    Public Property pDataType() As String
        Get
            Return Me.m_DataType
        End Get
        Set(ByVal Value As String)
            Me.m_DataType = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean flags in this class default to False, and none of them is read or enforced inside
    ''' the class.
    ''' </summary>
    Private m_pReplaceStr As Boolean

    Public Property pReplaceStr() As Boolean
        Get
            Return Me.m_pReplaceStr
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pReplaceStr = Value
        End Set
    End Property


    Private m_pCheckDuplicate As Boolean
    Public Property pCheckDuplicate() As Boolean
        Get
            Return Me.m_pCheckDuplicate
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pCheckDuplicate = Value
        End Set
    End Property

    Private m_pUpdatFld As Boolean
    Public Property pUpdatFld() As Boolean
        Get
            Return Me.m_pUpdatFld
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pUpdatFld = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed Object, so any control or value may be stored; callers must cast it themselves.
    ''' </summary>
    Private m_pControlNm As Object
    Public Property pControlNm() As Object
        Get
            ' Returns Nothing while the check reports True, but unlike pFldName the setter is not
            ' gated, so the stored object survives and reappears once the check returns False.
            If clsExp.Expire_Check() = True Then Return Nothing
            Return Me.m_pControlNm
        End Get
        Set(ByVal Value As Object)
            Me.m_pControlNm = Value
        End Set
    End Property

    Private m_pSaveFld As Boolean
    Public Property pSaveFld() As Boolean
        Get
            Return Me.m_pSaveFld
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pSaveFld = Value
        End Set
    End Property

    Private m_pCheckEmpty As Boolean
    Public Property pCheckEmpty() As Boolean
        Get
            Return Me.m_pCheckEmpty
        End Get
        Set(ByVal Value As Boolean)
            Me.m_pCheckEmpty = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer codes with no enum or range check; any value is kept as given.
    ''' </summary>
    Private m_pColType As Integer

    Public Property pColType() As Integer
        Get
            Return Me.m_pColType
        End Get
        Set(ByVal Value As Integer)
            Me.m_pColType = Value
        End Set
    End Property
    Private m_pFormFieldType As Integer
    Public Property pFormFieldType() As Integer
        Get
            Return Me.m_pFormFieldType
        End Get
        Set(ByVal Value As Integer)
            Me.m_pFormFieldType = Value
        End Set
    End Property
    ''' <summary>
    ''' The pCmb* strings are stored independently; nothing here checks that they agree with each
    ''' other or are non-empty.
    ''' </summary>
    Private m_pCmbTabelNm As String
    Public Property pCmbTabelNm() As String
        Get
            Return Me.m_pCmbTabelNm
        End Get
        Set(ByVal Value As String)
            Me.m_pCmbTabelNm = Value
        End Set
    End Property


    Private m_pCmbDisplayMember As String
    Public Property pCmbDisplayMember() As String
        Get
            Return Me.m_pCmbDisplayMember
        End Get
        Set(ByVal Value As String)
            Me.m_pCmbDisplayMember = Value
        End Set
    End Property

    Private m_pCmbValueMember As String
    Public Property pCmbValueMember() As String
        Get
            Return Me.m_pCmbValueMember
        End Get
        Set(ByVal Value As String)
            Me.m_pCmbValueMember = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored verbatim; no escaping or validation happens here.
    ''' </summary>
    Private m_pCmbWhereCondition As String
    Public Property pCmbWhereCondition() As String
        Get
            Return Me.m_pCmbWhereCondition
        End Get
        Set(ByVal Value As String)
            Me.m_pCmbWhereCondition = Value
        End Set
    End Property

    ''' <summary>
    ''' No range check: zero or negative widths are accepted and returned as given.
    ''' </summary>
    Private m_pColWidth As Integer

    Public Property pColWidth() As Integer
        Get
            Return Me.m_pColWidth
        End Get
        Set(ByVal Value As Integer)
            Me.m_pColWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as a single string; this class never splits or parses it.
    ''' </summary>
    Private m_pCmbList As String

    Public Property pCmbList() As String
        Get
            Return Me.m_pCmbList
        End Get
        Set(ByVal Value As String)
            Me.m_pCmbList = Value
        End Set
    End Property

    Private m_pColHeaderText As String

    Public Property pColHeaderText() As String
        Get
            Return Me.m_pColHeaderText
        End Get
        Set(ByVal Value As String)
            Me.m_pColHeaderText = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer stored without a range check; this class gives its values no meaning.
    ''' </summary>
    Private m_pDeleteForPkFk As Integer

    Public Property pDeleteForPkFk() As Integer
        Get
            Return Me.m_pDeleteForPkFk
        End Get
        Set(ByVal Value As Integer)
            Me.m_pDeleteForPkFk = Value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any Integer, including 0 or negatives, and is not checked against any other
    ''' property.
    ''' </summary>
    Private m_pMaxLen As Integer

    Public Property pMaxLen() As Integer
        Get
            Return Me.m_pMaxLen
        End Get
        Set(ByVal Value As Integer)
            Me.m_pMaxLen = Value
        End Set
    End Property

End Class
