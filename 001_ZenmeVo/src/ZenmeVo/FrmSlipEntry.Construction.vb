' Holds the form-level state for the slip entry form and handles its construction and disposal.
' Field initializers run when the form is created, before the constructor body calls
' InitializeComponent. The datasets, the port object and the flags start at fixed defaults.
' Dispose releases the designer's component container before handing off to the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports ZenmeVo.UserControls
Imports ZenmeVo.FrmSettings
Imports UsrRegister
Imports System.Data.SqlClient
Imports ZenmeVo.Units.utility
Imports System.Management
Imports ZenmeVo.IptechWBR._1


Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no As clause, the type of this field comes from the project's Option Infer and Option
    ''' Strict settings.
    ''' </summary>
    Dim iFormKey = 301
    ''' <summary>
    ''' WithEvents lets methods of this form handle events raised by this clsMain instance through
    ''' Handles clauses.
    ''' </summary>
    Dim WithEvents MainTool As New clsMain
    Dim Ds As New DataSet
    Dim DsMaster As New DataSet
    Dim DsRep As New DataSet
    Dim Com1 As New clsComPort()
    Dim iCount_Display As Integer = 1
    Dim bln_SlipNo_Hide As Boolean = False
    Dim bln_Select_Price_From_Product_Master As Boolean = False
    Dim blnActive_Focus_Require_On_Gross_Tare_Option As Boolean = False
    Dim bln_Manual_Tare As Boolean = False
    Dim bln_Manual_Gross As Boolean = False

    Dim sFile_Path As String = ""
    Dim sWeight_Seq As String = ""
    Dim iEntryType As Integer = 0
    Dim iCounter_loop As Int16 = 0
    Dim iWeighment_No As Int16 = 1
    Dim bln_Check_Nagative_Weight As Boolean = False
    Dim blnNew_Weighment_Start_Weight_Zero As Boolean = True
    Dim blnActive_Hide_Weight_Display_on_Slip_Entry As Boolean = False
    Dim blnActive_Charges_Pick_From_Field01 As Boolean = False
    Dim blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master As Boolean = False
    Dim blnActive_Single_Entry_Button_for_Direct_Capture_Tare_From_Master_Local As Boolean = False
    Dim blnActive_Calculate_NET_Weight_Before_Save_And_Display As Boolean = False
    Dim bln_VLC_Valid = False
    Dim iFirstCharges As Integer = 0
    Dim btnSave_Psocess_Status As Boolean = False
    Dim iCount_Wt_transfer As Int16 = 0
    Dim iLast_Writed_Wt As Int64 = 0
    Private i1_View_Height As Int16 = 484
    Private i1_View_Width As Int16 = 477
    Private i4_View_Height As Int16 = 223
    Private i4_View_Width As Int16 = 203

    Dim sRTSP_VLC_Path As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so that designer-created controls exist before any other
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container may be Nothing, so it is disposed only on the explicit
        ' disposing path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
