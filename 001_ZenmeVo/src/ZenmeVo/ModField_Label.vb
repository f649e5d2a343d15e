' Loads per-field entry settings from tblField_Setting into public module variables that other
' code reads: each field's visibility, caption text, whether it is required, and whether its value
' must be checked against a master list. Get_Lable_Text must run before those variables mean
' anything; until then the Booleans are False and the strings Nothing, except
' IsDisable_Payment_Mode, which starts True. Each row is matched by its Field_Name to one group of
' variables, and a field with no matching row keeps its earlier value. Two more flags come from
' GetSettingValues rather than from the table.
Imports UsrRegister

Namespace ZenmeVo
Module ModField_Label

    ''' <summary>
    ''' Query text shared at module level and overwritten on each call to Get_Lable_Text.
    ''' </summary>
    Private sQry As String = ""


    ''' <summary>
    ''' All of these flags start False and change only when Get_Lable_Text finds a row with the
    ''' matching Field_Name.
    ''' </summary>
    Public bln_Party_Is_Mandetory, _
            bln_Vehicle_Is_Mandetory, _
            bln_Item_Is_Mandetory, _
            bln_Field01_Is_Mandetory, _
            bln_Field02_Is_Mandetory, _
            bln_Field03_Is_Mandetory, _
            bln_Pcs_Is_Mandetory, _
            bln_Field04_Is_Mandetory, _
            bln_Field05_Is_Mandetory, _
            bln_Field06_Is_Mandetory, _
            bln_Pcs_IsVisible, _
            bln_Field04_IsVisible, _
            bln_Field05_IsVisible, _
            bln_Field06_IsVisible, _
            blnDateIsVisible, _
            bln_Party_IsVisible, _
            bln_Vehicle_IsVisible, _
            bln_Item_IsVisible, _
            bln_Field01_IsVisible, _
            bln_Field02_IsVisible, _
            bln_Field03_IsVisible, _
            bln_Field01_IsCheck_From_Master, _
            bln_Field02_IsCheck_From_Master, _
            bln_Field03_IsCheck_From_Master, _
            bln_Party_IsCheck_From_Master, _
            bln_Vehicle_IsCheck_From_Master, _
            bln_Item_IsCheck_From_Master, _
            bln_Supplier_IsCheck_From_Master As Boolean

    ''' <summary>
    ''' Caption strings stay Nothing for any field whose row is absent from tblField_Setting.
    ''' </summary>
    Public sParty_Text, _
            sVehicle_Text, _
            sItem_Text, _
            sField01_Text, _
            sField02_Text, _
            sField03_Text, _
            sPcsText, _
            sField04_Text, _
            sField05_Text, _
            sField06_Text As String


    Public bln_Supplier_IsVisible As Boolean
    Public bln_Supplier_Is_Mandetory As Boolean
    Public sSupplier_Text As String
    Public sCharges_Text As String
    Public bln_Charges_IsVisible As Boolean

    Public bln_Charge_Is_Mandetory As Boolean
    ''' <summary>
    ''' Starts True and is reassigned only when a Charges row is read, so with no Charges row
    ''' payment mode stays disabled.
    ''' </summary>
    Public IsDisable_Payment_Mode As Boolean = True

    ''' <summary>
    ''' Reads every row of tblField_Setting and copies its columns into the variables for the named
    ''' field; the second-to-last step sets blnDateIsVisible, which does not depend on the table's
    ''' rows.
    ''' </summary>
    Public Sub Get_Lable_Text()
        Try
            Dim dsField As DataSet = New DataSet
            sQry = " Select *  From tblField_Setting "
            ' The result is read back through the table name "tblFld" passed here, so that name
            ' must match the lookups below.
            dsField = clsConnection.FillDataTable(sQry, "tblFld", dsField, 3, True)

            ' With no rows, none of the field variables change, but blnDateIsVisible is still set
            ' after the loop.
            If dsField.Tables("tblFld").Rows.Count > 0 Then
                For i As Integer = 0 To dsField.Tables("tblFld").Rows.Count - 1

                    ' Each If is tested independently for every row, so if two rows share a
                    ' Field_Name the later row's values win.
                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Party_Name" Then
                        ' IsVisible is assigned by implicit conversion while IsMendetory and
                        ' IsCheck_From_Master go through CBool; a DBNull in a CBool column throws
                        ' InvalidCastException, which ends the loop and is logged, leaving later
                        ' rows unread.
                        bln_Party_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sParty_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Party_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Party_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Supplier_Name" Then
                        bln_Supplier_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sSupplier_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Supplier_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Supplier_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Item_Name" Then
                        bln_Item_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sItem_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Item_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Item_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Vehicle_No" Then
                        bln_Vehicle_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sVehicle_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Vehicle_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Vehicle_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field01_Name" Then
                        bln_Field01_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField01_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field01_Is_Mandetory = dsField.Tables("tblFld").Rows(i).Item("IsMendetory")
                        bln_Field01_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field02_Name" Then
                        bln_Field02_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField02_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field02_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Field02_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field03_Name" Then
                        bln_Field03_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField03_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field03_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        bln_Field03_IsCheck_From_Master = CBool(dsField.Tables("tblFld").Rows(i).Item("IsCheck_From_Master"))
                    End If

                    ' Pcs and Field04 to Field06 read no IsCheck_From_Master column and have no
                    ' matching master-check variables.
                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Pcs" Then
                        bln_Pcs_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sPcsText = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Pcs_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field04_Name" Then
                        bln_Field04_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField04_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field04_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field05_Name" Then
                        bln_Field05_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField05_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field05_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Field06_Name" Then
                        bln_Field06_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sField06_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Field06_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                    End If

                    If dsField.Tables("tblFld").Rows(i).Item("Field_Name") = "Charges" Then
                        bln_Charges_IsVisible = dsField.Tables("tblFld").Rows(i).Item("IsVisible")
                        sCharges_Text = dsField.Tables("tblFld").Rows(i).Item("Field_Text")
                        bln_Charge_Is_Mandetory = CBool(dsField.Tables("tblFld").Rows(i).Item("IsMendetory"))
                        ' Payment mode depends on Charges visibility: visible with setting 1 gives
                        ' True, visible with setting 0 gives False, hidden gives True whatever the
                        ' setting.
                        If bln_Charges_IsVisible Then
                            ' The setting's value is compared numerically with 1; any other value
                            ' yields False.
                            IsDisable_Payment_Mode = IIf(GetSettingValues("Disable_Payment_Mode", "0") = 1, True, False)
                        Else
                            IsDisable_Payment_Mode = True
                        End If
                    End If
                Next
            End If
            dsField = Nothing
            ' Setting value 1 makes the entry date visible in reports; any other value hides it.
            ' This line is skipped if an exception occurred earlier in the Try block.
            blnDateIsVisible = IIf(GetSettingValues("SlipEntryDateVisibleInReports", "0") = 1, True, False)
        Catch ex As Exception
            ' The exception is logged with the method and declaring type names found by reflection
            ' and is not rethrown, so callers cannot tell a failed load from a successful one.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.Error, True)
        End Try
    End Sub


End Module
End Namespace
