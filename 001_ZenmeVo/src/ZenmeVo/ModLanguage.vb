' Translates the visible text of a form and its controls into the language chosen by
' iLanguage_Type, using a ResX resource file. get_Literals first sets the input language and
' checks a setting. It then picks a resource file, loads it into the module field gRm_Screen, and
' translates the form caption before walking the control tree through GetControls and
' Write_Literals. Lookup keys come from each control's current text, normalised by
' get_ValidString. gRm_Screen stays loaded after get_Literals returns, so ResourceString and
' get_ResourceString keep translating later strings. When blnAssign_Lan is True, get_Literals
' applies Input_Lang, which Get_Language fills.
Imports System.Resources
Namespace ZenmeVo
Module ModLanguage
    ''' <summary>
    ''' Holds the resource set from the last file load; get_ResourceString returns an empty string
    ''' while this is Nothing.
    ''' </summary>
    Private gRm_Screen As ResXResourceSet
    Private sRes_File As String = ""
    Public Input_Lang As InputLanguage

    Enum Language_Type
        English = 0
        Hindi = 1
        Arabic = 2
        Gujarati = 3
    End Enum
    ''' <summary>
    ''' Holds a Language_Type value; 0 selects no resource file.
    ''' </summary>
    Public iLanguage_Type As Integer = 0

    Public Sub get_Literals(ByRef FrmObj As Object, Optional blnAssign_Lan As Boolean = True, Optional ByVal LangId As String = "0")
        If blnAssign_Lan = True Then
            InputLanguage.CurrentInputLanguage = Input_Lang
        Else
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
        End If

        '------- Apply Language
        Dim blnApply_Lang As Boolean = GetSettingValues("Apply_Language_On_Label", 0)
        If blnApply_Lang = False Then Exit Sub

        ' Any value outside 0-3 leaves sRes_File at the previous path, so the file loaded last
        ' time is loaded again.
        If iLanguage_Type = 1 Then
            sRes_File = Application.StartupPath & "\Resource\Resource-Hindi.resx"
        ElseIf iLanguage_Type = 2 Then
            sRes_File = Application.StartupPath & "\Resource\Resource-Ar.resx"
        ElseIf iLanguage_Type = 3 Then
            sRes_File = Application.StartupPath & "\Resource\Resource-Gujarati.resx"
        ElseIf iLanguage_Type = 0 Then
            sRes_File = ""
        End If

        ' A missing file leaves all texts unchanged and keeps whatever resource set was loaded
        ' before.
        If System.IO.File.Exists(sRes_File) = False Then Exit Sub

        gRm_Screen = New ResXResourceSet(sRes_File)

        If gRm_Screen Is Nothing Then Exit Sub

        ' The form caption is translated first, then each top-level control and, through
        ' GetControls, every nested control.
        Write_Literals(FrmObj)
        For Each ctrl As Control In FrmObj.Controls
            GetControls(FrmObj, ctrl)
        Next
    End Sub
    ''' <summary>
    ''' With Cntrl Nothing it translates FrmObj.Text, otherwise Cntrl.Text; text with no translation
    ''' is kept, and for a control its font is rebuilt from family name and size only, so bold or
    ''' italic style is dropped.
    ''' </summary>
    Private Sub Write_Literals(ByRef FrmObj As Object, Optional ByRef Cntrl As Control = Nothing)
        Dim sString As Object

        If Cntrl Is Nothing Then
            If Trim(FrmObj.Text) <> "" Then
                sString = get_ResourceString(FrmObj.Text)

                If Trim(sString) <> "" Then FrmObj.Text = sString
            End If
            Exit Sub
        End If

        If Trim(Cntrl.Text) <> "" Then
            sString = get_ResourceString(Cntrl.Text)

            If Trim(sString) <> "" Then
                Cntrl.Text = sString
            Else
                Cntrl.Font = New Font(Cntrl.Font.FontFamily.ToString, Cntrl.Font.Size.ToString)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: "&amp;Save Record:" becomes the key "Save_Record". A missing key or an empty entry
    ''' yields an empty string, or pValue when ReturnOldValueWhenNotFound is True. Errors are shown
    ''' in a message box and also yield an empty string.
    ''' </summary>
    Public Function get_ResourceString(ByVal pValue As String, Optional ReturnOldValueWhenNotFound As Boolean = False) As String
        Dim strStringVal As String = ""
        Try
            If Not gRm_Screen Is Nothing Then
                Dim strValidName As String = get_ValidString(pValue)
                Dim strResourceString As String = gRm_Screen.GetString(strValidName)

                If Trim(strResourceString) <> "" Then
                    strStringVal = strResourceString
                Else
                    If ReturnOldValueWhenNotFound Then
                        strStringVal = pValue
                    Else
                        strStringVal = ""
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
        Return strStringVal
    End Function

    ''' <summary>
    ''' get_ResourceString under the name most callers use.
    ''' </summary>
    Public Function ResourceString(ByVal pValue As String, Optional ReturnOldValueWhenNotFound As Boolean = False) As String
        Return get_ResourceString(pValue, ReturnOldValueWhenNotFound)
    End Function

    Private Function get_ValidString(ByVal pValue As String) As String
        ' The "&" and ":" characters are removed before trimming, so "Name :" trims to "Name".
        ' Spaces are replaced before line breaks, and each CR-LF pair becomes one underscore.
        pValue = Replace(pValue, "&", "")
        pValue = Replace(pValue, ":", "")
        get_ValidString = Replace(Replace(Trim(pValue), " ", "_"), ControlChars.NewLine, "_")
    End Function

    Public Sub GetControls(ByRef FrmObj As Object, ByRef Cntrl As Control)
        ' The exact type is compared, so classes derived from Label, RadioButton or Button keep
        ' their font.
        If Cntrl.GetType() Is GetType(Label) Or Cntrl.GetType() Is GetType(RadioButton) Or Cntrl.GetType() Is GetType(Button) Then
            Cntrl.Font = New Font("", sLanguage_Font_Size)
        End If

        ' Containers get their own text translated before their children are visited recursively.
        If Cntrl.HasChildren Then
            Write_Literals(FrmObj, Cntrl)
            For Each childCtrl As Control In Cntrl.Controls
                GetControls(FrmObj, childCtrl)
            Next childCtrl
        Else
            Write_Literals(FrmObj, Cntrl)
        End If
    End Sub

    Public Function Get_Language() As InputLanguage
        ' The first installed language is always the return value. As a side effect, Input_Lang is
        ' set to the last installed language whose culture display name equals
        ' sLanguage_Font_Name, and is left unchanged when none matches.
        Get_Language = InputLanguage.InstalledInputLanguages(0)
        Try
            For i_num As Integer = 0 To InputLanguage.InstalledInputLanguages.Count - 1
                If InputLanguage.InstalledInputLanguages(i_num).Culture.DisplayName = sLanguage_Font_Name Then
                    Input_Lang = InputLanguage.InstalledInputLanguages(i_num)
                End If
            Next

        Catch ex As Exception
        End Try
    End Function
End Module
End Namespace
