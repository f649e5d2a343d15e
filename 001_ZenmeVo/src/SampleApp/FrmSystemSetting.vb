' Declares the designer-generated half of a system settings form, with its controls and the names
' of its settings sections. The constructor runs in a fixed order: it records a weak reference to
' the new form in a shared list, sets the form key to 103, and only then builds the controls
' through InitializeComponent. Dispose releases the designer component container before the base
' form cleans up.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Namespace SampleApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose call, where disposing is
        ' True. The Nothing check covers a form whose designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own window resources are released even
        ' when there was no container to dispose.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grp_Auto_Backup As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Auto_Backup_Source_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents chk_Auto_Backup_Database_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Source_Path As System.Windows.Forms.Label
    Friend WithEvents lbl_Destination_Path As System.Windows.Forms.Label
    Friend WithEvents btn_Destination_Path As System.Windows.Forms.Button
    Friend WithEvents txt_Auto_Backup_Destination_Path As UserControlLibrery.NumericTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Tab_Information As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_Hide_show As UserControlLibrery.ComboBoxX
    Friend WithEvents chk_Active_Auto_Weight_Capture_In_Ticket_Saving_Time As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents chk_Active_Disable_Geoss_Tare_Selection_Option As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_Charge As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dos_Print_User As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Slip_No_Hide As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Last_slip_No_Hide As System.Windows.Forms.CheckBox
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCompany_Name As UserControlLibrery.NumericTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' iFormKey is typed Object but is given the Integer 103 in the constructor.
    ''' </summary>
    Dim iFormKey As Object, sQry As String

    Dim blnRequire_To_Close As Boolean
    Dim clsApp As UsrRegister.clsApplicationSetting
    ''' <summary>
    ''' Each constant's text can differ from its name: Sett_System_Setting holds "Admin Setting" and
    ''' Sett_Auto_Backup_Setting holds "Auto Backup". Code that looks a section up must use the
    ''' string value, not the constant name.
    ''' </summary>
    Private Const Sett_General_Setting As String = "General Setting"
    Private Const Sett_Printing_Setting As String = "Printing Setting"
    Private Const Sett_Slip_Setting As String = "Slip Setting"
    Private Const Sett_Company_Customization_Setting As String = "Company Customization Setting"
    Private Const Sett_CCTV_Setting As String = "CCTV Setting"
    Private Const Sett_Auto_Backup_Setting As String = "Auto Backup"
    Private Const Sett_System_Setting As String = "Admin Setting"

    Private DsTmp As DataSet
    Private DwTmp As DataView

    ''' <summary>
    ''' A WeakReference lets the shared list track every instance without keeping a closed form
    ''' alive in memory.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This line puts the form to the lis of forms
        __ENCList.Add(New WeakReference(Me))
        ' The key is assigned before InitializeComponent, so it is already set when the controls
        ' are created.
        iFormKey = 103
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Do not delete or move it.
    Private Shared __ENCList As New System.Collections.ArrayList()

End Class
End Namespace
