' Declares part of a Windows Forms form: labels, text boxes, check boxes, a combo box, a panel and
' many buttons, all held as Friend WithEvents fields, plus private fields for a query string, a
' control reference, a Boolean flag and two integer coordinates. All of these fields start unset,
' so every control stays Nothing until it is created and assigned.
Imports System.IO.Ports
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Management
Imports ZenmeVo.Methods
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this partial class bind to these controls' events through Handles
    ''' clauses. Assigning a new control to one of these fields moves those bindings to the new
    ''' instance. Friend makes each field reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtApply_Width_All As System.Windows.Forms.TextBox
    Friend WithEvents chkApply_Height_all As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtApply_Height_All As System.Windows.Forms.TextBox
    Friend WithEvents chkPrint_Duplicate_On_RePrinting As System.Windows.Forms.CheckBox
    Friend WithEvents Duplicate_Print As System.Windows.Forms.Button
    Friend WithEvents InOut_Type As System.Windows.Forms.Button
    Friend WithEvents Supplier_Wt_Diffrence_Text As System.Windows.Forms.Button
    Friend WithEvents Supplier_Wt_Diffrence As System.Windows.Forms.Button
    Friend WithEvents Supplier_Wt_Text As System.Windows.Forms.Button
    Friend WithEvents Supplier_Wt As System.Windows.Forms.Button
    Friend WithEvents cmbVisible_On As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Reel_No As System.Windows.Forms.Button
    Friend WithEvents Batch_No As System.Windows.Forms.Button
    Friend WithEvents Deduction_Per As System.Windows.Forms.Button
    Friend WithEvents Bardan_Qty As System.Windows.Forms.Button
    Friend WithEvents Bardan_Wt As System.Windows.Forms.Button
    Friend WithEvents Rain_Leaf As System.Windows.Forms.Button
    Friend WithEvents Red_Leaf As System.Windows.Forms.Button
    Friend WithEvents Long_Leaf As System.Windows.Forms.Button
    Friend WithEvents Add_Charges As System.Windows.Forms.Button
    Friend WithEvents SFT_L As System.Windows.Forms.Button
    Friend WithEvents SFT_B As System.Windows.Forms.Button
    Friend WithEvents SFT_H As System.Windows.Forms.Button
    Friend WithEvents SFT_LBH As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkActive_Paper_Reverse_Feed As System.Windows.Forms.CheckBox
    Friend WithEvents txtPaper_Reverse_Feed As System.Windows.Forms.TextBox
    Friend WithEvents chkActive_Paper_Line_Feed As System.Windows.Forms.CheckBox
    Friend WithEvents txtPaper_Line_Feed As System.Windows.Forms.TextBox
    Friend WithEvents Carton_Wt As System.Windows.Forms.Button
    Friend WithEvents Daily_Ref_Ticket_No As System.Windows.Forms.Button

#Region " Global Variable "
    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. sQry starts as Nothing, not an
    ''' empty string.
    ''' </summary>
    Dim sQry As String
    ''' <summary>
    ''' cControl stays Nothing until assigned, so reading its members before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim cControl As Control
    ''' <summary>
    ''' dragging starts as False, and startX and startY start at 0, until code sets them.
    ''' </summary>
    Dim dragging As Boolean
    Dim startX As Integer
    Dim startY As Integer
#End Region
End Class
End Namespace
