' Loads, saves, audits and computes user-defined field values for one ticket, where each field is
' a control inside a panel whose Tag holds "name~id". Saving replaces the ticket's rows in
' tblSlip_UDF, and the audit routine compares the stored rows with the controls, so it only finds
' differences if it runs before the save. Filling pushes stored values back into the controls.
' Formula routines replace bracketed field names with values and evaluate the result with NCalc,
' reading field definitions from the shared DwUDF view.
Imports UsrRegister
Imports UsrRegister.ModErrorHand
Imports ZenmeVo.ModMain
Imports ZenmeVo.ModVariable
Imports UserControlLibrery
Imports System.Windows.Forms
Imports NCalc

Namespace ZenmeVo
Module ModUDF

    ''' <summary>
    ''' Builds one batch of SQL: a delete of the ticket's rows, then one insert per supported
    ''' control. Controls of other types leave sFld empty and add nothing. Errors appear in a
    ''' message box.
    ''' </summary>
    Public Function UDF_SaveData(ByVal iTicket_No As Integer, ByRef pnlFlexi_Field As Control) As Boolean
        Try
            Dim sSQL As String = ""
            ' Deleting first means a repeated save replaces the ticket's fields instead of
            ' duplicating them.
            sSQL = " Delete From tblSlip_UDF Where UDF_Ticket_No = " & Val(iTicket_No) & " "
            Dim sFld As String = ""

            For Each ctrl As Control In pnlFlexi_Field.Controls
                ' The Tag must contain "~" for any supported control. Without it, reading the id
                ' below throws and the catch runs, so no part of the batch is executed.
                Dim strSplit_S() As String = Split(ctrl.Tag, "~")
                sFld = ""
                If TypeOf ctrl Is NumericTextBox Then
                    ' An empty numeric box is stored as '0', for example "" becomes '0' and "12.5"
                    ' becomes '12.5'.
                    sFld = "'" & IIf(ctrl.Text.Trim = "", 0, ctrl.Text.Trim.Replace("'", "''")) & "'"
                ElseIf TypeOf ctrl Is ComboBoxX Then
                    sFld = "'" & ctrl.Text.Trim.Replace("'", "''") & "'"
                ElseIf TypeOf ctrl Is DateTimePicker Then
                    ' The date delimiters and the stored format come from shared settings, so the
                    ' literal matches what the active database expects.
                    sFld = DFStart & Format(CType(ctrl, DateTimePicker).Value, DateFormatStore) & DFEnd
                ElseIf TypeOf ctrl Is CheckBox Then
                    sFld = "'" & IIf(CType(ctrl, CheckBox).Checked, TrueValue, FalseValue) & "'"
                End If
                If sFld <> "" Then
                    sSQL = sSQL & "  ;   Insert Into tblSlip_UDF( UDF_Ticket_No, UDF_ID, UDF_Name, UDF_Value ) " &
                           " Values (  " & Val(iTicket_No) & ", " & strSplit_S(1) & ",'" & strSplit_S(0).Replace("'", "''") & "', " & sFld & " ) "
                    sFld = ""
                End If
            Next

            ' Types 0 and 2 use the same executor and type 1 uses the Access one. Any other value
            ' sends nothing.
            If clsComp.pDataBase_Type = 0 Then
                clsConnection.ExicuteNoneQuery(sSQL, 3, True)
            ElseIf clsComp.pDataBase_Type = 1 Then
                clsConnection.ExicuteNoneQuery_Access(sSQL, 3, True)
            ElseIf clsComp.pDataBase_Type = 2 Then
                clsConnection.ExicuteNoneQuery(sSQL, 3, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes one tblAudit_Detail row for each field whose control value differs from its stored
    ''' value. Sr_No takes the field id and Audit_Code takes iAudit_Pk_Main. The inserts are
    ''' appended to the Select text already held in sSql, so that text is sent with them.
    ''' </summary>
    Public Function Save_UDF_Audit_Edit_Record(ByVal iAudit_Pk_Main As Long, ByVal iTicket_No As Integer, ByRef pnlFlexi_Field As Control) As Boolean
        Try
            Dim sValue As String = ""
            Dim sSql As String = ""
            sSql = "Select *  From tblSlip_UDF Where UDF_Ticket_No = " & Val(iTicket_No) & "  "
            Dim tDsFill As New DataSet
            tDsFill.Tables.Clear()
            tDsFill = clsConnection.FillDataTable(sSql, "tblUDF", tDsFill, 3, True)
            Dim dvUDF As DataView = tDsFill.Tables("tblUDF").DefaultView
            Dim sOldValue As String = ""
            Dim sNewValue As String = ""
            ' Audit rows are built only when the ticket already has stored fields, as happens when
            ' an existing ticket is edited.
            If tDsFill.Tables("tblUDF").Rows.Count > 0 Then

                For Each ctrl As Control In pnlFlexi_Field.Controls
                    Dim strSplit_S() As String = Split(ctrl.Tag, "~")
                    ' Split on a missing or empty Tag yields a single empty element, so controls
                    ' without a field name are skipped here.
                    If strSplit_S(0).Trim = "" Then Continue For

                    sOldValue = ""
                    ' Fields are matched by name, not id. Clearing the filter afterwards lets the
                    ' next lookup search all rows.
                    dvUDF.RowFilter = " UDF_Name = '" & strSplit_S(0).Replace("'", "''") & "'"
                    If dvUDF.Count > 0 Then sOldValue = dvUDF.Item(0)("UDF_Value").ToString
                    dvUDF.RowFilter = ""

                    sNewValue = ""
                    If TypeOf ctrl Is NumericTextBox Then
                        ' Only a non-empty new text is recorded, because an empty sNewValue is
                        ' treated as unchanged below.
                        If sOldValue <> ctrl.Text Then sNewValue = ctrl.Text
                    ElseIf TypeOf ctrl Is ComboBoxX Then
                        If sOldValue <> ctrl.Text Then sNewValue = ctrl.Text
                    ElseIf TypeOf ctrl Is DateTimePicker Then
                        ' A field with no stored row (empty old value) counts as changed. A
                        ' non-date stored value throws here and skips the audit for every field.
                        If sOldValue = "" OrElse CDate(sOldValue) <> CType(ctrl, DateTimePicker).Value Then sNewValue = CType(ctrl, DateTimePicker).Value
                    ElseIf TypeOf ctrl Is CheckBox Then
                        ' A stored value that CBool cannot convert throws, and no audit rows are
                        ' written for this call.
                        If sOldValue = "" OrElse CBool(sOldValue) <> CType(ctrl, CheckBox).Checked Then sNewValue = IIf(CType(ctrl, CheckBox).Checked, TrueValue, FalseValue)
                    End If
                    If sNewValue <> "" Then
                        sValue = strSplit_S(1) & ", " & iAudit_Pk_Main & ", '" & strSplit_S(0).Replace("'", "''") & "', '" & sOldValue.Replace("'", "''") & "', '" & sNewValue.Replace("'", "''") & "', '' "
                        sSql = sSql & "  ;   Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) " &
                               "VALUES ( " & sValue & " )   "
                    End If
                Next
            End If

            If clsComp.pDataBase_Type = 0 Then
                If sSql <> "" Then clsConnection.ExicuteNoneQuery(sSql, 3, True)
            ElseIf clsComp.pDataBase_Type = 1 Then
                If sSql <> "" Then clsConnection.ExicuteNoneQuery_Access(sSql, 3, True)
            ElseIf clsComp.pDataBase_Type = 2 Then
                If sSql <> "" Then clsConnection.ExicuteNoneQuery(sSql, 3, True)
            End If

            dvUDF = Nothing
            tDsFill.Tables.Clear()
            tDsFill = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.Show, True)
        End Try
    End Function

    ''' <summary>
    ''' Loads the ticket's stored values into the matching controls. If the ticket has no rows, the
    ''' controls keep their current contents.
    ''' </summary>
    Public Function UDF_FillText(ByVal iTicket_No As Integer, ByRef pnlFlexi_Field As Control) As Boolean
        Try
            Dim tDsFill As New DataSet
            Dim sSql As String = ""
            sSql = "Select *  From tblSlip_UDF Where UDF_Ticket_No = " & iTicket_No & " "
            tDsFill.Tables.Clear()
            tDsFill = clsConnection.FillDataTable(sSql, "tblUDF", tDsFill, 3, True)
            Dim dvUDF As DataView = tDsFill.Tables("tblUDF").DefaultView

            If tDsFill.Tables("tblUDF").Rows.Count > 0 Then
                For Each ctrl As Control In pnlFlexi_Field.Controls

                    Dim strSplit_S() As String = Split(ctrl.Tag, "~")
                    If strSplit_S(0).Trim = "" Then Continue For

                    Dim sValue As String = ""
                    dvUDF.RowFilter = " UDF_Name = '" & strSplit_S(0).Replace("'", "''") & "'"
                    If dvUDF.Count > 0 Then sValue = dvUDF.Item(0)("UDF_Value").ToString
                    dvUDF.RowFilter = ""

                    If TypeOf ctrl Is NumericTextBox Then
                        ctrl.Text = sValue
                    ElseIf TypeOf ctrl Is ComboBoxX Then
                        ctrl.Text = ""
                        CType(ctrl, ComboBoxX).SelectedText = sValue
                    ElseIf TypeOf ctrl Is DateTimePicker Then
                        If sValue <> "" Then
                            CType(ctrl, DateTimePicker).Value = CDate(sValue)
                        Else
                            ' With no stored date, the picker shows the current date after it is
                            ' formatted with DateFormatShow and converted back for Value.
                            CType(ctrl, DateTimePicker).Value = Format(Now(), DateFormatShow)
                        End If
                    ElseIf TypeOf ctrl Is CheckBox Then
                        ' Val turns the stored text into a number, which is compared with
                        ' TrueValue. An empty value reads as 0.
                        CType(ctrl, CheckBox).Checked = IIf(Val(sValue) = TrueValue, True, False)
                    End If
                Next
            End If

            dvUDF = Nothing
            tDsFill.Tables.Clear()
            tDsFill = Nothing
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.Show, True)
        End Try
    End Function

    ''' <summary>
    ''' sCtrl is "name~id". The id selects the formula, and the name picks the control that receives
    ''' the result.
    ''' </summary>
    Public Sub UDF_Formula_Execution(ByVal sCtrl As String, ByRef pnlFlexi_Field As Control, ByRef pnl_Weight As Control)
        Try
            Dim sFormula1 As String = ""
            Dim sControlName As String = sCtrl.Split("~")(0).Trim
            Dim sControlValue As String = sCtrl.Split("~")(1).Trim

            DwUDF.RowFilter = " UDF_ID = '" & sControlValue & "' "
            If DwUDF.Count > 0 Then
                sFormula1 = DwUDF.Item(0)("UDF_Formula").ToString
                ' "~" inside a stored formula stands for a single quote, so formulas can hold
                ' string literals.
                sFormula1 = sFormula1.Replace("~", "'")
            End If

            ' With no formula defined, the target control is left as it is.
            If sFormula1 = "" Then Exit Sub

            For Each ctrl As Control In pnl_Weight.Controls
                If ctrl.Tag Is Nothing Then
                    Continue For
                ElseIf ctrl.Tag.Trim = "" Then
                    Continue For
                End If
                If sFormula1.ToString.IndexOf("[" & ctrl.Tag.Trim & "]") >= 0 Then
                    ' Weight-panel values pass through Val, so empty or non-numeric text becomes
                    ' 0. For example, "[Gross]-[Tare]" with Gross "1500" and Tare "" becomes
                    ' "1500-0".
                    sFormula1 = sFormula1.Replace("[" & ctrl.Tag.Trim & "]", Val(ctrl.Text))
                End If
            Next

            For Each cFlx As Control In pnlFlexi_Field.Controls
                Dim strSplit_S() As String = Split(cFlx.Tag, "~")
                If strSplit_S(0).Trim = "" Then Continue For
                If sFormula1.ToString.IndexOf("[" & strSplit_S(0).Trim & "]") >= 0 Then
                    If cFlx.Text = "" Then
                        DwUDF.RowFilter = " UDF_Name = '" & strSplit_S(0).Trim.Replace("'", "''") & "' "
                        ' An empty field falls back to its Default_Value. If no definition row
                        ' exists, the bracket stays in the formula, where NCalc reads it as a
                        ' parameter that is never supplied.
                        If DwUDF.Count > 0 Then sFormula1 = sFormula1.Replace("[" & strSplit_S(0).Trim & "]", DwUDF.Item(0)("Default_Value").ToString)
                        DwUDF.RowFilter = ""
                    Else
                        ' Unlike weight values, field text is inserted as-is, and checkboxes
                        ' contribute TrueValue or FalseValue.
                        sFormula1 = sFormula1.Replace("[" & strSplit_S(0).Trim & "]", CStr(If(TypeOf cFlx Is CheckBox, IIf(DirectCast(cFlx, CheckBox).Checked, TrueValue, FalseValue), cFlx.Text)))
                    End If
                End If
            Next

            Dim objExpression As Expression = New Expression(sFormula1)
            ' NCalc evaluates the substituted text, so "1500-0" yields 1500, which is then
            ' converted to a string.
            Dim tt As String = CStr(objExpression.Evaluate())

            For Each ctrl As Control In pnlFlexi_Field.Controls
                Dim strSplit_S() As String = Split(ctrl.Tag, "~")
                If strSplit_S(0).Trim = "" Then Continue For
                ' Only the first control whose name matches receives the result.
                If strSplit_S(0) = sControlName Then
                    ctrl.Text = tt
                    Exit For
                End If
            Next
            sFormula1 = ""
        Catch ex As Exception
            ' Any lookup or evaluation error is shown, and the target control keeps its previous
            ' text.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tries a formula against a saved ticket by filling placeholders from the view's columns and
    ''' showing the result. The "~" replacement used above is not applied here.
    ''' </summary>
    Public Sub UDF_Formula_Execution_Test(ByVal iTicket_No As Integer, ByVal pField_Formula As String)
        Try
            If pField_Formula = "" Then
                MsgBox("Formula Not Found.")
                Exit Sub
            End If

            Dim tDs_View As New DataSet
            tDs_View = clsConnection.FillDataTable("Select A.* From View_Slip_ALL_UDF A Where A.Ticket_No = " & Val(iTicket_No), "tbl", tDs_View, 3, True)
            If tDs_View.Tables(0).Rows.Count = 0 Then
                tDs_View.Tables.Clear()
                MsgBox("This Ticket No Not Found, Please Check this,", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim sCtrlValue As String
            ' Each column name is a possible placeholder, written in brackets in the formula.
            Dim iCntFld As Int16 = tDs_View.Tables(0).Columns.Count - 1
            For iC As Int16 = 0 To iCntFld
                If pField_Formula.ToString.IndexOf("[" & tDs_View.Tables(0).Columns(iC).ToString & "]") >= 0 Then
                    ' Only the first row returned for the ticket supplies the values.
                    pField_Formula = pField_Formula.Replace("[" & tDs_View.Tables(0).Columns(iC).ToString & "]", tDs_View.Tables(0).Rows(0).Item(iC).ToString())
                End If
            Next

            Dim objExpression As Expression = New Expression(pField_Formula)
            sCtrlValue = CStr(objExpression.Evaluate())
            MsgBox(sCtrlValue)

            tDs_View = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
End Namespace
