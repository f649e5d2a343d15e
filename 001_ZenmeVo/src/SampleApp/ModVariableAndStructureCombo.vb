' Holds application-wide state in module fields that every part of the program can read and
' change: company and year codes, the logged-in user, rights flags, file paths, date formats and
' database names. Fields with initializers get their values when the module is first touched, and
' the rest start at their type defaults until other code sets them. Fixed toolbar control names
' and a set of enums give shared codes for modes, types and formats. RunApplicationEnd drops the
' shared object references at shutdown. StructureCombo pairs a display name with an integer id.
Option Explicit On

Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace SampleApp
Module ModVariable
#Region "Public "
    ''' <summary>
    ''' CoCode and YearID start at 1, so code that reads them before they are assigned gets the
    ''' first company and year.
    ''' </summary>
    Public CoCode As Integer = 1
    Public YearID As Integer = 1
    Public UserName As String
    Public UserID As Integer
    Public FieldHelpText As String
    Public FieldHelpVal As Integer
    ''' <summary>
    ''' The DataSet is created once and shared by every caller, and RunApplicationEnd sets it back
    ''' to Nothing.
    ''' </summary>
    Public DsGlobalMaster As New DataSet
    Public GridColumnChange As Boolean
    Public HandelCancelEvent As Boolean
    Public LoginStatus As Integer
    Public ServerStatus As Boolean
    Public sWb_ID As String = ""
    ''' <summary>
    ''' An unset Command holds ArCommandNone, because enum fields start at zero.
    ''' </summary>
    Public Command As ArCommand
    Public ReportPath As String
    Public IsLiecenceExpire As Boolean
    Public bln_Is_Audit_Require As Boolean
    Public bln_Is_Reports_Require As Boolean
    Public Is_CCTV_License_Enable As Boolean
    Public Is_CCTV_Enable As Boolean
    Public Is_License_Enable As Boolean
    Public sCCTV_Folder_Path As String = String.Empty
    ''' <summary>
    ''' These paths are built from Application.StartupPath when the module initializes, so C:\App
    ''' gives C:\App\IniAsset.xml. The temp folder path ends in a backslash, so a file name can be
    ''' appended directly.
    ''' </summary>
    Public sIniPath As String = Application.StartupPath + "\IniAsset.xml"
    Public sCCTV_Folder_Path_Temp As String = Application.StartupPath + "\CCTV Temp Image\"
    ''' <summary>
    ''' Dates are shown day-first but stored year-first, and with year-first strings the text order
    ''' matches the date order.
    ''' </summary>
    Public DateFormatShow As String = "dd/MM/yyyy"
    Public DateFormatStore As String = "yyyy/MM/dd"
    ''' <summary>
    ''' HH is a 24-hour hour, so afternoon times stay apart from morning ones.
    ''' </summary>
    Public DateTimeFormat As String = "HH:mm:ss"
    Public DFStart As String = String.Empty
    Public DFEnd As String = String.Empty
    Public iDefaultFormKey As Integer
    Public iUserType As Integer
    Public TrueValue As String = String.Empty
    Public FalseValue As String = String.Empty
    ''' <summary>
    ''' All four rights default to False, so no add, edit, delete or view right exists until
    ''' something sets it.
    ''' </summary>
    Public RightAdd As Boolean
    Public RightEdit As Boolean
    Public RightDelete As Boolean
    Public RightView As Boolean
    Public Access_DB_Pass As String = "<access-db-password>"
    Public Access_Main_DB_Pass As String = "<access-main-db-password>"
    Public MainDB As String = "MainWeDb"
    Public CompDB As String = "WeighingDB"
    
#End Region

#Region "Button Name "
    ''' <summary>
    ''' Matching code must use these strings exactly as spelled, for example BPriv is TLPrivious and
    ''' BFasle is TLFalse.
    ''' </summary>
    Public Const BAdd As String = "TLAdd"
    Public Const BSearch As String = "TLSearch"
    Public Const BSave As String = "TLSave"
    Public Const BDelete As String = "TLDelete"
    Public Const BFirst As String = "TLFirst"
    Public Const BPriv As String = "TLPrivious"
    Public Const BNext As String = "TLNext"
    Public Const BLast As String = "TLLast"
    Public Const BExit As String = "TLExit"
    Public Const BFasle As String = "TLFalse"
    Public Const BTrue As String = "TLTrue"
    Public Const BCurPos As String = "TLCurPos"
    Public Const BRefresh As String = "TLRefresh"
    Public Const BEdit As String = "TLEdit"
    Public Const BExport As String = "TLExport"
    Public Const BSaveAs As String = "TLSaveAs"
    Public Const BPrint As String = "TLPrint"
#End Region

#Region "Enum "
    Enum iMenuShowHide
        Hide
        Show
    End Enum

    Enum iIsSubMenu
        No
        Yes
    End Enum

    ''' <summary>
    ''' This enum numbers its members from 1, so a default value of 0 matches none of them.
    ''' </summary>
    Enum FormFieldType
        FormField = 1
        columnFiels = 2
        DeleteCheckField = 3
    End Enum

    Enum USerType
        Administratore
        User
    End Enum

    Enum GridColumnType
        ColText = 1
        ColCombo = 2
        ColChk = 3
    End Enum

    Enum SqlModeType
        WondowsMode = 0
        MixMode = 1
    End Enum

    Enum DataBase_Type
        SQL_Server = 0
        Access = 1
    End Enum

    Enum LoginStatusType
        LogIn
        LogOut
    End Enum

    Enum ArCommand
        ArCommandNone
        ArCommandAdd
        ArCommandEdit
        ArUpdate
        ArCommandDelete
    End Enum

    Enum WeighType
        WeighBridge
        WeighingScale
    End Enum

    Enum PaymentMode
        Cash
        Pending
    End Enum

    Enum Ticket_Type
        Complate
        Pending
    End Enum

    ''' <summary>
    ''' None is pinned to 0 and the members count up from there: Mater is 1, Sys is 2 and Comp is 3.
    ''' </summary>
    Enum DB
        None = 0
        Mater
        Sys
        Comp
    End Enum

    ''' <summary>
    ''' An unset field of this type holds StoreValueMember (0), not None, which is 3.
    ''' </summary>
    Enum ComboValueType
        StoreValueMember
        StoreSelectedIndex
        StoreText
        None
    End Enum

    Enum Weighing_Type
        Gross
        Tare
        Nett
    End Enum

    Enum Printer_Type
        DotMatrix
        Laser
    End Enum

    Enum Export_File_Format
        Excel_Format
        Text_Format
        CSV_Format
    End Enum

#End Region

    ''' <summary>
    ''' The empty Catch swallows any error, so shutdown goes on, and any later read of these fields
    ''' finds Nothing.
    ''' </summary>
    Public Sub RunApplicationEnd()
        Try
            DsGlobalMaster = Nothing
            clsComp = Nothing
            clsMn = Nothing
            objFormCol = Nothing
            objDataMani = Nothing
        Catch ex As Exception

        End Try
    End Sub
End Module

''' <summary>
''' Name and Id are set only by the constructor, and a default instance has Name Nothing and Id 0.
''' </summary>
Public Structure StructureCombo
    Private divName As String
    Private divID As Integer

    Public Sub New(ByVal name As String, ByVal id As Integer)
        divName = name
        divID = id
    End Sub
    Public ReadOnly Property Name() As String
        Get
            Return divName
        End Get
    End Property
    Public ReadOnly Property Id() As Integer
        Get
            Return divID
        End Get
    End Property

End Structure
End Namespace
