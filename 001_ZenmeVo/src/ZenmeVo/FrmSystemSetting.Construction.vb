' Builds the settings form's per-instance state: the constructor runs designer setup, fields hold
' an application-setting object, an empty DataSet and Boolean flags that all start False, and
' Dispose frees designer components before the base form.
Imports System.Management
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Record
Imports System.Security.Cryptography

Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private iFormKey As Object = 103

    Dim clsApp As New UsrRegister.clsApplicationSetting

    Dim Ds_Setting_Data As New DataSet


    'save setting required verify password
    Private blnSave_All_Setting As Boolean = False


    Private blnFrx_is_verifyed_with_today_password As Boolean = False
    Private blnUDF_Field_Form_Verify_With_today_password As Boolean = False
    Private blnUpdate_Resource_File_Verify_With_today_password As Boolean = False

    Private blnAPI_Interface_Form_Verify_With_today_password As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not from a finalizer, and
            ' are skipped when Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
