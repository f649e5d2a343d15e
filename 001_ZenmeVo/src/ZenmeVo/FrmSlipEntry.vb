' Declares the controls and form-level state of a Windows Forms form as one part of a partial
' class. The controls are mostly numeric text boxes, labels and panels, plus three buttons grouped
' on one panel. The state covers query text, data views, weighing options, option flags, a ticket
' counter and four VLC video controls. A user32 ShowWindow import and its show-command constants
' let the form change how a window is shown. No methods appear here, so the way these members are
' filled and used lives in the class's other parts.
Imports System.ComponentModel
Imports ComboBox
Imports ZenmeVo.clsMain.LoadStoreSetting
Imports UserControlLibrery
Imports System.Data.OleDb
Imports System.Threading
Imports CrystalDecisions.Shared
Imports Excel = Microsoft.Office.Interop.Excel
Imports ModVariable
Imports UsrRegister
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports Vlc.DotNet.Forms
Imports System.Media
Imports System.Math

Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers on the class attach to these text boxes through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents txtBardan_Qty As UserControlLibrery.NumericTextBox
    Friend WithEvents txtBardan_Wt As UserControlLibrery.NumericTextBox
    Friend WithEvents lblBardan_Wt As Label
    Friend WithEvents pnlLBH_SFT As Panel
    Friend WithEvents txtSFT_LBH As UserControlLibrery.NumericTextBox
    Friend WithEvents lblLBH As Label
    Friend WithEvents txtSFT_L As UserControlLibrery.NumericTextBox
    Friend WithEvents lblL As Label
    Friend WithEvents txtSFT_B As UserControlLibrery.NumericTextBox
    Friend WithEvents lblB As Label
    Friend WithEvents txtSFT_H As UserControlLibrery.NumericTextBox
    Friend WithEvents lblH As Label
    Friend WithEvents chkOnSFT As CheckBox
    Friend WithEvents Pnl_Rain_Red_Long As Panel
    Friend WithEvents txtRed_Leaf As UserControlLibrery.NumericTextBox
    Friend WithEvents lblRed As Label
    Friend WithEvents txtRain_Leaf As UserControlLibrery.NumericTextBox
    Friend WithEvents lblRain As Label
    Friend WithEvents txtLong_Leaf As UserControlLibrery.NumericTextBox
    Friend WithEvents lblLong As Label
    Friend WithEvents txtAdd_Charge As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCarton_Wt As UserControlLibrery.NumericTextBox
    Friend WithEvents pnlFlexi_Field As Panel
    Friend WithEvents pnlDaily_Ref_Ticket_No As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents txtDaily_Ref_Ticket_No As UserControlLibrery.NumericTextBox
    Friend WithEvents pnlLockUnloadWeight As System.Windows.Forms.Panel
    Friend WithEvents btnZeroWeight As System.Windows.Forms.Button
    Friend WithEvents btnUnlockWeight As System.Windows.Forms.Button
    Friend WithEvents btnLockWeight As System.Windows.Forms.Button

    ''' <summary>
    ''' Declare Auto lets the runtime pick the ANSI or Unicode entry point of ShowWindow, and
    ''' nCmdShow takes one of the SW_ constants below.
    ''' </summary>
    Public Declare Auto Function ShowWindow Lib "user32.dll" (ByVal hwnd As System.IntPtr, ByVal nCmdShow As Integer) As Integer


    Dim sQry As String
    ''' <summary>
    ''' One As clause covers every name in the list, so all six fields are DataView and start as
    ''' Nothing.
    ''' </summary>
    Dim DwParty, DwSupp, DwProd, DwField01, DwField02, DwField03 As DataView

    Dim iCommand As ArCommand

    Dim iNewWeigh As Double
    Dim blnCheckTareWeightDifrent As Boolean
    Dim iTareWeightDifrent As Double
    Dim iDisplay_Stable_Reading_Store As String
    Dim sPaper_Size As String
    Dim bln_Select_Automatically_Default_Printer_Paper_Size As Boolean
    Dim IsSlip_No_Disable As Boolean
    Dim IsAll_Field_Disable_In_second_Entry As Boolean
    Dim IsGross_Tare_Disable As Boolean
    Dim isDisable_Net_Weight_Negative_Indication As Boolean
    Dim IsDisable_Payment_Mode As Boolean
    Dim glb_rawKind As Integer
    Dim iAutoManual As Integer

    Dim iAutoManual_Gross As Int32
    ''' <summary>
    ''' Typed String, so any value read into it is kept as text.
    ''' </summary>
    Dim blnActive_ANPR_Read_Vehicle_No_From_File As String
    Dim sANPR_Read_Vehicle_No_File_Path As String
    Dim blnActive_Auto_Master_Entry_On_Ticket_Saving_Time As Boolean
    Dim blnActive_For_Customer_Auto_Save_In_Master As Boolean
    Dim blnActive_For_Supplier_Auto_Save_In_Master As Boolean
    Dim blnActive_For_Item_Auto_Save_In_Master As Boolean
    Dim blnActive_For_Vehicle_Auto_Save_In_Maste As Boolean
    Dim blnActive_For_Field01_Auto_Save_In_Master As Boolean
    Dim blnActive_For_Field02_Auto_Save_In_Master As Boolean
    Dim blnActive_For_Field03_Auto_Save_In_Master As Boolean
    Dim iWeghingType As WeghingType

    ''' <summary>
    ''' These are the Win32 show-command codes for ShowWindow, where 9 restores a minimized or
    ''' maximized window to its normal size and position.
    ''' </summary>
    Const SW_SHOWNORMAL = 1
    Const SW_SHOW = 5
    Const SW_RESTORE = 9
    Dim iPosition As Integer
    ''' <summary>
    ''' Long holds 64-bit values, so the ticket number will not overflow at the Integer limit.
    ''' </summary>
    Dim iMax_Ticket_No As Long
    ''' <summary>
    ''' These four fields lack WithEvents, so their events must be wired with AddHandler, not
    ''' Handles.
    ''' </summary>
    Dim VlcControl1, VlcControl2, VlcControl3, VlcControl4 As VlcControl
End Class
End Namespace
