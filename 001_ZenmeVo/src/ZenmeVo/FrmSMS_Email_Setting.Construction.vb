' Declares the form's shared state (datasets, a data view, default query and format strings, save
' flags) and its construction and disposal, where the constructor builds the controls through
' InitializeComponent.
Imports UsrRegister
Imports System.Windows
Imports System.Data.SqlClient

Namespace ZenmeVo
Partial Public Class FrmSMS_Email_Setting
    Inherits System.Windows.Forms.Form

    Dim iFormKey As Object = 205
    Dim clsApp As New clsApplicationSetting

    Dim DsTmp As New DataSet
    Dim DwTmp As New DataView
    Dim Ds_Setting_Data As New DataSet
    Dim blnSave_All_Setting As Boolean = False

    ''' <summary>
    ''' These defaults start as empty strings rather than Nothing, so string operations on them need
    ''' no null check.
    ''' </summary>
    Private sSMS_Query_Default As String = ""
    Private sSMS_Format_Default As String = ""

    Private sSMS_Summary_Query_Default As String = ""
    Private sSMS_Summary_Format_Default As String = ""

    Private sEmail_Query_Default As String = ""
    Private sEmail_Format_Default As String = ""

    Dim blnSave_Local_Data_Failed As Boolean = False
    Dim sTest_Mob As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes base disposal run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form

End Class
End Namespace
