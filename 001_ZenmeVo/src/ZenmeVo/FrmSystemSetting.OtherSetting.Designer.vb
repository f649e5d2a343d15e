Namespace ZenmeVo
Partial Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents btnDesign_Print As System.Windows.Forms.Button
    Friend WithEvents grpSub_Axle_WB_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Axle_WB_Faiclity As System.Windows.Forms.CheckBox
    Friend WithEvents Grp_Batch_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Auto_Save_Entry As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Use_Manual_Batch_Name As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActive_Product_Weight_Range_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents grpSub_Multi_Product_Wt_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkActive_Multi_Product_Wt_Entry_Faiclity As System.Windows.Forms.CheckBox
    Friend WithEvents grpSub_Batch_Entry_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Batch_Entry_Faiclity As System.Windows.Forms.CheckBox
    Friend WithEvents btnReset_Axle_Entry As System.Windows.Forms.Button
    Friend WithEvents btnReset_Batch_Entry As System.Windows.Forms.Button
    Friend WithEvents btnReset_Product_Entry As System.Windows.Forms.Button
    Friend WithEvents PnlOther_Setting As System.Windows.Forms.Panel
    Friend WithEvents grpSub_Muti_WB_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Multi_WB_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearALL_Lic_Type As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbExport_Report_Name As UserControlLibrery.ComboBoxX
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grpSub_Web_Reporting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Web_Reporting_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMultiWB_Select_Type As UserControlLibrery.ComboBoxX
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents pnlMultiWB_Two_WB As System.Windows.Forms.Panel
    Friend WithEvents pnlMultiWB_Multi_WB As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents grpSub_Normal_Draf_Print As System.Windows.Forms.GroupBox
    Friend WithEvents grpSub_Dotmatrix_DOS_Printing_Setup As System.Windows.Forms.GroupBox
    Friend WithEvents btnDotmatrix_DOS_Printing_Setup As System.Windows.Forms.Button
    Friend WithEvents grpSub_VPS As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_VPS_Controller As System.Windows.Forms.CheckBox
    Private WithEvents grpSub_VPS_Port_Info As System.Windows.Forms.GroupBox
    Private WithEvents cmbVPS_Buard_Rate As System.Windows.Forms.ComboBox
    Private WithEvents cmbVPS_Comport As System.Windows.Forms.ComboBox
    Private WithEvents lblBuard_Rate As System.Windows.Forms.Label
    Private WithEvents lblComp_Port As System.Windows.Forms.Label
    Friend WithEvents btnSave_VPS_Setting As System.Windows.Forms.Button
    Friend WithEvents GrpLED_Display As System.Windows.Forms.GroupBox
    Private WithEvents cmbLED_Display_Line As System.Windows.Forms.ComboBox
    Friend WithEvents txtLED_Display_HID As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_LED_Display As System.Windows.Forms.CheckBox
    Private WithEvents cmbLED_Display_Comport As System.Windows.Forms.ComboBox
    Private WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents grpSub_VPS_Facility As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_VPS_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave_LED_Display_Setting As System.Windows.Forms.Button
    Friend WithEvents txtLED_Msg As UserControlLibrery.NumericTextBox
    Friend WithEvents btnTest_LED_Display As System.Windows.Forms.Button

#End Region

End Class
End Namespace
