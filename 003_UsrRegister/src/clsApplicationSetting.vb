' Stores application settings in two INI files, a main one and a development one, through the
' Win32 profile-string functions. The constructor creates any missing folder and empty file, so
' later reads and writes have a file to open. Every read, write and delete takes a path, and an
' empty path selects the main file, or the development file in the _DEV methods. The shorter
' INIRead overloads forward to the four-argument one.
Option Compare Text

Imports System.IO

Public Class clsApplicationSetting

    'Api
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    ''' <summary>
    ''' Wide-character entry points, so strings pass as UTF-16. The read returns how many characters
    ''' it copied into lpReturnedString, not counting the terminating null.
    ''' </summary>
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32



    Public Setting_File_Path As String = "Application_Info.ini"
    Public Setting_File_Path_Dev As String = "Application_Info_Dev.ini"

    ''' <summary>
    ''' Folders are created before files, since CreateNew needs the folder to exist. Each new stream
    ''' is closed at once so the file is not held open. Any failure shows a message box titled
    ''' sMSG_Title, and construction still completes.
    ''' </summary>
    Public Sub New()

        Try

            If Not (Directory.Exists(Setting_Folder_Path)) Then
                Directory.CreateDirectory(Setting_Folder_Path)
            End If

            If Not (Directory.Exists(Setting_Folder_Path_Dev)) Then
                Directory.CreateDirectory(Setting_Folder_Path_Dev)
            End If

            If Not File.Exists(Setting_Folder_Path & "\" & Setting_File_Path) Then
                Dim INFile As New FileStream(Setting_Folder_Path & "\" & Setting_File_Path, FileMode.CreateNew)
                INFile.Close()
            End If

            If Not File.Exists(Setting_Folder_Path_Dev & "\" & Setting_File_Path_Dev) Then
                Dim INFile As New FileStream(Setting_Folder_Path_Dev & "\" & Setting_File_Path_Dev, FileMode.CreateNew)
                INFile.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, , sMSG_Title)
        End Try
    End Sub

#Region "Old"
    ''' <summary>
    ''' Reads into a buffer of 1024 spaces. A missing key makes the API copy DefaultValue instead,
    ''' and longer text is cut to fit. Substring(0, Cnt) drops the leftover spaces; for example, a
    ''' stored value SQL01 gives Cnt = 5 and returns SQL01.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        Dim Cnt As Int32 : Dim Buf As String = Space(1024)
        Cnt = GetPrivateProfileString(SectionName, KeyName, DefaultValue, Buf, Buf.Length, INIPath)

        If Cnt > 0 Then
            Return Buf.Substring(0, Cnt)
        Else
            Return ""
        End If

    End Function

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        Return INIRead(INIPath, SectionName, KeyName, "")

    End Function

    ''' <summary>
    ''' A Nothing key asks the API for every key name in the section, returned null-separated within
    ''' the same buffer.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String) As String

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        Return INIRead(INIPath, SectionName, Nothing, "")

    End Function

    ''' <summary>
    ''' A Nothing section returns all section names in the file instead.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String) As String

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        Return INIRead(INIPath, Nothing, Nothing, "")

    End Function

    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)

    End Sub

    ''' <summary>
    ''' A Nothing value removes the key.
    ''' </summary>
    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)

    End Sub

    ''' <summary>
    ''' A Nothing key removes the whole section with all its keys.
    ''' </summary>
    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String)

        If INIPath = "" Then INIPath = Setting_Folder_Path & "\" & Setting_File_Path

        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)

    End Sub

    ''' <summary>
    ''' Same as the four-argument INIRead, but defaults to the development file.
    ''' </summary>
    Public Function INIRead_DEV(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String

        If INIPath = "" Then INIPath = Setting_Folder_Path_Dev & "\" & Setting_File_Path_Dev

        Dim Cnt As Int32 : Dim Buf As String = Space(1024)
        Cnt = GetPrivateProfileString(SectionName, KeyName, DefaultValue, Buf, Buf.Length, INIPath)

        If Cnt > 0 Then
            Return Buf.Substring(0, Cnt)
        Else
            Return ""
        End If

    End Function

    Public Sub INIWrite_DEV(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)

        If INIPath = "" Then INIPath = Setting_Folder_Path_Dev & "\" & Setting_File_Path_Dev

        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)

    End Sub
#End Region

End Class
