' Builds the heading text shown above an analysis report and fills the tree the user picks reports
' from. Create_TreeView first rewrites the shared report-name values with the configured party,
' supplier, item and vehicle labels, then adds nodes whose key and text equal those names.
' Selecting a node copies its text into sReportName, and GetMainHrading, GetSubHrading and
' Get_Report_Col_Name compare it against the same names to choose headings and column labels. The
' heading functions read the filter controls directly, treating "ALL" in a combo as no filter.
' Most methods log caught exceptions through ModErrorHand.ErrorLogWrite.
Imports ZenmeVo.ModVariable
Imports ZenmeVo.ModFunction
Imports ZenmeVo.ModMaster
Imports UsrRegister
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    Private Function GetMainHrading() As String
        ' Seeding the return value with the bare report name means an exception before the final
        ' assignment still yields a usable heading with no filter text.
        GetMainHrading = sReportName
        Try
            Dim TmpString As String = ""

            ' Only these register, summary and audit reports list their active filters; any other
            ' report falls through to the report-specific blocks below.
            If sReportName = Rep_Slip_Register Or sReportName = Rep_Slip_Register_Cus Or sReportName = Rep_Supplier_Wise_Summary _
                Or sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Or sReportName = Rep_Audit_Deleted_Reprots _
                Or sReportName = Rep_Audit_Edited_Reprots Or sReportName = Rep_Vehicle_No_Wise_Summary Or sReportName = Rep_Item_Party_Wise_Summary _
                Or sReportName = Rep_Weight_Summary_Report Then

                If (DtpFrom.Checked = True) Then

                    ' The date segment uses the date-type combo text as its prefix and both
                    ' pickers' dates, but only when the From picker's checkbox is ticked; the To
                    ' picker's own checked state is not consulted.
                    TmpString = cmbDate_type.Text & " From Date:- " & Format(DtpFrom.Value, ModVariable.DateFormatShow) & " To " & Format(DtpToDate.Value, ModVariable.DateFormatShow)
                End If

                If (DtpFrom_Time.Checked = True) Then

                    ' Every segment after this uses the same join: an empty TmpString gets no
                    ' separator, otherwise " | " is appended first. Here the literal itself starts
                    ' with a space, so a time-only filter begins " From Time".
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & " From Time : " & Format(DtpFrom_Time.Value, "HH:mm") & " To " & Format(DtpTo_time.Value, "HH:mm")
                End If

                If cmbParty_Name.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sParty_Text & "- " & cmbParty_Name.Text
                End If

                If cmbSupplier.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sSupplier_Text & "- " & cmbSupplier.Text
                End If

                If cmbItem_Name.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sItem_Text & "- " & cmbItem_Name.Text
                End If

                If cmbVehicleName.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sVehicle_Text & "- " & cmbVehicleName.Text
                End If

                If cmb_Field01_Name.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sField01_Text & "- " & cmb_Field01_Name.Text
                End If

                If cmb_Field02_Name.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sField02_Text & "- " & cmb_Field02_Name.Text
                End If

                If cmb_Field03_Name.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & sField03_Text & "- " & cmb_Field03_Name.Text
                End If

                If cmbUserName.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & "User:- " & cmbUserName.Text
                End If

                If cmb_Ticket_Status.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & "Status :- " & cmb_Ticket_Status.Text
                End If

                If cmbWB_Type.Text <> "ALL" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & "WB :- " & cmbWB_Type.Text
                End If

                ' A slip range is shown only when both ends are filled; a single bound adds
                ' nothing to the heading.
                If txtFromSlipNo.Text <> "" And txtToSlipNo.Text <> "" Then
                    TmpString = IIf(TmpString = "", "", TmpString & " | ") & "Ticket_No:-  " & txtFromSlipNo.Text & " To " & txtToSlipNo.Text
                End If

                ' The InOut filter is reported only while the InOut entry facility is active,
                ' since otherwise its combo value is not shown as a filter.
                If blnActive_InOut_Entry_Facility Then
                    If cmbInOut_Type.Text <> "ALL" Then
                        TmpString = IIf(TmpString = "", "", TmpString & " | ") & "InOut Type :- " & cmbInOut_Type.Text
                    End If
                End If

            End If

            ' The payment-mode filter is appended after the general list, so for the party-wise
            ' summary it appears last, and only when payment mode is enabled.
            If sReportName = Rep_Party_Wise_Summary Then
                If IsDisable_Payment_Mode = False Then
                    If cmbPayment_Mode.Text <> "ALL" Then
                        TmpString = IIf(TmpString = "", "", TmpString & " | ") & "Payment Mode :- " & cmbPayment_Mode.Text
                    End If
                End If
            End If

            If sReportName = Rep_Item_Master Then
                If cmbItem_Name.Text <> "ALL" Then
                    ' This assigns rather than appends; the item master is not in the first report
                    ' list, so TmpString is still empty here and nothing is lost.
                    TmpString = sItem_Text & "- " & cmbItem_Name.Text
                End If
            End If
            ' Example: report "Slip Register" with only party "ABC" chosen gives TmpString "<party
            ' label>- ABC", and the returned heading becomes "Slip Register   [Filter:- <party
            ' label>- ABC ] ".
            If TmpString <> "" Then TmpString = "   [" & "Filter:- " & TmpString & " ] "

            GetMainHrading = sReportName & TmpString
        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function
    ''' <summary>
    ''' Returns a second heading line for three reports and an empty string for every other report
    ''' or on error.
    ''' </summary>
    Private Function GetSubHrading() As String
        GetSubHrading = ""
        Dim TmpString As String = ""
        Try
            If sReportName = Rep_Slip_Register Then
                ' The slip register shows a single as-on date taken from the From picker only.
                TmpString = " Stock As On Date :" & Format(DtpFrom.Value, ModVariable.DateFormatShow)
            End If

            If sReportName = Rep_Item_Wise_Summary Or sReportName = Rep_Party_Wise_Summary Then
                ' Later checks overwrite earlier ones, but the report names tested here do not
                ' overlap, so at most one branch sets TmpString.
                TmpString = sReportName & " For the Period : " & Format(DtpFrom.Value, ModVariable.DateFormatShow) & " to " & Format(DtpToDate.Value, ModVariable.DateFormatShow)
            End If

            GetSubHrading = TmpString

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function
    ''' <summary>
    ''' Maps each master report to the user-configured label for its main column, for example the
    ''' party master to sParty_Text; non-master reports get an empty string.
    ''' </summary>
    Private Function Get_Report_Col_Name() As String
        Get_Report_Col_Name = ""

        Try
            Dim TmpCheck As String = ""

            If sReportName = Rep_Party_Master Then
                TmpCheck = sParty_Text
            ElseIf sReportName = Rep_Vehicle_Master Then
                TmpCheck = sVehicle_Text
            ElseIf sReportName = Rep_Field03_Master Then
                TmpCheck = sField03_Text
            ElseIf sReportName = Rep_Item_Master Then
                TmpCheck = sItem_Text
            ElseIf sReportName = Rep_Field02_Master Then
                TmpCheck = sField02_Text
            ElseIf sReportName = Rep_Field01_Master Then
                TmpCheck = sField01_Text
            ElseIf sReportName = Rep_Supplier_Master Then
                TmpCheck = sSupplier_Text
            End If

            Get_Report_Col_Name = TmpCheck

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function
    Private Sub LogOnServer(ByVal iRep As Object)
        Try

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            Dim bln_Validity_Check As Boolean = Check_Validity()
            If bln_Validity_Check = True Then
                End
            End If

            ' The progress control is shown before the report is built and hidden only after
            ' ShowReport returns normally.
            Pr.Visible = True

            Call Wait(4)
            Call ShowReport()
            Pr.Visible = False
            Exit Sub

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim bw As New CrystalDecisions.CrystalReports.Engine.ReportDocument


            bw = Nothing

            Exit Sub

        Catch ex As Exception

            ' Any exception while constructing the ReportDocument leads to a yes/no prompt; Yes
            ' opens the runtime download page through the shell, and the error is logged either
            ' way.
            If MsgBox("Do you Want to Install Crystal Module for Open/View Report, Or You Report->Query Report", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Process.Start("https://downloads.example/crystal-runtime")

            End If
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    Private Sub SetReportParameter()
        Try


            Exit Sub

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Wraps one name and value into a Crystal ParameterField holding a single discrete value; the
    ''' field is returned even if filling it fails.
    ''' </summary>
    Private Function GetSetParametervalue(ByVal strParamName As String, ByVal strParamVal As String) As ParameterField

        Dim mfield As New ParameterField
        Dim mValue As New ParameterDiscreteValue
        Try
            mfield.Name = strParamName

            ' The literal "[]" is passed on as an empty string, and any other text is passed
            ' unchanged.
            mValue.Value = IIf(strParamVal = "[]", "", strParamVal)

            mfield.CurrentValues.Add(mValue)

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
        Return mfield
    End Function

    Private Function GenerateString() As String
        Return ""
    End Function
    Friend Sub Create_TreeView()
        Try
            ' These replacements change the shared report names in place, so the tree text,
            ' sReportName and the comparisons in the heading functions all see the relabeled names
            ' consistently.
            Rep_Party_Wise_Summary = Replace(Rep_Party_Wise_Summary, "Party", sParty_Text)
            Rep_Supplier_Wise_Summary = Replace(Rep_Supplier_Wise_Summary, "Supplier", sSupplier_Text)
            Rep_Item_Wise_Summary = Replace(Rep_Item_Wise_Summary, "Item", sItem_Text)
            Rep_Vehicle_No_Wise_Summary = Replace(Rep_Vehicle_No_Wise_Summary, "Vehicle_No", sVehicle_Text)

            Dim i As Integer = 0
            With TrvReports
                .Nodes.Clear()
                .ImageList = ImgList
                i = 0
                ' Image indices 0 and 1 are the normal and selected images for group nodes; 2 and
                ' 3 are used for report leaves. The master group is added even when every master
                ' report is hidden.
                .Nodes.Add("Master Reports", "Master Reports", 0, 1)
                If bln_Item_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Item_Master, Rep_Item_Master, 2, 3)
                End If
                If bln_Party_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Party_Master, Rep_Party_Master, 2, 3)
                End If
                If bln_Supplier_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Supplier_Master, Rep_Supplier_Master, 2, 3)
                End If
                If bln_Vehicle_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Vehicle_Master, Rep_Vehicle_Master, 2, 3)
                End If
                If bln_Field01_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Field01_Master, Rep_Field01_Master, 2, 3)
                End If
                If bln_Field02_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Field02_Master, Rep_Field02_Master, 2, 3)
                End If
                If bln_Field03_IsVisible = True Then
                    .Nodes(0).Nodes.Add(Rep_Field03_Master, Rep_Field03_Master, 2, 3)
                End If


                ' i tracks the index of the most recently added top-level group, so optional
                ' groups below can address their own node regardless of which earlier groups were
                ' added.
                i = i + 1
                .Nodes.Add("Register Reports", "Register Reports", 0, 1)
                .Nodes(1).Nodes.Add(Rep_Slip_Register, Rep_Slip_Register, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Item_Wise_Summary, Rep_Item_Wise_Summary, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Party_Wise_Summary, Rep_Party_Wise_Summary, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Vehicle_No_Wise_Summary, Rep_Vehicle_No_Wise_Summary, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Supplier_Wise_Summary, Rep_Supplier_Wise_Summary, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Item_Party_Wise_Summary, Rep_Item_Party_Wise_Summary, 2, 3)
                .Nodes(1).Nodes.Add(Rep_Weight_Summary_Report, Rep_Weight_Summary_Report, 2, 3)
                If blnActive_Multi_Product_Wt_Entry_Facility Then
                    .Nodes(1).Nodes.Add(Rep_Multi_Wt_Slip_Register_Report, Rep_Multi_Wt_Slip_Register_Report, 2, 3)
                End If

                If blnActive_Axle_WB_Faiclity Then
                    .Nodes(1).Nodes.Add(Rep_Axel_Register_Report, Rep_Axel_Register_Report, 2, 3)
                End If
                If blnActive_Bardan_Weight_Deduction_Facility Then
                    .Nodes(1).Nodes.Add(Rep_Bardan_Deduction_Report, Rep_Bardan_Deduction_Report, 2, 3)
                End If

                If blnActive_Price_And_Amount_Facility Then
                    .Nodes(1).Nodes.Add(Rep_Price_Amount_Report, Rep_Price_Amount_Report, 2, 3)
                End If
                If blnActive_Supplier_Wt_Facility Then
                    .Nodes(1).Nodes.Add(Rep_Supplier_Wt_Deduction_Report, Rep_Supplier_Wt_Deduction_Report, 2, 3)
                End If
                If blnActive_Tea_Leaf_Deduction_Rain_Red_Long Then
                    .Nodes(1).Nodes.Add(Rep_Tea_Leaf_Deduction_Report, Rep_Tea_Leaf_Deduction_Report, 2, 3)
                End If


                ' At this point i is 2, matching the customize group that is always added third.
                i = i + 1
                .Nodes.Add("Customize Register Reports", "Customize Register Reports", 0, 1)
                .Nodes(i).Nodes.Add(Rep_Slip_Register_Cus, Rep_Slip_Register_Cus, 2, 3)
                If bln_Is_Audit_Require Then
                    i = i + 1
                    .Nodes.Add("Audit Reports", "Audit Reports", 0, 1)
                    .Nodes(i).Nodes.Add(Rep_Audit_Edited_Reprots, Rep_Audit_Edited_Reprots, 2, 3)
                    .Nodes(i).Nodes.Add(Rep_Audit_Deleted_Reprots, Rep_Audit_Deleted_Reprots, 2, 3)
                    .Nodes(i).Nodes.Add(Rep_Engineer_Feedback, Rep_Engineer_Feedback, 2, 3)
                    .Nodes(i).Nodes.Add(Rep_Deleted_Slip_Register, Rep_Deleted_Slip_Register, 2, 3)

                    ' The anti-theft report is listed only when the setting read for
                    ' "Active_Anti_Theft_Facility" equals 1.
                    If IIf(GetSettingValues("Active_Anti_Theft_Facility", 0) = 1, True, False) Then
                        .Nodes(i).Nodes.Add(Rep_Anti_theft_Report, Rep_Anti_theft_Report, 2, 3)
                    End If

                End If


                If blnActive_Account_Facility Then
                    ' Whether or not the audit group was added, i is incremented here to the index
                    ' of the group about to be added.
                    i = i + 1
                    .Nodes.Add("Account Reports", "Account Reports", 0, 1)
                    .Nodes(i).Nodes.Add(Rep_Account_Report, Rep_Account_Report, 2, 3)
                    .Nodes(i).Nodes.Add(Rep_Invoice_Register, Rep_Invoice_Register, 2, 3)

                End If

            End With
        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub


    Private Sub TrvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvReports.AfterSelect
        Try
            ' Group nodes are selectable too, so sReportName can also hold a group caption such as
            ' "Master Reports", which matches none of the report names.
            sReportName = TrvReports.SelectedNode.Text.ToString
            lblHeading.Text = sReportName
            ' Visible_Is_Filter is called only after sReportName and the heading label hold the
            ' new selection; exceptions in this handler are ignored without logging.
            Call Visible_Is_Filter()
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
