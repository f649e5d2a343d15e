' Stand-in for FastReport.Report. It reads the .frx template (XML) and renders its text objects
' band by band: a data band once per row of its data source, other bands once, with [Table.Column]
' and [Parameter] expressions filled from the data and parameters the program registered. When
' a template has no text objects, the page lists the parameters and the enabled data instead.
' Show opens a preview window, Print prints through PrintDocument, Export(PDFExport) writes a PDF,
' Design opens the template's text for editing and Save writes it; a new report starts from a
' plain template made from its data.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml
Imports ReportStandIn

Namespace FastReport

    Public Class Report
        Implements IDisposable

        Private ReadOnly mSources As New Dictionary(Of String, DataSourceBase)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mParameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private mTemplate As XmlDocument
        Private mFileName As String = ""
        Private mPages As List(Of RenderedPage)
        Private ReadOnly mPrintSettings As New PrintSettings()

        Public ReadOnly Property PrintSettings As PrintSettings
            Get
                Return mPrintSettings
            End Get
        End Property

        Public Sub Load(fileName As String)
            Dim doc As New XmlDocument()
            doc.Load(fileName)
            mTemplate = doc
            mFileName = fileName
            mPages = Nothing
        End Sub

        ''' <summary>Registers every table of the data set under its table name.</summary>
        Public Sub RegisterData(data As DataSet)
            For Each t As DataTable In data.Tables
                mSources(t.TableName) = New DataSourceBase(t)
            Next
            mPages = Nothing
        End Sub

        ''' <summary>The registered data source of that name, or Nothing.</summary>
        Public Function GetDataSource([alias] As String) As DataSourceBase
            Dim ds As DataSourceBase = Nothing
            mSources.TryGetValue([alias], ds)
            Return ds
        End Function

        Public Sub SetParameterValue(complexName As String, value As Object)
            mParameters(complexName) = value
            mPages = Nothing
        End Sub

        ''' <summary>
        ''' This always returns True; FastReport returns False when preparing does not finish, for
        ''' example when it is aborted.
        ''' </summary>
        Public Function Prepare() As Boolean
            mPages = Render()
            Return True
        End Function

        Private Function Pages() As List(Of RenderedPage)
            If mPages Is Nothing Then Prepare()
            Return mPages
        End Function

        Public Sub Show(Optional modal As Boolean = True)
            Dim s As PreviewSettings = EnvironmentSettings.SharedPreview
            ShowPreview(Pages(), s.Text & " - " & Path.GetFileNameWithoutExtension(mFileName), s.Icon, modal,
                        (s.Buttons And PreviewButtons.Print) <> 0,
                        (s.Buttons And PreviewButtons.Save) <> 0 AndAlso (s.Exports And PreviewExports.PDFExport) <> 0,
                        (s.Buttons And PreviewButtons.Navigator) <> 0,
                        Sub() PageOutput.Print(Pages(), mPrintSettings.Printer, mPrintSettings.Copies, True, Path.GetFileName(mFileName)))
        End Sub

        Public Sub Print()
            PageOutput.Print(Pages(), mPrintSettings.Printer, mPrintSettings.Copies, mPrintSettings.ShowDialog, Path.GetFileName(mFileName))
        End Sub

        Public Sub Export(export As FastReport.Export.ExportBase, fileName As String)
            ' Only PDFExport is handled and every other export type throws, where FastReport
            ' writes the format that export stands for.
            If TypeOf export Is FastReport.Export.Pdf.PDFExport Then
                WritePdf(Pages(), fileName)
            Else
                Throw New NotSupportedException("Only PDF export is available.")
            End If
        End Sub

        ''' <summary>Writes the template to a .frx file (a new report gets the starter template).</summary>
        Public Sub Save(fileName As String)
            ' A new FastReport report is a blank page; here Save writes a starter template built
            ' from the registered data sources instead.
            If mTemplate Is Nothing Then mTemplate = StarterTemplate()
            mTemplate.Save(fileName)
            mFileName = fileName
        End Sub

        ''' <summary>
        ''' The template of a new report: a page header with the column names of the first
        ''' enabled data source, a data band with its values, and page numbers in the footer.
        ''' </summary>
        Private Function StarterTemplate() As XmlDocument
            Dim doc As New XmlDocument()
            Dim root As XmlElement = doc.CreateElement("Report")
            doc.AppendChild(root)
            Dim dict As XmlElement = doc.CreateElement("Dictionary")
            root.AppendChild(dict)
            Dim first As DataSourceBase = Nothing
            For Each kv As KeyValuePair(Of String, DataSourceBase) In mSources
                Dim tds As XmlElement = doc.CreateElement("TableDataSource")
                tds.SetAttribute("Name", kv.Key)
                tds.SetAttribute("ReferenceName", "Data." & kv.Key)
                tds.SetAttribute("Enabled", If(kv.Value.Enabled, "true", "false"))
                dict.AppendChild(tds)
                If first Is Nothing AndAlso kv.Value.Enabled Then first = kv.Value
            Next
            Dim page As XmlElement = doc.CreateElement("ReportPage")
            page.SetAttribute("Name", "Page1")
            root.AppendChild(page)
            Dim band = Function(kind As String, name As String) As XmlElement
                           Dim b As XmlElement = doc.CreateElement(kind)
                           b.SetAttribute("Name", name)
                           b.SetAttribute("Width", "718.2")
                           b.SetAttribute("Height", "18.9")
                           page.AppendChild(b)
                           Return b
                       End Function
            Dim text = Sub(b As XmlElement, left As Single, width As Single, value As String, bold As Boolean)
                           Dim t As XmlElement = doc.CreateElement("TextObject")
                           t.SetAttribute("Name", "Text" & doc.SelectNodes("//TextObject").Count + 1)
                           t.SetAttribute("Left", left.ToString(CultureInfo.InvariantCulture))
                           t.SetAttribute("Width", width.ToString(CultureInfo.InvariantCulture))
                           t.SetAttribute("Height", "18.9")
                           t.SetAttribute("Text", value)
                           If bold Then t.SetAttribute("Font", "Arial, 10pt, style=Bold")
                           b.AppendChild(t)
                       End Sub
            Dim header As XmlElement = band("PageHeaderBand", "PageHeader1")
            If first IsNot Nothing Then
                Dim data As XmlElement = band("DataBand", "Data1")
                data.SetAttribute("DataSource", first.Table.TableName)
                Dim cols As Integer = Math.Max(1, first.Table.Columns.Count)
                Dim w As Single = CSng(Math.Floor(718.2 / cols))
                For i As Integer = 0 To first.Table.Columns.Count - 1
                    Dim c As String = first.Table.Columns(i).ColumnName
                    text(header, i * w, w, c, True)
                    text(data, i * w, w, "[" & first.Table.TableName & "." & c & "]", False)
                Next
            End If
            Dim footer As XmlElement = band("PageFooterBand", "PageFooter1")
            text(footer, 0, 718.2F, "Page [Page#] of [TotalPages#]", False)
            Return doc
        End Function

        ''' <summary>
        ''' Opens the template's text in an editor window (a new report starts from the starter
        ''' template); Save writes it back to the file it was loaded from.
        ''' </summary>
        Public Function Design() As Boolean
            If mTemplate Is Nothing Then mTemplate = StarterTemplate()
            Dim frm As New Form With {.Text = EnvironmentSettings.SharedDesigner.Text & " - " & mFileName, .Size = New Size(900, 700)}
            If EnvironmentSettings.SharedDesigner.Icon IsNot Nothing Then frm.Icon = EnvironmentSettings.SharedDesigner.Icon
            Dim box As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill,
                                         .Font = New Font(FontFamily.GenericMonospace, 9),
                                         .Text = mTemplate.OuterXml.Replace("><", ">" & Environment.NewLine & "<")}
            Dim bar As New ToolStrip()
            bar.Items.Add(New ToolStripButton("Save", Nothing,
                Sub()
                    Dim doc As New XmlDocument()
                    doc.LoadXml(box.Text)
                    If mFileName <> "" Then doc.Save(mFileName)
                    mTemplate = doc
                    mPages = Nothing
                End Sub))
            bar.Items.Add(New ToolStripButton("Close", Nothing, Sub() frm.Close()))
            frm.Controls.Add(box)
            frm.Controls.Add(bar)
            frm.ShowDialog()
            frm.Dispose()
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mPages = Nothing
            mTemplate = Nothing
        End Sub

        ' ---- rendering ----

        Private Class RenderState
            Public Pages As New List(Of RenderedPage)
            Public Page As RenderedPage
            Public Y As Single
            Public Top As Single
            Public Bottom As Single
            Public Left As Single
            Public PageHeader As XmlElement
            Public PageFooter As XmlElement
            Public WidthPx As Single
            Public HeightPx As Single
            Public Rows As New Dictionary(Of String, DataRow)(StringComparer.OrdinalIgnoreCase)
        End Class

        Private Function Render() As List(Of RenderedPage)
            Dim pagesEl As XmlNodeList = If(mTemplate Is Nothing, Nothing, mTemplate.SelectNodes("//ReportPage"))
            ' A template with no TextObject anywhere, or no template at all, falls back to the
            ' plain listing, where FastReport would render its empty bands.
            If pagesEl Is Nothing OrElse mTemplate.SelectNodes("//TextObject").Count = 0 Then Return RenderPlain()
            Dim st As New RenderState()
            For Each rp As XmlElement In pagesEl
                st.WidthPx = Mm(rp, "PaperWidth", 210)
                st.HeightPx = Mm(rp, "PaperHeight", 297)
                st.Left = Mm(rp, "LeftMargin", 10)
                st.Top = Mm(rp, "TopMargin", 10)
                st.Bottom = st.HeightPx - Mm(rp, "BottomMargin", 10)
                st.PageHeader = TryCast(rp.SelectSingleNode("PageHeaderBand"), XmlElement)
                st.PageFooter = TryCast(rp.SelectSingleNode("PageFooterBand"), XmlElement)
                NewPage(st)
                For Each band As XmlNode In rp.ChildNodes
                    If TypeOf band Is XmlElement AndAlso band.Name <> "PageHeaderBand" AndAlso band.Name <> "PageFooterBand" Then
                        RenderBand(st, DirectCast(band, XmlElement))
                    End If
                Next
                FinishPage(st)
            Next
            Dim total As Integer = st.Pages.Count
            For i As Integer = 0 To total - 1
                For Each it As PageItem In st.Pages(i).Items
                    it.Text = it.Text.Replace(ChrW(1), (i + 1).ToString()).Replace(ChrW(2), total.ToString())
                Next
            Next
            Return st.Pages
        End Function

        Private Shared Function Mm(el As XmlElement, attr As String, def As Single) As Single
            Dim v As Single = def
            If el.HasAttribute(attr) Then Single.TryParse(el.GetAttribute(attr), NumberStyles.Float, CultureInfo.InvariantCulture, v)
            Return v * 96.0F / 25.4F
        End Function

        Private Shared Function Num(el As XmlElement, attr As String) As Single
            Dim v As Single = 0
            If el.HasAttribute(attr) Then Single.TryParse(el.GetAttribute(attr), NumberStyles.Float, CultureInfo.InvariantCulture, v)
            Return v
        End Function

        Private Sub NewPage(st As RenderState)
            st.Page = New RenderedPage With {.WidthPx = st.WidthPx, .HeightPx = st.HeightPx}
            st.Pages.Add(st.Page)
            st.Y = st.Top
            If st.PageHeader IsNot Nothing Then PlaceBand(st, st.PageHeader)
        End Sub

        Private Sub FinishPage(st As RenderState)
            If st.PageFooter Is Nothing Then Exit Sub
            st.Y = st.Bottom - Num(st.PageFooter, "Height")
            PlaceBand(st, st.PageFooter)
        End Sub

        Private Sub RenderBand(st As RenderState, band As XmlElement)
            If Not band.Name.EndsWith("Band") OrElse band.GetAttribute("Visible") = "false" Then Exit Sub
            If band.Name = "DataBand" Then
                Dim table As DataTable = TableFor(band.GetAttribute("DataSource"))
                If table Is Nothing Then Exit Sub
                ' Every row of the table is rendered, in table order; the band's Filter and Sort
                ' settings, which FastReport applies, are not read here.
                For Each row As DataRow In table.Rows
                    st.Rows(table.TableName) = row
                    PlaceBand(st, band)
                    RenderChildBands(st, band)
                Next
            Else
                PlaceBand(st, band)
                RenderChildBands(st, band)
            End If
        End Sub

        Private Sub RenderChildBands(st As RenderState, band As XmlElement)
            For Each child As XmlNode In band.ChildNodes
                If TypeOf child Is XmlElement AndAlso child.Name.EndsWith("Band") Then RenderBand(st, DirectCast(child, XmlElement))
            Next
        End Sub

        ''' <summary>Places the band's text objects at the current position and moves down.</summary>
        Private Sub PlaceBand(st As RenderState, band As XmlElement)
            ' The band keeps its template height. CanGrow and CanShrink, by which FastReport fits
            ' a band to its text, are not read, so long text may overlap the band below.
            Dim height As Single = Num(band, "Height")
            Dim isPageBand As Boolean = band Is st.PageHeader OrElse band Is st.PageFooter
            Dim footerHeight As Single = If(st.PageFooter Is Nothing, 0, Num(st.PageFooter, "Height"))
            If Not isPageBand AndAlso st.Y + height > st.Bottom - footerHeight AndAlso st.Y > st.Top Then
                FinishPage(st)
                NewPage(st)
            End If
            For Each obj As XmlNode In band.ChildNodes
                Dim el As XmlElement = TryCast(obj, XmlElement)
                ' Only TextObject elements are drawn. Pictures, lines, shapes, barcodes and the
                ' other report objects FastReport renders are skipped, as are object borders and
                ' fills.
                If el Is Nothing OrElse el.Name <> "TextObject" OrElse el.GetAttribute("Visible") = "false" Then Continue For
                Dim sizePt As Single = 10
                Dim bold As Boolean = False
                ' Only the point size and bold are taken from the Font attribute; the family,
                ' italic and underline, which FastReport applies, are not.
                ParseFont(el.GetAttribute("Font"), sizePt, bold)
                ' Text breaks only at its own line breaks; FastReport also word-wraps it within
                ' the object's width, so a long line here runs past it.
                Dim lines As String() = Fill(el.GetAttribute("Text"), st).Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                Dim x As Single = st.Left + Num(el, "Left")
                Dim width As Single = Num(el, "Width")
                Dim y As Single = st.Y + Num(el, "Top")
                For Each line As String In lines
                    ' Helvetica averages about half an em per character.
                    Dim textWidth As Single = line.Length * sizePt * 0.5F * 96.0F / 72.0F
                    Dim lx As Single = x
                    Select Case el.GetAttribute("HorzAlign")
                        Case "Right" : lx = x + Math.Max(0, width - textWidth)
                        Case "Center" : lx = x + Math.Max(0, (width - textWidth) / 2)
                    End Select
                    st.Page.Add(lx, y, line, sizePt, bold)
                    y += sizePt * 1.25F * 96.0F / 72.0F
                Next
            Next
            st.Y += height
        End Sub

        Private Shared Sub ParseFont(font As String, ByRef sizePt As Single, ByRef bold As Boolean)
            If String.IsNullOrEmpty(font) Then Exit Sub
            Dim m As Match = Regex.Match(font, "([0-9.]+)pt")
            If m.Success Then Single.TryParse(m.Groups(1).Value, NumberStyles.Float, CultureInfo.InvariantCulture, sizePt)
            bold = font.IndexOf("Bold", StringComparison.OrdinalIgnoreCase) >= 0
        End Sub

        ''' <summary>The registered table a template data source name refers to.</summary>
        Private Function TableFor(name As String) As DataTable
            If String.IsNullOrEmpty(name) Then Return Nothing
            Dim ds As DataSourceBase = GetDataSource(name)
            If ds Is Nothing AndAlso mTemplate IsNot Nothing Then
                For Each tds As XmlElement In mTemplate.SelectNodes("//TableDataSource")
                    If tds.GetAttribute("Name").Equals(name, StringComparison.OrdinalIgnoreCase) OrElse tds.GetAttribute("Alias").Equals(name, StringComparison.OrdinalIgnoreCase) Then
                        Dim refName As String = tds.GetAttribute("ReferenceName")
                        ds = GetDataSource(refName.Substring(refName.LastIndexOf("."c) + 1))
                        If ds Is Nothing Then ds = GetDataSource(tds.GetAttribute("TableName"))
                    End If
                Next
            End If
            Return If(ds Is Nothing, Nothing, ds.Table)
        End Function

        ''' <summary>Replaces each [expression] with its value; unknown expressions stay as written.</summary>
        Private Function Fill(text As String, st As RenderState) As String
            ' Only parameters, Date, Page#, TotalPages# and Table.Column lookups are filled.
            ' FastReport compiles each bracketed text as an expression, so a calculation, format
            ' or function call that works there is printed verbatim here.
            Return Regex.Replace(text, "\[([^\[\]]+)\]",
                Function(m As Match)
                    Dim expr As String = m.Groups(1).Value.Trim()
                    Dim v As Object = Nothing
                    If mParameters.TryGetValue(expr, v) Then Return Convert.ToString(v)
                    Select Case expr
                        Case "Date" : Return DateTime.Today.ToShortDateString()
                        Case "Page#", "Page" : Return ChrW(1)
                        Case "TotalPages#", "TotalPages" : Return ChrW(2)
                    End Select
                    Dim dot As Integer = expr.LastIndexOf("."c)
                    If dot > 0 Then
                        Dim table As DataTable = TableFor(expr.Substring(0, dot))
                        Dim col As String = expr.Substring(dot + 1)
                        If table IsNot Nothing AndAlso table.Columns.Contains(col) Then
                            Dim row As DataRow = Nothing
                            If Not st.Rows.TryGetValue(table.TableName, row) AndAlso table.Rows.Count > 0 Then row = table.Rows(0)
                            Return If(row Is Nothing, "", Convert.ToString(row(col)))
                        End If
                    End If
                    Return m.Value
                End Function)
        End Function

        ''' <summary>The page when the template has nothing to place: parameters, then the data.</summary>
        Private Function RenderPlain() As List(Of RenderedPage)
            Dim lines As New List(Of String)
            lines.Add(If(mFileName = "", "Report", Path.GetFileNameWithoutExtension(mFileName)))
            For Each kv As KeyValuePair(Of String, Object) In mParameters
                lines.Add(kv.Key & ": " & Convert.ToString(kv.Value))
            Next
            Dim sources As New List(Of DataSourceBase)
            For Each ds As DataSourceBase In mSources.Values
                If ds.Enabled Then sources.Add(ds)
            Next
            If sources.Count = 0 Then sources.AddRange(mSources.Values)
            For Each ds As DataSourceBase In sources
                lines.Add("")
                lines.Add(ds.Table.TableName)
                For Each row As DataRow In ds.Table.Rows
                    Dim parts As New List(Of String)
                    For Each c As DataColumn In ds.Table.Columns
                        parts.Add(c.ColumnName & "=" & Convert.ToString(row(c)))
                    Next
                    lines.Add(String.Join("  ", parts))
                Next
            Next
            Return PagesFromLines(lines, 1)
        End Function
    End Class

End Namespace
