' Saves one company setting: it is skipped when ToolTip2 is "0" or empty unless
' blnSave_All_Setting is set; otherwise the DW_Setting_Data view decides between an insert and an
' update, the query runs, and old and new values go to the audit trail.
Imports UsrRegister
Imports System.Drawing.Drawing2D

Namespace ZenmeVo
Partial Public Class FrmSystemSetting
    Inherits System.Windows.Forms.Form

#Region "----------------- Variable Used -------------------------------"
    'Save Setting


#End Region
#Region "----------------- Common Saving Function for Setting and Relation----------------"
    Private Sub SaveSetting_Local(ByVal SettingName As String, ByVal SettingValue As String, ByVal iSettingType As Integer, Optional ByVal ToolTip2 As String = "1")
        Try
            If (ToolTip2 = "0" Or ToolTip2 = "") And Not blnSave_All_Setting Then
                Exit Sub
            End If
            ' Apostrophes in the value become "~" before it is embedded in the SQL literal, while
            ' the name has its apostrophes doubled instead.
            SettingValue = SettingValue.Replace("'", "~")

            sQry = ""
            iAudit_Old_Value = ""
            DW_Setting_Data.RowFilter = " SettingName = '" & Trim(SettingName) & "' "
            ' No row matching the name means the setting is new and gets inserted.
            If DW_Setting_Data.Count = 0 Then
                sQry = " Insert Into tblCompany_Setting ( SettingName, SettingValue, SettingType, CoCode, YearID, UserID, EntryDate) " & _
                    "Values ('" & Replace(SettingName, "'", "''") & "', '" & SettingValue & "', " & iSettingType & ", " & CoCode & ", " & YearID & ", " & UserID & ", " & _
                        DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
            Else
                ' The previous value is kept for the audit entry, with DBNull read as empty; for
                ' an insert it stays "".
                iAudit_Old_Value = IIf(IsDBNull(DW_Setting_Data(0).Item("SettingValue")), "", DW_Setting_Data(0).Item("SettingValue"))
                sQry = " Update tblCompany_Setting Set SettingValue = '" & Trim(SettingValue) & "' Where SettingName ='" & Replace(SettingName, "'", "''") & "' " & _
                    " And CoCode = " & CoCode & " "
            End If
            ' The filter is cleared so the view shows every row again for later calls.
            DW_Setting_Data.RowFilter = ""
            If sQry <> "" Then
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
            Wait(2)
            Audit_Trail_Save_Setting("System Setting", SettingName, iAudit_Old_Value, SettingValue)

            Pr.Refresh()
            Threading.Thread.Sleep(2)
            Pr.Refresh()

        Catch ex As Exception
            ' Errors are logged, not rethrown, so the caller carries on.
            ModErrorHand.ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.None, True)
        End Try
    End Sub

#End Region

End Class
End Namespace
