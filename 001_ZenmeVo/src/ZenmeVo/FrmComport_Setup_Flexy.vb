' Edits the Flexy com-port settings for one company description held in sComp_Description, which
' the caller must set before the form loads. On load it fills the indicator type list, shows the
' description and reads any saved row into the fields. Save sends one batch that deletes that
' description's row and inserts a new one, then closes the form. Each handler logs errors through
' ErrorLogWrite instead of raising them.
Imports UsrRegister
Namespace ZenmeVo
Public Class FrmComport_Setup_Flexy
    Public sComp_Description As String = ""
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try

            Dim sSQL As String = ""

            ' The delete runs first, so a description keeps at most one row. Single quotes are
            ' stripped from the remark and end character, so "O'Neil" is stored as "ONeil". The
            ' Flexy_Str and Flexy_Int columns are always rewritten as blanks and zeros.
            sSQL = " Delete From tblComPort_Setup_Flexy Where Comp_Description = '" & Replace(sComp_Description, "'", "''") & "'      ;        " & _
                    "Insert Into tblComPort_Setup_Flexy (Comp_Description, Indicator_Type, Indcator_Remark, End_Char, Flexy_Str1, Flexy_Str2, Flexy_Int1, Flexy_Int2)  " & _
                    "Values (  '" & Replace(sComp_Description, "'", "''") & "',  " & Val(cmbIndicator_Type.SelectedIndex) & ",  '" & txtIndcator_Remark.Text.Replace("'", "") & "',  '" & txtEnd_Char.Text.Replace("'", "") & "',  '','', 0, 0 ) "


            If sSQL <> "" Then
                ' Any other database type value sends nothing, yet the form still closes.
                If clsComp.pDataBase_Type = 0 Then
                    clsConnection.ExicuteNoneQuery(sSQL, 3, True)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    clsConnection.ExicuteNoneQuery_Access(sSQL, 3, True)
                End If

            End If

            ' This is skipped when the query throws, so a failed save leaves the form open.
            Me.Close()

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            Dim ssql = " Select * From tblComPort_Setup_Flexy  Where Comp_Description = '" & Replace(sComp_Description, "'", "''") & "' "
            Dim dsComPort_Flexy As New DataSet()
            dsComPort_Flexy.Tables.Clear()

            dsComPort_Flexy = clsConnection.FillDataTable(ssql, "tbl", dsComPort_Flexy, 3, True)

            ' With no saved row, the load defaults stay: index 0 and empty text boxes.
            If dsComPort_Flexy.Tables("tbl").Rows.Count > 0 Then
                txtEnd_Char.Text = dsComPort_Flexy.Tables("tbl").Rows(0)("End_Char")
                txtIndcator_Remark.Text = dsComPort_Flexy.Tables("tbl").Rows(0)("Indcator_Remark")
                ' The list holds one item, so a stored value other than 0 throws here, and the
                ' error is logged.
                cmbIndicator_Type.SelectedIndex = Val(dsComPort_Flexy.Tables("tbl").Rows(0)("Indicator_Type"))
            End If
            dsComPort_Flexy = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.Error, True)
        End Try
    End Sub
    Private Sub FrmComport_Setup_Flexy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            cmbIndicator_Type.Items.Clear()
            cmbIndicator_Type.Items.Add(ModVariable.Indicator_Type_Flexy.Variable_String_Length)
            cmbIndicator_Type.SelectedIndex = 0

            txtComp_Description.Text = sComp_Description
            ' This runs after the list is filled so the saved index has an item to select.
            Fill_Data()

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", BtMsgType.Error, True)
        End Try
    End Sub

    Private Sub cmbEnd_Char_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbEnd_Char.SelectedIndexChanged
        ' Save writes the text box, so picking from the list only takes effect through this copy.
        txtEnd_Char.Text = cmbEnd_Char.Text

    End Sub
End Class
End Namespace
