' Shared by the report stand-ins (FastReport, CrystalDecisions, CRAXDDRT): a rendered page is a
' list of text items placed in pixels (96 per inch) on an A4 sheet. This file writes such pages
' as a PDF (hand-written, Helvetica, WinAnsi text), draws them for a preview window and prints
' them through PrintDocument.
Imports System.Drawing.Printing
Imports System.Text

Namespace ReportStandIn

    ''' <summary>
    ''' Report pages here are only text placed at pixel positions, unlike the pages FastReport and
    ''' Crystal Reports render, which also hold the template's lines, boxes and pictures.
    ''' PagesFromLines turns plain or tab-split lines into RenderedPage objects, and WritePdf, Draw
    ''' and Print all read the same PageItem lists, with Draw serving both the preview window and
    ''' the printer, so every output uses the same item positions.
    ''' </summary>
    Friend Class PageItem
        Public X As Single
        Public Y As Single
        Public Text As String
        Public SizePt As Single = 10
        Public Bold As Boolean
    End Class

    Friend Class RenderedPage
        ''' <summary>A4 unless the template gives the paper size.</summary>
        Public WidthPx As Single = 794
        Public HeightPx As Single = 1123
        Public ReadOnly Items As New List(Of PageItem)

        Public Sub Add(x As Single, y As Single, text As String, sizePt As Single, bold As Boolean)
            Items.Add(New PageItem With {.X = x, .Y = y, .Text = text, .SizePt = sizePt, .Bold = bold})
        End Sub
    End Class

    Friend Module PageOutput

        ''' <summary>
        ''' Lays plain lines out on as many pages as they need, 16 px apart. Cells of a line
        ''' split by tabs line up in columns as wide as their widest text as Draw draws it; the
        ''' page is wider than A4 when its columns need it.
        ''' </summary>
        Public Function PagesFromLines(lines As IEnumerable(Of String), Optional firstBold As Integer = 0) As List(Of RenderedPage)
            Const margin As Single = 48, lineHeight As Single = 16, gap As Single = 14
            Dim widths As New List(Of Single)
            Dim n As Integer = 0
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp),
                  regular As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular, GraphicsUnit.Point),
                  bold As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold, GraphicsUnit.Point)
                For Each line As String In lines
                    n += 1
                    If line.IndexOf(ControlChars.Tab) < 0 Then Continue For
                    Dim cells As String() = line.Split(ControlChars.Tab)
                    For i As Integer = 0 To cells.Length - 1
                        If i = widths.Count Then widths.Add(0)
                        widths(i) = Math.Max(widths(i), g.MeasureString(cells(i), If(n <= firstBold, bold, regular)).Width)
                    Next
                Next
            End Using
            Dim pageWidth As Single = margin * 2 - gap
            For Each w As Single In widths : pageWidth += w + gap : Next
            pageWidth = Math.Max(New RenderedPage().WidthPx, pageWidth)
            Dim pages As New List(Of RenderedPage)
            Dim page As RenderedPage = Nothing
            Dim y As Single = 0
            n = 0
            For Each line As String In lines
                If page Is Nothing OrElse y + lineHeight > page.HeightPx - margin Then
                    page = New RenderedPage With {.WidthPx = pageWidth}
                    pages.Add(page)
                    y = margin
                End If
                If line.IndexOf(ControlChars.Tab) < 0 Then
                    page.Add(margin, y, line, 10, n < firstBold)
                Else
                    Dim x As Single = margin
                    Dim cells As String() = line.Split(ControlChars.Tab)
                    For i As Integer = 0 To cells.Length - 1
                        page.Add(x, y, cells(i), 10, n < firstBold)
                        x += widths(i) + gap
                    Next
                End If
                y += lineHeight
                n += 1
            Next
            If pages.Count = 0 Then pages.Add(New RenderedPage())
            Return pages
        End Function

        ''' <summary>Writes the pages as a PDF file (A4, text in Helvetica).</summary>
        Public Sub WritePdf(pages As List(Of RenderedPage), fileName As String)
            Dim enc As Encoding = Encoding.GetEncoding(1252)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Dim write = Sub(s As String)
                                Dim b As Byte() = enc.GetBytes(s)
                                fs.Write(b, 0, b.Length)
                            End Sub
                Dim startObj = Sub()
                                   offsets.Add(fs.Position)
                                   write(offsets.Count & " 0 obj" & vbLf)
                               End Sub
                write("%PDF-1.4" & vbLf)
                ' 1 catalog, 2 page tree, 3 and 4 fonts, then a page and its content per page.
                Dim kids As New StringBuilder()
                For i As Integer = 0 To pages.Count - 1
                    kids.Append(5 + i * 2).Append(" 0 R ")
                Next
                startObj() : write("<< /Type /Catalog /Pages 2 0 R >>" & vbLf & "endobj" & vbLf)
                startObj() : write("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count & " >>" & vbLf & "endobj" & vbLf)
                startObj() : write("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>" & vbLf & "endobj" & vbLf)
                startObj() : write("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>" & vbLf & "endobj" & vbLf)
                Dim inv = Globalization.CultureInfo.InvariantCulture
                For i As Integer = 0 To pages.Count - 1
                    Dim content As New StringBuilder()
                    For Each it As PageItem In pages(i).Items
                        If String.IsNullOrEmpty(it.Text) Then Continue For
                        Dim x As Single = it.X * 0.75F
                        Dim y As Single = pages(i).HeightPx * 0.75F - it.Y * 0.75F - it.SizePt
                        content.Append("BT /").Append(If(it.Bold, "F2 ", "F1 ")).Append(it.SizePt.ToString("0.##", inv)).Append(" Tf ")
                        content.Append(x.ToString("0.##", inv)).Append(" "c).Append(y.ToString("0.##", inv)).Append(" Td (")
                        content.Append(PdfEscape(it.Text, enc)).Append(") Tj ET").Append(vbLf)
                    Next
                    Dim body As Byte() = enc.GetBytes(content.ToString())
                    startObj()
                    write("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & (pages(i).WidthPx * 0.75F).ToString("0.##", inv) & " " & (pages(i).HeightPx * 0.75F).ToString("0.##", inv) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + i * 2) & " 0 R >>" & vbLf & "endobj" & vbLf)
                    startObj()
                    write("<< /Length " & body.Length & " >>" & vbLf & "stream" & vbLf)
                    fs.Write(body, 0, body.Length)
                    write("endstream" & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = fs.Position
                Dim table As New StringBuilder()
                table.Append("xref" & vbLf & "0 ").Append(offsets.Count + 1).Append(vbLf).Append("0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    table.Append(o.ToString("0000000000")).Append(" 00000 n " & vbLf)
                Next
                table.Append("trailer" & vbLf & "<< /Size ").Append(offsets.Count + 1).Append(" /Root 1 0 R >>" & vbLf)
                table.Append("startxref" & vbLf).Append(xref).Append(vbLf & "%%EOF" & vbLf)
                write(table.ToString())
            End Using
        End Sub

        ''' <summary>
        ''' No font is embedded in the PDF, so only WinAnsi characters can appear and other control
        ''' characters are dropped; FastReport's own PDF export can embed fonts and keep such text.
        ''' </summary>
        Private Function PdfEscape(s As String, enc As Encoding) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "\"c, "("c, ")"c : sb.Append("\"c).Append(ch)
                    Case ControlChars.Tab : sb.Append("    ")
                    Case Else
                        If AscW(ch) < 32 Then Continue For
                        ' Characters WinAnsi lacks print as "?".
                        sb.Append(If(enc.GetString(enc.GetBytes(ch.ToString())) = ch.ToString(), ch, "?"c))
                End Select
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Draws one page at the given scale (1 = 96 dpi pixels).</summary>
        Public Sub Draw(g As Graphics, page As RenderedPage, scale As Single, offsetX As Single, offsetY As Single, Optional fontScale As Single = -1)
            If fontScale < 0 Then fontScale = scale
            For Each it As PageItem In page.Items
                Using f As New Font(FontFamily.GenericSansSerif, it.SizePt * fontScale, If(it.Bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
                    g.DrawString(it.Text, f, Brushes.Black, offsetX + it.X * scale, offsetY + it.Y * scale)
                End Using
            Next
        End Sub

        ''' <summary>Prints the pages; an empty printer name uses the default printer.</summary>
        Public Sub Print(pages As List(Of RenderedPage), printerName As String, copies As Integer, showDialog As Boolean, documentName As String)
            Using doc As New PrintDocument()
                doc.DocumentName = documentName
                If Not String.IsNullOrEmpty(printerName) Then doc.PrinterSettings.PrinterName = printerName
                doc.PrinterSettings.Copies = CShort(Math.Max(1, copies))
                If showDialog Then
                    Using dlg As New PrintDialog()
                        dlg.Document = doc
                        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                    End Using
                End If
                Dim index As Integer = 0
                AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                              ' PrintDocument draws in hundredths of an inch; Mono's libgdiplus takes a
                                              ' printer page's units as points, font sizes too (converted to hundredths).
                                              Dim blnMono As Boolean = Environment.OSVersion.Platform = PlatformID.Unix
                                              Draw(e.Graphics, pages(index), If(blnMono, 72.0F, 100.0F) / 96.0F, 0, 0, If(blnMono, 0.72F, 1.0F))
                                              index += 1
                                              e.HasMorePages = index < pages.Count
                                          End Sub
                ' A page wider than A4 prints on paper of its own size (hundredths of an inch).
                If pages(0).WidthPx > New RenderedPage().WidthPx Then doc.DefaultPageSettings.PaperSize = New PaperSize("Report", CInt(pages(0).WidthPx * 100 / 96), CInt(pages(0).HeightPx * 100 / 96))
                doc.Print()
            End Using
        End Sub

        ''' <summary>A preview window: page by page, with print, save as PDF and close.</summary>
        Public Sub ShowPreview(pages As List(Of RenderedPage), title As String, icon As Icon, modal As Boolean,
                               canPrint As Boolean, canSave As Boolean, canNavigate As Boolean,
                               printAction As Action)
            ' Unlike FastReport's preview, this window has no find, zoom or page-setup tools: it
            ' draws each page at a fixed scale of 1, and its only switches are canPrint, canSave
            ' and canNavigate, with Close always shown.
            Dim frm As New Form()
            frm.Text = title
            If icon IsNot Nothing Then frm.Icon = icon
            frm.Size = New Size(860, 900)
            frm.StartPosition = FormStartPosition.CenterScreen
            Dim current As Integer = 0
            Dim host As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            Dim sheet As New PictureBox With {.Location = New Point(16, 16), .BackColor = Color.White}
            AddHandler sheet.Paint, Sub(s As Object, e As PaintEventArgs) Draw(e.Graphics, pages(current), 1, 0, 0)
            host.Controls.Add(sheet)
            Dim bar As New ToolStrip()
            Dim pageLabel As New ToolStripLabel()
            Dim show = Sub()
                           pageLabel.Text = "Page " & (current + 1) & " of " & pages.Count
                           sheet.Size = New Size(CInt(pages(current).WidthPx), CInt(pages(current).HeightPx))
                           sheet.Invalidate()
                       End Sub
            If canPrint Then bar.Items.Add(New ToolStripButton("Print", Nothing, Sub() printAction()))
            If canSave Then
                bar.Items.Add(New ToolStripButton("Save PDF", Nothing,
                    Sub()
                        Using dlg As New SaveFileDialog With {.Filter = "PDF files (*.pdf)|*.pdf"}
                            If dlg.ShowDialog(frm) = DialogResult.OK Then WritePdf(pages, dlg.FileName)
                        End Using
                    End Sub))
            End If
            If canNavigate Then
                bar.Items.Add(New ToolStripButton("<", Nothing, Sub()
                                                                     If current > 0 Then current -= 1 : show()
                                                                 End Sub))
                bar.Items.Add(pageLabel)
                bar.Items.Add(New ToolStripButton(">", Nothing, Sub()
                                                                     If current < pages.Count - 1 Then current += 1 : show()
                                                                 End Sub))
            End If
            bar.Items.Add(New ToolStripButton("Close", Nothing, Sub() frm.Close()))
            frm.Controls.Add(host)
            frm.Controls.Add(bar)
            show()
            If modal Then
                frm.ShowDialog()
                frm.Dispose()
            Else
                frm.Show()
            End If
        End Sub

    End Module

End Namespace
