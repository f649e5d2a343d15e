' Stand-in for CRAXDDRT, the Crystal Reports 8.5 report runtime. The .rpt file cannot be read
' here: a report's page holds its name, its heading formulas and the records its selection
' formula picks from the server it logs on to (see CrystalData.vb). PrintOut prints that page;
' the viewer control (AxCRVIEWERLib) shows it.
Imports ReportStandIn

Namespace CRAXDDRT

    Public Class Application
        ''' <summary>Opens a report file; it must exist.</summary>
        Public Function OpenReport(FilePath As String, Optional OpenMethod As Object = Nothing) As Report
            If Not File.Exists(FilePath) Then Throw New FileNotFoundException("Report file not found.", FilePath)
            Return New ReportClass(FilePath)
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class FormulaFieldDefinitions
        Private ReadOnly mItems As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)

        Public Function GetItemByName(Name As String) As FormulaFieldDefinition
            Dim f As FormulaFieldDefinition = Nothing
            If Not mItems.TryGetValue(Name, f) Then
                f = New FormulaFieldDefinition With {.Name = Name}
                mItems(Name) = f
            End If
            Return f
        End Function

        Friend Function Texts() As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each kv As KeyValuePair(Of String, FormulaFieldDefinition) In mItems
                d(kv.Key) = kv.Value.Text
            Next
            Return d
        End Function
    End Class

    Public Class Database
        Friend ReadOnly Source As New CrystalSource()

        ''' <summary>Logs on through an ODBC data source: server is its name.</summary>
        Public Sub LogOnServer(DllName As String, ServerName As String, Optional DatabaseName As Object = Nothing,
                               Optional UserID As Object = Nothing, Optional Password As Object = Nothing)
            Source.Server = If(ServerName, "")
            Source.Database = If(DatabaseName Is Nothing, "", CStr(DatabaseName))
            Source.User = If(UserID Is Nothing, "", CStr(UserID))
            Source.Password = If(Password Is Nothing, "", CStr(Password))
        End Sub
    End Class

    Public Class Report
        Private ReadOnly mFile As String

        Friend Sub New(file As String)
            mFile = file
        End Sub

        Public ReadOnly Property Database As New Database()
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions()
        Public Property RecordSelectionFormula As String = ""
        Public Property DisplayProgressDialog As Boolean
        ''' <summary>Paper size (a printer paper kind number); the page is laid out on A4.</summary>
        Public Property PaperSize As Integer

        Friend Function Pages() As List(Of RenderedPage)
            Return PageOutput.PagesFromLines(CrystalData.Lines(mFile, FormulaFields.Texts(), RecordSelectionFormula, Database.Source), 2)
        End Function

        Friend ReadOnly Property Title As String
            Get
                Return Path.GetFileNameWithoutExtension(mFile)
            End Get
        End Property

        ''' <summary>Prints the report on the default printer.</summary>
        Public Sub PrintOut(Optional promptUser As Object = Nothing, Optional numberOfCopy As Object = Nothing)
            Dim copies As Integer = If(numberOfCopy Is Nothing, 1, CInt(numberOfCopy))
            Dim prompt As Boolean = promptUser IsNot Nothing AndAlso CBool(promptUser)
            PageOutput.Print(Pages(), "", copies, prompt, Title)
        End Sub
    End Class

    Public Class ReportClass
        Inherits Report

        Friend Sub New(file As String)
            MyBase.New(file)
        End Sub
    End Class

End Namespace
