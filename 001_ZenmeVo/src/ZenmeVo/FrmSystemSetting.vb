' Declares, as one part of a designer-generated partial form class, the form's checkboxes, numeric
' textbox, group box, labels and printer combo boxes, plus form-level query text, close flag,
' dataset and view fields, and a fixed set of setting-name strings; only declarations appear here.
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and Friend
    ''' exposes the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents chkActive_For_Vehicle_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Field03_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Field02_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Field01_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Item_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Supplier_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_For_Customer_Auto_Save_In_Master As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Auto_Master_Entry_On_Ticket_Saving_Time As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Disable_Gross_Tare_Selection_Option_Second_Wt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Its type, NumericTextBox, comes from the UserControlLibrery assembly, not from the standard
    ''' Windows Forms controls.
    ''' </summary>
    Friend WithEvents txtTare_Tolerance_Diff_Check_WT As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Check_Avg_Tare_Tolerance As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The first-weight and second-weight printers are chosen in two separate combo boxes, so each
    ''' can hold a different printer name.
    ''' </summary>
    Friend WithEvents cmbPrinter_Name_FirstWt As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbPrinter_Name_SecondWt As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' A class-level Dim is private and shared by every method of the partial class; these fields
    ''' start as Nothing, empty or False until assigned.
    ''' </summary>
    Dim sQry As String
    Dim blnRequire_To_Close As Boolean
    Dim DsTmp As DataSet, DwTmp As DataView
    ''' <summary>
    ''' Each constant holds a distinct, compile-time text value that cannot change at run time.
    ''' </summary>
    Private Const Sett_General_Setting As String = "General Setting"
    Private Const Sett_Printing_Setting As String = "Printing Setting"
    Private Const Sett_Slip_Setting As String = "Slip Setting"
    Private Const Sett_Auto_Backup_Setting As String = "Auto Backup"
    Private Const Sett_PDF_Export_Setting As String = "PDF Export Setting"
    Private Const Sett_License_Detail As String = "License Detail"
    Private Const Sett_OEM_Setting As String = "OEM Setting"
    Private Const Sett_Multi_WB_Setting As String = "Multi WB Setting"
    Private Const Sett_VPS_Setting As String = "Vehicle Position Setting"
    Private Const Sett_Anti_Theft_Setting As String = "Anti theft Protection"
    Private Const Sett_Language_Setting As String = "Language Setting"
    Private Const Sett_System_Setting As String = "Admin Setting"
    Private Const Sett_Batch_Setting As String = "Batch Setting"
    Private Const Sett_Other_Setting As String = "Other Setting"
    Private Const Sett_LED_Display_Setting As String = "LED Display Setting"

    ''' <summary>
    ''' This view is Nothing until some method assigns it.
    ''' </summary>
    Dim DW_Setting_Data As DataView

End Class
End Namespace
