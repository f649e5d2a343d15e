Imports UserControlLibrery

Namespace ZenmeVo
Partial Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents Pr As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents pnl_Weight_Display As System.Windows.Forms.Panel
    Friend WithEvents pnl_Weight As System.Windows.Forms.Panel
    Friend WithEvents pnl_Ticket_No As System.Windows.Forms.Panel
    Friend WithEvents pnl_Date As System.Windows.Forms.Panel
    Friend WithEvents pnl_Field As System.Windows.Forms.Panel
    Friend WithEvents pnl_First_Second As System.Windows.Forms.Panel
    Friend WithEvents chkIs_Ticket_Complete As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSupplier_Name As ComboBoxX
    Friend WithEvents lblSupplier_Name As System.Windows.Forms.Label
    Friend WithEvents PnlNavigation As System.Windows.Forms.Panel
    Friend WithEvents btnMove_Last As System.Windows.Forms.Button
    Friend WithEvents btnMove_Next As System.Windows.Forms.Button
    Friend WithEvents btnMove_Previous As System.Windows.Forms.Button
    Friend WithEvents btnMove_First As System.Windows.Forms.Button
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents lblCCTV_Heading As System.Windows.Forms.Label
    Friend WithEvents Pic_Img4 As PictureBox
    Friend WithEvents Pic_Img3 As PictureBox
    Friend WithEvents Pic_Prev3 As PictureBox
    Friend WithEvents Pic_Prev4 As PictureBox
    Friend WithEvents Pic_Img2 As PictureBox
    Friend WithEvents Pic_Img1 As PictureBox
    Friend WithEvents Pic_Prev2 As PictureBox
    Friend WithEvents Pic_Prev1 As PictureBox
    Friend WithEvents btnCapture As Button
    Friend WithEvents btn4_view As Button
    Friend WithEvents pnlAutoManual As Panel
    Friend WithEvents pnlCustomer_Mobile_No As Panel
    Friend WithEvents lblPcs As Label
    Friend WithEvents lblMobile_No As Label
    Friend WithEvents txtCustomer_Mobile_No As NumericTextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents BtnSave_tare_weight As Button
    Friend WithEvents txtHelp_Code As NumericTextBox
    Friend WithEvents pnlHelpCode As Panel
    Friend WithEvents lblHelpCode As Label
    Friend WithEvents txtCustomer_Mobile_No3 As NumericTextBox
    Friend WithEvents txtCustomer_Mobile_No2 As NumericTextBox
    Friend WithEvents pnl_Bardan_deduction As Panel
    Friend WithEvents lblFinal_Weight_After_Deduction As Label
    Friend WithEvents txtFinal_Weight_After_Deduction As NumericTextBox
    Friend WithEvents lblDeduction_wt As Label
    Friend WithEvents txtDeduction_Wt As NumericTextBox
    Friend WithEvents pnlAmount As Panel
    Friend WithEvents txtAmount As NumericTextBox
    Friend WithEvents lblAmount As Label
    Friend WithEvents txtPrice As NumericTextBox
    Friend WithEvents lblPrice As Label
    Friend WithEvents txtDeduction_Per As NumericTextBox
    Friend WithEvents lblLast_Ticket_No As Label
    Friend WithEvents pnlSupplier_Wt_Deduction As Panel
    Friend WithEvents txtSupplier_Wt_Diffrence As NumericTextBox
    Friend WithEvents lblSupplier_Wt_Diff As Label
    Friend WithEvents txtSupplier_Wt As NumericTextBox
    Friend WithEvents lblSupp_Wt As Label
    Friend WithEvents btnSingle_Entry As Button
    Friend WithEvents lblBardan_Qty As Label
End Class
End Namespace
