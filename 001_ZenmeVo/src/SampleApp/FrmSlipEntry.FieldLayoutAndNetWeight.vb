' Lays out the slip entry panel from the rows of tbl_Field_Setting, checks and corrects the gross,
' tare and net weight boxes, and passes field captions and visibility flags to a Crystal Reports
' document. Arrange_Controll reads each settings row. It sets the visibility, caption, position
' and tab order of a known label and input pair, and stores the row's mandatory flag in the form's
' bln_*_Is_Mandetory fields. The weight methods work only on the text of txtGrossWt, txtTareWt and
' txtNetWt. Set_Reports_Formula_2008 reads the form's caption strings and bln_*_IsVisible fields
' and turns them into formula text.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports UTILFUNCTION.CLSMSG

Namespace SampleApp
Partial Public Class FrmSlipEntry
   Inherits System.Windows.Forms.Form


   ''' <summary>
   ''' Rows arrive sorted by SrNo, so SrNo sets both the top-to-bottom order and the tab order. Each
   ''' row whose Field_Name matches a known name places its label and input at the running iTop. It
   ''' then moves iTop down by the input's height plus a 5 pixel gap. Rows with other names are
   ''' ignored. If a name appears twice, the later row's settings win.
   ''' </summary>
   Private Sub Arrange_Controll()
      Try

         Dim Ds As New DataSet
         ' The first row sits 10 pixels below the top of the panel. For example, a Party combo 21
         ' pixels high puts the next row at 10 + 21 + 5 = 36.
         Dim iTop As Integer = 10
         ' The counter goes up for every recognised row, visible or not, so a hidden input still
         ' takes a tab index in SrNo order.
         Dim iTabIndex As Int16 = 1
         Dim iHeight As Integer = 0

         sQry = " Select *  From tbl_Field_Setting Order By SrNo"
         Ds = FillDataTable(sQry, "tblFld", Ds, 3)

         ' With no settings rows, every control keeps its designer position and the panel height
         ' is left as it was.
         If Ds.Tables("tblFld").Rows.Count > 0 Then
            For J As Integer = 0 To Ds.Tables("tblFld").Rows.Count - 1

               ' IsVisible and IsMendetory are converted to Boolean implicitly on assignment, so
               ' those columns must hold values that convert to Boolean.
               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Party_Name" Then

                  lblPArty.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbParty.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lblPArty.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Party_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  ' Unlike the other fields, Party is placed without checking visibility, so a
                  ' hidden Party row still takes up its vertical slot.
                  cmbParty.Top = iTop
                  lblPArty.Top = iTop


                  iTop = iTop + cmbParty.Height + 5
                  cmbParty.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = cmbParty.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Item_Name" Then

                  lblItem.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbItem.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lblItem.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Item_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  ' iTop starts at 10 and only grows, so this test depends only on the label's
                  ' Visible state. A hidden field keeps its designer position and leaves no gap in
                  ' the stack.
                  If Not iTop = 0 And lblItem.Visible Then
                     lblItem.Top = iTop
                     cmbItem.Top = iTop
                     iTop = iTop + cmbItem.Height + 5
                  End If

                  cmbItem.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + cmbItem.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Vehicle_No" Then

                  lblVehicle.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbVehicle.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lblVehicle.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Vehicle_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lblVehicle.Visible Then
                     lblVehicle.Top = iTop
                     cmbVehicle.Top = iTop
                     iTop = iTop + cmbVehicle.Height + 5
                  End If

                  cmbVehicle.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + cmbVehicle.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Charges" Then

                  lblCharges.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  txtCharges.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  ' When IsDisable_Payment_Mode is set, the payment mode combo stays hidden
                  ' whatever the Charges row says. Otherwise it follows the Charges visibility.
                  If IsDisable_Payment_Mode = False Then
                     Me.cmbPaymentMode.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  Else
                     cmbPaymentMode.Visible = False
                  End If


                  lblCharges.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"

                  ' iTop is not advanced after the charges box, so the payment mode combo shares
                  ' the same row.
                  If Not iTop = 0 And lblCharges.Visible Then
                     lblCharges.Top = iTop
                     txtCharges.Top = iTop
                     iHeight = iHeight + txtCharges.Size.Height
                  End If

                  txtCharges.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1


                  ' The combo sits 5 pixels right of the charges box: a box at Left 120 and Width
                  ' 100 puts the combo at Left 225. iTop moves down by the combo's height even
                  ' when the combo itself is hidden.
                  If Not iTop = 0 And lblCharges.Visible Then
                     cmbPaymentMode.Left = txtCharges.Left + txtCharges.Width + 5
                     cmbPaymentMode.Top = iTop
                     cmbPaymentMode.Top = iTop
                     iTop = iTop + cmbPaymentMode.Height + 5
                  End If

                  ' A Charges row uses two tab indices, first the charges box and then the payment
                  ' mode combo.
                  cmbPaymentMode.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1

               End If


               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field01_Name" Then

                  lbl_Field01_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbField01.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lbl_Field01_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field01_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lbl_Field01_Name.Visible Then
                     lbl_Field01_Name.Top = iTop
                     cmbField01.Top = iTop
                     iTop = iTop + cmbField01.Height + 5
                  End If

                  cmbField01.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + cmbField01.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field02_Name" Then

                  lblField02_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbField02.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lblField02_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field02_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lblField02_Name.Visible Then
                     lblField02_Name.Top = iTop
                     cmbField02.Top = iTop
                     iTop = iTop + cmbField02.Height + 5
                  End If

                  cmbField02.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + cmbField02.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field03_Name" Then

                  lbl_Field03_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  cmbField03.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lbl_Field03_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field03_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lbl_Field03_Name.Visible Then
                     lbl_Field03_Name.Top = iTop
                     cmbField03.Top = iTop
                     iTop = iTop + cmbField03.Height + 5
                  End If

                  cmbField03.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + cmbField03.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Pcs" Then

                  lblPcs.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  txtPcs.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lblPcs.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Pcs_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lblPcs.Visible Then
                     lblPcs.Top = iTop
                     txtPcs.Top = iTop
                     iTop = iTop + txtPcs.Height + 5
                  End If

                  txtPcs.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + txtPcs.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field04_Name" Then

                  lbl_Field04_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  txtField04.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lbl_Field04_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field04_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lbl_Field04_Name.Visible Then
                     lbl_Field04_Name.Top = iTop
                     txtField04.Top = iTop
                     iTop = iTop + txtField04.Height + 5
                  End If

                  txtField04.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + txtField04.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field05_Name" Then

                  lbl_Field05_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  txtField05.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lbl_Field05_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field05_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lbl_Field05_Name.Visible Then
                     lbl_Field05_Name.Top = iTop
                     txtField05.Top = iTop
                     iTop = iTop + txtField05.Height + 5
                  End If

                  txtField05.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + txtField05.Size.Height

               End If

               If Ds.Tables("tblFld").Rows(J)("Field_Name") = "Field06_Name" Then

                  lbl_Field06_Name.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")
                  txtField06.Visible = Ds.Tables("tblFld").Rows(J)("IsVisible")

                  lbl_Field06_Name.Text = Ds.Tables("tblFld").Rows(J)("Field_Text") & " :"
                  bln_Field06_Is_Mandetory = Ds.Tables("tblFld").Rows(J)("IsMendetory")

                  If Not iTop = 0 And lbl_Field06_Name.Visible Then
                     lbl_Field06_Name.Top = iTop
                     txtField06.Top = iTop
                     iTop = iTop + txtField06.Height + 5
                  End If

                  txtField06.TabIndex = iTabIndex
                  iTabIndex = iTabIndex + 1
                  iHeight = iHeight + txtField06.Size.Height

               End If


            Next
            ' The panel ends 5 pixels below the last placed row. For example, three visible 21
            ' pixel rows give iTop = 10 + 3 × 26 = 88, so the panel height is 93.
            pln_Field.Height = iTop + 5
         End If
         Ds = Nothing
      Catch ex As Exception
         ' An exception stops the layout partway, so controls placed before the failing row keep
         ' their new settings and the rest keep their old ones. The error is logged with this
         ' method's name and the form name.
         ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
      End Try
   End Sub


   Private Sub GetSettings()
      Try

      Catch ex As Exception
         ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
      End Try
   End Sub

   Private Sub btnSecond_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSecond.Click
      Open_Search_Form()
   End Sub


   ''' <summary>
   ''' Val reads the leading number of the net text, so text that is not numeric counts as 0 and
   ''' raises no prompt. If the user answers Yes, gross and tare swap and net is rebuilt as new
   ''' gross minus new tare. For example, gross 1000 and tare 1500 (net −500) become gross 1500,
   ''' tare 1000 and net 500. If the user answers No, nothing changes.
   ''' </summary>
   Private Sub Check_Nett_IsMinus()
      Try
         If Val(txtNetWt.Text) < 0 Then

            If MsgBox(" Tare Weight is Higher Then Gross Weight, Do yOu Want To Exchange It ?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
               ' These implicit String-to-Double conversions throw when a box is not numeric, and
               ' the exception is logged by the Catch below.
               Dim dblG As Double = txtGrossWt.Text
               Dim dblT As Double = txtTareWt.Text

               txtGrossWt.Text = dblT
               txtTareWt.Text = dblG
               txtNetWt.Text = dblT - dblG

            End If

         End If
      Catch ex As Exception
         ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
      End Try
   End Sub

   ''' <summary>
   ''' The negative check runs only when isDisable_Net_Weight_Negative_Indication is False. CDbl
   ''' throws on blank or non-numeric net text, and the empty Catch silently ignores that, so
   ''' leaving such a box raises no prompt.
   ''' </summary>
   Private Sub txtNetWt_LostFocus(sender As Object, e As EventArgs) Handles txtNetWt.LostFocus
      Try
         If Not isDisable_Net_Weight_Negative_Indication Then

            If CDbl(txtNetWt.Text) < 0 Then
               Check_Nett_IsMinus()
            End If
         End If
      Catch ex As Exception

      End Try
   End Sub


   ''' <summary>
   ''' Gross is rebuilt as tare plus net only when both are nonzero. For example, tare 1000 and net
   ''' 500 give gross 1500. Comparing the trimmed text with 0 converts it to a number, so text that
   ''' cannot convert throws, the empty Catch swallows it, and gross stays unchanged.
   ''' </summary>
   Private Sub Adjust_Weight_Propar()
      Try

         If Not Trim(txtNetWt.Text) = 0 And Not Trim(txtTareWt.Text) = 0 Then
            txtGrossWt.Text = CDbl(txtTareWt.Text) + CDbl(txtNetWt.Text)
         End If

      Catch ex As Exception

      End Try
   End Sub


   ''' <summary>
   ''' Each caption is written as a quoted formula string, with every single quote doubled so the
   ''' literal stays valid: a caption of Driver's becomes 'Driver''s'. Each visibility flag becomes
   ''' the string '1' or '0'. FormulaFields.Item looks fields up by name, and this method has no Try
   ''' block, so a report without one of these formulas throws to the caller.
   ''' </summary>
   Private Sub Set_Reports_Formula_2008(ByVal Rpt As ReportDocument)

      With Rpt

         .DataDefinition.FormulaFields.Item("sParty_Text").Text = "'" & Replace(sParty_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Party_Name_Visible").Text = "'" & IIf(bln_Party_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sItem_Name").Text = "'" & Replace(sItem_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Item_Name_Visible").Text = "'" & IIf(bln_Item_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sVehicle_Text").Text = "'" & Replace(sVehicle_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Vehicle_Name_Visible").Text = "'" & IIf(bln_Vehicle_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField01_Text").Text = "'" & Replace(sField01_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field01_Name_Visible").Text = "'" & IIf(bln_Field01_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField02_Text").Text = "'" & Replace(sField02_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field02_Name_Visible").Text = "'" & IIf(bln_Field02_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField03_Text").Text = "'" & Replace(sField03_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field03_Name_Visible").Text = "'" & IIf(bln_Field03_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sPcs_Text").Text = "'" & Replace(sPcsText, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Pcs_Visible").Text = "'" & IIf(bln_Pcs_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField04_Text").Text = "'" & Replace(sField04_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field04_Visible").Text = "'" & IIf(bln_Field04_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField05_Text").Text = "'" & Replace(sField05_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field05_Visible").Text = "'" & IIf(bln_Field05_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sField06_Text").Text = "'" & Replace(sField06_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Field06_Visible").Text = "'" & IIf(bln_Field06_IsVisible = True, "1", "0") & "'"

         .DataDefinition.FormulaFields.Item("sCharges_Text").Text = "'" & Replace(sCharges_Text, "'", "''") & "'"
         .DataDefinition.FormulaFields.Item("Is_Charges_Visible").Text = "'" & IIf(bln_Charges_IsVisible = True, "1", "0") & "'"

         ' The date flag is the only entry here without a matching caption formula.
         .DataDefinition.FormulaFields.Item("IsDateVisible").Text = "'" & IIf(blnDateIsVisible = True, "1", "0") & "'"

      End With
   End Sub

End Class
End Namespace
