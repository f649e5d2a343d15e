Namespace ZenmeVo
''' <summary>
''' Shows the e-mail built from the Email Query and Format (HtmlData) as it will be sent.
''' </summary>
Public Class FrmEmail_Format_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load copies this once, so it must be set before the form is shown. Later changes are not
    ''' displayed, and an empty string gives a blank page.
    ''' </summary>
    Public HtmlData As String = ""
    Friend WithEvents WebMail As System.Windows.Forms.WebBrowser
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Public Sub New()
        WebMail = New System.Windows.Forms.WebBrowser With {.Dock = DockStyle.Fill}
        btnClose = New System.Windows.Forms.Button With {.Text = "&Close", .Dock = DockStyle.Bottom, .Height = 32}
        Me.Controls.Add(WebMail)
        Me.Controls.Add(btnClose)
        Me.Text = "Email Preview"
        Me.Size = New System.Drawing.Size(800, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        ' With CancelButton set, Escape clicks Close, and that click closes the form.
        Me.CancelButton = btnClose
    End Sub

    Private Sub FrmEmail_Format_Setup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DocumentText renders the HTML string directly, without loading a file or URL.
        WebMail.DocumentText = HtmlData
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
