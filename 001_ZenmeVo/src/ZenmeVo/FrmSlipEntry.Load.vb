' Prepares the slip entry form when it loads. It first runs licence, dongle, dealer-interval and
' PC registration checks; when one fails, it disables the entry panels and returns early, so none
' of the layout code below runs. When the checks pass, it loads saved settings and stacks the
' optional feature panels beneath the weight panel in a fixed order. It then either sizes the
' window for CCTV or hides the camera controls, and applies language, font and PDF path setup. Its
' behaviour is driven by shared flags and values from the imported modules, which are read here
' but set elsewhere.
Imports UsrRegister.ModGen_Fun
Imports UsrRegister.ModVariable
Imports UsrRegister.clsConnection
Imports UsrRegister.ModErrorHand
Imports System.Windows.Forms
Imports UsrRegister
Imports UserControlLibrery

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    Private Sub FrmSlipEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Licence type 2 checks for the dongle here and is exempt from the ticket-count
            ' verification further down.
            If ModLicense.iLicense_Type = 2 Then Call ModLicense.Check_Dongle_Connected()
            If Check_Validity() = True Then Application.Exit()

            If iCCTV_Connectivity_Type = CCTV_Connectivity_Type.RTSP Then
                ' For RTSP cameras, the VLC path is resolved before the VLC control is obtained.
                sRTSP_VLC_Path = Get_RTSP_VLC_Path()
                Get_VLC_Control()
            End If

            If blnActive_Time_Interval = True Then
                If Check_Dealer_Interval() Then
                    ' Disabling the panels leaves the form open but unusable, and Exit Sub skips
                    ' all settings and layout work below.
                    pnl_Field.Enabled = False : pnl_First_Second.Enabled = False : pnlFooter.Enabled = False : pnl_Date.Enabled = False : pnl_Weight.Enabled = False : pnl_Weight.Enabled = False : pnlAutoManual.Enabled = False
                    Exit Sub
                End If
            End If

            ' The current time becomes an HHmm number, so 09:05 gives 905, which is compared with
            ' the work start and end times held in the same form (for example 900 to 1800).
            ' Outside this window, every licence and client check in this block is skipped.
            If Val(Now.ToString("HHmm")) >= iWork_Start_Time And Val(Now.ToString("HHmm")) <= iWork_End_Time Then
                If ModLicense.iLicense_Type <> 2 Then
                    ' The numeric value returned by GetMaxCode for Ticket_No on View_Slip_ALL
                    ' decides whether verification applies; below 100 neither check below runs.
                    Dim iMaxEntry As Integer = Val(GetMaxCode("Ticket_No", "View_Slip_ALL", "", 3, "0"))

                    If iMaxEntry >= 100 Then
                        Dim obj As New clsVerify_Lic()

                        ' A failed licence verification writes the reason to lblInstruction and
                        ' locks the form without a message box, unlike the two checks that follow.
                        If obj.Verify_Lic_Main = False Then
                            lblInstruction.Text = "You Weighbridge License is Not Verify."
                            pnl_Field.Enabled = False : pnl_First_Second.Enabled = False : pnlFooter.Enabled = False : pnl_Date.Enabled = False : pnl_Weight.Enabled = False : pnl_Weight.Enabled = False : pnlAutoManual.Enabled = False
                            Exit Sub
                        End If
                        obj = Nothing
                    End If

                    ' This second check runs only after licence verification has passed, and
                    ' confirms that this PC's name, MAC and IP are registered.
                    If iMaxEntry >= 100 Then
                        Dim obj As New FrmVerify_Lic
                        If obj.Verify_Client_Detail(PC_Name, PC_Mac_ID, PC_IP_Add, True) = False Then
                            pnl_Field.Enabled = False : pnl_First_Second.Enabled = False : pnlFooter.Enabled = False : pnl_Date.Enabled = False : pnl_Weight.Enabled = False : pnl_Weight.Enabled = False : pnlAutoManual.Enabled = False
                            lblInstruction.Text = "This PC is Not Registered As A Weighbridge, Please Contact To Vendor."
                            MsgBox(lblInstruction.Text)
                            obj = Nothing
                            Exit Sub
                        End If
                        obj = Nothing
                    End If
                End If

                If ModLicense.iLicense_Type = 3 Then
                    Dim obj As New FrmVerify_Lic
                    Dim iMaxClient As Integer = obj.Get_No_Of_Client()

                    ' Licence type 3 is locked when the client count from FrmVerify_Lic exceeds
                    ' sNo_Of_Lic; equal counts are still allowed.
                    If iMaxClient > sNo_Of_Lic Then
                        lblInstruction.Text = "You Weighbridge License No Of License Is Exceed, Please Contact Vendor."
                        MsgBox(lblInstruction.Text)
                        pnl_Field.Enabled = False : pnl_First_Second.Enabled = False : pnlFooter.Enabled = False : pnl_Date.Enabled = False : pnl_Weight.Enabled = False : pnl_Weight.Enabled = False : pnlAutoManual.Enabled = False
                        obj = Nothing
                        Exit Sub
                    End If
                    obj = Nothing
                End If
            End If

            ' Settings load only after every check has passed.
            Call Get_Form_Load_Setting()
            If GetSettingValues("Connect_Comport_Automatic_With_Form_Opening", 0) = 1 Then chkConnetComport.Checked = True

            ' iTop is the running bottom edge used to stack optional panels below the weight
            ' panel. For example, with pnl_Weight.Bottom at 300, iTop is 302, the first visible
            ' panel gets Top 304, and if it is 40 high iTop becomes 346.
            Dim iTop As Integer = pnl_Weight.Bottom + 2 : pnlAmount.Visible = False : pnl_Bardan_deduction.Visible = False
            If blnActive_Bardan_Weight_Deduction_Facility = True Then
                pnl_Bardan_deduction.Visible = True
                pnl_Bardan_deduction.Top = iTop + 2
                iTop = pnl_Bardan_deduction.Bottom + 2
                If blnActive_Per_For_Bardan_Weight_Deduction_Facility Then
                    txtDeduction_Per.Visible = True
                    txtDeduction_Per.Left = txtFinal_Weight_After_Deduction.Left
                    txtDeduction_Wt.Left = txtDeduction_Per.Left + txtDeduction_Per.Width + 5
                    If iDed_Default_Per > 0 Then txtDeduction_Per.Text = iDed_Default_Per
                End If
                lblBardan_Qty.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
                lblBardan_Wt.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
                txtBardan_Qty.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
                txtBardan_Wt.Visible = blnActive_Bardan_Qty_Per_Bardan_Wt
                txtDeduction_Wt.iFormat = sDed_Wt_Format
            End If

            If blnActive_LxBxH_SFT_Calculation Then
                pnlLBH_SFT.Visible = True
                pnlLBH_SFT.Top = iTop + 2
                iTop = pnlLBH_SFT.Bottom + 2
            End If

            If blnActive_Generate_Ticket_Referance_No Then
                pnlDaily_Ref_Ticket_No.Visible = True
                pnlDaily_Ref_Ticket_No.Top = iTop + 2
                iTop = pnlDaily_Ref_Ticket_No.Bottom + 2
            End If

            If blnActive_Price_And_Amount_Facility Then
                pnlAmount.Visible = True
                pnlAmount.Top = iTop + 2
                iTop = pnlAmount.Bottom + 2
            End If

            If blnActive_No_Of_Bag_And_Average_Weight_Facility Then
                ' The bag facility reuses pnlAmount, relabelling its two captions for bag count
                ' and average weight.
                lblPrice.Text = "No. Of Bag : "
                lblAmount.Text = "Avg Weight : "
                pnlAmount.Visible = True
                pnlAmount.Top = iTop + 2
                iTop = pnlAmount.Bottom + 2
            End If

            If blnActive_Supplier_Wt_Facility = True Then
                pnlSupplier_Wt_Deduction.Visible = True
                pnlSupplier_Wt_Deduction.Top = iTop + 2
                iTop = pnlSupplier_Wt_Deduction.Bottom + 2
            End If

            If blnActive_Tea_Leaf_Deduction_Rain_Red_Long = True Then
                Pnl_Rain_Red_Long.Visible = True
            End If

            If blnActive_Add_Other_Charges_In_Amount Then
                txtAdd_Charge.Visible = True
            End If

            If blnActive_Carton_Weight_Deduction_Facility = True Then
                ' The tare box is resized so the carton weight box fits beside it.
                txtTareWt.Size = New Size(87, 34)
                txtCarton_Wt.Visible = True
            End If

            ' The date panel sits directly at iTop without the extra 2 pixels, and the
            ' first/second panel follows 4 pixels below it.
            pnl_Date.Top = iTop
            iTop = pnl_Date.Bottom + 4
            pnl_First_Second.Top = iTop

            If UsrRegister.ModVariable.Is_CCTV_Enable = True Then
                Me.Width = 857

                ' The window is capped at 1340 pixels; on a 1280-pixel screen it becomes 1260
                ' wide.
                If Val(Screen.PrimaryScreen.Bounds.Width) > 1340 Then
                    Me.Width = 1340
                Else
                    Me.Width = Val(Screen.PrimaryScreen.Bounds.Width) - 20
                End If

                ' Centres the window horizontally; a 1366-pixel screen with a 1340-pixel window
                ' gives Left 13.
                Me.Left = (Val(Screen.PrimaryScreen.Bounds.Width) - Val(Me.Width)) / 2
                Me.Top = 10
            Else
                lblCCTV_Heading.Visible = False
                Pic_Prev1.Visible = False
                Pic_Img1.Visible = False
                Pic_Prev2.Visible = False
                Pic_Img2.Visible = False
                Pic_Prev3.Visible = False
                Pic_Img3.Visible = False
                Pic_Prev4.Visible = False
                Pic_Img4.Visible = False
                btn4_view.Visible = False
                btnCapture.Visible = False
            End If

            ' Literals are replaced only for non-English languages.
            If ModLanguage.iLanguage_Type <> ModLanguage.Language_Type.English Then ModLanguage.get_Literals(Me, True, "0")

            lblMainWeigh.Font = New Font("DS-Digital", 60, FontStyle.Bold)

            If blnActive_Ticket_Export_In_PDF = True Then Call Check_PDF_File_Path()
        Catch ex As Exception
            ' Any exception is logged with this method's and this form's names, leaving the form
            ' in whatever state it had reached.
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.Information, True)
        End Try
    End Sub
End Class
End Namespace
