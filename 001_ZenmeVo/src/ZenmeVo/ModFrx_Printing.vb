Imports FastReport
Imports FastReport.Export.Pdf
Imports FastReport.Design
Imports UsrRegister

Namespace ZenmeVo
Module ModFrx_Printing

    ''' <summary>
    ''' Mode codes passed as the integer pFrx_Print_Type: 0 opens the template in the FastReport
    ''' designer, and any other value follows the preview or print path.
    ''' </summary>
    Public Enum Frx_Print_Type
        Desinger = 0
        Preview = 1
    End Enum

    ''' <summary>
    ''' Returns True once the settings are applied, or False after the exception has been logged.
    ''' </summary>
    Public Function Initilize_Frx_Preview_Toolbar() As Boolean

        Dim objbln As Boolean = False

        Try

            ' The settings object is not kept after the With block, so these assignments matter
            ' only because FastReport applies preview and designer settings across the whole
            ' application.
            With New FastReport.EnvironmentSettings

                ' The flags are OR-ed together, so only these buttons appear on the preview
                ' toolbar. Buttons that are left out, such as Email or Design, are hidden.
                .PreviewSettings.Buttons = PreviewButtons.Print Or PreviewButtons.Save Or
                                           PreviewButtons.Find Or PreviewButtons.Zoom Or
                                           PreviewButtons.PageSetup Or PreviewButtons.Navigator Or
                                           PreviewButtons.Close

                ' PDF is the only export format offered from the preview window.
                .PreviewSettings.Exports = PreviewExports.PDFExport

                ' Title Change
                .PreviewSettings.Text = "Soldetro Report Preview "
                .DesignerSettings.Text = "Soldetro Report Designer "

                ' Icon Change
                If System.IO.File.Exists(Application.StartupPath & "\Form Icon\Setting.ico") = True Then

                    ' The icon is loaded only when the file exists, so a missing icon keeps the
                    ' default rather than raising an exception. Each window gets its own Icon
                    ' object read from the same file.
                    .PreviewSettings.Icon = New System.Drawing.Icon(Application.StartupPath & "\Form Icon\Setting.ico")
                    .DesignerSettings.Icon = New System.Drawing.Icon(Application.StartupPath & "\Form Icon\Setting.ico")
                End If

            End With

            ' Reached only if no assignment threw, so True means every setting above was applied.
            objbln = True

        Catch ex As System.Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return objbln
    End Function
    ''' <summary>
    ''' Prints or designs the ticket slip for pTicket_No. pNavigate_Print and sRePrint are compared
    ''' with the exact strings "PRINT" and "REPRINT", and sWhere is appended directly after the
    ''' ticket filter, so it must begin with its own " And ...". Returns False when the ticket is 0,
    ''' the template is not a .frx file or is missing, no row matches, or an exception occurs.
    ''' </summary>
    Public Function Frx_Report_Designer_Preview(ByVal pFrx_Print_Type As Integer,
                                                ByVal pTicket_No As Long,
                                                ByVal pNavigate_Print As String,
                                                ByVal pbln_Print_Duplicate_Lable_On_Re_Printing As Boolean,
                                                Optional sWhere As String = "",
                                                Optional sRePrint As String = ""
                                                ) As Boolean

        ' False stays the result on every early exit. It becomes True only after the report is
        ' handled.
        Frx_Report_Designer_Preview = False

        Try

            ' A ticket number of 0 skips everything silently and returns False, with no message.
            If Val(pTicket_No) <> 0 Then

                ' Only checks that the configured name contains ".frx" somewhere, so a name such
                ' as "a.frx.bak" still passes this test.
                If sPrint_Report_Name.Contains(".frx") = False Then
                    MsgBox("Select .Frx Ticket Report, in ->File ->System Setting ->Printing Setting.")
                    Exit Function
                End If

                ' The template path is ReportPath followed directly by the file name, so
                ' ReportPath must end with a path separator.
                If System.IO.File.Exists(ReportPath & sPrint_Report_Name) = False Then
                    MsgBox("Report File Name Not Found in Report Folder")
                    Exit Function
                End If

                Dim sSql As String = ""

                Dim Cn_ As New DataSet
                Dim Cn_Metal As New DataSet

                Dim sUDF_Field_Sql As String = ""
                Dim sAxle_WB_Sql As String = ""
                Dim sMulti_Prd_Sql As String = ""
                Dim sMetal_Entry_Sql As String = ""

                Dim Cn_Metal_Entry As New DataSet
                Dim Cn_UDF As New DataSet
                Dim Cn_Axle_WB As New DataSet
                Dim Cn_Sub_WT As New DataSet

                ' Both branches build the same set of queries. Each optional query is built only
                ' when its feature flag is on, and the same flags decide below whether it is run
                ' and registered.
                If pDataBase_Type = DataBase_Type.MsSQL Then

                    ' Left joins keep the ticket row even when Op1 or Op2 has no user. The missing
                    ' operator name simply comes back as null.
                    sSql = " SELECT A.*, B.UsrName AS OP1_Name, C.UsrName AS OP2_Name, " _
                            & " (Select P.Item_Code_No From tblItem_Master P Where P.Item_Code = A.Item_Code) AS Item_Code_No " _
                            & "  FROM (View_Slip_ALL AS A LEFT JOIN tblUser_Master AS B ON A.Op1 = B.UsrCode) " _
                            & " LEFT JOIN tblUser_Master AS C ON A.Op2 = C.UsrCode " _
                            & " Where A.Ticket_No = " & pTicket_No & sWhere

                    ' These optional queries filter on the ticket only, and sWhere is never
                    ' applied to them.
                    If blnActive_UDF_Field = True Then sUDF_Field_Sql = " Select * From View_UDF Where UDF_Ticket_No = " & pTicket_No & " "

                    If blnActive_Axle_WB_Faiclity = True Then sAxle_WB_Sql = " Select * From tblAxel_Weight Where Ticket_No = " & pTicket_No & ""

                    If blnActive_Multi_Product_Wt_Entry_Facility = True Then sMulti_Prd_Sql = "Select * From tblSlip_Sub_Wt Where Ticket_No = " & pTicket_No & ""

                    ' With batch entry active, the main query is replaced. It now inner-joins
                    ' tblBatch, so a ticket whose Batch_No has no batch row returns no rows and
                    ' reaches the "not found" message. This version also does not append sWhere.
                    If blnActive_Batch_Entry_Facility = True Then
                        sSql = " SELECT A.*, " _
                   & " (Select U1.UsrName From tblUser_Master U1 Where A.Op1 = U1.UsrCode) AS OP1_Name,  " _
                   & " (Select U2.UsrName From tblUser_Master U2 Where A.Op2 = U2.UsrCode) AS OP2_Name,  " _
                   & " C.Batch_Name " _
                   & " FROM View_Slip_ALL A, tblBatch C " _
                   & " Where (A.Batch_No = C.Batch_No) " _
                   & " And A.Ticket_No = " & pTicket_No & " "
                    End If

                    ' Metal entry reads the same tblSlip_Sub_Wt rows as the multi-product query,
                    ' into a separate DataSet.
                    If blnActive_Metal_Entry_Facility = True Then sMetal_Entry_Sql = "Select D.* From tblSlip_Sub_Wt As D Where D.Ticket_No = " & pTicket_No & ""

                Else

                    ' Same result columns as the MsSQL query, but without the Item_Code_No
                    ' subquery, so a template that uses that column can only bind it on MsSQL.
                    sSql = " Select A.*, B.UsrName As OP1_Name, C.UsrName As OP2_Name From View_Slip_ALL As A " _
                         & " Left Join tblUser_Master As B On (A.OP1 = B.UsrCode) " _
                         & " Left Join tblUser_Master As C On (A.OP2 = C.UsrCode) " _
                         & " Where A.Ticket_No = " & pTicket_No & sWhere


                    If blnActive_UDF_Field = True Then sUDF_Field_Sql = " Select * From View_UDF Where UDF_Ticket_No = " & pTicket_No & " "

                    If blnActive_Axle_WB_Faiclity = True Then sAxle_WB_Sql = " Select * From tblAxel_Weight Where Ticket_No = " & pTicket_No & ""

                    If blnActive_Multi_Product_Wt_Entry_Facility = True Then sMulti_Prd_Sql = "Select * From tblSlip_Sub_Wt Where Ticket_No = " & pTicket_No & ""

                    If blnActive_Batch_Entry_Facility = True Then
                        sSql = " Select A.*, " _
                            & " (Select U1.UsrName From tblUser_Master U1 Where A.Op1 = U1.UsrCode) AS OP1_Name,  " _
                            & " (Select U2.UsrName From tblUser_Master U2 Where A.Op2 = U2.UsrCode) AS OP2_Name,  " _
                            & " C.Batch_Name " _
                            & " From  View_Slip_ALL A, tblBatch C  " _
                            & " Where (A.Batch_No = C.Batch_No) " _
                            & " And A.Ticket_No = " & pTicket_No & ""
                    End If

                    If blnActive_Metal_Entry_Facility = True Then sMetal_Entry_Sql = "Select D.* From tblSlip_Sub_Wt As D Where D.Ticket_No = " & pTicket_No & ""

                End If

                ' The table name "View_Slip_ALL" is the data source name the template and the
                ' designer branch look up. Renaming it here would unbind the report.
                Cn_ = clsConnection.FillDataTable(sSql, "View_Slip_ALL", Cn_, 3, True)

                ' The optional DataSets are filled only after the main query returns at least one
                ' row, so a missing ticket costs a single query.
                If Cn_.Tables(0).Rows.Count > 0 Then

                    ' Each optional DataSet is given the table name that the template expects for
                    ' it.
                    If blnActive_UDF_Field = True Then
                        Cn_UDF = clsConnection.FillDataTable(sUDF_Field_Sql, "View_UDF", Cn_UDF, 3, True)
                    End If


                    If blnActive_Axle_WB_Faiclity = True Then
                        Cn_Axle_WB = clsConnection.FillDataTable(sAxle_WB_Sql, "tblAxel_Weight", Cn_Axle_WB, 3, True)
                    End If

                    If blnActive_Multi_Product_Wt_Entry_Facility = True Then
                        Cn_Sub_WT = clsConnection.FillDataTable(sMulti_Prd_Sql, "tblSlip_Sub_Wt", Cn_Sub_WT, 3, True)
                    End If

                    If blnActive_Metal_Entry_Facility = True Then
                        Cn_Metal_Entry = clsConnection.FillDataTable(sMetal_Entry_Sql, "tblSlip_Sub_Wt", Cn_Metal_Entry, 3, True)
                    End If

                    ''Report Defign or Preview Mode
                    Using objReport As New Report()

                    ' Report is disposed at End Using, so nothing may use objReport after the
                    ' Using block, including a preview window once Show returns.
                    objReport.Load(ReportPath & sPrint_Report_Name)

                    ' Registering a DataSet exposes its tables by name to the template. The
                    ' optional sets are registered only under the same flags that filled them.
                    objReport.RegisterData(Cn_)

                    If blnActive_UDF_Field = True Then
                        objReport.RegisterData(Cn_UDF)
                    End If

                    If blnActive_Axle_WB_Faiclity = True Then
                        objReport.RegisterData(Cn_Axle_WB)
                    End If

                    If blnActive_Multi_Product_Wt_Entry_Facility = True Then
                        objReport.RegisterData(Cn_Sub_WT)
                    End If

                    If blnActive_Metal_Entry_Facility = True Then
                        objReport.RegisterData(Cn_Metal_Entry)
                    End If

                    ' The duplicate marker is set only when the caller allows it and this is a
                    ' normal print or a reprint. Get_Print_No_Of_Copy returns the text for the
                    ' IsDuplicate parameter, and an empty string leaves the parameter untouched.
                    If pbln_Print_Duplicate_Lable_On_Re_Printing = True Then
                        If pNavigate_Print = "PRINT" Or sRePrint = "REPRINT" Then
                            ' CInt on a ticket number larger than the Integer range throws, so the
                            ' catch below logs the error and the function returns False.
                            Dim sDuplicate_Ticket_Sql As String = Get_Print_No_Of_Copy(CInt(Val(pTicket_No)))
                            If sDuplicate_Ticket_Sql <> "" Then
                                objReport.SetParameterValue("IsDuplicate", sDuplicate_Ticket_Sql)
                            End If
                        End If
                    End If

                    ''for Printer Selection 
                    Dim sWeighment_No As Integer = CInt(Val(Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString))

                    ' Weighment_No is read from the first row only. If it is 1, the first-weight
                    ' printer is used, and if it is 2, the second-weight printer. Any other value,
                    ' or a "Default" setting, keeps the template's own printer. For example,
                    ' Weighment_No "2" with sPrinter_Name_SecondWt "Label1" prints to Label1.
                    If Val(sWeighment_No) = 1 And sPrinter_Name_FirstWt <> "Default" Then

                        objReport.PrintSettings.Printer = sPrinter_Name_FirstWt

                    ElseIf sWeighment_No = 2 And sPrinter_Name_SecondWt <> "Default" Then

                        objReport.PrintSettings.Printer = sPrinter_Name_SecondWt

                    End If

                    'Pass Company Name To Report
                    objReport.SetParameterValue("CoName", clsComp.pCompNm)
                    ' The heading parameters must already be declared in the .frx. The template's
                    ' text objects read these names, not database columns.
                    objReport.SetParameterValue("MainHeading", clsComp.pCompAdd)
                    objReport.SetParameterValue("SubHeading", clsComp.pCompAdd2)

                    ''Label Name  on Ticket Printing.
                    objReport.SetParameterValue("sItem_Text", ModField_Label.sItem_Text)
                    ' Captions come from ModField_Label, so renamed fields on screen show with the
                    ' same names on the slip.
                    objReport.SetParameterValue("sParty_Text", ModField_Label.sParty_Text)
                    objReport.SetParameterValue("sSupplier_Text", ModField_Label.sSupplier_Text)
                    objReport.SetParameterValue("sVehicle_Text", ModField_Label.sVehicle_Text)
                    objReport.SetParameterValue("sCharges_Text", ModField_Label.sCharges_Text)
                    objReport.SetParameterValue("sField01_Text", ModField_Label.sField01_Text)
                    objReport.SetParameterValue("sField02_Text", ModField_Label.sField02_Text)
                    objReport.SetParameterValue("sField03_Text", ModField_Label.sField03_Text)
                    objReport.SetParameterValue("sField04_Text", ModField_Label.sField04_Text)
                    objReport.SetParameterValue("sField05_Text", ModField_Label.sField05_Text)
                    objReport.SetParameterValue("sField06_Text", ModField_Label.sField06_Text)
                    objReport.SetParameterValue("sPcs_Text", ModField_Label.sPcsText)

                    ''Gross Wt Name Change And Tare Wt Name Change
                    objReport.SetParameterValue("sGross_Wt", IIf(sGross_Label = "", "Gross Wt", ModFunction.Change_Gross_Tare_Label("Gross Weight")))
                    ' IIf evaluates both arms, so Change_Gross_Tare_Label runs even when the
                    ' custom label is empty. Its result is used only when sGross_Label or
                    ' sTare_Label is set; otherwise the fixed "Gross Wt" or "Tare Wt" is passed.
                    objReport.SetParameterValue("sTare_Wt", IIf(sTare_Label = "", "Tare Wt", ModFunction.Change_Gross_Tare_Label("Tare Weight")))


                    'Check Field IS Visible Or Not Visible
                    objReport.SetParameterValue("bln_Item_IsVisible", IIf(bln_Item_IsVisible = True, 1, 0))
                    ' Visibility is passed as 1 or 0, not as a Boolean, so template expressions
                    ' must compare against numbers.
                    objReport.SetParameterValue("bln_Party_IsVisible", IIf(bln_Party_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Supplier_IsVisible", IIf(bln_Supplier_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Vehicle_IsVisible", IIf(bln_Vehicle_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Charges_IsVisible", IIf(bln_Charges_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field01_IsVisible", IIf(bln_Field01_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field02_IsVisible", IIf(bln_Field02_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field03_IsVisible", IIf(bln_Field03_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field04_IsVisible", IIf(bln_Field04_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field05_IsVisible", IIf(bln_Field05_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Field06_IsVisible", IIf(bln_Field06_IsVisible = True, 1, 0))
                    objReport.SetParameterValue("bln_Pcs_IsVisible", IIf(bln_Pcs_IsVisible = True, 1, 0))
                    '-------------------------------------------------------------------------------------

                    If pFrx_Print_Type = Frx_Print_Type.Desinger Then

                        ' In designer mode the registered sources are enabled so they show in the
                        ' designer's data tree and can be dragged onto the template. Both the
                        ' multi-product and metal flags enable the same tblSlip_Sub_Wt name.
                        objReport.GetDataSource("View_Slip_ALL").Enabled = True

                        If blnActive_UDF_Field = True Then
                            objReport.GetDataSource("View_UDF").Enabled = True
                        End If

                        If blnActive_Axle_WB_Faiclity = True Then
                            objReport.GetDataSource("tblAxel_Weight").Enabled = True
                        End If

                        If blnActive_Multi_Product_Wt_Entry_Facility = True Then
                            objReport.GetDataSource("tblSlip_Sub_Wt").Enabled = True
                        End If

                        If blnActive_Metal_Entry_Facility = True Then
                            objReport.GetDataSource("tblSlip_Sub_Wt").Enabled = True
                        End If

                        ' Design blocks until the designer closes. Any template changes are saved
                        ' from inside the designer, not by this code.
                        objReport.Design()

                    Else

                        ' When asking for slip print is on, the user gets a modal preview and
                        ' prints from its toolbar. The copy count always uses the first-weight
                        ' setting, even for a second weighment.
                        If blnAskForSlipPrint = True Then

                            objReport.PrintSettings.Copies = iFirst_Wt_Print_No_Of_Copy
                            objReport.Show(True)

                        Else

                            ' The print modes are tried in a fixed order: reprint first, then the
                            ' print-another loop, then the copy counts per weighment, then the
                            ' count entered by the user, and finally a single copy. Only the first
                            ' matching flag applies.
                            If sRePrint = "REPRINT" Then

                                objReport.Prepare()
                                objReport.PrintSettings.ShowDialog = False
                                objReport.Print()

                            Else

                                ' One copy is always printed first. Then the user is asked again
                                ' after each copy until they answer No.
                                If blnAsk_To_User_For_Print_Another_Copy = True Then

                                    objReport.Prepare()
                                    objReport.PrintSettings.ShowDialog = False
                                    objReport.Print()

                                    ' Each pass prepares the report again and suppresses the
                                    ' printer dialog, so every copy goes straight to the chosen
                                    ' printer.
                                    Do While MsgBox("Print Another Copy ?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes

                                        objReport.Prepare()
                                        objReport.PrintSettings.ShowDialog = False
                                        objReport.Print()

                                    Loop

                                ElseIf blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = True Then


                                    ' The copy count depends on the weighment stage. If
                                    ' Weighment_No is neither 1 nor 2, nothing is printed on this
                                    ' path.
                                    If sWeighment_No = 1 Then

                                        ' A count of 0 or less skips the loop and prints nothing.
                                        ' ModFunction.Wait(100) runs between jobs.
                                        For i As Integer = 1 To iFirst_Wt_Print_No_Of_Copy

                                            objReport.Prepare()
                                            objReport.PrintSettings.ShowDialog = False
                                            objReport.Print()
                                            ModFunction.Wait(100)

                                        Next

                                    ElseIf sWeighment_No = 2 Then

                                        ' Same as the first-weight loop, but the count comes from
                                        ' the second-weight setting.
                                        For i As Integer = 1 To iSecond_Wt_Print_No_Of_Copy

                                            objReport.Prepare()
                                            objReport.PrintSettings.ShowDialog = False
                                            objReport.Print()
                                            ModFunction.Wait(100)

                                        Next

                                    End If

                                ElseIf blnAsk_To_User_For_Enter_No_Of_Print_Copy = True Then

                                    Dim iNo_Of_Copy As Integer = 0

                                    ' Val reads the leading number of the text the user typed. If
                                    ' the dialog is cancelled or non-numeric text is entered, the
                                    ' result is 0, so no copies are printed.
                                    iNo_Of_Copy = CInt(Val(InputBox("Enter No Of Copies Value", "Enter No Of Copies", CStr(1))))

                                    ''10 Copy OF  Ticket Print Not Allow.
                                    If iNo_Of_Copy > 9 Then iNo_Of_Copy = 1

                                    ' Values above 9 are replaced by 1 before this loop. For
                                    ' example, an entry of 12 prints 1 copy, 9 prints 9, and -3
                                    ' prints none.
                                    For i As Integer = 1 To iNo_Of_Copy

                                        objReport.Prepare()
                                        objReport.PrintSettings.ShowDialog = False
                                        objReport.Print()
                                        ModFunction.Wait(100)

                                    Next

                                Else

                                    ' The fallback when no copy-related option is set is one
                                    ' silent print.
                                    objReport.Prepare()
                                    objReport.PrintSettings.ShowDialog = False
                                    objReport.Print()

                                End If

                            End If

                        End If
                    End If

                    End Using

                    ' True only means the report was handled without an exception. It does not
                    ' mean a page actually reached the printer, since several paths print nothing.
                    Frx_Report_Designer_Preview = True

                    'Code Clear
                    Cn_ = Nothing
                    Cn_Axle_WB = Nothing
                    Cn_Sub_WT = Nothing
                    Cn_Metal = Nothing

                Else

                    ' This message is shown only when the filtered query returns no rows, which
                    ' includes the case where sWhere or the batch join excludes the ticket.
                    MsgBox("Ticket Number Not Found in Database.")

                End If

            End If

        Catch ex As System.Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Function
    ''' <summary>
    ''' Exports the ticket to
    ''' "&lt;sExport_PDF_File_Path&gt;\&lt;ticket&gt;_&lt;Weighment_No&gt;.pdf" using the export
    ''' template. Returns True only after the export call completes.
    ''' </summary>
    Public Function Export_Reports_Frx_To_PDF(ByVal pTicket_No As Integer) As Boolean

        Export_Reports_Frx_To_PDF = False

        Try

            ' Ticket 0 returns False silently, and so does a ticket with no rows further below.
            If Val(pTicket_No) <> 0 Then

                ' A blank export folder stops the export and shows a message. The folder is not
                ' checked for existence here.
                If sExport_PDF_File_Path = "" Then
                    MsgBox("Path Not Found, Please Select Ticket Pdf File Location in System Setting.")
                    Exit Function
                End If

                Dim sSql As String = ""

                Dim Cn_ As New DataSet

                Dim sAxle_WB_Sql As String = ""

                Dim Cn_Axle_WB As New DataSet

                ' Only the axle-weight table is optional here. This export registers no UDF,
                ' sub-weight or batch data, and takes no sWhere filter.
                If pDataBase_Type = DataBase_Type.MsSQL Then

                    sSql = " SELECT A.*, B.UsrName AS OP1_Name, C.UsrName AS OP2_Name " _
                                & " FROM (View_Slip_ALL AS A LEFT JOIN tblUser_Master AS B ON A.Op1 = B.UsrCode) " _
                                & " LEFT JOIN tblUser_Master AS C ON A.Op2 = C.UsrCode " _
                                & " Where A.Ticket_No = " & pTicket_No & ""

                    If blnActive_Axle_WB_Faiclity = True Then sAxle_WB_Sql = " Select * From tblAxel_Weight Where Ticket_No = " & pTicket_No & ""

                Else

                    sSql = " Select A.*, B.UsrName As OP1_Name, C.UsrName As OP2_Name From View_Slip_ALL As A " _
                             & " Left Join tblUser_Master As B On (A.OP1 = B.UsrCode) " _
                             & " Left Join tblUser_Master As C On (A.OP2 = C.UsrCode) " _
                             & " Where A.Ticket_No = " & pTicket_No & ""

                    If blnActive_Axle_WB_Faiclity = True Then sAxle_WB_Sql = " Select * From tblAxel_Weight Where Ticket_No = " & pTicket_No & ""

                End If

                ' The table is named "View_Slip_ALL" so the export template binds the same name as
                ' the print template.
                Cn_ = clsConnection.FillDataTable(sSql, "View_Slip_ALL", Cn_, 3, True)

                ' Weighment_No from the first row is part of the PDF name, so each weighment stage
                ' of a ticket writes its own file.
                If Cn_.Tables(0).Rows.Count > 0 Then

                    If blnActive_Axle_WB_Faiclity = True Then
                        Cn_Axle_WB = clsConnection.FillDataTable(sAxle_WB_Sql, "tblAxel_Weight", Cn_Axle_WB, 3, True)
                    End If

                    ''Report Defign or Preview Mode
                    Using objReport As New Report()

                    ' Uses sExport_Report_Name, not the print template. Unlike the print path, the
                    ' name and file are not checked before loading, so a missing file is logged as
                    ' an exception.
                    objReport.Load(ReportPath & sExport_Report_Name)

                    objReport.RegisterData(Cn_)


                    If blnActive_Axle_WB_Faiclity = True Then
                        objReport.RegisterData(Cn_Axle_WB)
                    End If

                    'Pass Company Name To Report
                    objReport.SetParameterValue("CoName", clsComp.pCompNm)
                    objReport.SetParameterValue("MainHeading", clsComp.pCompAdd)
                    objReport.SetParameterValue("SubHeading", clsComp.pCompAdd2)

                    ''Label Name  on Ticket Printing.
                    objReport.SetParameterValue("sItem_Text", ModField_Label.sItem_Text)
                    objReport.SetParameterValue("sParty_Text", ModField_Label.sParty_Text)
                    objReport.SetParameterValue("sSupplier_Text", ModField_Label.sSupplier_Text)
                    objReport.SetParameterValue("sVehicle_Text", ModField_Label.sVehicle_Text)
                    objReport.SetParameterValue("sCharges_Text", ModField_Label.sCharges_Text)
                    objReport.SetParameterValue("sField01_Text", ModField_Label.sField01_Text)
                    objReport.SetParameterValue("sField02_Text", ModField_Label.sField02_Text)
                    objReport.SetParameterValue("sField03_Text", ModField_Label.sField03_Text)
                    objReport.SetParameterValue("sField04_Text", ModField_Label.sField04_Text)
                    objReport.SetParameterValue("sField05_Text", ModField_Label.sField05_Text)
                    objReport.SetParameterValue("sField06_Text", ModField_Label.sField06_Text)

                    objReport.SetParameterValue("sPcs_Text", ModField_Label.sPcsText)

                    ''Gross Wt Name Change And Tare Wt Name Change
                    objReport.SetParameterValue("sGross_Wt", IIf(sGross_Label = "", "Gross Wt", ModFunction.Change_Gross_Tare_Label("Gross Weight")))
                    objReport.SetParameterValue("sTare_Wt", IIf(sTare_Label = "", "Tare Wt", ModFunction.Change_Gross_Tare_Label("Tare Weight")))

                    ''Delete PDF File Before Create New PDF File.
                    If System.IO.File.Exists(sExport_PDF_File_Path & "\" & pTicket_No & "_" & Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString & ".pdf") = True Then
                        ' An existing PDF is copied aside before being replaced. For example,
                        ' ticket 125, weighment 2, at 14:05:09 gives "125_2_EDIT_14_5_9.pdf", with
                        ' no zero padding. File.Copy without overwrite throws if that name exists,
                        ' which is logged and leaves the old PDF in place.
                        System.IO.File.Copy(sExport_PDF_File_Path & "\" & pTicket_No & "_" & Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString & ".pdf", sExport_PDF_File_Path & "\" & pTicket_No & "_" & Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString & "_EDIT_" & Now.TimeOfDay.Hours & "_" & Now.TimeOfDay.Minutes & "_" & Now.TimeOfDay.Seconds & ".pdf")
                        System.IO.File.Delete(sExport_PDF_File_Path & "\" & pTicket_No & "_" & Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString & ".pdf")
                    End If

                    ' The report must be prepared before Export, because export writes the pages
                    ' that were already built.
                    objReport.Prepare()

                    ''Ticket Export. : 
                    Dim Exp As New FastReport.Export.Pdf.PDFExport()
                    ' JPEG compression applies to images embedded in the PDF and keeps the file
                    ' smaller.
                    Exp.JpegCompression = True
                    ' The output name is built the same way as the name checked and removed above,
                    ' so the new file takes the place of the one that was copied aside.
                    objReport.Export(Exp, sExport_PDF_File_Path & "\" & pTicket_No & "_" & Cn_.Tables(0).Rows(0).Item("Weighment_No").ToString & ".pdf")
                    End Using
                    ' Set only after Export returns. Any exception before this point leaves the
                    ' result False.
                    Export_Reports_Frx_To_PDF = True

                    'Code Clear
                    Cn_ = Nothing
                    Cn_Axle_WB = Nothing

                End If

            End If

        Catch ex As System.Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Function
    ''' <summary>
    ''' Prints or designs the GST invoice for a ticket from the fixed template
    ''' GST_Invoice_Print.frx. Unlike the slip function, sWhere is a bare condition, and " And " is
    ''' added only when it is non-empty.
    ''' </summary>
    Public Function Frx_GST_Invoice_Report_Designer_Preview(ByVal pFrx_Print_Type As Integer,
                                                ByVal pTicket_No As Long,
                                                Optional sWhere As String = ""
                                                ) As Boolean

        ' False is returned for ticket 0, for no matching invoice row, and on exception, with no
        ' message in any of these cases.
        Frx_GST_Invoice_Report_Designer_Preview = False

        Try

            If Val(pTicket_No) <> 0 Then


                Dim sSql As String = ""

                Dim Cn_ As New DataSet

                If pDataBase_Type = DataBase_Type.MsSQL Then

                    ' tblGST_Invoice is the base table, so a row is needed in tblGST_Invoice. Slip
                    ' and party columns come back null when the ticket or party has no match. Slip
                    ' Amount and Price are renamed so they do not clash with invoice columns of
                    ' the same names.
                    sSql = " SELECT A.*, B.Item_Name, B.Supplier_Name, B.Charges, B.Field01_Name, B.Field02_Name, B.Field03_Name, B.Field04_Name, " _
                    & " B.Field05_Name, B.Field06_Name, B.Pcs, B.GrossWt, B.TareWt, B.GrossDate_T, B.TareDate_T, B.Net_Date_T, B.Deduction_wt, " _
                    & " B.Deduction_Per, B.Final_Weight_After_Deduction, B.Amount As [Slip_Amount], B.Price As [Slip_Price], " _
                    & " C.Party_Name, C.Party_Add1, C.Party_Add2 " _
                    & " FROM (tblGST_Invoice AS A LEFT JOIN View_Slip_ALL AS B ON A.TIcket_No = B.Ticket_No) " _
                    & " LEFT JOIN tblParty_Master AS C ON A.Party_Code = C.Party_Code " _
                    & " Where A.Ticket_No = " & pTicket_No & "" _
                    & IIf(sWhere = "", "", " And " & sWhere)

                Else

                    sSql = " Select A.*, B.Item_Name, B.Supplier_Name, B.Charges, B.Field01_Name, B.Field02_Name, B.Field03_Name, B.Field04_Name, " _
                    & " B.Field05_Name, B.Field06_Name, B.Pcs, B.GrossWt, B.TareWt, B.GrossDate_T, B.TareDate_T, B.Net_Date_T, B.Deduction_wt, " _
                    & " B.Deduction_Per, B.Final_Weight_After_Deduction, B.Amount As [Slip_Amount], B.Price As [Slip_Price], " _
                    & " C.Party_Name, C.Party_Add1, C.Party_Add2 " _
                    & " From tblGST_Invoice As A " _
                    & " Left Join View_Slip_ALL As B On (A.Ticket_No = B.Ticket_No) " _
                    & " Left Join tblParty_Master As C On (A.Party_Code = C.Party_Code) " _
                    & " Where A.Ticket_No = " & pTicket_No & "" _
                    & IIf(sWhere = "", "", " And " & sWhere)

                End If

                ' The template binds the data source named "tblGST_Invoice", and the designer
                ' branch enables that same name.
                Cn_ = clsConnection.FillDataTable(sSql, "tblGST_Invoice", Cn_, 3, True)

                If Cn_.Tables(0).Rows.Count > 0 Then

                    ''Report Defign or Preview Mode
                    Using objReport As New Report()

                    ' The file name is fixed and not checked before loading, so a missing template
                    ' is logged as an exception.
                    objReport.Load(ReportPath & "GST_Invoice_Print.frx")

                    objReport.RegisterData(Cn_)

                    'Pass Company Name To Report
                    objReport.SetParameterValue("CoName", clsComp.pCompNm)
                    objReport.SetParameterValue("MainHeading", clsComp.pCompAdd)
                    objReport.SetParameterValue("SubHeading", clsComp.pCompAdd2)

                    ' Beyond the slip parameters, the invoice also receives the company GST
                    ' number. No visibility flags or gross and tare captions are passed here.
                    objReport.SetParameterValue("Comp_GST_No", pComp_GST_No)

                    ''Label Name  on Ticket Printing.
                    objReport.SetParameterValue("sItem_Text", ModField_Label.sItem_Text)
                    objReport.SetParameterValue("sParty_Text", ModField_Label.sParty_Text)
                    objReport.SetParameterValue("sSupplier_Text", ModField_Label.sSupplier_Text)
                    objReport.SetParameterValue("sVehicle_Text", ModField_Label.sVehicle_Text)
                    objReport.SetParameterValue("sCharges_Text", ModField_Label.sCharges_Text)
                    objReport.SetParameterValue("sField01_Text", ModField_Label.sField01_Text)
                    objReport.SetParameterValue("sField02_Text", ModField_Label.sField02_Text)
                    objReport.SetParameterValue("sField03_Text", ModField_Label.sField03_Text)
                    objReport.SetParameterValue("sField04_Text", ModField_Label.sField04_Text)
                    objReport.SetParameterValue("sField05_Text", ModField_Label.sField05_Text)
                    objReport.SetParameterValue("sField06_Text", ModField_Label.sField06_Text)

                    objReport.SetParameterValue("sPcs_Text", ModField_Label.sPcsText)

                    ' Only the designer mode and one print choice exist for invoices. None of the
                    ' slip copy-count options apply.
                    If pFrx_Print_Type = Frx_Print_Type.Desinger Then

                        ' Enables the invoice source so it appears in the designer's data tree.
                        objReport.GetDataSource("tblGST_Invoice").Enabled = True
                        objReport.Design()

                    Else

                        ' The same setting that controls slip preview also decides whether the
                        ' invoice is previewed or printed directly.
                        If blnAskForSlipPrint = True Then

                            objReport.Show(True)

                        Else

                            ' A direct print is always a single copy with the printer dialog
                            ' suppressed.
                            objReport.Prepare()
                            objReport.PrintSettings.ShowDialog = False
                            objReport.Print()

                        End If
                    End If

                    End Using

                    ' True means the invoice was designed, previewed or printed without an
                    ' exception.
                    Frx_GST_Invoice_Report_Designer_Preview = True

                    'Code Clear
                    Cn_ = Nothing

                End If

            End If

        Catch ex As System.Exception
            ' Errors are logged with this method's name and declaring type, and the function
            ' returns its default of False.
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Function

End Module
End Namespace
