Imports UsrRegister
Imports CodeServer
Imports System.Management
Imports System.DateTime

Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Data.Common
Imports Microsoft.Win32.TaskScheduler
Namespace ZenmeVo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each RTSP camera slot pairs a link text box of type UserControlLibrery.NumericTextBox with
    ''' an activation check box and a caption label. Declaring them WithEvents lets handlers in the
    ''' class attach to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents txtRTSPCamera_Link2 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Second_RTSP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents lblRTSPCamera_Link2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The third slot follows the same layout as the second, placed inside its own group box.
    ''' </summary>
    Friend WithEvents grpRTSP3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRTSPCamera_Link3 As UserControlLibrery.NumericTextBox
    Friend WithEvents chkActive_Third_RTSP_Camera As System.Windows.Forms.CheckBox
    Friend WithEvents lblRTSPCamera_Link3 As System.Windows.Forms.Label
    ''' <summary>
    ''' One general mandatory-capture check box sits alongside the four per-camera boxes declared
    ''' below, CAM1 through CAM4.
    ''' </summary>
    Friend WithEvents chkActive_Image_Capture_Mandatory As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetCam1CropArea As System.Windows.Forms.Button
    Friend WithEvents grpOtherSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Cam1_Crop_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnView_Password As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Image_Capture_Mandatory_CAM1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Image_Capture_Mandatory_CAM4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Image_Capture_Mandatory_CAM3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive_Image_Capture_Mandatory_CAM2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each of the four cameras has a crop-enable check box and a matching button for setting its
    ''' crop area.
    ''' </summary>
    Friend WithEvents GrpImage_Crop_Facility As System.Windows.Forms.GroupBox
    Friend WithEvents chkActive_Cam4_Crop_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetCam4CropArea As System.Windows.Forms.Button
    Friend WithEvents chkActive_Cam3_Crop_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetCam3CropArea As System.Windows.Forms.Button
    Friend WithEvents chkActive_Cam2_Crop_Facility As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetCam2CropArea As System.Windows.Forms.Button
    ''' <summary>
    ''' The crop-image compression boxes run from slot 4 down to slot 1 here. Declaration order has
    ''' no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents chkCompress_Cam4_Crop_Image As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompress_Cam3_Crop_Image As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompress_Cam2_Crop_Image As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompress_Cam1_Crop_Image As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This option covers attaching both vehicle images to an email.
    ''' </summary>
    Friend WithEvents chkActive_Vehicle_Both_Image_Attached_On_Email As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A field declared with Dim inside a class is Private. This query string stays Nothing until
    ''' code assigns it.
    ''' </summary>
    Dim sQry As String
    ''' <summary>
    ''' This Boolean starts as False whenever the form is constructed.
    ''' </summary>
    Dim blnRequire_To_Close As Boolean

    ''' <summary>
    ''' This view stays Nothing until it is assigned, so reading from it earlier raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim DW_Setting_Data As DataView
    ''' <summary>
    ''' These section names are used by their exact text, including spaces and case. Changing a
    ''' string here changes every comparison made against it.
    ''' </summary>
    Const Sett_General_Setting As String = "General Setting"
    ''' <summary>
    ''' Like the constant above, these two section names are Private, so only this class can compare
    ''' against them.
    ''' </summary>
    Const Sett_CCTV_Setting As String = "CCTV Setting"
    Const Sett_Other_Setting As String = "Other Setting"

End Class
End Namespace
