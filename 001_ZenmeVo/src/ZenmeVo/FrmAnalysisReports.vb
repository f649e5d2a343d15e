' Holds the designer-declared controls and form-level state of a Windows Forms form. The controls
' are three custom combo boxes with their labels and a link label. The state is a query string, a
' data view, option flags, and eight numbered groups of name and value strings plus total strings.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports ZenmeVo.Bll
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblWB_Type As System.Windows.Forms.Label
    Friend WithEvents cmbWB_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents cmbDiesel_In_Out_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblDiesel_In_Out_Type As System.Windows.Forms.Label
    Friend WithEvents cmbInOut_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents lblInOut_Type As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Class-level Dim fields are Private and start as Nothing, False or 0 until assigned.
    ''' </summary>
    Dim sQry As String
    Dim Dw As DataView

    Dim blnDateIsVisible As Boolean
    Dim blnGrossIsVisible As Boolean
    Dim sReportName As String
    Dim iData_Export_Format_Type As Integer
    Dim bln_Use_Single_Entry_System As Boolean
    Dim blnActive_Manual_Entry_Indication_In_Reports As Boolean
    Dim blnActive_Time_Filter As Boolean



    ''' <summary>
    ''' Eight name slots numbered 0 to 7, matching the numbering of the _Val and _Val1 sets below.
    ''' </summary>
    Dim sF0_Nm As String
    Dim sF1_Nm As String
    Dim sF2_Nm As String
    Dim sF3_Nm As String
    Dim sF4_Nm As String
    Dim sF5_Nm As String
    Dim sF6_Nm As String
    Dim sF7_Nm As String

    Dim sF0_Val As String
    Dim sF1_Val As String
    Dim sF2_Val As String
    Dim sF3_Val As String
    Dim sF4_Val As String
    Dim sF5_Val As String
    Dim sF6_Val As String
    Dim sF7_Val As String

    Dim sF0_Val1 As String
    Dim sF1_Val1 As String
    Dim sF2_Val1 As String
    Dim sF3_Val1 As String
    Dim sF4_Val1 As String
    Dim sF5_Val1 As String
    Dim sF6_Val1 As String
    Dim sF7_Val1 As String

    ''' <summary>
    ''' Totals are kept as strings, so any arithmetic on them needs a conversion first.
    ''' </summary>
    Dim sNet_Tot As String
    Dim sGross_Tot As String
    Dim sTare_Tot As String
    Dim sVeh_Tot As String

End Class
End Namespace
