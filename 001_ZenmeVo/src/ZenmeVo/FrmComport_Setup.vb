Imports UsrRegister
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Threading

Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field below is declared WithEvents, so methods can handle its events through
    ''' Handles clauses, and Friend makes it reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort_IP As UserControlLibrery.NumericTextBox
    Friend WithEvents txtIP As UserControlLibrery.NumericTextBox
    Friend WithEvents txtRs232_Ethernet As UserControlLibrery.NumericTextBox
    Friend WithEvents lblIP_User_Name As System.Windows.Forms.Label
    Friend WithEvents txtIP_User_Name As UserControlLibrery.NumericTextBox
    ''' <summary>
    ''' Assigning a new instance to a WithEvents field detaches the Handles-bound handlers from the
    ''' old object and attaches them to the new one, so replacing a control here keeps its handlers
    ''' wired.
    ''' </summary>
    Friend WithEvents TabExport_Import As System.Windows.Forms.TabPage
    Friend WithEvents btnExport_Indicator_Setting As System.Windows.Forms.Button
    Friend WithEvents btnImpot_Indicator_Setting As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents opsImport As System.Windows.Forms.RadioButton
    Friend WithEvents opsExport As System.Windows.Forms.RadioButton
    Friend WithEvents grpImport_Indicator As System.Windows.Forms.GroupBox
    Friend WithEvents grpExport_Indicator As System.Windows.Forms.GroupBox
    Friend WithEvents cmbExport_Indicator_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstImport_Indicator_File_List As System.Windows.Forms.ListBox
    Friend WithEvents txtSrNo As UserControlLibrery.NumericTextBox
    Friend WithEvents txtPrintSize As UserControlLibrery.NumericTextBox
    Friend WithEvents txtCompany_Type As UserControlLibrery.NumericTextBox
    Friend WithEvents chkIs_Selected As System.Windows.Forms.CheckBox
    Friend WithEvents chkDtr_Enable As System.Windows.Forms.CheckBox
    Friend WithEvents btnLoad_Indcator_Setting As System.Windows.Forms.Button
    Friend WithEvents btnFlexy_Setting As System.Windows.Forms.Button
    Friend WithEvents txtOldReplace_Char As UserControlLibrery.NumericTextBox
    Friend WithEvents chkIsChar_Replace As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNewReplace_Char As UserControlLibrery.NumericTextBox
    Friend WithEvents chkIsQuery_Indicator As System.Windows.Forms.CheckBox
    Friend WithEvents btnQuery_Indicator_Setting As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level declares a Private field; with no initializer this String holds Nothing
    ''' until a value is assigned, so any code reading it first must allow for Nothing.
    ''' </summary>
    Dim sQry As String
#Region "Purpose"
    '******************************************************************************
    'Form     :FrmComport_Setup
    'Datatbase:ZenmeVo
    'Date     :16/12/2022
    '******************************************************************************

#End Region
    ''' <summary>
    ''' Class-level Boolean fields start as False and stay so until set.
    ''' </summary>
    Dim blnLoad As Boolean
End Class
End Namespace
