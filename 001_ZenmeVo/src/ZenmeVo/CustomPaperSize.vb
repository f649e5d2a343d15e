Namespace UsrRegister.CustomPaperSize
''' <summary>
''' Adds a named paper size (whole inches) to the default printer, so PrinterSettings.PaperSizes
''' lists it by that name. Under CUPS a printer's paper sizes are the PageSize entries of its PPD:
''' the entries are added to a copy of the PPD and the printer is given the copy with lpadmin.
''' </summary>
Public Class CustomPaperSize
    Public Shared Sub AddCustomPaperSizeToDefaultPrinter(ByVal sPaper_Name As String, ByVal iWidth_Inch As Integer, ByVal iHeight_Inch As Integer)
        Dim sPrinter As String = New System.Drawing.Printing.PrinterSettings().PrinterName
        If sPrinter = "" Then Throw New InvalidOperationException("No default printer.")
        Dim sPPD As String = "/etc/cups/ppd/" & sPrinter & ".ppd"
        Dim lstLines As New List(Of String)(IO.File.ReadAllLines(sPPD))
        Dim sKey As String = sPaper_Name.Replace(" ", "_")
        If lstLines.Exists(Function(s) s.StartsWith("*PageSize " & sKey & "/")) Then Exit Sub
        ' PPD sizes are in points, 72 to the inch.
        Dim sSize As String = (iWidth_Inch * 72) & " " & (iHeight_Inch * 72)
        Dim sCode As String = ": ""<</PageSize[" & sSize & "]/ImagingBBox null>>setpagedevice"""
        lstLines.Insert(lstLines.IndexOf("*CloseUI: *PageSize"), "*PageSize " & sKey & "/" & sPaper_Name & sCode)
        If lstLines.Contains("*CloseUI: *PageRegion") Then lstLines.Insert(lstLines.IndexOf("*CloseUI: *PageRegion"), "*PageRegion " & sKey & "/" & sPaper_Name & sCode)
        lstLines.Add("*ImageableArea " & sKey & "/" & sPaper_Name & ": ""0 0 " & sSize & """")
        lstLines.Add("*PaperDimension " & sKey & "/" & sPaper_Name & ": """ & sSize & """")
        Dim sTmp As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(sTmp, lstLines)
        Using p As Process = Process.Start(New ProcessStartInfo("lpadmin", "-p """ & sPrinter & """ -P """ & sTmp & """") With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("lpadmin could not update printer " & sPrinter & ".")
        End Using
        IO.File.Delete(sTmp)
    End Sub
End Class
End Namespace
