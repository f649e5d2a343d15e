' Declares the analysis-reports form's state: one dataset per instance, string fields holding
' report titles, two boolean filter flags with fixed defaults, and the constructor and disposal
' logic. Field initializers run before the constructor body, so every value here is already set
' when InitializeComponent builds the controls.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ZenmeVo.define
Imports ZenmeVo.Win32

Imports System.Net.Mail



Namespace ZenmeVo
    Partial Public Class FrmAnalysisReports
        Inherits System.Windows.Forms.Form

        '///Form Key Information
        Dim iFormKey = 504

        ''' <summary>
        ''' One DataSet is created for each form instance and kept for the form's lifetime.
        ''' </summary>
        Dim Ds As New DataSet
        
        Private Rep_Item_Master As String = "Item Master"
        Private Rep_Party_Master As String = "Party Master"
        Private Rep_Supplier_Master As String = "Supplier Master"
        Private Rep_Vehicle_Master As String = "Vehicle Master"
        Private Rep_Field01_Master As String = "Field01 Master"
        Private Rep_Field02_Master As String = "Field02 Master"
        Private Rep_Field03_Master As String = "Field03 Master"


        Private Rep_Slip_Register As String = "Slip Register"
        Private Rep_Item_Wise_Summary As String = "Item Wise Summary"
        Private Rep_Party_Wise_Summary As String = "Party Wise Summary"
        Private Rep_Supplier_Wise_Summary As String = "Supplier Wise Summary"
        Private Rep_Vehicle_No_Wise_Summary As String = "Vehicle_No_Wise_Summary"
        Private Rep_Item_Party_Wise_Summary As String = "Item Party Wise Summary"
        Private Rep_Weight_Summary_Report As String = "Weight Wise Summary"
        Private Rep_Diesel_Entry As String = "Diesel Entry Report"
        ''' <summary>
        ''' Fields declared without an As clause, like this one and those through
        ''' Rep_Invoice_Register, are typed Object even though each holds a title string.
        ''' </summary>
        Private Rep_Axel_Register_Report = "Axel Register Report"
        Private Rep_Multi_Wt_Slip_Register_Report = "Multi Product Slip Register"
        ''' <summary>
        ''' The fields from here through Rep_Invoice_Register are Public, so code outside the form
        ''' can read or replace these titles.
        ''' </summary>
        Public Rep_Bardan_Deduction_Report = "Bardan Deduction Report"
        Public Rep_Price_Amount_Report = "Price And Amount Report"
        Public Rep_Supplier_Wt_Deduction_Report = "Supplier Weight Deduction Report"
        Public Rep_Tea_Leaf_Deduction_Report = "Tea Leaf Deduction Report"
        Public Rep_Account_Report = "Customer Ledger Report"
        Public Rep_Invoice_Register = "Invoice Register"
        Private Rep_Slip_Register_Cus As String = "Customize Slip Register"
        Private Rep_Default_Slip_Print As String = "Default Slip Print"
        Private Rep_Customize_Slip_Print As String = "Customize Slip Print"
        Private Rep_Multi_Weighing_Slip As String = "Multi Weighing Slip"
        Private Rep_Audit_Edited_Reprots As String = "Audit Edited Reports"
        Private Rep_Audit_Deleted_Reprots As String = "Audit Deleted Reports"
        Private Rep_Engineer_Feedback As String = "Engineer Feedback"
        Private Rep_Deleted_Slip_Register As String = "Deleted Slip Register"
        Private Rep_Anti_theft_Report As String = "Anti Theft Report"

        Dim blnActive_Malty_Filter_In_Reports As Boolean = True
        Dim blnActive_Report_Filter_Fill_From_Slip_Entry As Boolean = False

        Public Sub New()
            InitializeComponent()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The Try/Finally makes MyBase.Dispose run even if disposing the designer components
            ' throws.
            Try
                ' components stays Nothing when the designer added none, and it is released only
                ' on an explicit Dispose, not during finalization.
                If disposing AndAlso components IsNot Nothing Then components.Dispose()
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub
    End Class
End Namespace
