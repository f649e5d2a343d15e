' Validates the slip entry form before its data is used, in two passes that each stop at the first
' blank required value. The first pass walks a fixed list of combo boxes and text boxes. Each box
' is checked only when its mandatory flag is set, and its prompt uses the box's configured caption
' text. The second pass walks the controls on the flexi panel. It looks up each control's name in
' the DwUDF view to decide whether that control is required. Each function reports the failure
' itself, so a caller only needs the Boolean result.
Imports UserControlLibrery.ModDeclaration
Imports UserControlLibrery
Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless a flagged control's Text is blank, checking in a fixed sequence where
    ''' the first failure wins. For example, if Vehicle and Party are both mandatory and both empty,
    ''' only the vehicle prompt appears and focus goes to cmbVehicle.
    ''' </summary>
    Private Function Check_Mendetory_Field() As Boolean
        Try
            ' Set first so that the function returns True when no flag is set or every flagged
            ' control has text.
            Check_Mendetory_Field = True
            If bln_Vehicle_Is_Mandetory = True Then
                If cmbVehicle.Text = "" Then
                    MsgBox(" Please Enter " & sVehicle_Text & "...", MsgBoxStyle.Information)
                    ' Focus is moved to the blank control so the user can type the missing value
                    ' straight after closing the prompt.
                    cmbVehicle.Focus()
                    Check_Mendetory_Field = False
                    ' Exiting here skips every later check, so at most one message is shown per
                    ' call.
                    Exit Function
                End If
            End If
            If bln_Party_Is_Mandetory = True Then
                If cmbParty.Text = "" Then
                    MsgBox(" Please Enter " & sParty_Text & "...", MsgBoxStyle.Information)
                    cmbParty.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Supplier_Is_Mandetory = True Then
                If cmbSupplier_Name.Text = "" Then
                    MsgBox(" Please Enter " & sSupplier_Text & "...", MsgBoxStyle.Information)
                    cmbSupplier_Name.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Item_Is_Mandetory = True Then
                If cmbItem.Text = "" Then
                    MsgBox(" Please Enter " & sItem_Text & "...", MsgBoxStyle.Information)
                    cmbItem.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field01_Is_Mandetory = True Then
                If cmbField01.Text = "" Then
                    MsgBox(" Please Enter " & sField01_Text & " ...", MsgBoxStyle.Information)
                    cmbField01.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            ' Field03 is checked before Field02, so when both are blank the Field03 prompt is the
            ' one shown.
            If bln_Field03_Is_Mandetory = True Then
                If cmbField03.Text = "" Then
                    MsgBox(" Please Enter " & sField03_Text & " ...", MsgBoxStyle.Information)
                    cmbField03.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field02_Is_Mandetory = True Then
                If cmbField02.Text = "" Then
                    MsgBox(" Please Enter " & sField02_Text & "...", MsgBoxStyle.Information)
                    cmbField02.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Pcs_Is_Mandetory = True Then
                ' Only an empty string counts as blank here, so a value made only of spaces
                ' passes.
                If txtPcs.Text = "" Then
                    MsgBox(" Please Enter " & sPcsText & "...", MsgBoxStyle.Information)
                    txtPcs.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field04_Is_Mandetory = True Then
                If txtField04.Text = "" Then
                    MsgBox(" Please Enter " & sField04_Text & "...", MsgBoxStyle.Information)
                    txtField04.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field05_Is_Mandetory = True Then
                If txtField05.Text = "" Then
                    MsgBox(" Please Enter " & sField05_Text & "...", MsgBoxStyle.Information)
                    txtField05.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            If bln_Field06_Is_Mandetory = True Then
                If txtField06.Text = "" Then
                    MsgBox(" Please Enter " & sField06_Text & "...", MsgBoxStyle.Information)
                    txtField06.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
            ' This is the last check, and when it passes the function returns the True set at the
            ' start.
            If bln_Charge_Is_Mandetory = True Then
                If txtCharges.Text = "" Then
                    MsgBox(" Please Enter " & sCharges_Text & "...", MsgBoxStyle.Information)
                    txtCharges.Focus()
                    Check_Mendetory_Field = False
                    Exit Function
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Scans the controls on the flexi panel. The first blank one whose field is mandatory shows a
    ''' message and returns False, and the rest are not checked.
    ''' </summary>
    Private Function Check_Mendetory_Flexi_Field() As Boolean
        Try
            Check_Mendetory_Flexi_Field = True
            ' Controls are visited in the order of the panel's collection. DwUDF keeps the filter
            ' from the last control visited after the function returns, so other code reading
            ' DwUDF sees that filtered view.
            For Each ctrl As Control In pnlFlexi_Field.Controls
                ' Concatenating True gives the text "True", so the filter reads " IsMendetory =
                ' True And UDF_Name = '<name>' ", the name being the part of the "name~ID" tag
                ' before "~".
                DwUDF.RowFilter = " IsMendetory = " & True & " And UDF_Name = '" & Split(ctrl.Tag, "~")(0).Replace("'", "''") & "' "
                ' A nonzero count means a row both matches this control's name and is marked
                ' mandatory. A count of zero means the field is optional or not defined, so its
                ' text is not checked.
                If DwUDF.Count > 0 Then
                    If ctrl.Text = "" Then
                        ' The message uses the whole tag, including the part after "~".
                        MsgBox(ctrl.Tag & " Field Blank Not Allow..")
                        Check_Mendetory_Flexi_Field = False
                        Exit Function
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any error is shown to the user, and the function returns the value last assigned to
            ' it.
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
