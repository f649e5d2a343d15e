' Declares the designer-managed half of a settings form for SMS and email messages, holding the
' text boxes, grids, check boxes and buttons for per-item and summary queries and formats, plus a
' few form-wide variables and setting-group labels.
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so event handlers in this class can attach with a
    ''' Handles clause, and the field stays Nothing until the designer code creates it.
    ''' </summary>
    Friend WithEvents txtSMS_Format_Result As System.Windows.Forms.TextBox
    Friend WithEvents lblSMS_Formt_Result As System.Windows.Forms.Label
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grdSMS As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabSummary_SMS_Query As System.Windows.Forms.TabPage
    Friend WithEvents grd_SMS_Summary As System.Windows.Forms.DataGridView
    Friend WithEvents btnGenerate_SMS_Summary_Sample As System.Windows.Forms.Button
    Friend WithEvents txtSMS_Summary_Format_Result As System.Windows.Forms.TextBox
    Friend WithEvents lblSMS_Summary_Formt_Result As System.Windows.Forms.Label
    Friend WithEvents txtSMS_Summary_Format As System.Windows.Forms.TextBox
    Friend WithEvents lblSMS_Summary_Format As System.Windows.Forms.Label
    Friend WithEvents txtSMS_Summary_Query As System.Windows.Forms.TextBox
    Friend WithEvents lblSMS_Summary_Query As System.Windows.Forms.Label
    Friend WithEvents chkSMS_Textbox_Edit As System.Windows.Forms.CheckBox
    Friend WithEvents chkModify_Summary_SMS_Query_Format As System.Windows.Forms.CheckBox
    Friend WithEvents lblEmail_Query As System.Windows.Forms.Label
    Friend WithEvents btnPreView_Email As System.Windows.Forms.Button
    Friend WithEvents lblEmail_Format As System.Windows.Forms.Label
    Friend WithEvents TabMail_Query_Format As System.Windows.Forms.TabPage
    Friend WithEvents txtEmail_Query As System.Windows.Forms.RichTextBox
    Friend WithEvents txtEmail_Format As System.Windows.Forms.RichTextBox
    Friend WithEvents grdEmail As System.Windows.Forms.DataGridView
    Friend WithEvents chkModify_Email_Query As System.Windows.Forms.CheckBox
    Friend WithEvents btnGenerate_Email_Grid As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TabSummary_Mail_Query As System.Windows.Forms.TabPage
    Friend WithEvents btnGenerate_Summary_Email_Grid As System.Windows.Forms.Button
    Friend WithEvents chkModify_Summary_Email_Query As System.Windows.Forms.CheckBox
    Friend WithEvents grdSummary_Email As System.Windows.Forms.DataGridView
    Friend WithEvents txtSummary_Email_Query As System.Windows.Forms.RichTextBox
    Friend WithEvents lblSummary_Email_Query As System.Windows.Forms.Label

#Region " My Variable Declaration "
    ''' <summary>
    ''' Dim fields in a class are Private by default, so these are reachable only from parts of this
    ''' same partial class; blnRequire_To_Close starts as False and sQry as Nothing.
    ''' </summary>
    Dim sQry As String
    Dim blnRequire_To_Close As Boolean
    ''' <summary>
    ''' Holds no DataView until one is assigned, so any access to its rows before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim DW_Setting_Data As DataView
#End Region

#Region " My Constant "
    ''' <summary>
    ''' These Const strings are fixed at compile time and Private by default, giving one shared
    ''' spelling for the general, SMS and email setting group labels.
    ''' </summary>
    Const Sett_General_Setting As String = "General Setting"
    Const Sett_SMS_Setting As String = "SMS Setting"
    Const Sett_Email_Setting As String = "Email Setting"
#End Region

End Class

End Namespace
