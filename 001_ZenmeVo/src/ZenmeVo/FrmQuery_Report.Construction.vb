' Holds the query report form's state flags, report folder, name and filter, builds its controls
' in the constructor, and frees its component container on disposal.
Namespace ZenmeVo
Partial Public Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    Private iFormKey As Object = 505
    Private blnFrx_is_verifyed_with_today_password As Boolean = False
    Private blnActive_Report_Filter_Fill_From_Slip_Entry As Boolean = False
    Private blnActive_Time_Filter As Boolean = False

    ''' <summary>
    ''' The path ends with a backslash, so appending a report file name to it gives a full path.
    ''' </summary>
    Private sReport_Path As String = Application.StartupPath + "\Reports\Query_Report\"
    Private sReportName As String = ""
    Private sFilter As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally, so the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
