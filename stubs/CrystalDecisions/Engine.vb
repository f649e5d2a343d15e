' Stand-in for CrystalDecisions.CrystalReports.Engine.ReportDocument. The .rpt template is
' binary and cannot be read here: Load only checks that it exists. The report's page holds its
' name, its heading formulas and its records: the data set with SetDataSource, or else the
' records its selection formula picks from the data source it logs on to (see CrystalData.vb).
' Export writes the page as a PDF, PrintToPrinter prints it, CrystalReportViewer shows it.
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
        Private mData As DataTable

        Public ReadOnly Property DataDefinition As New DataDefinition()
        Public ReadOnly Property DataSourceConnections As New DataSourceConnections()
        Public ReadOnly Property ExportOptions As New ExportOptions()
        Public Property RecordSelectionFormula As String = ""

        Public Sub Load(filename As String)
            If Not File.Exists(filename) Then Throw New LoadSaveReportException("Load report failed: " & filename)
            mFileName = filename
        End Sub

        ''' <summary>The records of the report: a table, or the first table of a data set.</summary>
        Public Sub SetDataSource(dataTable As DataTable)
            mData = dataTable
        End Sub

        Public Sub SetDataSource(dataSet As DataSet)
            mData = If(dataSet.Tables.Count > 0, dataSet.Tables(0), Nothing)
        End Sub

        Friend ReadOnly Property Title As String
            Get
                Return Path.GetFileNameWithoutExtension(mFileName)
            End Get
        End Property

        Friend Function Pages() As List(Of RenderedPage)
            If mFileName = "" Then Throw New LoadSaveReportException("No report is loaded.")
            Dim lines As List(Of String) = CrystalData.Lines(mFileName, DataDefinition.FormulaFields.Texts(), RecordSelectionFormula,
                                                             DirectCast(DataSourceConnections(0), ConnectionInfo).Source, mData)
            Return PageOutput.PagesFromLines(lines, 2)
        End Function

        ''' <summary>Prints the report on the default printer (all pages when both page numbers are 0).</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim all As List(Of RenderedPage) = Pages()
            Dim first As Integer = If(startPageN > 0, startPageN - 1, 0)
            Dim last As Integer = If(endPageN > 0, Math.Min(endPageN, all.Count) - 1, all.Count - 1)
            PageOutput.Print(all.GetRange(first, Math.Max(0, last - first + 1)), "", nCopies, False, Title)
        End Sub

        ''' <summary>Exports to a PDF file as ExportOptions say.</summary>
        Public Sub Export()
            Dim disk As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing Then
                Throw New NotSupportedException("Only export to a disk file is available.")
            End If
            If ExportOptions.ExportFormatType <> ExportFormatType.PortableDocFormat Then
                Throw New NotSupportedException("Only PDF export is available.")
            End If
            PageOutput.WritePdf(Pages(), disk.DiskFileName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mFileName = ""
            mData = Nothing
        End Sub
    End Class

End Namespace
