' Declares a Windows Forms screen for entering slips: the designer-built controls and the
' form-level state its event code works from. Controls are declared WithEvents, and
' InitializeComponent in the constructor creates them, so they stay Nothing until construction
' finishes. The state is read and written by the form's own methods. It includes datasets, helpers
' for a COM port and for printing, per-field visibility and mandatory flags, caption strings and
' printing options. Dispose releases the designer's component container before handing off to the
' base Form.
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Threading
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace SampleApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, and components may be Nothing if the
        ' designer added no components, so both conditions are checked before releasing the
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so the Form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is WithEvents so that Handles clauses in the class can attach to it.
    ''' </summary>
    Friend WithEvents pnl_Ticket_No As System.Windows.Forms.Panel
    Friend WithEvents pnl_Date As System.Windows.Forms.Panel
    Friend WithEvents pln_Field As System.Windows.Forms.Panel
    Friend WithEvents pnl_First_Second As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' These status strip labels and the progress bar are items of StatusBar, and
    ''' InitializeComponent places them there.
    ''' </summary>
    Friend WithEvents KeyNm As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PkVal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CurentYear As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UserName_St As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RecordMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NumLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CapsLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DBType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chk_Configure_Setting As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnl_Configure_Admin_Setting As System.Windows.Forms.Panel
    Friend WithEvents btn_Field_Setting As System.Windows.Forms.Button
    Friend WithEvents btn_Comport_Setting As System.Windows.Forms.Button
    Friend WithEvents btn_Set_Password As System.Windows.Forms.Button
    Friend WithEvents btn_System_Setting As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Party_Master As System.Windows.Forms.Button
    Friend WithEvents btn_Product_Master As System.Windows.Forms.Button
    Friend WithEvents btn_Vehicle_Master As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDelete_Slip As System.Windows.Forms.Button
    Friend WithEvents btnExport_Excel As System.Windows.Forms.Button
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnOther As System.Windows.Forms.Button

    ''' <summary>
    ''' A field with no As clause is typed Object, not Integer, so 301 is stored here boxed.
    ''' </summary>
    Dim iFormKey = 301
    ''' <summary>
    ''' MainTool is WithEvents, so events raised by the clsMain instance can be handled in this
    ''' form.
    ''' </summary>
    Private WithEvents MainTool As New clsMain()
    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point of user32's ShowWindow, and nCmdShow takes one of
    ''' the three constants below.
    ''' </summary>
    Public Declare Auto Function ShowWindow Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal nCmdShow As Int32) As Int32
    Private Const SW_SHOWNORMAL As Integer = 1
    Private Const SW_SHOW As Integer = 5
    Private Const SW_RESTORE As Integer = 9

    Dim sQry As String
    ''' <summary>
    ''' These datasets are created once per form instance and shared by every method that fills or
    ''' reads them.
    ''' </summary>
    Dim Ds As New DataSet
    Dim DsMaster As New DataSet
    Dim DwParty As DataView
    Dim DsRep As New DataSet

    ''' <summary>
    ''' One COM port helper and one DOS print helper exist per form, created as the form is built.
    ''' </summary>
    Dim Com1 As New clsComPort
    Dim objDos_Print As New clsDos_Print
    Dim iNewWeigh As Double
    Dim bAskForSlipPrint As Boolean
    ''' <summary>
    ''' The flag decides whether a tare difference is checked, and iTareWeightDifrent holds the
    ''' amount the check uses.
    ''' </summary>
    Dim blnCheckTareWeightDifrent As Boolean
    Dim iTareWeightDifrent As Double

    ''' <summary>
    ''' Each field has a mandatory flag and a visibility flag, and all of them start False until
    ''' set.
    ''' </summary>
    Dim bln_Party_Is_Mandetory As Boolean
    Dim bln_Vehicle_Is_Mandetory As Boolean
    Dim bln_Item_Is_Mandetory As Boolean
    Dim bln_Field01_Is_Mandetory As Boolean
    Dim bln_Field02_Is_Mandetory As Boolean
    Dim bln_Field03_Is_Mandetory As Boolean
    Dim bln_Pcs_Is_Mandetory As Boolean
    Dim bln_Field04_Is_Mandetory As Boolean
    Dim bln_Field05_Is_Mandetory As Boolean
    Dim bln_Field06_Is_Mandetory As Boolean
    Dim bln_Pcs_IsVisible As Boolean
    Dim bln_Field04_IsVisible As Boolean
    Dim bln_Field05_IsVisible As Boolean
    Dim bln_Field06_IsVisible As Boolean
    Dim blnDateIsVisible As Boolean
    Dim bln_Party_IsVisible As Boolean
    Dim bln_Vehicle_IsVisible As Boolean
    Dim bln_Item_IsVisible As Boolean
    Dim bln_Field01_IsVisible As Boolean
    Dim bln_Field02_IsVisible As Boolean
    Dim bln_Field03_IsVisible As Boolean

    ''' <summary>
    ''' Caption strings for the same fields whose flags are declared above, starting as Nothing
    ''' until assigned.
    ''' </summary>
    Dim sParty_Text As String
    Dim sVehicle_Text As String
    Dim sItem_Text As String

    Dim sField01_Text As String
    Dim sField02_Text As String
    Dim sField03_Text As String

    Dim sPcsText As String
    Dim sField04_Text As String
    Dim sField05_Text As String
    Dim sField06_Text As String
    Dim sCharges_Text As String
    Dim bln_Charges_IsVisible As Boolean
    Dim blnTicket_Print_With_Deaft_Printing As Boolean
    ''' <summary>
    ''' Starts at 10 blank lines unless changed.
    ''' </summary>
    Dim iFeedBlank_Line As Integer = 10
    Dim blnDisplay_Stable_Reading As Boolean
    Dim blnMulti_Weigh_Feature_Require As Boolean
    Dim iDisplay_Stable_Reading_Cycle As Integer
    ''' <summary>
    ''' Despite the i prefix this field is a String, not a number.
    ''' </summary>
    Dim iDisplay_Stable_Reading_Store As String
    ''' <summary>
    ''' The display counter starts at 1, not 0.
    ''' </summary>
    Dim iCount_Display As Integer = 1
    Dim sPrinter_Name As String
    Dim sPaper_Size As String
    ''' <summary>
    ''' The value is one of the Printer_Type enumeration members, with the first member as its
    ''' default.
    ''' </summary>
    Dim iPrinter_Type As Printer_Type
    Dim sFormat As String = String.Empty
    Dim IsSlip_No_Disable As Boolean
    Dim IsAll_Field_Disable_In_second_Entry As Boolean
    Dim IsGross_Tare_Disable As Boolean
    Dim isDisable_Net_Weight_Negative_Indication As Boolean
    Dim IsActive_Text_File_generation_On_Select As Boolean
    Dim IsPrint_Continue As Boolean
    Dim IsDisable_Payment_Mode As Boolean
    Dim bln_Use_Single_Entry_System As Boolean
    Dim bln_Slip_No_Hide As Boolean
    Dim bln_Enable_Manual_Tare_Entry As Boolean
    Dim bln_Default_Gross_Weight_Select_Firat_Time As Boolean
    Dim bln_Allow_Save_Zero_Weight As Boolean
    Dim bln_Select_Tare_Weight_Automatic As Boolean
    Dim bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time As Boolean
    Dim bln_Active_Disable_Geoss_Tare_Selection_Option As Boolean
    Dim bln_Ticket_Export_In_PDF_Format As Boolean
    Dim iCommand As ArCommand
    ''' <summary>
    ''' Path and name start as empty strings instead of Nothing, so calling Length or string methods
    ''' on them cannot throw before a value is set.
    ''' </summary>
    Dim sFile_Path As String = ""
    Dim sFile_Name As String = ""
    Dim glb_rawKind As Integer
    Dim iAutoManual As Integer
    Dim sWeight_Seq As String = ""
    ''' <summary>
    ''' Unlike the datasets above, Ds_Print is not created here and is Nothing until some method
    ''' assigns it.
    ''' </summary>
    Dim Ds_Print As DataSet
    Dim iWeghingType As WeghingType

    ''' <summary>
    ''' InitializeComponent must run first, because until it does, every WithEvents control field
    ''' above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
