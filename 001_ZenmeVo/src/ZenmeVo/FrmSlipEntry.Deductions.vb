' Exports a ticket's report to PDF, prepares date-wise folders for PDF and CCTV image files, and
' stops a new entry for a vehicle whose earlier slip is still open. It also keeps the deduction,
' final weight and supplier difference boxes in step with the weights typed in.
' Check_PDF_File_Path sets the folder that Preview_Reports_2008_Export_Pdf writes into. The four
' move buttons all go through GetRecordPos, which maps a ticket number to a slip code and reloads
' the form from it. FillMasterDs builds the views that GetParty_Charges and Check_Master_Entry
' filter, so it has to run before either. Errors are mostly caught and logged through
' ErrorLogWrite rather than raised.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Imaging
Imports CrystalDecisions.Shared
Imports UsrRegister
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports ThoughtWorks.QRCode.Codec
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel

Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the current ticket's report to a PDF named ticket number, underscore, weighment
    ''' number inside sExport_PDF_File_Path. It returns True only when the export finishes, so an
    ''' empty path or any exception leaves the result False.
    ''' </summary>
    Private Function Preview_Reports_2008_Export_Pdf() As Boolean
        Dim RptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            If sExport_PDF_File_Path = "" Then
                MsgBox("Path Not Found, Please Select Ticket Pdf File Location in System Setting.")
                Exit Function
            End If

            RptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            RptDoc.Load(ModVariable.ReportPath & ModVariable.sExport_Report_Name)
            ' Each formula is given as a quoted string literal with embedded single quotes
            ' doubled, so a company name containing an apostrophe stays a valid literal.
            RptDoc.DataDefinition.FormulaFields.Item("CoName").Text = "'" & Replace(clsComp.pCompNm, "'", "''") & "'"
            RptDoc.DataDefinition.FormulaFields.Item("MainHeading").Text = "'" & Replace(clsComp.pCompAdd, "'", "''") & "'"
            RptDoc.DataDefinition.FormulaFields.Item("SubHeading").Text = "'" & Replace(clsComp.pCompAdd2, "'", "''") & "'"
            RptDoc.DataSourceConnections.Item(0).SetConnection(ModVariable.sDSN_Name, clsComp.pSqlCompDbNm, False)
            RptDoc.DataSourceConnections.Item(0).SetLogon(clsComp.pSqlUserNm, clsComp.pSqlPass)
            ' Val reads only the leading number in the ticket box, and an empty box gives 0, so
            ' the selection limits the report to that single ticket number.
            RptDoc.RecordSelectionFormula = "{View_Slip_ALL.Ticket_No}=" & Val(txtTicket_No.Text) & " "

            Set_Reports_Formula_2008(RptDoc)

            ' An existing PDF for the same ticket and weighment is first copied to a name tagged
            ' _EDIT_ plus the current hour, minute and second, then deleted so the new export can
            ' take the plain name. For example, ticket 12, weighment 2 at 14:05:09 is copied to
            ' 12_2_EDIT_14_5_9.pdf, with no zero padding.
            If System.IO.File.Exists(sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf") Then
                System.IO.File.Copy(sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf", sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & "_EDIT_" & Now.TimeOfDay.Hours & "_" & Now.TimeOfDay.Minutes & "_" & Now.TimeOfDay.Seconds & ".pdf", True)
                System.IO.File.Delete(sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf")
            End If


            Dim CrExportOptions As ExportOptions
            Dim CrFormatTypeOptions As New PdfRtfWordFormatOptions()
            Dim CrDiskFileDestinationOptions As New _
                                             CrystalDecisions.Shared.DiskFileDestinationOptions()
            CrDiskFileDestinationOptions.DiskFileName = sExport_PDF_File_Path & "\" & txtTicket_No.Text & "_" & iWeighment_No & ".pdf"
            CrExportOptions = RptDoc.ExportOptions
            With CrExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = CrDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With
            ' Writes the file using the PDF format and disk destination just set on the document's
            ' ExportOptions.
            RptDoc.Export()
            Preview_Reports_2008_Export_Pdf = True

            RptDoc.Dispose()
            RptDoc = Nothing

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        Finally
            ' Releases the report when an exception skipped the dispose inside Try; after a normal
            ' run RptDoc is already Nothing here.
            If RptDoc IsNot Nothing Then
                RptDoc.Dispose()
                RptDoc = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' When date-wise image storage is on, rebuilds sCCTV_Folder_Path from the CCTV_File_Path INI
    ''' entry, falling back to a CCTV_Image folder beside the executable. It then makes sure both
    ''' the base folder and the dated subfolder exist, and it leaves the path untouched when the
    ''' option is off.
    ''' </summary>
    Private Sub Check_CCTV_Image_Path()
        Try
            If bln_Active_Auto_Store_Image_File_In_Date_Wise_Folder = True Then
                Dim objINI As New clsApplicationSetting
                sCCTV_Folder_Path = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "CCTV_File_Path", "")
                objINI = Nothing

                If sCCTV_Folder_Path = "" Then
                    sCCTV_Folder_Path = Application.StartupPath & "\CCTV_Image\"
                Else
                    sCCTV_Folder_Path = sCCTV_Folder_Path & "\"
                End If

                If Not Directory.Exists(sCCTV_Folder_Path) Then
                    Directory.CreateDirectory(sCCTV_Folder_Path)
                End If

                If Directory.Exists(sCCTV_Folder_Path) Then
                    ' Appends a month folder and then a day folder, giving base\MMyyyy\ddMMyyyy\.
                    ' The trailing backslash is kept, so a file name can be appended directly.
                    sCCTV_Folder_Path = sCCTV_Folder_Path & Format(DateTime.Now, "MM") & Format(DateTime.Now, "yyyy") & "\" & Format(DateTime.Now, "dd") & Format(DateTime.Now, "MM") & Format(DateTime.Now, "yyyy") & "\"
                    Dim StorageName As String = sCCTV_Folder_Path

                    If Not Directory.Exists(sCCTV_Folder_Path) Then
                        Directory.CreateDirectory(sCCTV_Folder_Path)
                    End If
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same dated layout for PDFs, but takes the base from the Export_PDF_File_Path
    ''' setting. An empty setting leaves sExport_PDF_File_Path empty, which makes the export stop
    ''' with its missing-path message.
    ''' </summary>
    Private Sub Check_PDF_File_Path()
        Try
            If blnActive_Auto_Store_PDF_File_in_Date_Wise_Folder = True Then
                sExport_PDF_File_Path = GetSettingValues("Export_PDF_File_Path", "")
                If sExport_PDF_File_Path <> "" Then
                    If Not Directory.Exists(sExport_PDF_File_Path) Then
                        Directory.CreateDirectory(sExport_PDF_File_Path)
                    End If

                    If Directory.Exists(sExport_PDF_File_Path) Then
                        ' No trailing backslash is added here, because the export inserts its own
                        ' separator before the file name.
                        sExport_PDF_File_Path = sExport_PDF_File_Path & "\" & Format(DateTime.Now, "MM") & Format(DateTime.Now, "yyyy") & "\" & Format(DateTime.Now, "dd") & Format(DateTime.Now, "MM") & Format(DateTime.Now, "yyyy")
                        Dim StorageName As String = sExport_PDF_File_Path

                        If Not Directory.Exists(sExport_PDF_File_Path) Then
                            Directory.CreateDirectory(sExport_PDF_File_Path)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True, after telling the user, when the vehicle in cmbVehicle still has an undeleted
    ''' slip that counts as open, so callers treat True as a reason not to start a new entry. With
    ''' the check switched off it returns False at once.
    ''' </summary>
    Private Function Check_Vehicle_Previous_Weighment_Completed() As Boolean
        Try
            Check_Vehicle_Previous_Weighment_Completed = False

            If blnActive_Check_Vehicle_Previous_Weighment_Completed = False Then
                Exit Function
            End If

            Dim LWhere As String = ""

            ' With the ticket-complete flag in use, an open slip is one not marked complete.
            ' Otherwise it is one whose net weight is still zero.
            If blnIs_Ticket_Complete = True Then
                LWhere = " Where A.Vehicle_No ='" & cmbVehicle.Text.Replace("'", "''") & "' And  A.Is_Deleted = 0  And A.Is_Ticket_Complate =" & FalseValue
            Else
                LWhere = " Where A.Vehicle_No ='" & cmbVehicle.Text.Replace("'", "''") & "' And A.Is_Deleted = 0 And A.NetWt = 0 "
            End If

            sQry = " Select Count(*) as Cnt  From View_Slip_ALL As A " & LWhere
            If clsConnection.RecordExist(sQry, 3) > 0 Then
                MsgBox("This Vehicle Previous Entry Both Weighment not Completed, Please Complete it First then start new Entry.", MsgBoxStyle.Information)
                Check_Vehicle_Previous_Weighment_Completed = True
            End If
            ' Ds is shared by the form, so its tables are cleared after the count query.
            Ds.Tables.Clear()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Each of the three boxes feeding the deduction recalculates it when focus leaves. Errors are
    ''' swallowed here, since Check_Deduction_Weight logs its own.
    ''' </summary>
    Private Sub txtDeduction_Wt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeduction_Wt.LostFocus
        Try
            Check_Deduction_Weight()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBardan_Qty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBardan_Qty.LostFocus
        Try
            Check_Deduction_Weight()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBardan_Wt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBardan_Wt.LostFocus
        Try
            Check_Deduction_Weight()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Derives the deduction and the final weight. For example, 10 bags at 0.5 each give a
    ''' deduction of 5, and with a net of 1000 the final weight is 995, both formatted with
    ''' sDed_Wt_Format.
    ''' </summary>
    Private Sub Check_Deduction_Weight()
        Try
            If blnActive_Bardan_Qty_Per_Bardan_Wt = True Then
                If txtBardan_Qty.Text <> "" And txtBardan_Wt.Text <> "" Then
                    txtDeduction_Wt.Text = Val(txtBardan_Qty.Text) * Val(txtBardan_Wt.Text)
                    txtDeduction_Wt.Text = Format(CDbl(txtDeduction_Wt.Text), sDed_Wt_Format)
                End If
            End If

            ' Empty boxes are set to 0 so the CDbl calls below do not fail on them. Non-numeric
            ' text still throws, and that error is logged.
            If txtDeduction_Wt.Text = "" Then
                txtDeduction_Wt.Text = 0
            End If

            If txtNetWt.Text = "" Then
                txtNetWt.Text = 0
            End If

            ' A negative deduction leaves the final weight and the amount as they were.
            If CDbl(txtDeduction_Wt.Text) < 0 Then
                Exit Sub
            End If

            txtFinal_Weight_After_Deduction.Text = CDbl(txtNetWt.Text) - CDbl(txtDeduction_Wt.Text)

            ' A deduction larger than the net weight, such as 1200 against 1000, sets the final
            ' weight to 0 instead of -200.
            If CDbl(txtFinal_Weight_After_Deduction.Text) < 0 Then
                txtFinal_Weight_After_Deduction.Text = 0
            End If

            If txtFinal_Weight_After_Deduction.Text <> "" Then
                txtFinal_Weight_After_Deduction.Text = Format(CDbl(txtFinal_Weight_After_Deduction.Text), sDed_Wt_Format)
            End If
            ' The amount follows the new final weight through the price rule.
            txtPrice_TextChanged(Nothing, EventArgs.Empty)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fills txtSupplier_Wt_Diffrence by comparing the supplier's stated weight with a weight
    ''' chosen by iSupplier_Wt_Deduction_From. Mode 0 subtracts it from the gross weight, 1 from the
    ''' net weight, 2 from the final weight after deduction, and 3 divides the net weight by it. Any
    ''' other mode, or a negative input, leaves the difference box as it was.
    ''' </summary>
    Private Sub Check_Supplier_Deduction_Weight() Handles txtSupplier_Wt.LostFocus
        Try
            If txtSupplier_Wt.Text = "" Then
                txtSupplier_Wt.Text = 0
            End If
            If txtNetWt.Text = "" Then
                txtNetWt.Text = 0
            End If
            If txtFinal_Weight_After_Deduction.Text = "" Then
                txtFinal_Weight_After_Deduction.Text = 0
            End If
            If CDbl(txtSupplier_Wt.Text) < 0 Then
                Exit Sub
            End If

            ' With a net weight of 1000 and a supplier weight of 980, mode 1 gives 20 and mode 3
            ' gives 1000 / 980 rounded to 1.
            If iSupplier_Wt_Deduction_From = 0 Then
                If Val(txtGrossWt.Text) < 0 Or txtGrossWt.Text = "" Then
                    Exit Sub
                End If
                txtSupplier_Wt_Diffrence.Text = CDbl(txtGrossWt.Text) - CDbl(txtSupplier_Wt.Text)
            ElseIf iSupplier_Wt_Deduction_From = 1 Then
                If CDbl(txtNetWt.Text) < 0 Then
                    Exit Sub
                End If
                txtSupplier_Wt_Diffrence.Text = CDbl(txtNetWt.Text) - CDbl(txtSupplier_Wt.Text)
            ElseIf iSupplier_Wt_Deduction_From = 2 Then
                If Val(txtFinal_Weight_After_Deduction.Text) < 0 Or txtFinal_Weight_After_Deduction.Text = "" Then
                    Exit Sub
                End If
                txtSupplier_Wt_Diffrence.Text = CDbl(txtFinal_Weight_After_Deduction.Text) - CDbl(txtSupplier_Wt.Text)
            ElseIf iSupplier_Wt_Deduction_From = 3 Then
                ' Supplier weight must be positive here so the division never uses zero.
                ' Math.Round without a midpoint option rounds halves to the even number.
                If CDbl(txtNetWt.Text) < 0 Or Val(txtSupplier_Wt.Text) <= 0 Then
                    Exit Sub
                End If
                txtSupplier_Wt_Diffrence.Text = Math.Round(CDbl(txtNetWt.Text) / CDbl(txtSupplier_Wt.Text), 0)
            End If


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Each move button only passes its direction to GetRecordPos.
    ''' </summary>
    Private Sub btnMove_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove_First.Click
        GetRecordPos(Record_Move_Type.BFirst)
    End Sub

    Private Sub btnMove_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove_Last.Click
        GetRecordPos(Record_Move_Type.BLast)
    End Sub

    Private Sub btnMove_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove_Next.Click
        GetRecordPos(Record_Move_Type.BNext)
    End Sub

    Private Sub btnMove_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove_Previous.Click
        GetRecordPos(Record_Move_Type.BPrev)
    End Sub

    ''' <summary>
    ''' Steps between the current company's tickets by number, with iPosition holding the ticket
    ''' number last reached. The GetMaxCode result minus one is taken as the last ticket.
    ''' </summary>
    Sub GetRecordPos(ByVal iType As Record_Move_Type)
        Try
            ' With no position yet, any move starts from ticket 1.
            If iPosition <= 0 Then
                iPosition = 0
                iType = Record_Move_Type.BFirst
            End If
            iMax_Ticket_No = Convert.ToInt32(clsConnection.GetMaxCode("Ticket_No", "tblSlip", "CoCode = " & UsrRegister.ModVariable.CoCode, 3) - 1)
            Dim iID As Integer = iPosition

            If iType = Record_Move_Type.BFirst Then
                iID = 1
            ElseIf Record_Move_Type.BNext = iType Then
                ' At the last ticket, Next shows a notice and stays put. Previous does the same at
                ' ticket 1.
                If iID = iMax_Ticket_No Then
                    MsgBox("This Is Last Ticket No", MsgBoxStyle.Information, UsrRegister.ModVariable.sMSG_Title)
                End If
                If iID < iMax_Ticket_No Then
                    iID = iID + 1
                End If
            ElseIf Record_Move_Type.BPrev = iType Then
                If iID <= 1 Then
                    MsgBox("This Is First Ticket No", MsgBoxStyle.Information, UsrRegister.ModVariable.sMSG_Title)
                End If
                If iID <> 1 Then
                    iID = iID - 1
                End If
            ElseIf Record_Move_Type.BLast = iType Then
                iID = iMax_Ticket_No
            End If

            sQry = " Select SlipCode From tblSlip" & _
                     " Where CoCode = " & UsrRegister.ModVariable.CoCode & " And Ticket_No = " & iID
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, 3)
            ' A ticket number with no slip row still moves iPosition to it but leaves the form
            ' showing the earlier slip, so the next press steps past that number.
            If Ds.Tables(0).Rows.Count > 0 Then
                txtSlipCode.Text = Val(Ds.Tables("tbl").Rows(0)("SlipCode").ToString)
            Else
                iPosition = iID
                Exit Sub
            End If
            ' Loads the slip first, then its flexible fields from pnlFlexi_Field, and then
            ' switches the form into edit mode.
            FillText(txtSlipCode.Text)

            ModUDF.UDF_FillText(Val(txtSlipCode.Text), pnlFlexi_Field)

            iCommand = ModVariable.ArCommand.ArCommandEdit
            cmbNavigate.Text = "EDIT"
            ButtonEnable(True)

            iPosition = iID

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Filters DwParty on one column equal to a value and returns another column from the first
    ''' matching row, or an empty string when nothing matches. The filter stays set on DwParty
    ''' afterwards.
    ''' </summary>
    Private Function GetParty_Charges(ByVal sFldFilter As String, ByVal sFldWhereVal As String, ByVal sFldReturnVal As String) As String
        GetParty_Charges = ""
        Try
            DwParty.RowFilter = " " & sFldFilter & " = '" & sFldWhereVal.Replace("'", "''") & "'"
            If DwParty.Count > 0 Then
                GetParty_Charges = DwParty.Item(0).Item(sFldReturnVal)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Reloads the party, supplier, item and three extra field masters into DsMaster, each under
    ''' its own table name, and builds one DataView over each. DsMaster is cleared first so every
    ''' table is rebuilt from the database.
    ''' </summary>
    Private Sub FillMasterDs()
        Try
            DsMaster.Tables.Clear()
            sQry = " Select * From tblParty_Master "
            DsMaster = clsConnection.FillDataTable(sQry, "tblParty", DsMaster, 3)
            DwParty = New DataView(DsMaster.Tables("tblParty"))

            sQry = " Select * From tblSupplier_Master "
            DsMaster = clsConnection.FillDataTable(sQry, "tblSupplier", DsMaster, 3)
            DwSupp = New DataView(DsMaster.Tables("tblSupplier"))

            sQry = " Select Item_Name From tblItem_Master "
            DsMaster = clsConnection.FillDataTable(sQry, "tblItem", DsMaster, 3)
            DwProd = New DataView(DsMaster.Tables("tblItem"))

            sQry = " Select Field01_Name From tblField01 "
            DsMaster = clsConnection.FillDataTable(sQry, "tblField01", DsMaster, 3)
            DwField01 = New DataView(DsMaster.Tables("tblField01"))

            sQry = " Select Field02_Name From tblField02 "
            DsMaster = clsConnection.FillDataTable(sQry, "tblField02", DsMaster, 3)
            DwField02 = New DataView(DsMaster.Tables("tblField02"))

            sQry = " Select Field03_Name From tblField03 "
            DsMaster = clsConnection.FillDataTable(sQry, "tblField03", DsMaster, 3)
            DwField03 = New DataView(DsMaster.Tables("tblField03"))

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the trimmed sText matches a name in the master view for iType, which is
    ''' one of Customer, Supplier, Product, Field01, Field02 or Field03. It returns False when no
    ''' master-check flag is on, for any other type, or on error, which is shown in a message box
    ''' instead of being logged.
    ''' </summary>
    Private Function Check_Master_Entry(ByVal iType As String, ByVal sText As String) As Boolean
        Try
            Check_Master_Entry = False

            If bln_Party_IsCheck_From_Master = True _
                Or bln_Supplier_IsCheck_From_Master = True _
                Or bln_Item_IsCheck_From_Master = True _
                Or bln_Vehicle_IsCheck_From_Master = True _
                Or bln_Field01_IsCheck_From_Master = True _
                Or bln_Field02_IsCheck_From_Master = True _
                Or bln_Field03_IsCheck_From_Master = True Then

                If iType = "Customer" Then
                    DwParty.RowFilter = " Party_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwParty.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    ' Clearing each filter after the count restores the full view for later
                    ' lookups.
                    DwParty.RowFilter = ""
                ElseIf iType = "Supplier" Then
                    DwSupp.RowFilter = " Supplier_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwSupp.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    DwSupp.RowFilter = ""
                ElseIf iType = "Product" Then
                    DwProd.RowFilter = " Item_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwProd.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    DwProd.RowFilter = ""
                ElseIf iType = "Field01" Then
                    DwField01.RowFilter = " Field01_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwField01.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    DwField01.RowFilter = ""
                ElseIf iType = "Field02" Then
                    DwField02.RowFilter = " Field02_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwField02.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    DwField02.RowFilter = ""
                ElseIf iType = "Field03" Then
                    DwField03.RowFilter = " Field03_Name = '" & Trim(sText).Replace("'", "''") & "' "
                    If DwField03.Count > 0 Then
                        Check_Master_Entry = True
                    End If
                    DwField03.RowFilter = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
