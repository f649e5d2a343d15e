' Stand-in for FastReport's environment settings: the buttons and exports the preview window
' offers, and the titles and icons of the preview and designer windows. As in FastReport, they
' are shared by every report in the program.
Namespace FastReport

    <Flags>
    Public Enum PreviewButtons
        None = 0
        Print = 1
        Save = 4
        Find = 16
        Zoom = 32
        PageSetup = 512
        Navigator = 2048
        Close = 8192
        All = Print Or Save Or Find Or Zoom Or PageSetup Or Navigator Or Close
    End Enum

    <Flags>
    Public Enum PreviewExports
        None = 0
        PDFExport = 1
    End Enum

    Public Class PreviewSettings
        Public Property Buttons As PreviewButtons = PreviewButtons.All
        Public Property Exports As PreviewExports = PreviewExports.PDFExport
        Public Property Text As String = "Preview"
        Public Property Icon As Icon
    End Class

    Public Class DesignerSettings
        Public Property Text As String = "Designer"
        Public Property Icon As Icon
    End Class

    Public Class EnvironmentSettings
        Friend Shared ReadOnly SharedPreview As New PreviewSettings()
        Friend Shared ReadOnly SharedDesigner As New DesignerSettings()

        Public ReadOnly Property PreviewSettings As PreviewSettings
            Get
                Return SharedPreview
            End Get
        End Property

        Public ReadOnly Property DesignerSettings As DesignerSettings
            Get
                Return SharedDesigner
            End Get
        End Property
    End Class

    Public Class PrintSettings
        ''' <summary>Printer name; empty prints to the default printer.</summary>
        Public Property Printer As String = ""
        Public Property Copies As Integer = 1
        Public Property ShowDialog As Boolean = True
    End Class

    ''' <summary>A data source registered with the report; only enabled ones are listed.</summary>
    Public Class DataSourceBase
        Friend ReadOnly Table As DataTable

        Friend Sub New(t As DataTable)
            Table = t
        End Sub

        Public Property Enabled As Boolean
    End Class

End Namespace

Namespace FastReport.Export

    Public MustInherit Class ExportBase
    End Class

End Namespace

Namespace FastReport.Export.Pdf

    ''' <summary>Writes the prepared report as a PDF file. This stand-in's PDF holds text only.</summary>
    Public Class PDFExport
        Inherits FastReport.Export.ExportBase

        Public Property JpegCompression As Boolean
    End Class

End Namespace
