' Construction and teardown for the settings form: the constructor builds the designer controls,
' Dispose releases designer components, and the fields give each instance its own datasets, view
' and two save flags that start False.
Imports System.IO.File
Imports System.Runtime.InteropServices
Imports System.Reflection.Assembly
Imports UsrRegister.clsApplicationSetting
Imports UsrRegister.clsFuntion
Imports Vlc.DotNet.Forms
Imports System.Net.Mail
Imports System.ComponentModel

Namespace ZenmeVo
Partial Public Class FrmCCTV_Setting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private iFormKey As Object = 106
    Dim clsApp As New UsrRegister.clsApplicationSetting
    Dim DsTmp As New DataSet
    Dim DwTmp As New DataView
    Dim Ds_Setting_Data As New DataSet
    Dim blnSave_All_Setting As Boolean = False
    Dim blnSave_Local_Data_Failed As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose, and only when the
        ' components container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form cleanup runs on every path, whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
