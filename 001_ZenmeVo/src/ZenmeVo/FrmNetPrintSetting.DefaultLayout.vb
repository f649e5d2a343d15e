' Resets the network print settings form to factory defaults and lays out every field of the
' ticket preview panel for the selected ticket type. Option checkboxes and text boxes are set
' first. After that, one of two fixed layouts is chosen by the ticket type combo box. Most
' positions come from a neighbour's Top, Bottom, Left or Width, so the lines must keep their
' order: a control has to be placed before anything that is measured from it. When user-defined
' fields are active, the buttons named with the btn prefix are stacked under the last row. Any
' exception is sent to ErrorLogWrite.
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
	Inherits System.Windows.Forms.Form


#Region "             Print Setting Designer Related Function             "

	''' <summary>
	''' Purpose:  Set_Default_Setting
	''' </summary>

	Private Sub Set_Default_Setting()
		' A failure at any step skips the rest of the layout. Controls moved before the error keep
		' their new positions, so a partial layout can remain on the panel.
		Try

			'   Padding_Setting
			chkActive_Paper_Line_Feed.Checked = False
			chkActive_Paper_Reverse_Feed.Checked = False
			' Numbers written to Text properties become strings through Visual Basic's implicit
			' conversion. The same applies to every numeric default below.
			txtPaper_Line_Feed.Text = 2
			txtPaper_Reverse_Feed.Text = 1

			'   Logo_Setting
			chkIs_Active_Logo.Checked = False
			chkTicket_Print_Set_TopMost.Checked = False
			chkAsk_To_User_For_Print_Another_Copy.Checked = False
			txtLogo_Path.Text = ""
			' The logo box defaults to a 100 by 75 rectangle whose top-left corner is at 10, 5.
			' These values only fill the text boxes and do not move any control here.
			txtLogo_Top.Text = 5
			txtLogo_Left.Text = 10
			txtLogo_Height.Text = 75
			txtLogo_Width.Text = 100

			'   Is_Two_Copy_In_One_Page
			chkIsTwo_Copy_In_One_Page.Checked = False
			txtNo_Of_Copy.Text = 1
			chkIs_Ticket_Cutting_Line.Checked = False
			chkIs_Manual_Weight_Indication.Checked = False
			chkPrint_Duplicate_On_RePrinting.Checked = False

			'   Printer_Name
			cmbPrinter_Name.Text = "Default"
			cmbFont_Name.Text = "Courier New"

			txtAll_Controll_Font_Size.Text = 100

			' The layout branches on the selected index. Index 1 gets a single-column layout with
			' the panel 600 high. Every other index, including no selection at all, gets the
			' two-column layout with the panel 575 high.
			If cmbTicket_Type.SelectedIndex = 1 Then
				'   Print_dc
				txtHeight.Text = 760
				' Only the panel Width and Height change the preview size. The text box receives
				' values separately.
				pnl_Report.Width = 760
				txtHeight.Text = 600
				pnl_Report.Height = 600

				Company_Name.Height = 30
				Company_Name.Top = 10
				Company_Name.Left = 15
				Company_Name.Width = 730

				Duplicate_Print.Height = 30
				Duplicate_Print.Top = 10
				' With Left 596 and Width 150, the duplicate marker ends at 746. The company name
				' spans 15 to 745 on the same top, so the marker overlaps the right end of the
				' name.
				Duplicate_Print.Left = 596
				Duplicate_Print.Width = 150

				txtHeading_size.Text = 13
				TxtValue_Size.Text = 45

				' Each block starts one pixel below the one above it. For example, the name row
				' runs from 10 to 40, so the address starts at 41, ends at 91, and the heading
				' line starts at 92.
				Company_Address.Top = Company_Name.Bottom + 1
				Company_Address.Left = Company_Name.Left
				Company_Address.Width = Company_Name.Width
				Company_Address.Height = 50

				Heading_Seprater_Line.Width = Company_Name.Width
				Heading_Seprater_Line.Top = Company_Address.Bottom + 1
				Heading_Seprater_Line.Left = Company_Name.Left

				Ticket_No.Top = Heading_Seprater_Line.Bottom + 1
				Ticket_No.Width = 275
				Ticket_No.Left = 15

				' In this layout every detail row spans the full company width and starts at the
				' same left edge, giving one column.
				Party_Name.Width = Company_Name.Width
				Supplier_Name.Width = Company_Name.Width
				Vehicle_No.Width = Company_Name.Width
				Item_Name.Width = Company_Name.Width
				Field01_Name.Width = Company_Name.Width
				Field02_Name.Width = Company_Name.Width
				Field03_Name.Width = Company_Name.Width
				Field04_Name.Width = Company_Name.Width
				Field05_Name.Width = Company_Name.Width
				Field06_Name.Width = Company_Name.Width
				PCS.Width = Company_Name.Width

				Party_Name.Left = Company_Name.Left
				Supplier_Name.Left = Company_Name.Left
				Vehicle_No.Left = Company_Name.Left
				Item_Name.Left = Company_Name.Left
				Field01_Name.Left = Company_Name.Left
				Field02_Name.Left = Company_Name.Left
				Field03_Name.Left = Company_Name.Left
				Field04_Name.Left = Company_Name.Left
				Field05_Name.Left = Company_Name.Left
				Field06_Name.Left = Company_Name.Left
				PCS.Left = Company_Name.Left

				' The stack order is Party, Supplier, Vehicle, Item, Field01 to Field03, then PCS,
				' then Field04 to Field06. Moving a row means changing both the row's own Top and
				' the Top of the row under it.
				Party_Name.Top = Ticket_No.Bottom + 1
				Supplier_Name.Top = Party_Name.Bottom + 1
				Vehicle_No.Top = Supplier_Name.Bottom + 1
				Item_Name.Top = Vehicle_No.Bottom + 1
				Field01_Name.Top = Item_Name.Bottom + 1
				Field02_Name.Top = Field01_Name.Bottom + 1
				Field03_Name.Top = Field02_Name.Bottom + 1
				PCS.Top = Field03_Name.Bottom + 1
				Field04_Name.Top = PCS.Bottom + 1
				Field05_Name.Top = Field04_Name.Bottom + 1
				Field06_Name.Top = Field05_Name.Bottom + 1

				' The weight separator sits under the last detail row. The gross, tare and net
				' rows then stack below it.
				Weight_Seprater_Line.Top = Field06_Name.Bottom + 1

				Gross_Wt.Top = Weight_Seprater_Line.Bottom + 1
				Gross_Weight.Top = Weight_Seprater_Line.Bottom + 1
				Gross_Date.Top = Weight_Seprater_Line.Bottom + 1
				Gr_Kg.Top = Weight_Seprater_Line.Bottom + 1
				Gross_Time.Top = Gross_Date.Top

				Tare_Weight.Top = Gross_Weight.Bottom + 1
				Tare_Wt.Top = Tare_Weight.Top
				Tare_Date.Top = Tare_Weight.Top
				Tare_Time.Top = Tare_Date.Top
				Tr_Kg.Top = Tare_Weight.Top

				Net_Weight.Top = Tare_Weight.Bottom + 1
				Net_Wt.Top = Net_Weight.Top
				Nt_Kg.Top = Net_Weight.Top

				' Batch, reel, in/out type, payment mode and charges all share the net-weight row
				' and are told apart only by their Left values.
				Batch_No.Top = Net_Weight.Top
				Reel_No.Top = Net_Weight.Top

				InOut_Type.Top = Net_Weight.Top
				PaymentMode.Top = Net_Weight.Top
				Charges.Top = Net_Weight.Top


				Gross_Wt.Left = Ticket_No.Left
				Tare_Wt.Left = Gross_Wt.Left
				Net_Wt.Left = Gross_Wt.Left
				' Weight columns work out as follows: the label starts at 15 and is 125 wide, the
				' value starts at 15 + 125 + 1 = 141 and is 150 wide, and the unit starts at 141 +
				' 150 + 3 = 294.
				Gross_Wt.Width = 125
				Tare_Wt.Width = Gross_Wt.Width
				Net_Wt.Width = Gross_Wt.Width

				Gross_Weight.Width = 150
				Tare_Weight.Width = Gross_Weight.Width
				Net_Weight.Width = Gross_Weight.Width
				Gross_Weight.Left = Gross_Wt.Left + Gross_Wt.Width + 1
				Tare_Weight.Left = Gross_Weight.Left
				Net_Weight.Left = Gross_Weight.Left

				Print_Date.Width = 240
				Gross_Date.Width = Print_Date.Width
				Tare_Date.Width = Print_Date.Width
				Print_Time.Width = 145
				Gross_Time.Width = Print_Time.Width
				Tare_Time.Width = Print_Time.Width
				InOut_Type.Width = Print_Time.Width
				' Print date and time share the ticket-number row. Their Left values, 350 and 600,
				' also set the date and time columns of the gross and tare rows.
				Print_Date.Top = Ticket_No.Top
				Print_Time.Top = Ticket_No.Top

				Print_Date.Left = 350
				Print_Time.Left = 600
				Batch_No.Left = Print_Date.Left
				' The reel number starts 43 pixels left of the time column, at 557.
				Reel_No.Left = Print_Time.Left - 43
				Gross_Date.Left = Print_Date.Left
				Tare_Date.Left = Print_Date.Left
				Gross_Time.Left = Print_Time.Left
				Tare_Time.Left = Print_Time.Left
				InOut_Type.Left = Print_Time.Left


				Charges.Width = Print_Date.Width
				PaymentMode.Width = Print_Time.Width
				' Charges reuses the date column at 350 and payment mode reuses the time column at
				' 600.
				Charges.Left = Tare_Date.Left
				PaymentMode.Left = Print_Time.Left
				Gr_Kg.Left = Gross_Weight.Left + Gross_Weight.Width + 3
				Tr_Kg.Left = Tare_Weight.Left + Tare_Weight.Width + 3
				Nt_Kg.Left = Net_Weight.Left + Net_Weight.Width + 3

				' The signature line and everything after it hang from the net-weight row.
				' Operator_sign keeps its existing Left, and that Left anchors the whole
				' right-hand column of the footer blocks.
				Signature_Seprater_Line.Top = Net_Weight.Bottom + 1
				Operator_sign.Top = Signature_Seprater_Line.Bottom + 1
				User_Name.Top = Signature_Seprater_Line.Bottom + 1
				User_Name.Left = Net_Wt.Left

				Footer_Detail.Width = Company_Name.Width
				Footer_Detail.Top = User_Name.Bottom + 1
				Footer_Detail.Left = Net_Wt.Left

				Extra1.Width = Gross_Weight.Width
				Extra2.Width = Gross_Weight.Width
				Extra3.Width = Gross_Weight.Width
				Extra4.Width = Gross_Weight.Width
				' The four extra fields share one row under the footer. Two sit from the net
				' label's left edge, 2 pixels apart, and two sit from Operator_sign's left edge.
				Extra1.Top = Footer_Detail.Bottom + 1
				Extra2.Top = Footer_Detail.Bottom + 1
				Extra3.Top = Footer_Detail.Bottom + 1
				Extra4.Top = Footer_Detail.Bottom + 1
				Extra1.Left = Net_Wt.Left
				Extra2.Left = Extra1.Left + Extra1.Width + 2
				Extra3.Left = Operator_sign.Left
				Extra4.Left = Extra3.Left + Extra3.Width + 2

				' Deduction and final weight rows start 2 pixels below the footer, with a 2-pixel
				' gap between label and value and 3 pixels before the unit.
				Deduction_Wt.Top = Footer_Detail.Bottom + 2
				Deduction_Weight.Top = Footer_Detail.Bottom + 2
				Deduction_Kg.Top = Footer_Detail.Bottom + 2
				Final_Wt.Top = Footer_Detail.Bottom + 2
				Final_Weight.Top = Footer_Detail.Bottom + 2
				Final_Kg.Top = Footer_Detail.Bottom + 2
				' Deduction_Per goes one row under the deduction unit. Its Left works out to 167 +
				' 130 + 3 = 300, because the price value starts at 15 + 150 + 2 = 167, so it lines
				' up with Deduction_Kg at 300.
				Deduction_Per.Top = Deduction_Kg.Bottom + 2

				Deduction_Wt.Width = 150
				Deduction_Weight.Width = 130
				Final_Wt.Width = 150
				Final_Weight.Width = 130
				Deduction_Per.Width = 60

				Deduction_Wt.Left = Gross_Wt.Left
				Deduction_Weight.Left = Deduction_Wt.Left + Deduction_Wt.Width + 2
				Deduction_Kg.Left = Deduction_Weight.Left + Deduction_Weight.Width + 3
				Final_Wt.Left = Operator_sign.Left
				Final_Weight.Left = Final_Wt.Left + Final_Wt.Width + 2
				Final_Kg.Left = Final_Weight.Left + Final_Weight.Width + 3


				' Bardan quantity and weight stack under the final-weight unit on the right. The
				' price and amount row instead hangs from the deduction label on the left.
				Bardan_Qty.Top = Final_Kg.Bottom + 2
				Bardan_Wt.Top = Bardan_Qty.Bottom + 2
				Price_Text.Top = Deduction_Wt.Bottom + 2
				Price.Top = Deduction_Wt.Bottom + 2
				Amount_text.Top = Deduction_Wt.Bottom + 2
				Amount.Top = Deduction_Wt.Bottom + 2

				Price_Text.Width = 150
				Price.Width = 130
				Amount_text.Width = 150
				Amount.Width = 130
				Price_Text.Left = Gross_Wt.Left
				Price.Left = Price_Text.Left + Price_Text.Width + 2
				Deduction_Per.Left = Price.Width + Price.Left + 3
				Amount_text.Left = Operator_sign.Left
				Amount.Left = Amount_text.Left + Amount_text.Width + 2

				' The supplier weight row follows the price row. Its left and right pairs use the
				' same 150 and 130 widths as the rows above.
				Supplier_Wt_Text.Top = Price_Text.Bottom + 2
				Supplier_Wt.Top = Price_Text.Bottom + 2
				Supplier_Wt_Diffrence_Text.Top = Price_Text.Bottom + 2
				Supplier_Wt_Diffrence.Top = Price_Text.Bottom + 2
				Supplier_Wt_Text.Width = 150
				Supplier_Wt.Width = 130
				Supplier_Wt_Diffrence_Text.Width = 150
				Supplier_Wt_Diffrence.Width = 130
				Supplier_Wt_Text.Left = Gross_Wt.Left
				Supplier_Wt.Left = Supplier_Wt_Text.Left + Supplier_Wt_Text.Width + 2
				Supplier_Wt_Diffrence_Text.Left = Operator_sign.Left
				Supplier_Wt_Diffrence.Left = Supplier_Wt_Diffrence_Text.Left + Supplier_Wt_Diffrence_Text.Width + 2

				' Each leaf and charge control is placed from its left neighbour's Right plus 2,
				' using that neighbour's existing Width. Rain and red leaf hang from the
				' supplier-weight label, while long leaf and added charges hang from the
				' supplier-weight value.
				Rain_Leaf.Left = Supplier_Wt_Text.Left
				Rain_Leaf.Top = Supplier_Wt_Text.Bottom + 2
				Red_Leaf.Left = Rain_Leaf.Left + Rain_Leaf.Width + 2
				Red_Leaf.Top = Supplier_Wt_Text.Bottom + 2
				Long_Leaf.Left = Red_Leaf.Left + Red_Leaf.Width + 2
				Long_Leaf.Top = Supplier_Wt.Bottom + 2
				Add_Charges.Left = Long_Leaf.Left + Long_Leaf.Width + 2
				Add_Charges.Top = Supplier_Wt.Bottom + 2

				' The SFT dimension controls and the carton weight form one chain to the right,
				' starting at the supplier-difference label. Carton_Wt.Bottom is where the
				' user-defined field stack begins.
				SFT_L.Left = Supplier_Wt_Diffrence_Text.Left
				SFT_L.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_B.Left = SFT_L.Left + SFT_L.Width + 2
				SFT_B.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_H.Left = SFT_B.Left + SFT_B.Width + 2
				SFT_H.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_LBH.Left = SFT_H.Left + SFT_H.Width + 2
				SFT_LBH.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				Carton_Wt.Left = SFT_LBH.Left + SFT_LBH.Width + 2
				Carton_Wt.Top = SFT_LBH.Top

			Else
				'   Print_dc
				txtHeight.Text = 760
				pnl_Report.Width = 760
				txtHeight.Text = 575
				pnl_Report.Height = 575

				' The other ticket types use a 575-high panel, start the heading at 18 instead of
				' 10, and split the details into two columns.
				Company_Name.Height = 30
				Company_Address.Height = 50
				Company_Name.Top = 18
				Company_Name.Left = 15
				Company_Name.Width = 730

				Duplicate_Print.Height = 30
				Duplicate_Print.Top = 18
				Duplicate_Print.Left = 595
				Duplicate_Print.Width = 150

				txtHeading_size.Text = 13
				TxtValue_Size.Text = 22

				Company_Address.Top = Company_Name.Bottom + 1
				Company_Address.Left = Company_Name.Left
				Company_Address.Width = Company_Name.Width

				Signature_Seprater_Line.Width = Company_Name.Width
				Weight_Seprater_Line.Width = Company_Name.Width

				Heading_Seprater_Line.Width = Company_Name.Width
				Heading_Seprater_Line.Top = Company_Address.Bottom + 1
				Heading_Seprater_Line.Left = Company_Name.Left

				Ticket_No.Width = 275
				Ticket_No.Left = 15
				Ticket_No.Top = Heading_Seprater_Line.Bottom + 1

				' Both detail columns are 360 wide. Widths must be set before Lefts, because the
				' right column's Left is read from Party_Name.Right.
				Party_Name.Width = 360
				Party_Name.Width = Party_Name.Width
				Vehicle_No.Width = Party_Name.Width
				Field01_Name.Width = Party_Name.Width
				Field02_Name.Width = Party_Name.Width
				Field03_Name.Width = Party_Name.Width
				PCS.Width = Party_Name.Width
				Supplier_Name.Width = 360
				Item_Name.Width = Supplier_Name.Width
				Field04_Name.Width = Supplier_Name.Width
				Field05_Name.Width = Supplier_Name.Width
				Field06_Name.Width = Supplier_Name.Width

				Gross_Weight.Width = Ticket_No.Width
				Tare_Weight.Width = Ticket_No.Width
				Net_Weight.Width = Ticket_No.Width

				Party_Name.Left = Company_Name.Left
				Vehicle_No.Left = Company_Name.Left
				Field01_Name.Left = Company_Name.Left
				Field02_Name.Left = Company_Name.Left
				Field03_Name.Left = Company_Name.Left
				PCS.Left = Company_Name.Left

				' The left column ends at 15 + 360 = 375, so the right column starts at 385,
				' leaving a 10-pixel gap.
				Supplier_Name.Left = Party_Name.Right + 10
				Item_Name.Left = Supplier_Name.Left
				Field04_Name.Left = Supplier_Name.Left
				Field05_Name.Left = Supplier_Name.Left
				Field06_Name.Left = Supplier_Name.Left

				Party_Name.Top = Ticket_No.Bottom + 1
				Vehicle_No.Top = Party_Name.Bottom + 1
				Field01_Name.Top = Vehicle_No.Bottom + 1
				Field02_Name.Top = Field01_Name.Bottom + 1
				Field03_Name.Top = Field02_Name.Bottom + 1
				PCS.Top = Field03_Name.Bottom + 1

				' The right column starts just under the print-date row, not under the ticket
				' number. It runs from Supplier_Name down to Charges.
				Print_Date.Top = Ticket_No.Top
				Supplier_Name.Top = Print_Date.Bottom + 1
				Item_Name.Top = Supplier_Name.Bottom + 1
				Field04_Name.Top = Item_Name.Bottom + 1
				Field05_Name.Top = Field04_Name.Bottom + 1
				Field06_Name.Top = Field05_Name.Bottom + 1
				Charges.Top = Field06_Name.Bottom + 1

				' The weight block starts under Charges, the last row of the right column,
				' regardless of where the left column ends.
				Weight_Seprater_Line.Top = Charges.Bottom + 1
				Gross_Weight.Top = Weight_Seprater_Line.Bottom + 1
				Gross_Wt.Top = Gross_Weight.Top
				Gr_Kg.Top = Gross_Weight.Top
				Gross_Date.Top = Gross_Weight.Top
				Gross_Time.Top = Gross_Date.Top

				Tare_Weight.Top = Gross_Weight.Bottom + 1
				Tr_Kg.Top = Tare_Weight.Top
				Tare_Wt.Top = Tare_Weight.Top
				Tare_Date.Top = Tare_Weight.Top
				Tare_Time.Top = Tare_Date.Top

				Net_Weight.Top = Tare_Weight.Bottom + 1
				Net_Wt.Top = Net_Weight.Top
				Nt_Kg.Top = Net_Weight.Top
				Batch_No.Top = Net_Weight.Top
				Reel_No.Top = Net_Weight.Top

				InOut_Type.Top = Net_Weight.Top
				' The label, value and unit columns repeat the other layout's arithmetic.
				' Gross_Wt.Left is not set in this branch, so the value columns and every block
				' aligned to the label take its existing position.
				Gross_Wt.Width = 125
				Tare_Wt.Width = Gross_Wt.Width
				Net_Wt.Width = Gross_Wt.Width

				Gross_Weight.Width = 150
				Tare_Weight.Width = Gross_Weight.Width
				Net_Weight.Width = Gross_Weight.Width
				Gross_Weight.Left = Gross_Wt.Left + Gross_Wt.Width + 1
				Tare_Weight.Left = Gross_Weight.Left
				Net_Weight.Left = Gross_Weight.Left

				Print_Date.Width = 240
				Gross_Date.Width = Print_Date.Width
				Tare_Date.Width = Print_Date.Width
				Print_Time.Width = 145
				Gross_Time.Width = Print_Time.Width
				Tare_Time.Width = Print_Time.Width
				InOut_Type.Width = Print_Time.Width
				' Charges is shortened so that it ends where payment mode starts: 360 - 145 = 215
				' wide from Left 385 gives a right edge of 600, which is payment mode's Left.
				Charges.Width = Supplier_Name.Width - Gross_Time.Width
				PaymentMode.Width = Gross_Time.Width

				Print_Time.Top = Ticket_No.Top

				Print_Date.Left = 350
				Print_Time.Left = 600
				Gr_Kg.Left = Gross_Weight.Left + Gross_Weight.Width + 3
				Gross_Date.Left = Print_Date.Left
				Gross_Time.Left = Print_Time.Left
				Tr_Kg.Left = Tare_Weight.Left + Tare_Weight.Width + 3
				Tare_Date.Left = Print_Date.Left
				Tare_Time.Left = Print_Time.Left
				Nt_Kg.Left = Net_Weight.Left + Net_Weight.Width + 3
				InOut_Type.Left = Print_Time.Left
				' Batch sits in the date column at 350 and the reel number follows 5 pixels after
				' the batch field's right edge.
				Batch_No.Left = Tare_Date.Left
				Reel_No.Left = Batch_No.Right + 5


				Charges.Left = Supplier_Name.Left
				PaymentMode.Left = Gross_Time.Left
				' Payment mode shares the charges row at the top of the weight block, not the
				' net-weight row as in the other layout.
				PaymentMode.Top = Charges.Top

				' The signature line is measured from the net label here, not from the net value
				' as in the other layout.
				Signature_Seprater_Line.Top = Net_Wt.Bottom + 1
				Operator_sign.Top = Signature_Seprater_Line.Bottom + 1
				User_Name.Top = Signature_Seprater_Line.Bottom + 1
				User_Name.Left = Net_Wt.Left

				Footer_Detail.Width = Company_Name.Width
				Footer_Detail.Top = User_Name.Bottom + 1
				Footer_Detail.Left = Net_Wt.Left

				' From the footer downward, this branch repeats the other layout's arithmetic
				' exactly, so a spacing change down here has to be made in both branches.
				Extra1.Width = Gross_Weight.Width
				Extra2.Width = Gross_Weight.Width
				Extra3.Width = Gross_Weight.Width
				Extra4.Width = Gross_Weight.Width

				Extra1.Top = Footer_Detail.Bottom + 1
				Extra2.Top = Footer_Detail.Bottom + 1
				Extra3.Top = Footer_Detail.Bottom + 1
				Extra4.Top = Footer_Detail.Bottom + 1

				Extra1.Left = Net_Wt.Left
				Extra2.Left = Extra1.Left + Extra1.Width + 2
				Extra3.Left = Operator_sign.Left
				Extra4.Left = Extra3.Left + Extra3.Width + 2

				Deduction_Wt.Top = Footer_Detail.Bottom + 2
				Deduction_Weight.Top = Footer_Detail.Bottom + 2
				Deduction_Kg.Top = Footer_Detail.Bottom + 2
				Final_Wt.Top = Footer_Detail.Bottom + 2
				Final_Weight.Top = Footer_Detail.Bottom + 2
				Final_Kg.Top = Footer_Detail.Bottom + 2
				Deduction_Per.Top = Deduction_Kg.Bottom + 2

				Deduction_Wt.Width = 150
				Deduction_Weight.Width = 130
				Final_Wt.Width = 150
				Final_Weight.Width = 130
				Deduction_Per.Width = 60

				Deduction_Wt.Left = Gross_Wt.Left
				Deduction_Weight.Left = Deduction_Wt.Left + Deduction_Wt.Width + 2
				Deduction_Kg.Left = Deduction_Weight.Left + Deduction_Weight.Width + 3
				Final_Wt.Left = Operator_sign.Left
				Final_Weight.Left = Final_Wt.Left + Final_Wt.Width + 2
				Final_Kg.Left = Final_Weight.Left + Final_Weight.Width + 3

				' Bardan stacks under the final unit, while price and amount follow the deduction
				' label, matching the single-column layout.
				Bardan_Qty.Top = Final_Kg.Bottom + 2
				Bardan_Wt.Top = Bardan_Qty.Bottom + 2
				Price_Text.Top = Deduction_Wt.Bottom + 2
				Price.Top = Deduction_Wt.Bottom + 2
				Amount_text.Top = Deduction_Wt.Bottom + 2
				Amount.Top = Deduction_Wt.Bottom + 2

				Price_Text.Width = 150
				Price.Width = 130
				Amount_text.Width = 150
				Amount.Width = 130
				Price_Text.Left = Gross_Wt.Left
				Price.Left = Price_Text.Left + Price_Text.Width + 2
				Deduction_Per.Left = Price.Width + Price.Left + 3
				Amount_text.Left = Operator_sign.Left
				Amount.Left = Amount_text.Left + Amount_text.Width + 2

				' The supplier weight and difference rows use the same 150 and 130 widths and
				' 2-pixel gaps as above.
				Supplier_Wt_Text.Top = Price_Text.Bottom + 2
				Supplier_Wt.Top = Price_Text.Bottom + 2
				Supplier_Wt_Diffrence_Text.Top = Price_Text.Bottom + 2
				Supplier_Wt_Diffrence.Top = Price_Text.Bottom + 2
				Supplier_Wt_Text.Width = 150
				Supplier_Wt.Width = 130
				Supplier_Wt_Diffrence_Text.Width = 150
				Supplier_Wt_Diffrence.Width = 130
				Supplier_Wt_Text.Left = Gross_Wt.Left
				Supplier_Wt.Left = Supplier_Wt_Text.Left + Supplier_Wt_Text.Width + 2
				Supplier_Wt_Diffrence_Text.Left = Operator_sign.Left
				Supplier_Wt_Diffrence.Left = Supplier_Wt_Diffrence_Text.Left + Supplier_Wt_Diffrence_Text.Width + 2


				' Leaf and charge controls chain rightward, each from its left neighbour's
				' existing Width plus 2.
				Rain_Leaf.Left = Supplier_Wt_Text.Left
				Rain_Leaf.Top = Supplier_Wt_Text.Bottom + 2
				Red_Leaf.Left = Rain_Leaf.Left + Rain_Leaf.Width + 2
				Red_Leaf.Top = Supplier_Wt_Text.Bottom + 2
				Long_Leaf.Left = Red_Leaf.Left + Red_Leaf.Width + 2
				Long_Leaf.Top = Supplier_Wt.Bottom + 2
				Add_Charges.Left = Long_Leaf.Left + Long_Leaf.Width + 2
				Add_Charges.Top = Supplier_Wt.Bottom + 2

				' The SFT chain and carton weight mirror the other layout. Carton_Wt.Bottom again
				' marks the start of the user-defined fields.
				SFT_L.Left = Supplier_Wt_Diffrence_Text.Left
				SFT_L.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_B.Left = SFT_L.Left + SFT_L.Width + 2
				SFT_B.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_H.Left = SFT_B.Left + SFT_B.Width + 2
				SFT_H.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				SFT_LBH.Left = SFT_H.Left + SFT_H.Width + 2
				SFT_LBH.Top = Supplier_Wt_Diffrence_Text.Bottom + 2
				Carton_Wt.Left = SFT_LBH.Left + SFT_LBH.Width + 2
				Carton_Wt.Top = SFT_LBH.Top

			End If
			' When user-defined fields are off, the btn-prefixed controls are left wherever they
			' already are.
			If blnActive_UDF_Field Then
				' The user-defined buttons stack 2 pixels apart, starting 2 pixels under the
				' carton weight. For example, with Carton_Wt.Bottom at 500 and buttons 20 high,
				' they land at 502, 524 and 546.
				Dim intY As Integer = Carton_Wt.Bottom + 2
				For Each ctrl As Control In pnl_Report.Controls
					' The prefix match is ordinal, so it is case-sensitive. Controls are taken in
					' the panel's collection order, and a panel with no btn-prefixed control
					' changes nothing.
					If ctrl.Name.StartsWith("btn", StringComparison.Ordinal) Then
						ctrl.Left = 15
						ctrl.Width = 360
						ctrl.Top = intY
						intY = intY + 2 + ctrl.Height
					End If
				Next
			End If

		Catch ex As Exception
			' The log entry carries the current method's name, the form name and the exception's
			' message and source. The exception is not rethrown, so the caller goes on with
			' whatever layout was applied.
			ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
		End Try
	End Sub


#End Region

End Class
End Namespace
