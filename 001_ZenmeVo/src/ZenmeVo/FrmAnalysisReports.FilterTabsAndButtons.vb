' Sets up the analysis-report form's filters and exports the filtered report. Set_Lable_Text
' copies the configured field captions into the filter labels, the master-report names and the
' filter tab titles, and removes tabs for hidden fields. Get_Multy_Filter turns the checked
' entries of a multi-select list into a comma-separated value list, but only while the matching
' combo reads "ALL". btnClear_Filter_Click puts every combo back to "ALL" and unchecks the lists.
' Set_Reports_Right prunes the report tree to the user's rows in tblUser_Report_Right, and
' btnExport_Click sends the query from Get_Query_With_Filter to the exporter chosen by
' iData_Export_Format_Type.
Imports UsrRegister
Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    Friend Sub Set_Lable_Text()
        Try
            ' A setting value of exactly 1 turns each flag on, and any other value leaves it off.
            blnDateIsVisible = IIf(GetSettingValues("SlipEntryDateVisibleInReports", 0) = 1, True, False)
            blnGrossIsVisible = IIf(GetSettingValues("GrossWeightIsVisibleInSlipRegisterReports", 0) = 1, True, False)

            lblItem.Text = sItem_Text
            lblParty.Text = sParty_Text
            lblSupplier.Text = sSupplier_Text
            lblvihecleName.Text = sVehicle_Text
            lbl_Field01_Name.Text = sField01_Text
            lbl_Field02_Name.Text = sField02_Text
            lbl_Field03_Name.Text = sField03_Text
            lblField04.Text = sField04_Text
            lblField05.Text = sField05_Text
            lblField06.Text = sField06_Text
            lblPcs.Text = sPcsText
            ' Master-report names come from the same captions, so a caption of "Product" gives
            ' "Product Master".
            Rep_Item_Master = sItem_Text & " Master"
            Rep_Party_Master = sParty_Text & " Master"
            Rep_Supplier_Master = sSupplier_Text & " Master"
            Rep_Vehicle_Master = sVehicle_Text & " Master"
            Rep_Field01_Master = sField01_Text & " Master"
            Rep_Field02_Master = sField02_Text & " Master"
            Rep_Field03_Master = sField03_Text & " Master"

            ' Tab pages are changed only in multi-filter mode. Each page is found by its Name key,
            ' given the field's caption, and then removed from TabFilter if that field is hidden,
            ' so hidden fields offer no filter tab.
            If blnActive_Malty_Filter_In_Reports = True Then
                Dim tpFilter As TabPage

                tpFilter = TabFilter.TabPages.Item("TabParty")
                tpFilter.Text = sParty_Text
                If bln_Party_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabSupp")
                tpFilter.Text = sSupplier_Text
                If bln_Supplier_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabProduct")
                tpFilter.Text = sItem_Text
                If bln_Item_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabVehicle")
                tpFilter.Text = sVehicle_Text
                If bln_Vehicle_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabField01")
                tpFilter.Text = sField01_Text
                If bln_Field01_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabField02")
                tpFilter.Text = sField02_Text
                If bln_Field02_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If

                tpFilter = TabFilter.TabPages.Item("TabField03")
                tpFilter.Text = sField03_Text
                If bln_Field03_IsVisible = False Then
                    TabFilter.TabPages.Remove(tpFilter)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged with the method and form name and are not rethrown, so a failure
            ' part way leaves the labels and tabs set before it unchanged.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, , True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string when sNm matches no case, when the matching combo holds anything
    ''' other than "ALL", or when nothing is checked. Otherwise it returns the checked values joined
    ''' by ", ".
    ''' </summary>
    Private Function Get_Multy_Filter(ByVal sNm As String) As String
        Dim Result As String = ""
        Dim sWhrFilter As String = ""
        Select Case sNm
            Case "Party"
                If cmbParty_Name.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Party.CheckedItems
                        ' The name is read from the column the list shows (its DisplayMember): the
                        ' slip-entry and master queries list it in different positions. Single
                        ' quotes are doubled for an SQL string literal. For example, checked items
                        ' O'Neil and Acme give 'O''Neil', 'Acme'.
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Party.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            ' The cases from here on repeat the Party pattern, each pairing its own combo with its
            ' own checked list.
            Case "Supp"
                If cmbSupplier.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Supp.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Supp.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next

                End If
            Case "Product"
                If cmbItem_Name.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Product.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Product.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            Case "Vehicle"
                If cmbVehicleName.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Vehicle.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Vehicle.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            Case "Field01"
                If cmb_Field01_Name.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Field01.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Field01.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            Case "Field02"
                If cmb_Field02_Name.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Field02.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Field02.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            Case "Field03"
                If cmb_Field03_Name.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_Field03.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & "'" & dr(Lst_Field03.DisplayMember).ToString.Replace("'", "''") & "'"
                    Next
                End If
            ' Unlike the other cases, User values come from the row's first column and are neither
            ' quoted nor escaped, so checked rows with first-column values 3 and 7 give 3, 7.
            Case "User"
                If cmbUserName.Text = "ALL" Then
                    For Each dr As DataRowView In Lst_User.CheckedItems
                        sWhrFilter = sWhrFilter & IIf(sWhrFilter = "", "", ", ") & dr(0).ToString
                    Next
                End If
        End Select
        Result = sWhrFilter
        Return Result
    End Function
    ''' <summary>
    ''' When rights are required, keeps only the report-tree nodes the current company and user have
    ''' rows for. A top-level node stays if any row names it in Parent_Reports, and a child stays
    ''' only if a row matches both its name and its parent. If the user has no rows at all, the
    ''' whole tree is emptied.
    ''' </summary>
    Private Sub Set_Reports_Right()
        Try
            If bln_Is_Reports_Require = False Then Exit Sub

            Dim sWhr As String = String.Empty
            Dim dsRep As New DataSet
            dsRep = clsConnection.FillDataTable("Select * From tblUser_Report_Right Where CoCode = " & CoCode & " And USer_Code = " & UserID & " ", "tbl", dsRep, 3, True)
            Dim dv As New DataView(dsRep.Tables(0))
            If dv.Count > 0 Then
                ' Removing a node shifts later indexes down, while the For bound was fixed when
                ' the loop began. After each removal, GoTo therefore jumps past Exit While back to
                ' the While, which restarts the scan from index 0 with the new count. For example,
                ' with nodes A, B and C where B has no rows, the first pass removes B, and the
                ' second pass checks A and then C at index 1 and exits.
                While (1 = 1)
                    For iTrv As Integer = 0 To TrvReports.Nodes.Count - 1
                        dv.RowFilter = "Parent_Reports = '" & TrvReports.Nodes.Item(iTrv).Text & "'"
                        If dv.Count > 0 Then
                            ' Children get the same restart-after-removal scan. A parent that
                            ' matched stays in the tree even if every one of its children is
                            ' removed.
                            While (1 = 1)
                                For iTrvSub As Integer = 0 To TrvReports.Nodes.Item(iTrv).Nodes.Count - 1
                                    dv.RowFilter = "Reports_Name = '" & TrvReports.Nodes.Item(iTrv).Nodes.Item(iTrvSub).Text & "' And Parent_Reports = '" & TrvReports.Nodes.Item(iTrv).Text & "' "
                                    If dv.Count <= 0 Then
                                        TrvReports.Nodes.Item(iTrv).Nodes.Item(iTrvSub).Remove()
                                        GoTo iReStartSub
                                    End If
                                    ' The filter is cleared after a child that has a row. The next
                                    ' child or parent sets its own filter before counting.
                                    dv.RowFilter = ""
                                Next
                                Exit While
iReStartSub:
                            End While
                        Else
                            TrvReports.Nodes.Item(iTrv).Remove()
                            GoTo iReStartMain
                        End If
                    Next
                    Exit While
iReStartMain:
                End While
            Else
                ' With no rights rows, each pass removes node 0 and restarts, until the empty tree
                ' lets the For fall through to Exit While.
                While (1 = 1)
                    For iTrv As Integer = 0 To TrvReports.Nodes.Count - 1
                        TrvReports.Nodes.Item(iTrv).Remove()
                        GoTo iReStartTrv
                    Next
                    Exit While
iReStartTrv:
                End While
            End If
            dsRep = Nothing
            dv = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, "", , True)
        End Try
    End Sub


    Private Sub btnClear_Filter_Click(sender As Object, e As EventArgs) Handles btnClear_Filter.Click
        Try
            ' "ALL" is also the value Get_Multy_Filter needs before it reads the checked lists, so
            ' after a reset the lists become the only active filter.
            cmbParty_Name.Text = "ALL"
            cmbSupplier.Text = "ALL"
            cmbItem_Name.Text = "ALL"
            cmbVehicleName.Text = "ALL"
            cmb_Field01_Name.Text = "ALL"
            cmb_Field02_Name.Text = "ALL"
            cmb_Field03_Name.Text = "ALL"
            cmbWB_Type.Text = "ALL"

            If blnActive_Malty_Filter_In_Reports = True Then
                For X As Integer = 0 To Lst_Party.Items.Count - 1
                    Lst_Party.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_Supp.Items.Count - 1
                    Lst_Supp.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_Party.Items.Count - 1
                    Lst_Party.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_Product.Items.Count - 1
                    Lst_Product.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_Vehicle.Items.Count - 1
                    Lst_Vehicle.SetItemChecked(X, False)
                Next
                For X As Integer = 0 To Lst_Field01.Items.Count - 1
                    Lst_Field01.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_Field02.Items.Count - 1
                    Lst_Field02.SetItemChecked(X, False)
                Next
                For X As Integer = 0 To Lst_Field03.Items.Count - 1
                    Lst_Field03.SetItemChecked(X, False)
                Next

                For X As Integer = 0 To Lst_User.Items.Count - 1
                    Lst_User.SetItemChecked(X, False)
                Next
            End If
            txtField04.Clear()
            txtField05.Clear()
            txtField06.Clear()
            txtPcs.Clear()


            cmbUserName.Text = "ALL"
            cmb_Ticket_Status.Text = "ALL"
            cmbPayment_Mode.Text = "ALL"

            txtFromSlipNo.Clear()
            txtToSlipNo.Clear()
            DtpFrom.Checked = False
            chkSlipRegisterIsPortrait.Checked = False
            ' Both times get the current hour and minute with seconds zeroed, so 14:37:52 becomes
            ' 14:37:00.
            DtpFrom_Time.Text = Now.ToString("HH:mm:00")
            DtpTo_time.Text = Now.ToString("HH:mm:00")

            DtpFrom_Time.Checked = False
            cmbDate_type.SelectedIndex = 0
            cmbTime_type.SelectedIndex = 0
            ' Users with a non-zero iUserType get the in/out type stored for them in
            ' tblUser_Master, and user type 0 gets the first entry. Nothing changes when the list
            ' is empty.
            If blnActive_InOut_Entry_Facility = True Then
                If cmbInOut_Type.Items.Count > 0 Then
                    If iUserType <> 0 Then
                        cmbInOut_Type.SelectedValue = clsConnection.GetCode2Name("Select InOut_Type_Code From tblUser_Master Where UsrCode = " & UserID, 3, 0, True)
                    Else : cmbInOut_Type.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, "", , True)
        End Try
    End Sub
    ''' <summary>
    ''' The button is disabled at entry and enabled again in Finally. Because Finally also runs on
    ''' each Exit Sub inside Try, cancelling or finding an empty query still enables the button
    ''' again.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        btnExport.Enabled = False
        Try
            Dim sfd As New SaveFileDialog
            Dim FileName As String = ""
            ' Format 0 and 3 offer .xls, 1 offers .txt, 2 offers .csv and 4 offers .xlsx. Any
            ' other value leaves the dialog with no filter.
            If iData_Export_Format_Type = 0 Then
                sfd.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iData_Export_Format_Type = 1 Then
                sfd.Filter = "TEXT Files(*.txt)|*.txt"
            ElseIf iData_Export_Format_Type = 2 Then
                sfd.Filter = "CSV Files(*.csv)|*.csv"
            ElseIf iData_Export_Format_Type = 3 Then
                sfd.Filter = "Excel Files(*.xls)|*.xls"
            ElseIf iData_Export_Format_Type = 4 Then
                sfd.Filter = "Excel Files(*.xlsx)|*.xlsx"
            End If
            If (sfd.ShowDialog() = DialogResult.OK) Then
                FileName = sfd.FileName
            End If
            ' A cancelled dialog leaves FileName empty, which ends the export here.
            If FileName = "" Then
                Exit Sub
            End If
            Dim sSelectQuery As String = ""
            sSelectQuery = Get_Query_With_Filter()
            ' For database type 2, square brackets and every case-sensitive occurrence of the text
            ' "As" are stripped from the query. The custom slip-register report is left as it is.
            If clsComp.pDataBase_Type = 2 Then
                If sReportName <> Rep_Slip_Register_Cus Then
                    sSelectQuery = sSelectQuery.Replace("[", "").Replace("]", "")
                    sSelectQuery = sSelectQuery.Replace("As", "")
                End If
            End If

            ' The empty check runs after the stripping, and stripping cannot turn a non-empty
            ' query into "" unless the query held only brackets and "As" text.
            If sSelectQuery = "" Then
                MsgBox("No Data Export for This Reports")
                Exit Sub
            End If
            ' The message does not stop the method. With -1 no exporter branch matches, so bDone
            ' stays False and no success message appears.
            If iData_Export_Format_Type = -1 Then
                MsgBox("Please Select Export Type From 'System Setting' -> 'General Setting' -> 'Export File Format.' ")
            End If
            Dim bDone As Boolean = False

            Pr.Visible = True
            btnExport.Enabled = False
            ' Formats 1 and 2 both go through Exports_In_CSV and differ only in the extension the
            ' dialog offered.
            If iData_Export_Format_Type = 0 Then
                If Export_In_Excel(sSelectQuery, FileName) = True Then bDone = True
            ElseIf iData_Export_Format_Type = 1 Then
                If Exports_In_CSV(sSelectQuery, FileName) = True Then bDone = True
            ElseIf iData_Export_Format_Type = 2 Then
                If Exports_In_CSV(sSelectQuery, FileName) = True Then bDone = True
            ElseIf (iData_Export_Format_Type = 3) Or (iData_Export_Format_Type = 4) Then

                ' Only the library exports, formats 3 and 4, receive a heading string.
                Dim sHeadingStr As String = GetMainHrading()

                Dim clsNPOIExcel As New clsNPOI_Excel_Export
                ' Types 3 and 4 differ only in the third argument, which is False for .xls and
                ' True for .xlsx. Both pass the report heading.
                If iData_Export_Format_Type = 3 Then
                    If clsNPOIExcel.NPOI_Excel_Export(sSelectQuery, FileName, False, True, True, sHeadingStr) Then bDone = True
                Else
                    If clsNPOIExcel.NPOI_Excel_Export(sSelectQuery, FileName, True, True, True, sHeadingStr) Then bDone = True

                End If
                clsNPOIExcel = Nothing
            End If
            ' Success is reported only when the chosen exporter returned True. A False result ends
            ' silently apart from the progress indicator being hidden.
            If bDone = True Then
                MsgBox("Data Export..")
            End If
            Pr.Visible = False
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, , True)
        Finally
            ' The progress indicator is hidden again here because the early Exit Sub paths and
            ' exceptions skip the earlier hide.
            Pr.Visible = False
            btnExport.Enabled = True
        End Try
    End Sub
End Class
End Namespace
