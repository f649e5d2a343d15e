' Sets up the form's dataset and layout fields, builds its designer controls in the constructor,
' and releases the component container before the base form when disposed.
Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Ds As New Data.DataSet
    Private DsTmp As New Data.DataSet
    Private DsCmb As New Data.DataSet
    Dim iTotal_Char As Int16 = 80
    Dim iBottom_Of_Last_Ctrl As Integer = 0
    Dim blnIs_Form_Load As Boolean = False
    Private pb As Object = New UsrNet_Printing_Moving_Controls.clsNet_Printing_Moving_Controls

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not from the finalizer
        ' path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, whichever branch was taken above.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
