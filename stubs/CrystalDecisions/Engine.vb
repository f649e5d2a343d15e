' Stand-in for CrystalDecisions.CrystalReports.Engine.ReportDocument. The .rpt template is
' binary and cannot be read here: Load only checks that it exists, and Export writes a PDF page
' with the report's name, its heading formulas and the records its selection formula picks
' from the data source it logs on to (see CrystalData.vb).
Imports CrystalDecisions.Shared
Imports ReportStandIn

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class FormulaFieldDefinitions
        Private ReadOnly mItems As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The formula field of that name (made on first use).</summary>
        Default Public ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                Dim f As FormulaFieldDefinition = Nothing
                If Not mItems.TryGetValue(name, f) Then
                    f = New FormulaFieldDefinition With {.Name = name}
                    mItems(name) = f
                End If
                Return f
            End Get
        End Property

        Friend Function Texts() As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each kv As KeyValuePair(Of String, FormulaFieldDefinition) In mItems
                d(kv.Key) = kv.Value.Text
            Next
            Return d
        End Function
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions()
    End Class

    Public Class LoadSaveReportException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ReportDocument
        Implements IDisposable

        Private mFileName As String = ""

        Public ReadOnly Property DataDefinition As New DataDefinition()
        Public ReadOnly Property DataSourceConnections As New DataSourceConnections()
        Public ReadOnly Property ExportOptions As New ExportOptions()
        Public Property RecordSelectionFormula As String = ""

        Public Sub Load(filename As String)
            If Not File.Exists(filename) Then Throw New LoadSaveReportException("Load report failed: " & filename)
            mFileName = filename
        End Sub

        ''' <summary>Exports to a PDF file as ExportOptions say.</summary>
        Public Sub Export()
            If mFileName = "" Then Throw New LoadSaveReportException("No report is loaded.")
            Dim disk As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing Then
                Throw New NotSupportedException("Only export to a disk file is available.")
            End If
            If ExportOptions.ExportFormatType <> ExportFormatType.PortableDocFormat Then
                Throw New NotSupportedException("Only PDF export is available.")
            End If
            Dim lines As List(Of String) = CrystalData.Lines(mFileName, DataDefinition.FormulaFields.Texts(), RecordSelectionFormula, DirectCast(DataSourceConnections(0), ConnectionInfo).Source)
            PageOutput.WritePdf(PageOutput.PagesFromLines(lines, 2), disk.DiskFileName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mFileName = ""
        End Sub
    End Class

End Namespace
