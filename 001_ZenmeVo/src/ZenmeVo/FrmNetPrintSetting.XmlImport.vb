' Imports a whole ticket print layout from a chosen XML file into tblTicket_Net_Print_Setting,
' replacing every stored row. The click handler checks that a file is selected, asks for a
' password and a confirmation, and reads the file into a DataSet. It then turns each row of the
' first table into an INSERT statement and appends it after a single DELETE. The whole batch goes
' to clsConnection in one call, after which the form's refresh handler is run.
Imports UsrRegister

Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the whole ticket layout with the rows of the chosen XML file. The table is emptied
    ''' first, then one row is inserted per XML row, all in one transaction.
    ''' </summary>
    Private Sub btnData_Import_From_XML_Click(sender As System.Object, e As System.EventArgs) Handles btnImport_From_XML.Click
        Try
            ' With no selection there is no file name to build, so the handler stops before the
            ' password prompt.
            If LstFile_List.SelectedItems.Count = 0 Then
                MsgBox("Please Select File Name From Above List.")
                Exit Sub
            End If

            ' The folder sits under the executable's startup path and is created when absent, so
            ' the later read looks in a folder that exists even when it holds no files.
            Dim sPath As String = System.Windows.Forms.Application.StartupPath & "\Net_Printing_Format_XML\"
            If System.IO.Directory.Exists(sPath) = False Then
                System.IO.Directory.CreateDirectory(sPath)
            End If

            ' The expected password comes from ModGen_Fun.Today_Pass, and the dialog reports the
            ' result through blPassAuthorise once ShowDialog returns.
            Dim _FrmPass As New FrmAskPassword_Only : _FrmPass.sPassword = ModGen_Fun.Today_Pass() : _FrmPass.ShowDialog()

            ' The dialog is disposed on both the refused and the accepted path.
            If _FrmPass.blPassAuthorise = False Then _FrmPass.Dispose() : Exit Sub
            _FrmPass.Dispose()

            ' List items hold names without an extension, and ".Xml" is added when the path is
            ' built for ReadXml.
            Dim sFileName As String = LstFile_List.Items(LstFile_List.SelectedIndex).ToString()

            If MsgBox("Are You Sure To Import Print Setting From File, One's it Import it will not Revert Back.", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

            ' ReadXml infers the schema from the file, and Tables(0) below is the first table it
            ' produces; a file with no table throws at the loop bound, and the outer Catch shows
            ' the message.
            Dim _DsXsdPrint_Format As New DataSet
            _DsXsdPrint_Format.ReadXml(sPath & "\" & sFileName & ".Xml")

            Dim sQry As String = ""
            Pr.Visible = True
            ' The delete and the inserts are sent together after the last row is read, and run in
            ' one transaction. A file without a table, an exception while reading a row or a
            ' failed insert leaves the stored layout as it was.
            Dim sBatch As String = " Delete From tblTicket_Net_Print_Setting "

            Dim sLogo_Path As String
            Dim iLogo_Top As Integer
            Dim iLogo_Left As Integer
            Dim iLogo_Width As Integer
            Dim iLogo_Height As Integer
            Dim iNo_Of_Copy As Integer
            Dim sFontName As String
            Dim sIsTicket_Cutting_Line As String
            Dim sTicket_Print_Set_TopMost As String
            Dim sAsk_User_To_Print_Another_Copy As String
            Dim sPrinterName As String

            Dim sManual As Boolean = False
            Dim sDuplicate_report As Boolean = False

            ' Starts as First when blnActive_Second_Weight_Print_in_Same_Paper_Dordarel is set and
            ' as Both otherwise; it is recomputed for each row below.
            Dim _Visible_On As Integer = Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, Visible_On.First, Visible_On.Both))

            sLogo_Path = ""
            sFontName = ""
            sIsTicket_Cutting_Line = ""
            sTicket_Print_Set_TopMost = ""
            sAsk_User_To_Print_Another_Copy = ""
            sPrinterName = ""

            ' Nothing is sent to the database inside this loop; each pass only appends one INSERT
            ' to sBatch.
            For J As Int16 = 0 To _DsXsdPrint_Format.Tables(0).Rows.Count - 1
                Try
                    ' These defaults are set again on each row. If a column is absent, Item
                    ' throws, the Catch below skips the remaining reads, and every field reset
                    ' here keeps its default. For example, if Font_Name is missing, sFontName
                    ' stays "Courier New" and iNo_Of_Copy stays 1.
                    sLogo_Path = ""
                    iLogo_Top = 5
                    iLogo_Left = 10
                    iLogo_Width = 100
                    iLogo_Height = 60
                    sFontName = "Courier New"
                    iNo_Of_Copy = 1

                    sIsTicket_Cutting_Line = "FALSE"
                    sTicket_Print_Set_TopMost = "TRUE"
                    sAsk_User_To_Print_Another_Copy = "FALSE"

                    sDuplicate_report = CBool("FALSE")

                    sLogo_Path = _DsXsdPrint_Format.Tables(0).Rows(J).Item("Logo_Path").ToString
                    ' Val reads the leading number and yields 0 for empty or non-numeric text, so
                    ' "12px" gives 12 and "" gives 0.
                    iLogo_Top = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Logo_Top").ToString)
                    iLogo_Left = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Logo_Left").ToString)
                    iLogo_Width = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Logo_Width").ToString)
                    iLogo_Height = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Logo_Height").ToString)
                    sFontName = _DsXsdPrint_Format.Tables(0).Rows(J).Item("Font_Name").ToString
                    iNo_Of_Copy = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("No_Of_Copy").ToString)

                    sIsTicket_Cutting_Line = UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_Ticket_Cutting_Line").ToString)
                    sTicket_Print_Set_TopMost = UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Ticket_Print_Set_TopMost").ToString)
                    sAsk_User_To_Print_Another_Copy = UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Ask_User_To_Print_Another_Copy").ToString)

                    sPrinterName = _DsXsdPrint_Format.Tables(0).Rows(J).Item("Printer_Name").ToString

                    ' The upper-cased text is converted implicitly to Boolean, so "TRUE" or
                    ' "FALSE" convert, while other text throws into the row-level Catch.
                    sManual = UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_Manual_Weight_Indication").ToString)

                    ' This read has its own Try, so a file without this column keeps False here
                    ' and still goes on to read Visible_On.
                    Try
                        sDuplicate_report = UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_Duplicate_Label_On_RePrint").ToString)
                    Catch ex As Exception

                    End Try

                    Try
                        ' This is reset on every row before the read. A missing Visible_On column
                        ' falls back to First when
                        ' blnActive_Second_Weight_Print_in_Same_Paper_Dordarel is set, and to Both
                        ' otherwise, rather than the previous row's value.
                        _Visible_On = Val(IIf(blnActive_Second_Weight_Print_in_Same_Paper_Dordarel, Visible_On.First, Visible_On.Both))
                        _Visible_On = Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Visible_On").ToString)
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                ' The INSERT is built even when the reads above hit an exception, in which case it
                ' uses the defaults. Columns read directly in this statement are outside the inner
                ' Try, so a missing one throws to the outer Catch before sBatch is sent. Text
                ' values have single quotes doubled. Numbers pass through Val and are quoted.
                ' Flags become TrueValue only when the text equals "TRUE" regardless of case, and
                ' any other text gives FalseValue. Sr_No and Visible_On are written without
                ' quotes.
                sQry = " Insert Into tblTicket_Net_Print_Setting ( Sr_No, Field_Name, Field_Text, Ticket_Width, Ticket_Height, iTop, iLeft, Field_Width, Field_Height, " _
                      & "Font_Size, Heading_Size, Value_Size , " _
                       & " IsBold, IsVisible, Text_Align, Slip_Top, Slip_Left, Draw_Box, Ticket_Type, Is_Preprinted, Total_Char, " _
                       & " Is_Print_Entry_Date, " _
                      & " IsTwo_Copy_In_One_Page, Is_Logo_Active, Logo_Path, Logo_Top, Logo_Left, Logo_Width, Logo_Height, " _
                      & "Font_Name, No_Of_Copy, " _
                       & " Is_Ticket_Cutting_Line, Ticket_Print_Set_TopMost, Ask_User_To_Print_Another_Copy, Printer_Name, " _
                       & " Is_Manual_Weight_Indication, Is_Duplicate_Label_On_RePrint, Visible_On) " _
                       & " Values (  " & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Sr_No")) & ", " _
                       & " " & sPrefix_Word & "'" & Replace(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Field_Name").ToString, "'", "''") & "', " _
                       & " " & sPrefix_Word & "'" & Replace(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Field_Text").ToString, "'", "''") & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Ticket_Width").ToString) & "', " _
                        & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Ticket_Height").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("iTop").ToString) & "', " _
                        & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("iLeft").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Field_Width").ToString) & "', " _
                        & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Field_Height").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Font_Size").ToString) & "', " _
                        & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Heading_Size").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Value_Size").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("IsBold").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("IsVisible").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Text_Align").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Slip_Top").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Slip_Left").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Draw_Box").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Ticket_Type").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_PrePrinted").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & Val(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Total_Char").ToString) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_Print_Entry_Date").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("IsTwo_Copy_In_One_Page").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(_DsXsdPrint_Format.Tables(0).Rows(J).Item("Is_Logo_Active").ToString) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & Replace(sLogo_Path, "'", "''") & "', " _
                       & " " & sPrefix_Word & "'" & Val(iLogo_Top) & "', " _
                       & " " & sPrefix_Word & "'" & Val(iLogo_Left) & "', " _
                       & " " & sPrefix_Word & "'" & Val(iLogo_Width) & "', " _
                       & " " & sPrefix_Word & "'" & Val(iLogo_Height) & "', " _
                       & " " & sPrefix_Word & "'" & Replace(sFontName, "'", "''") & "',  " _
                       & " " & sPrefix_Word & "'" & Val(iNo_Of_Copy) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(sIsTicket_Cutting_Line) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(sTicket_Print_Set_TopMost) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(sAsk_User_To_Print_Another_Copy) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & sPrefix_Word & "'" & Replace(sPrinterName, "'", "''") & "', " _
                       & " " & sPrefix_Word & "'" & IIf(UCase(sManual) = UCase("true"), TrueValue, FalseValue) & "' ," _
                       & " " & sPrefix_Word & "'" & IIf(UCase(sDuplicate_report) = UCase("true"), TrueValue, FalseValue) & "', " _
                       & " " & _Visible_On & ")"

                ' Statements are joined with semicolons, so for two XML rows the batch is the
                ' DELETE followed by two INSERTs.
                sBatch = sBatch & "  ;  " & sQry
                ' Pr is repainted once per row, and Wait(100) is called before the next row is
                ' read.
                Pr.Refresh()
                Wait(100)

            Next
            ' If the batch reports failure, the handler leaves without refreshing or showing the
            ' success message; Finally still hides Pr.
            If clsConnection.ExicuteNoneQuery(sBatch, , True) = False Then Exit Sub
            _DsXsdPrint_Format = Nothing
            ' Calls the refresh button's handler directly, passing this handler's sender, so the
            ' form reloads after the import.
            btnRefresh_Click(sender, EventArgs.Empty)
            Pr.Visible = False
            MsgBox("Net Priting Setting Imported Succussfully.")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Finally also runs for the Exit Sub paths inside the Try, so Pr is hidden however the
            ' handler ends.
            Pr.Visible = False
        End Try
    End Sub

End Class
End Namespace
