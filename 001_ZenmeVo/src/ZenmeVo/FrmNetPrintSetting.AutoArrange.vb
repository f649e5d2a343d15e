' Arranges the fields of the bill-layout designer panel and handles the designer's editing events.
' Arrange_Blank_Space walks the layout fields from top to bottom. It moves each visible field to
' just below the last placed row through the shared cursor iBottom_Of_Last_Ctrl, then sizes
' pnl_Report and txtHeight from where the cursor stops. The auto-arrange button runs that pass and
' then hands off to btnSave_Edited_Click. Shared Click and Resize handlers copy a field's name,
' position and size into the edit boxes, while the other handlers delete a saved XML layout, pick
' a logo file and fill the font and printer combos.
Imports UsrRegister
Imports UsrRegister.ModErrorHand
Imports System.Drawing.Printing
Imports ZenmeVo.ModNet_Printing
Imports System.Management

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits Form


    ''' <summary>
    ''' Below Procedure Is Used To Arrange Control Position On Printing Bill Layout.
    ''' </summary>
    Private Sub Arrange_Blank_Space()
        ' Only Top is changed for layout fields; Left stays as designed, so side-by-side items and
        ' columns rely on the Left values already set. An exception is logged and leaves in place
        ' whatever positions were already applied.
        Try
            ' Index 1 of cmbTicket_Type stacks every field in one column; any other index runs the
            ' second branch, which gives Supplier_Name, Item_Name and Field04 to Field06 a column
            ' of their own.
            If cmbTicket_Type.SelectedIndex = 1 Then
                ' iBottom_Of_Last_Ctrl is the running cursor: a visible field that starts a new
                ' row is put at the cursor, and the cursor moves to its Bottom + 1, leaving a
                ' one-pixel gap. Hidden fields are skipped and take no space. Example:
                ' Company_Name Bottom 30 gives cursor 31; a 20 pixel high Company_Address at 31
                ' has Bottom 51, so the next row starts at 52.
                iBottom_Of_Last_Ctrl = Company_Name.Bottom + 1

                ' Visible reads false while the panel or form is not shown, so fields count as
                ' hidden unless this runs on a displayed form.
                If Company_Address.Visible Then Company_Address.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Company_Address.Bottom + 1
                If Heading_Seprater_Line.Visible Then Heading_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Heading_Seprater_Line.Bottom + 1

                ' Print_Date and Print_Time share the Ticket_No row and do not move the cursor;
                ' only Ticket_No advances it, so with Ticket_No hidden the next field lands on the
                ' date row.
                If Print_Date.Visible Then Print_Date.Top = iBottom_Of_Last_Ctrl
                If Print_Time.Visible Then Print_Time.Top = iBottom_Of_Last_Ctrl
                If Ticket_No.Visible Then Ticket_No.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Ticket_No.Bottom + 1


                If Party_Name.Visible Then Party_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Party_Name.Bottom + 1
                If Supplier_Name.Visible Then Supplier_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Supplier_Name.Bottom + 1
                If Vehicle_No.Visible Then Vehicle_No.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Vehicle_No.Bottom + 1
                If Item_Name.Visible Then Item_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Item_Name.Bottom + 1
                If Field01_Name.Visible Then Field01_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field01_Name.Bottom + 1
                If Field02_Name.Visible Then Field02_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field02_Name.Bottom + 1
                If Field03_Name.Visible Then Field03_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field03_Name.Bottom + 1
                If PCS.Visible Then PCS.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = PCS.Bottom + 1
                If Field04_Name.Visible Then Field04_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field04_Name.Bottom + 1
                If Field05_Name.Visible Then Field05_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field05_Name.Bottom + 1
                If Field06_Name.Visible Then Field06_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field06_Name.Bottom + 1

                If Weight_Seprater_Line.Visible Then Weight_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Weight_Seprater_Line.Bottom + 1

                ' Each weight row advances the cursor and pulls its kg unit and value labels onto
                ' the same row; when the row's caption is hidden, its labels are not moved.
                If Gross_Weight.Visible Then Gross_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Gross_Weight.Bottom + 1 : Gr_Kg.Top = Gross_Weight.Top : Gross_Wt.Top = Gross_Weight.Top
                If Tare_Weight.Visible Then Tare_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Tare_Weight.Bottom + 1 : Tr_Kg.Top = Tare_Weight.Top : Tare_Wt.Top = Tare_Weight.Top
                If Net_Weight.Visible Then Net_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Net_Weight.Bottom + 1 : Nt_Kg.Top = Net_Weight.Top : Net_Wt.Top = Net_Weight.Top

                ' Dates, times, Batch_No, Reel_No and InOut_Type sit to the side on the weight
                ' rows they belong to and never move the cursor.
                If Gross_Date.Visible Then Gross_Date.Top = Gross_Weight.Top
                If Tare_Date.Visible Then Tare_Date.Top = Tare_Weight.Top

                If Gross_Time.Visible Then Gross_Time.Top = Gross_Weight.Top
                If Tare_Time.Visible Then Tare_Time.Top = Tare_Weight.Top

                If Batch_No.Visible Then Batch_No.Top = Net_Weight.Top
                If Reel_No.Visible Then Reel_No.Top = Net_Weight.Top

                If InOut_Type.Visible Then InOut_Type.Top = Net_Weight.Top

                ' Charges and PaymentMode go one pixel below Tare_Time without moving the cursor,
                ' so they share vertical space with whatever is placed next rather than pushing it
                ' down.
                If Charges.Visible Then Charges.Top = Tare_Time.Bottom + 1
                If PaymentMode.Visible Then PaymentMode.Top = Tare_Time.Bottom + 1

                If Signature_Seprater_Line.Visible Then Signature_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Signature_Seprater_Line.Bottom + 1

                If User_Name.Visible Then User_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = User_Name.Bottom + 1
                ' Operator_sign shares the User_Name row; Footer_Detail then starts below that
                ' row.
                If Operator_sign.Visible Then Operator_sign.Top = User_Name.Top
                If Footer_Detail.Visible Then Footer_Detail.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Footer_Detail.Bottom + 1

                If Extra1.Visible Then Extra1.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Extra1.Bottom + 1
                ' Extra2 and Extra3 share the Extra1 row, and Extra4 copies Extra2's Top, so all
                ' four line up on one row when shown.
                If Extra2.Visible Then Extra2.Top = Extra1.Top
                If Extra3.Visible Then Extra3.Top = Extra1.Top
                If Extra4.Visible Then Extra4.Top = Extra2.Top


                If Deduction_Weight.Visible Then Deduction_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Deduction_Weight.Bottom + 1
                ' Deduction_Wt, Deduction_Kg and the three Final fields share the Deduction_Weight
                ' row.
                If Deduction_Wt.Visible Then Deduction_Wt.Top = Deduction_Weight.Top
                If Deduction_Kg.Visible Then Deduction_Kg.Top = Deduction_Weight.Top
                If Final_Weight.Visible Then Final_Weight.Top = Deduction_Weight.Top
                If Final_Wt.Visible Then Final_Wt.Top = Deduction_Weight.Top
                If Final_Kg.Visible Then Final_Kg.Top = Deduction_Weight.Top
                ' Bardan_Qty and Bardan_Wt stack below the deduction row but leave the cursor
                ' alone, so the price row placed next starts at the same height as Bardan_Qty.
                If Bardan_Qty.Visible Then Bardan_Qty.Top = Deduction_Weight.Bottom + 1
                If Bardan_Wt.Visible Then Bardan_Wt.Top = Bardan_Qty.Bottom + 1

                If Price_Text.Visible Then Price_Text.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Price_Text.Bottom + 1
                If Price.Visible Then Price.Top = Price_Text.Top
                ' Deduction_Per is placed two pixels below Deduction_Kg, not at the cursor.
                If Deduction_Per.Visible Then Deduction_Per.Top = Deduction_Kg.Bottom + 2
                If Amount_text.Visible Then Amount_text.Top = Price_Text.Top
                If Amount.Visible Then Amount.Top = Price_Text.Top

                If Supplier_Wt_Text.Visible Then Supplier_Wt_Text.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Supplier_Wt_Text.Bottom + 1
                If Supplier_Wt.Visible Then Supplier_Wt.Top = Supplier_Wt_Text.Top
                If Supplier_Wt_Diffrence_Text.Visible Then Supplier_Wt_Diffrence_Text.Top = Supplier_Wt_Text.Top
                If Supplier_Wt_Diffrence.Visible Then Supplier_Wt_Diffrence.Top = Supplier_Wt_Text.Top

                If Rain_Leaf.Visible Then Rain_Leaf.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Rain_Leaf.Bottom + 1
                ' Red_Leaf through SFT_LBH each take the Top of the field before them, forming one
                ' row with Rain_Leaf, and each moves the cursor to just under a field on that row
                ' so Carton_Wt starts below it.
                If Red_Leaf.Visible Then Red_Leaf.Top = Rain_Leaf.Top : iBottom_Of_Last_Ctrl = Red_Leaf.Bottom + 1
                If Long_Leaf.Visible Then Long_Leaf.Top = Red_Leaf.Top : iBottom_Of_Last_Ctrl = Red_Leaf.Bottom + 1
                If Add_Charges.Visible Then Add_Charges.Top = Long_Leaf.Top : iBottom_Of_Last_Ctrl = Long_Leaf.Bottom + 1
                If SFT_L.Visible Then SFT_L.Top = Add_Charges.Top : iBottom_Of_Last_Ctrl = SFT_L.Bottom + 1
                If SFT_B.Visible Then SFT_B.Top = SFT_L.Top : iBottom_Of_Last_Ctrl = SFT_B.Bottom + 1
                If SFT_H.Visible Then SFT_H.Top = SFT_B.Top : iBottom_Of_Last_Ctrl = SFT_H.Bottom + 1
                If SFT_LBH.Visible Then SFT_LBH.Top = SFT_H.Top : iBottom_Of_Last_Ctrl = SFT_LBH.Bottom + 1

                If Carton_Wt.Visible Then Carton_Wt.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Carton_Wt.Bottom + 1

            Else

                ' The second branch begins exactly like the first; it differs in the extra column
                ' and in which fields move the cursor near the price rows.
                iBottom_Of_Last_Ctrl = Company_Name.Bottom + 1

                If Company_Address.Visible Then Company_Address.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Company_Address.Bottom + 1
                If Heading_Seprater_Line.Visible Then Heading_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Heading_Seprater_Line.Bottom + 1
                If Print_Date.Visible Then Print_Date.Top = iBottom_Of_Last_Ctrl
                If Print_Time.Visible Then Print_Time.Top = iBottom_Of_Last_Ctrl
                If Ticket_No.Visible Then Ticket_No.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Ticket_No.Bottom + 1
                If Party_Name.Visible Then Party_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Party_Name.Bottom + 1
                If Vehicle_No.Visible Then Vehicle_No.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Vehicle_No.Bottom + 1
                If Field01_Name.Visible Then Field01_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field01_Name.Bottom + 1
                If Field02_Name.Visible Then Field02_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field02_Name.Bottom + 1
                If Field03_Name.Visible Then Field03_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Field03_Name.Bottom + 1
                If PCS.Visible Then PCS.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = PCS.Bottom + 1
                ' bTop is a second cursor for the right-hand group, started one pixel under
                ' Ticket_No, so that group begins on the same row as Party_Name when Ticket_No is
                ' visible. These fields keep their own Left, so they form a column only if placed
                ' beside the first group.
                Dim bTop As Integer = Ticket_No.Bottom + 1

                If Supplier_Name.Visible Then Supplier_Name.Top = bTop : bTop = Supplier_Name.Bottom + 1
                If Item_Name.Visible Then Item_Name.Top = bTop : bTop = Item_Name.Bottom + 1
                If Field04_Name.Visible Then Field04_Name.Top = bTop : bTop = Field04_Name.Bottom + 1
                If Field05_Name.Visible Then Field05_Name.Top = bTop : bTop = Field05_Name.Bottom + 1
                If Field06_Name.Visible Then Field06_Name.Top = bTop : bTop = Field06_Name.Bottom + 1
                ' Both columns must end before the weight separator, so the main cursor takes the
                ' larger of the two. Example: Ticket_No Bottom 40, Field01 to PCS hidden;
                ' Party_Name and Vehicle_No of height 20 end the cursor at 83, while
                ' Supplier_Name, Item_Name and Field04_Name end bTop at 104, so the separator goes
                ' at 104.
                If iBottom_Of_Last_Ctrl < bTop Then iBottom_Of_Last_Ctrl = bTop


                If Weight_Seprater_Line.Visible Then Weight_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Weight_Seprater_Line.Bottom + 1


                If Gross_Weight.Visible Then Gross_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Gross_Weight.Bottom + 1 : Gr_Kg.Top = Gross_Weight.Top : Gross_Wt.Top = Gross_Weight.Top
                If Tare_Weight.Visible Then Tare_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Tare_Weight.Bottom + 1 : Tr_Kg.Top = Tare_Weight.Top : Tare_Wt.Top = Tare_Weight.Top
                If Net_Weight.Visible Then Net_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Net_Weight.Bottom + 1 : Nt_Kg.Top = Net_Weight.Top : Net_Wt.Top = Net_Weight.Top

                If Gross_Date.Visible Then Gross_Date.Top = Gross_Weight.Top
                If Tare_Date.Visible Then Tare_Date.Top = Tare_Weight.Top

                If Gross_Time.Visible Then Gross_Time.Top = Gross_Weight.Top
                If Tare_Time.Visible Then Tare_Time.Top = Tare_Weight.Top

                If Batch_No.Visible Then Batch_No.Top = Net_Weight.Top
                If Reel_No.Visible Then Reel_No.Top = Net_Weight.Top

                If InOut_Type.Visible Then InOut_Type.Top = Net_Weight.Top


                If Charges.Visible Then Charges.Top = Tare_Time.Bottom + 1
                If PaymentMode.Visible Then PaymentMode.Top = Tare_Time.Bottom + 1

                If Signature_Seprater_Line.Visible Then Signature_Seprater_Line.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Signature_Seprater_Line.Bottom + 1

                If User_Name.Visible Then User_Name.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = User_Name.Bottom + 1
                If Operator_sign.Visible Then Operator_sign.Top = User_Name.Top
                If Footer_Detail.Visible Then Footer_Detail.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Footer_Detail.Bottom + 1
                If Extra1.Visible Then Extra1.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Extra1.Bottom + 1
                If Extra2.Visible Then Extra2.Top = Extra1.Top
                If Extra3.Visible Then Extra3.Top = Extra1.Top
                If Extra4.Visible Then Extra4.Top = Extra2.Top


                If Deduction_Weight.Visible Then Deduction_Weight.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Deduction_Weight.Bottom + 1
                If Deduction_Wt.Visible Then Deduction_Wt.Top = Deduction_Weight.Top
                If Deduction_Kg.Visible Then Deduction_Kg.Top = Deduction_Weight.Top

                ' Unlike the first branch, a visible Final_Weight also sets the cursor to just
                ' below the Deduction_Weight row.
                If Final_Weight.Visible Then Final_Weight.Top = Deduction_Weight.Top : iBottom_Of_Last_Ctrl = Deduction_Weight.Bottom + 1
                If Final_Wt.Visible Then Final_Wt.Top = Deduction_Weight.Top
                If Final_Kg.Visible Then Final_Kg.Top = Deduction_Weight.Top

                If Bardan_Qty.Visible Then Bardan_Qty.Top = Deduction_Weight.Bottom + 1
                If Bardan_Wt.Visible Then Bardan_Wt.Top = Bardan_Qty.Bottom + 1
                If Price_Text.Visible Then Price_Text.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Price_Text.Bottom + 1
                If Price.Visible Then Price.Top = Price_Text.Top : iBottom_Of_Last_Ctrl = Price_Text.Bottom + 1
                ' In this branch Price, Deduction_Per and Amount also move the cursor, so the last
                ' visible one of them decides where Supplier_Wt_Text goes. Example: with
                ' Deduction_Per shown and Amount hidden, the supplier weight row starts under
                ' Deduction_Per instead of under the price row.
                If Deduction_Per.Visible Then Deduction_Per.Top = Deduction_Kg.Bottom + 2 : iBottom_Of_Last_Ctrl = Deduction_Per.Bottom + 1
                If Amount_text.Visible Then Amount_text.Top = Price_Text.Top
                If Amount.Visible Then Amount.Top = Price_Text.Top : iBottom_Of_Last_Ctrl = Amount.Bottom + 1
                If Supplier_Wt_Text.Visible Then Supplier_Wt_Text.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Supplier_Wt_Text.Bottom + 1
                ' Supplier_Wt and Supplier_Wt_Diffrence likewise move the cursor under themselves,
                ' so the leaf row follows the last visible of them.
                If Supplier_Wt.Visible Then Supplier_Wt.Top = Supplier_Wt_Text.Top : iBottom_Of_Last_Ctrl = Supplier_Wt.Bottom + 1
                If Supplier_Wt_Diffrence_Text.Visible Then Supplier_Wt_Diffrence_Text.Top = Supplier_Wt_Text.Top
                If Supplier_Wt_Diffrence.Visible Then Supplier_Wt_Diffrence.Top = Supplier_Wt_Text.Top : iBottom_Of_Last_Ctrl = Supplier_Wt_Diffrence.Bottom + 1

                If Rain_Leaf.Visible Then Rain_Leaf.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Rain_Leaf.Bottom + 1
                If Red_Leaf.Visible Then Red_Leaf.Top = Rain_Leaf.Top : iBottom_Of_Last_Ctrl = Red_Leaf.Bottom + 1
                If Long_Leaf.Visible Then Long_Leaf.Top = Red_Leaf.Top : iBottom_Of_Last_Ctrl = Red_Leaf.Bottom + 1
                If Add_Charges.Visible Then Add_Charges.Top = Long_Leaf.Top : iBottom_Of_Last_Ctrl = Long_Leaf.Bottom + 1
                If SFT_L.Visible Then SFT_L.Top = Add_Charges.Top : iBottom_Of_Last_Ctrl = SFT_L.Bottom + 1
                If SFT_B.Visible Then SFT_B.Top = SFT_L.Top : iBottom_Of_Last_Ctrl = SFT_B.Bottom + 1
                If SFT_H.Visible Then SFT_H.Top = SFT_B.Top : iBottom_Of_Last_Ctrl = SFT_H.Bottom + 1
                If SFT_LBH.Visible Then SFT_LBH.Top = SFT_H.Top : iBottom_Of_Last_Ctrl = SFT_LBH.Bottom + 1
                If Carton_Wt.Visible Then Carton_Wt.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = Carton_Wt.Bottom + 1
            End If

            ' When user-defined fields are active, every visible control in pnl_Report whose Name
            ' starts with btn, compared case-sensitively, is stacked at Left 15 under the layout
            ' with a two-pixel gap. They are stacked in the order of the panel's Controls
            ' collection.
            If blnActive_UDF_Field = True Then
                For Each btn As Control In pnl_Report.Controls
                    If btn.Name.StartsWith("btn", StringComparison.Ordinal) Then
                        If btn.Visible Then btn.Left = 15 : btn.Top = iBottom_Of_Last_Ctrl : iBottom_Of_Last_Ctrl = iBottom_Of_Last_Ctrl + 2 + btn.Height
                    End If
                Next
            End If


            ' The height box and the panel get 15 pixels of margin below the cursor; for example,
            ' a cursor of 300 gives a height of 315. Val turns the sum into a Double, which is
            ' then converted to text.
            txtHeight.Text = Val(iBottom_Of_Last_Ctrl + 15)
            pnl_Report.Height = Val(iBottom_Of_Last_Ctrl + 15)
        Catch ex As Exception
            ' The method's name and the form's Name go to ErrorLogWrite along with the message and
            ' source; the error is not rethrown.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected saved layout when Delete is pressed in LstFile_List and the user
    ''' confirms; other keys do nothing.
    ''' </summary>
    Private Sub LstFile_List_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles LstFile_List.KeyDown

        If e.KeyCode = Keys.Delete Then


            ' Confirmation is asked before the selection is checked, so answering Yes with nothing
            ' selected then shows the select-a-file message.
            If MsgBox("Are You Sure To Delete This Setting File ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Dim sTemplate_Path As String = Application.StartupPath & "\Net_Printing_Format_XML\"
            ' Layout files live in Net_Printing_Format_XML under the application's startup folder;
            ' the folder is created if missing.
            If System.IO.Directory.Exists(sTemplate_Path) = False Then System.IO.Directory.CreateDirectory(sTemplate_Path)
            If LstFile_List.SelectedItems.Count = 0 Then MsgBox("Please Select File Name From Above List.") : Exit Sub
            Dim sFile_Name As String = LstFile_List.Items(LstFile_List.SelectedIndex).ToString()

            ' The list item text is the file name without its .XML extension. If that file does
            ' not exist, nothing is deleted, no message is shown and the list is not refreshed;
            ' Fill_XML_File_List runs only after a delete.
            If System.IO.File.Exists(sTemplate_Path & sFile_Name & ".XML") Then System.IO.File.Delete(sTemplate_Path & sFile_Name & ".XML") : Fill_XML_File_List()
        End If


    End Sub
    ''' <summary>
    ''' Runs the layout pass, then calls btnSave_Edited_Click directly with 0 as sender and
    ''' EventArgs.Empty, so that handler must not rely on its sender being a control.
    ''' </summary>
    Private Sub btnAuto_Arrange_Field_Click(sender As Object, e As EventArgs) Handles btnAuto_Arrange_Field.Click
        Arrange_Blank_Space()
        btnSave_Edited_Click(0, EventArgs.Empty)
    End Sub
    Private Sub btnLogo_Browse_Click(sender As Object, e As EventArgs) Handles btnLogo_Browse.Click
        Try
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.InitialDirectory = txtLogo_Path.Text
            ' Only .jpg files are offered; the dialog opens at the folder given in txtLogo_Path,
            ' and the chosen full path replaces that text only when OK is pressed.
            openFileDialog1.Filter = "JGP Image Files(*.jpg)|*.jpg"
            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                txtLogo_Path.Text = openFileDialog1.FileName
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' One handler for a click on any layout field. Sender is read late-bound as Object, so this
    ''' needs Option Strict Off and works for any control with Name, Top, Left, Width and Height. It
    ''' loads the field's name into cmbControll and its bounds into the edit boxes so they can be
    ''' changed.
    ''' </summary>
    Private Sub All_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Company_Name.Click, Company_Address.Click, Print_Date.Click, Ticket_No.Click, Heading_Seprater_Line.Click, Vehicle_No.Click, Supplier_Name.Click, Party_Name.Click, Weight_Seprater_Line.Click, Field06_Name.Click, Field05_Name.Click, Field03_Name.Click, Field04_Name.Click, Item_Name.Click, Field02_Name.Click, Field01_Name.Click, Gross_Date.Click, Gross_Weight.Click, Tare_Weight.Click, Tare_Date.Click, Net_Weight.Click, Charges.Click, Signature_Seprater_Line.Click, Operator_sign.Click, Tare_Time.Click, Gross_Time.Click, Print_Time.Click, PCS.Click, User_Name.Click, Footer_Detail.Click, Extra4.Click, Extra3.Click, Extra2.Click, Extra1.Click, PaymentMode.Click, Gr_Kg.Click, Nt_Kg.Click, Tr_Kg.Click, Net_Wt.Click, Tare_Wt.Click, Gross_Wt.Click, Deduction_Wt.Click, Deduction_Kg.Click, Deduction_Weight.Click, Final_Wt.Click, Final_Kg.Click, Final_Weight.Click, Amount_text.Click, Amount.Click, Price_Text.Click, Price.Click, Duplicate_Print.Click, InOut_Type.Click, Supplier_Wt_Diffrence_Text.Click, Supplier_Wt_Diffrence.Click, Supplier_Wt_Text.Click, Supplier_Wt.Click, Reel_No.Click, Batch_No.Click, Deduction_Per.Click, Bardan_Qty.Click, Bardan_Wt.Click, Rain_Leaf.Click, Red_Leaf.Click, Long_Leaf.Click, Add_Charges.Click, SFT_L.Click, SFT_B.Click, SFT_H.Click, SFT_LBH.Click, Carton_Wt.Click, Daily_Ref_Ticket_No.Click
        cmbControll.Text = sender.name.ToString
        txtTop.Text = Val(sender.Top)
        txtLeft.Text = Val(sender.Left)
        txtField_Width.Text = Val(sender.Width)
        txtField_Height.Text = Val(sender.Height)
    End Sub

    ''' <summary>
    ''' Resize runs the same fill, so the edit boxes track a field while its size changes; changing
    ''' Top alone, as Arrange_Blank_Space does, does not raise Resize and so does not refresh them.
    ''' </summary>
    Private Sub All_Button1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Company_Name.Resize, Company_Address.Resize, Print_Date.Resize, Ticket_No.Resize, Heading_Seprater_Line.Resize, Vehicle_No.Resize, Supplier_Name.Resize, Party_Name.Resize, Weight_Seprater_Line.Resize, Field06_Name.Resize, Field05_Name.Resize, Field03_Name.Resize, Field04_Name.Resize, Item_Name.Resize, Field02_Name.Resize, Field01_Name.Resize, Gross_Date.Resize, Gross_Weight.Resize, Tare_Weight.Resize, Tare_Date.Resize, Net_Weight.Resize, Charges.Resize, Signature_Seprater_Line.Resize, Operator_sign.Resize, Tare_Time.Resize, Gross_Time.Resize, Print_Time.Resize, PCS.Resize, User_Name.Resize, Footer_Detail.Resize, Extra4.Resize, Extra3.Resize, Extra2.Resize, Extra1.Resize, PaymentMode.Resize, Gr_Kg.Resize, Nt_Kg.Resize, Tr_Kg.Resize, Net_Wt.Resize, Tare_Wt.Resize, Gross_Wt.Resize, Deduction_Wt.Resize, Deduction_Kg.Resize, Deduction_Weight.Resize, Final_Wt.Resize, Final_Kg.Resize, Final_Weight.Resize, Amount_text.Resize, Amount.Resize, Price_Text.Resize, Price.Resize, Duplicate_Print.Click, InOut_Type.Resize, Supplier_Wt_Diffrence_Text.Resize, Supplier_Wt_Diffrence.Resize, Supplier_Wt_Text.Resize, Supplier_Wt.Resize, Reel_No.Resize, Batch_No.Resize, Deduction_Per.Resize, Bardan_Qty.Resize, Bardan_Wt.Resize, Rain_Leaf.Resize, Red_Leaf.Resize, Long_Leaf.Resize, Add_Charges.Resize, SFT_L.Resize, SFT_B.Resize, SFT_H.Resize, SFT_LBH.Resize, Carton_Wt.Resize, Daily_Ref_Ticket_No.Resize
        cmbControll.Text = sender.name.ToString
        txtTop.Text = Val(sender.Top)
        txtLeft.Text = Val(sender.Left)
        txtField_Width.Text = Val(sender.Width)
        txtField_Height.Text = Val(sender.Height)
    End Sub
    Private Sub Fill_Font_Combo()
        Dim InstalledFonts As New System.Drawing.Text.InstalledFontCollection

        Dim FontFamilies() As FontFamily = InstalledFonts.Families

        ' Add the font items to the combo box.
        Dim aFontFamily As FontFamily
        For Each aFontFamily In FontFamilies
            ' Adds the name of every installed font family, appending to any items already in
            ' cmbFont_Name.
            cmbFont_Name.Items.Add(aFontFamily.Name)
        Next
        ' Once any font is listed, sFont_Name is shown as the current font.
        If cmbFont_Name.Items.Count > 0 Then cmbFont_Name.Text = sFont_Name
    End Sub
    Private Sub Fill_Printer_Name_Combo()
        Dim sPrinter_Name As String

        ' Default is always index 0, ahead of the installed printer names in the order
        ' PrinterSettings reports them, so selecting index 0 preselects Default.
        cmbPrinter_Name.Items.Add("Default")
        For k As Integer = 0 To PrinterSettings.InstalledPrinters.Count - 1
            sPrinter_Name = PrinterSettings.InstalledPrinters(k)
            cmbPrinter_Name.Items.Add(sPrinter_Name)
        Next
        If cmbPrinter_Name.Items.Count > 0 Then
            cmbPrinter_Name.SelectedIndex = 0
        End If
    End Sub


End Class
End Namespace
