' Stand-in for CrystalDecisions.Shared: export options, parameter fields and the data source
' connection of a report, with only the members the program uses.
Namespace CrystalDecisions.Shared

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        PortableDocFormat = 5
    End Enum

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    ''' <summary>
    ''' Export here never reads these options, so a page range set here is ignored; Crystal honours
    ''' it when UsePageRange is set.
    ''' </summary>
    Public Class PdfRtfWordFormatOptions
        Public Property FirstPageNumber As Integer
        Public Property LastPageNumber As Integer
        Public Property UsePageRange As Boolean
    End Class

    Public Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue

        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    Public Class ParameterField
        Public Property Name As String = ""
        Public ReadOnly Property CurrentValues As New ParameterValues()
    End Class

    ''' <summary>One data source connection: the ODBC data source name, database and logon.</summary>
    Public Interface IConnectionInfo
        Sub SetConnection(server As String, database As String, useIntegratedSecurity As Boolean)
        Sub SetLogon(user As String, password As String)
    End Interface

    Friend Class ConnectionInfo
        Implements IConnectionInfo

        Friend ReadOnly Source As New ReportStandIn.CrystalSource()

        Public Sub SetConnection(server As String, database As String, useIntegratedSecurity As Boolean) Implements IConnectionInfo.SetConnection
            Source.Server = If(server, "")
            Source.Database = If(database, "")
            Source.Integrated = useIntegratedSecurity
        End Sub

        Public Sub SetLogon(user As String, password As String) Implements IConnectionInfo.SetLogon
            Source.User = If(user, "")
            Source.Password = If(password, "")
        End Sub
    End Class

    Public Class DataSourceConnections
        ''' <summary>
        ''' There is always exactly one connection, whatever the report; Crystal lists one for each
        ''' connection the loaded report uses.
        ''' </summary>
        Private ReadOnly mList As New List(Of IConnectionInfo) From {New ConnectionInfo()}

        Default Public ReadOnly Property Item(index As Integer) As IConnectionInfo
            Get
                Return mList(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
    End Class

End Namespace
