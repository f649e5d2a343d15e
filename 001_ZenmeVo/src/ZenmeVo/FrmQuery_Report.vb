' Declares the controls of a Windows Forms form as part of a designer-generated partial class:
' check boxes, combo boxes, numeric text boxes, buttons, labels, panels and a progress bar. It
' also declares three form-level fields holding a query string, a flag and a format number.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmQuery_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it unhooks any Handles-bound
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents chkIsExport_Header As CheckBox
    Friend WithEvents cmb_Field03_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmb_Field02_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmb_Field01_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents chkIsAudit As CheckBox
    Friend WithEvents chkIsExport As CheckBox
    Friend WithEvents btnExport As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbView_Both_Export As UserControlLibrery.ComboBoxX
    Friend WithEvents lblView_Both_Export As Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblToSlipNo As System.Windows.Forms.Label
    Friend WithEvents lblTo_Time As System.Windows.Forms.Label
    Friend WithEvents txtFromSlipNo As UserControlLibrery.NumericTextBox
    Friend WithEvents cmbItem_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbVehicleName As UserControlLibrery.ComboBoxX
    Friend WithEvents txtToSlipNo As UserControlLibrery.NumericTextBox
    Friend WithEvents lblFrom_Time As System.Windows.Forms.Label
    Friend WithEvents lblDate_Type As Label
    Friend WithEvents cmbDate_type As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbInOut_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblInOut_Type As Label
    Friend WithEvents chkIsVehicle As CheckBox
    Friend WithEvents btnClear_Filter As Button
    Friend WithEvents Pr As ProgressBar
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txtBatch_No As UserControlLibrery.NumericTextBox
    Friend WithEvents lblBatch As Label
    Friend WithEvents chkIsBatch As CheckBox
    Friend WithEvents btnImport_Design As Button
    Friend WithEvents btnExport_Design As Button
    Friend WithEvents txtRep_SrNo As UserControlLibrery.NumericTextBox
    Friend WithEvents btnUDF_Filter As Button
    Friend WithEvents pnlFlexi_Field As Panel

#Region "Report Query"

    ''' <summary>
    ''' The query is kept at class level, so it persists across calls on the same form instance
    ''' until reassigned. It starts as Nothing.
    ''' </summary>
    Dim sQry As String 'Query For Reprt
    ''' <summary>
    ''' This flag stays False until it is assigned.
    ''' </summary>
    Dim blnActive_Manual_Entry_Indication_In_Reports As Boolean
    ''' <summary>
    ''' This value stays 0 until it is assigned.
    ''' </summary>
    Dim iData_Export_Format_Type As Integer
#End Region

End Class
End Namespace
