' Defines a designer-managed Windows form with two numeric inputs and their labels, a panel, and
' fields for queries, a dataset and ticket values; the constructor builds the controls, and
' Dispose releases the component container before the base form.
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTicket_Edit_Sub
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtBardan_Wt As UserControlLibrery.NumericTextBox
    Friend WithEvents lblBardan_Wt As System.Windows.Forms.Label
    Friend WithEvents txtBardan_Qty As UserControlLibrery.NumericTextBox
    Friend WithEvents lblBardan_Qty As System.Windows.Forms.Label
    Friend WithEvents pnlFlexi_Field As System.Windows.Forms.Panel

    ''' <summary>
    ''' Declared As Object, so the 701 is stored as a boxed Integer.
    ''' </summary>
    Private iFormKey As Object = 701
    Private sQry As String
    Private sQry1 As String
    Private Ds As New DataSet
    Private sFile_Path As String = ""
    Private sWeight_Seq As String = ""
    ''' <summary>
    ''' This field is public and has a default, so a caller can replace the table name after the
    ''' form is built.
    ''' </summary>
    Public sTbl_Name_Sub As String = "tblSlip"
    Public iTicket_Edit_Ticket_No As Integer
    Public iEdit_InOut_Code As Integer
    Private iWeghingType As WeghingType

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose and only if it was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
