' Declares the form's instance fields, builds its designer components in the constructor and
' releases them on dispose; the field initializers, including the settings read for blnMsg, run
' before InitializeComponent.
Imports UsrRegister, System.IO, System.Xml
Imports System.Data.SqlClient
Imports ZenmeVo.ModFunction
Imports UsrNet_Printing_Moving_Controls

Namespace ZenmeVo
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim iFormKey As Object = 206
    Private WithEvents MainTool As New clsMain
    Dim clsApp As New clsApplicationSetting
    Dim Com1 As New clsComPort
    Dim Ds As New DataSet
    ''' <summary>
    ''' True only when the setting value equals 0; any other value gives False.
    ''' </summary>
    Dim blnMsg As Boolean = IIf(GetSettingValues("Disable_Port_Open_Massage", 0) = 0, True, False)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, not when it is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
