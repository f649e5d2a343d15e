' Lays out one ticket as fixed-width text and sends it to a printer. Print_DosBase calls
' Create_Dos_Print_File to load the field list and layout settings into the module fields Ds_Print
' and objDos_Print. It then reads the ticket's row from View_Slip_ALL into Ds_Draft. Header, field
' rows, weights, optional price, deduction, signature and footer lines are written to
' Print_Ticket.txt in the startup folder. That file is read back line by line into an LPrinter
' object between raw control sequences, and extra copies jump back to the Copy label, which
' reprints the same file without rewriting it.
Imports UsrRegister
Imports System.IO

Namespace ZenmeVo
''' <summary>
''' Every member shares the fields below, so the loaded settings and the last ticket's dataset
''' persist between calls to Print_DosBase.
''' </summary>
Public Module ModDraft_Printing
    ''' <summary>
    ''' Holds table tblFld, the visible rows of tblField_Setting in SrNo order; these decide which
    ''' ticket fields print and in what order.
    ''' </summary>
    Dim Ds_Print As DataSet
    ''' <summary>
    ''' Query text for the ticket lookup in Print_DosBase; Create_Dos_Print_File declares its own
    ''' local of the same name, which hides this one there.
    ''' </summary>
    Dim sQry As String
    ''' <summary>
    ''' Rebuilt on every Print_DosBase call with table tbl from View_Slip_ALL; only row 0 is ever
    ''' read.
    ''' </summary>
    Dim Ds_Draft As DataSet
    ''' <summary>
    ''' Layout widths and on/off switches, filled by Create_Dos_Print_File and read by
    ''' Print_DosBase, which copies the widths into locals before writing.
    ''' </summary>
    Dim objDos_Print As clsDos_Print = New clsDos_Print
    ''' <summary>
    ''' When True the slip number line is left out; set from the Slip_No_Hide setting.
    ''' </summary>
    Dim bln_SlipNo_Hide As Boolean = False
    ''' <summary>
    ''' Makes sure the ticket file exists, then loads the field list and every layout setting. It
    ''' must run before the first write in Print_DosBase, whose File.Exists check skips writing when
    ''' the file was never created.
    ''' </summary>
    Private Sub Create_Dos_Print_File()
        Try
            Dim File_Stream As FileStream = Nothing
            ' The empty file is created only when absent; Print_DosBase overwrites its contents
            ' for each ticket, so nothing here needs to clear it.
            If IO.File.Exists(Application.StartupPath & "\Print_Ticket.txt") = False Then
                File_Stream = System.IO.File.Create(Application.StartupPath & "\Print_Ticket.txt")
                ' Closing at once releases the handle so the StreamWriter in Print_DosBase can
                ' open the file.
                File_Stream.Flush()
                File_Stream.Close()
            End If
            File_Stream = Nothing
            ' Ds_Print is set only here, and Print_DosBase calls this only while Ds_Print is
            ' Nothing. So after a successful load the field list and all Dos_* settings are not
            ' read again, and later changes are not picked up.
            Ds_Print = Nothing
            Ds_Print = New DataSet
            ' This local Object shadows the module-level sQry string for the rest of this method.
            Dim sQry As Object
            sQry = " Select *  From tblField_Setting Where  IsVisible = " & TrueValue & " Order By SrNo"
            ' Loads the visible field-setting rows as table tblFld; Print_DosBase walks them in
            ' SrNo order.
            Ds_Print = clsConnection.FillDataTable(sQry, "tblFld", Ds_Print, 3, True)
            ' Each on/off switch is True only when GetSettingValues returns 1 for its key; any
            ' other result gives False.
            bln_SlipNo_Hide = IIf(GetSettingValues("Slip_No_Hide", 0) = 1, True, False)
            objDos_Print.Use_Generic_Printer = IIf(GetSettingValues("Use_Generic_Printer", 0) = 1, True, False)
            objDos_Print.Print_Comp_Name = IIf(GetSettingValues("Dos_Print_Comp_Name", 1) = 1, True, False)
            objDos_Print.Print_Address1 = IIf(GetSettingValues("Dos_Print_Address1", 1) = 1, True, False)
            objDos_Print.Print_Address2 = IIf(GetSettingValues("Dos_Print_Address2", 0) = 1, True, False)
            objDos_Print.Print_Gross_Date = IIf(GetSettingValues("Dos_Print_Gross_Date", 1) = 1, True, False)
            objDos_Print.Print_Tare_Date = IIf(GetSettingValues("Dos_Print_Tare_Date", 1) = 1, True, False)
            objDos_Print.Print_Line_End = IIf(GetSettingValues("Dos_Print_end_Line", 0) = 1, True, False)
            objDos_Print.Print_Line_Weight_Seprater = IIf(GetSettingValues("Dos_Print_Wt_Seprate_line", 1) = 1, True, False)
            objDos_Print.Print_Operator_Sign = IIf(GetSettingValues("Dos_Print_Op_sign", 1) = 1, True, False)
            objDos_Print.Print_Footer = IIf(GetSettingValues("Dos_Print_Footer", 0) = 1, True, False)
            objDos_Print.Print_Gross_Wt = IIf(GetSettingValues("Dos_Print_Gross_Wt", 0) = 1, True, False)
            objDos_Print.Print_Tare_Wt = IIf(GetSettingValues("Dos_Print_Tare_Wt", 0) = 1, True, False)
            objDos_Print.Print_Net_Wt = IIf(GetSettingValues("Dos_Print_Net_Wt", 0) = 1, True, False)

            objDos_Print.Print_Date = IIf(GetSettingValues("Dos_Print_Date", 0) = 1, True, False)
            objDos_Print.Print_Time = IIf(GetSettingValues("Dos_Print_Time", 0) = 1, True, False)
            objDos_Print.Print_User_Name = IIf(GetSettingValues("Dos_Print_User", 0) = 1, True, False)

            objDos_Print.Print_Charge = IIf(GetSettingValues("Dos_Print_Charge", 0) = 1, True, False)
            objDos_Print.Print_Price = IIf(GetSettingValues("Dos_Print_Price", 0) = 1, True, False)
            objDos_Print.Print_Amount = IIf(GetSettingValues("Dos_Print_Amount", 0) = 1, True, False)

            objDos_Print.Print_Deduction = IIf(GetSettingValues("Dos_Print_Deduction", 0) = 1, True, False)
            objDos_Print.Print_Final_Wt = IIf(GetSettingValues("Dos_Print_Final_Wt", 0) = 1, True, False)
            ' Slip_Column 2 pairs fields two per line, any other value prints one field per line.
            ' The space and width values are character counts used with Space, StrDup and padding
            ' in Print_DosBase, so a negative one makes Space throw there.
            objDos_Print.Slip_Column = GetSettingValues("Dos_Slip_Column", 1)
            objDos_Print.Left_Space = GetSettingValues("Dos_Left_Space", 5)
            objDos_Print.Right_Space = GetSettingValues("Dos_Right_space", 5)
            objDos_Print.Bottom_Blank_Line = GetSettingValues("Dos_Bottom_space", 10)
            objDos_Print.Mid_Width = GetSettingValues("Dos_Mid_Space", 5)

            objDos_Print.Column_Header_Width = GetSettingValues("Dos_Column_Header_Width", 12)
            objDos_Print.Column_Value_Width = GetSettingValues("Dos_Column_Value_width", 15)
            objDos_Print.Total_Width = GetSettingValues("Dos_Total_Width", 75)
            objDos_Print.Weight_Char = GetSettingValues("Dos_Weight_Char", 10)
            objDos_Print.Print_Footer_Text = GetSettingValues("Dos_Footer_Text", "")

            ' Caption texts are used as fixed text in English and as resource keys for translation
            ' in other languages.
            objDos_Print.Slip_No_Caption = GetSettingValues("Dos_Slip_No_Caption", "Slip No:")
            objDos_Print.Net_Weight_Caption = GetSettingValues("Dos_Net_Wt_Caption", "Net Wteight")

        Catch ex As Exception
            ' Clearing Ds_Print makes the next Print_DosBase call run this load again;
            ' objDos_Print keeps whatever settings were read before the failure.
            Ds_Print = Nothing
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "", ex.Message, ex.Source, BtMsgType.Err, True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes and prints the ticket for pTicket_No and returns True once every requested copy is
    ''' sent. It returns False when the printer cannot be opened or when an exception is caught and
    ''' logged. Only pIsPrePrint equal to "PRINT" makes it check for a duplicate label.
    ''' </summary>
    Public Function Print_DosBase(ByVal pTicket_No As Integer, ByVal pIsPrePrint As String) As Boolean
        Try
            If IsNothing(Ds_Print) Then Call Create_Dos_Print_File()
            Dim FilePath As String = String.Empty
            FilePath = Application.StartupPath & "\Print_Ticket.txt"
            Dim iTotal_Space As Integer = objDos_Print.Total_Width
            Dim iNo As Integer = 0
            Dim sSlipNo_Caption As String = objDos_Print.Slip_No_Caption
            ' Margins become strings of spaces once here, so each line only has to prepend them.
            Dim sLeft_Space As String = Space(objDos_Print.Left_Space)
            Dim sRight_Space As String = Space(objDos_Print.Right_Space)
            Dim iBottom_Space As Integer = objDos_Print.Bottom_Blank_Line
            Dim sMid_Space As String = Space(objDos_Print.Mid_Width)
            Dim iColumn_Header_Width As Integer = objDos_Print.Column_Header_Width
            Dim iColumn_Value_Width As Integer = objDos_Print.Column_Value_Width
            Dim iWt_Char As Integer = objDos_Print.Weight_Char
            Dim sHeader As String = String.Empty
            Dim sBody As String = String.Empty
            ' Separator rule of iTotal_Space dashes, e.g. 75 dashes for a width of 75; it always
            ' follows the date and time block.
            Dim sLine As String = StrDup(iTotal_Space, "-")
            ' If the file is missing nothing is written, and the StreamReader further down throws,
            ' so the call ends in the catch with False.
            If File.Exists(FilePath) Then
                ' Append is False, so each ticket replaces the previous ticket's text.
                Using sw As New StreamWriter(FilePath, False)
                    If objDos_Print.Print_Comp_Name = True Then
                        sw.WriteLine("")
                        sw.WriteLine("")
                        sBody = ""
                        ' The name is wrapped in sequences starting with the escape character, and
                        ' the whole string, control characters included, is cut to iTotal_Space.
                        ' Those characters therefore count toward the centering below.
                        sBody = Mid(Chr(27) + "W" + Chr(1) + " " + clsComp.pCompNm + " " + Chr(27) + "W" + Chr(0), 1, iTotal_Space)
                        ' Both Space calls read the string before it is reassigned, so the padding
                        ' is equal on each side: width 75 and a 41-character string give 17 spaces
                        ' before and 17 after, 75 in all.
                        sBody = Space((iTotal_Space - Len(sBody)) / 2) & sBody & Space((iTotal_Space - Len(sBody)) / 2)
                        Call sw.WriteLine(sBody)
                    End If
                    If objDos_Print.Print_Address1 = True And clsComp.pCompAdd <> "" Then
                        ' The cut is written back into clsComp.pCompAdd itself, so the shortened
                        ' address stays there after this call.
                        clsComp.pCompAdd = Mid(clsComp.pCompAdd, 1, iTotal_Space)
                        ' Unlike the name line, the address is centered within iTotal_Space and
                        ' then shifted right by the left margin.
                        sBody = sLeft_Space & Space((iTotal_Space - Len(clsComp.pCompAdd)) / 2) & clsComp.pCompAdd & Space((iTotal_Space - Len(clsComp.pCompAdd)) / 2)
                        Call sw.WriteLine(sBody)
                    End If
                    If objDos_Print.Print_Address2 = True Then
                        ' No emptiness test here, so this line prints as padding only when the
                        ' second address is empty; the cut is written back to clsComp.pCompAdd2.
                        clsComp.pCompAdd2 = Mid(clsComp.pCompAdd2, 1, iTotal_Space)
                        sBody = sLeft_Space & Space((iTotal_Space - Len(clsComp.pCompAdd2)) / 2) & clsComp.pCompAdd2 & Space((iTotal_Space - Len(clsComp.pCompAdd2)) / 2)
                        Call sw.WriteLine(sBody)
                    End If
                    sBody = ""
                    ' Date and time share one line: whichever comes first starts with the left
                    ' margin, and the second is joined by the middle gap.
                    If objDos_Print.Print_Date = True Then
                        Dim StrDate As String = ""
                        ' In English no caption is set, so only the date prints. Otherwise the
                        ' translated caption plus " : " is used, falling back to "Date : " when
                        ' the resource is empty.
                        If iLanguage_Type <> Language_Type.English Then
                            StrDate = ModLanguage.get_ResourceString("Date", True)
                            If StrDate <> "" Then StrDate = StrDate & " : " Else StrDate = "Date : "
                        End If
                        StrDate = Mid(StrDate, 1, iColumn_Header_Width)
                        ' The caption is cut to the header width but not padded, so the date
                        ' follows it directly, in the DateFormatShow pattern.
                        sBody = sLeft_Space & StrDate & Format(Now.Date, DateFormatShow)
                    End If

                    If objDos_Print.Print_Time = True Then
                        Dim StrTime As String = ""
                        ' Same caption rule as the date: none in English, with "    Time : " as
                        ' the fallback when the resource is empty.
                        If iLanguage_Type <> Language_Type.English Then
                            StrTime = ModLanguage.get_ResourceString("Time", True)
                            If StrTime <> "" Then StrTime = StrTime & " : " Else StrTime = "    Time : "
                        End If
                        ' Hour, minute and second are not zero-padded, so 9:05:03 prints as "9 :
                        ' 5:3".
                        sBody &= IIf(sBody = "", sLeft_Space, sMid_Space) & StrTime & Now.Hour & " : " & Now.Minute & ":" & Now.Second
                    End If
                    ' When Get_Print_No_Of_Copy returns text, it is kept in the shared
                    ' sDuplicate_Lable and appended to the date and time line with no separator.
                    If pIsPrePrint = "PRINT" And bln_Print_Duplicate_Lable_On_Re_Printing Then
                        sDuplicate_Lable = Get_Print_No_Of_Copy(Val(pTicket_No))
                        If sDuplicate_Lable <> "" Then sBody &= sDuplicate_Lable
                    End If
                    ' The line is skipped entirely when date, time and label are all off or empty.
                    If sBody <> "" Then Call sw.WriteLine(sBody)

                    sBody = sLeft_Space & sLine
                    Call sw.WriteLine(sBody)
                    If bln_SlipNo_Hide = False Then
                        If iLanguage_Type <> Language_Type.English Then
                            ' The caption text itself is the resource key; an empty result keeps
                            ' the caption from the settings.
                            Dim sStr As String = ModLanguage.get_ResourceString(sSlipNo_Caption, True)
                            If sStr <> "" Then sSlipNo_Caption = sStr Else sSlipNo_Caption = sSlipNo_Caption
                        End If
                        ' Cutting to the header width keeps the Space count below non-negative.
                        ' With the caption "Slip No:" (8 characters) and width 12, four spaces
                        ' follow, then ":  " and the number, e.g. "Slip No:    :  1045".
                        sSlipNo_Caption = Mid(sSlipNo_Caption, 1, iColumn_Header_Width)
                        sBody = sLeft_Space & sSlipNo_Caption & Space(iColumn_Header_Width - Len(sSlipNo_Caption)) & ":  " & pTicket_No
                        Call sw.WriteLine(sBody)
                    End If

                    ' The ticket data is read again on each call. When the view returns no row,
                    ' everything below is skipped, so the file holds only the header, rule and
                    ' slip number and is still printed.
                    Ds_Draft = New DataSet
                    sQry = ""
                    ' pTicket_No is an Integer, so the joined text is only a number.
                    sQry = " Select * From View_Slip_ALL  where Ticket_No = " & Val(pTicket_No)
                    Ds_Draft = clsConnection.FillDataTable(sQry, "tbl", Ds_Draft, 3, True)

                    If Ds_Draft.Tables("tbl").Rows.Count > 0 Then
                        sBody = ""

                        ' Each tblFld row names one field. A row whose Field_Name matches none of
                        ' the branches below, or whose visibility flag is off, adds nothing to the
                        ' line.
                        If Ds_Print.Tables("tblFld").Rows.Count > 0 Then
                            For i As Integer = 0 To Ds_Print.Tables("tblFld").Rows.Count - 1
                                sHeader = ""
                                ' sHeader is reused after this loop as a scratch caption for
                                ' price, amount, deduction and final weight.
                                sHeader = Ds_Print.Tables("tblFld").Rows(i).Item("Field_Name")

                                ' Each field branch follows this pattern: translate the caption
                                ' kept in its shared text variable, cut it to the header width,
                                ' then append caption, padding, ": " and the value fixed to the
                                ' value width. The translated, cut caption is written back to that
                                ' shared variable, so it stays changed after this call.
                                If sHeader = "Party_Name" Then
                                    If bln_Party_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sParty_Text, True)
                                            If sStr <> "" Then sParty_Text = sStr
                                        End If
                                        sParty_Text = Mid(sParty_Text, 1, iColumn_Header_Width)
                                        ' The first field on a line takes the left margin and a
                                        ' second one takes the middle gap. With margin 5, header
                                        ' width 12 and value width 15, one field fills 34
                                        ' characters, and a pair with a 5-space gap fills 68.
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sParty_Text & Space(iColumn_Header_Width - Len(sParty_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Party_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sParty_Text & Space(iColumn_Header_Width - Len(sParty_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Party_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        ' iNo counts fields placed on the current line; only the
                                        ' two-column test below reads it.
                                        iNo += 1
                                    End If
                                End If

                                If sHeader = "Supplier_Name" Then
                                    If bln_Supplier_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sSupplier_Text, True)
                                            If sStr <> "" Then sSupplier_Text = sStr
                                        End If
                                        sSupplier_Text = Mid(sSupplier_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sSupplier_Text & Space(iColumn_Header_Width - Len(sSupplier_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Supplier_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sSupplier_Text & Space(iColumn_Header_Width - Len(sSupplier_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Supplier_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If

                                If sHeader = "Item_Name" Then
                                    If bln_Item_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sItem_Text, True)
                                            If sStr <> "" Then sItem_Text = sStr
                                        End If
                                        sItem_Text = Mid(sItem_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sItem_Text & Space(iColumn_Header_Width - Len(sItem_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Item_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sItem_Text & Space(iColumn_Header_Width - Len(sItem_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Item_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Vehicle_No" Then
                                    If bln_Vehicle_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sVehicle_Text, True)
                                            If sStr <> "" Then sVehicle_Text = sStr
                                        End If
                                        sVehicle_Text = Mid(sVehicle_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sVehicle_Text & Space(iColumn_Header_Width - Len(sVehicle_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Vehicle_No").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sVehicle_Text & Space(iColumn_Header_Width - Len(sVehicle_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Vehicle_No").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Charges" Then
                                    If sBody = "" Then

                                    Else

                                    End If
                                End If

                                If sHeader = "Field01_Name" Then
                                    If bln_Field01_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField01_Text, True)
                                            If sStr <> "" Then sField01_Text = sStr
                                        End If
                                        sField01_Text = Mid(sField01_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField01_Text & Space(iColumn_Header_Width - Len(sField01_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field01_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField01_Text & Space(iColumn_Header_Width - Len(sField01_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field01_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Field02_Name" Then
                                    If bln_Field02_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField02_Text, True)
                                            If sStr <> "" Then sField02_Text = sStr
                                        End If
                                        sField02_Text = Mid(sField02_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField02_Text & Space(iColumn_Header_Width - Len(sField02_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field02_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField02_Text & Space(iColumn_Header_Width - Len(sField02_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field02_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Field03_Name" Then
                                    If bln_Field03_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField03_Text, True)
                                            If sStr <> "" Then sField03_Text = sStr
                                        End If
                                        sField03_Text = Mid(sField03_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField03_Text & Space(iColumn_Header_Width - Len(sField03_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field03_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField03_Text & Space(iColumn_Header_Width - Len(sField03_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field03_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Pcs" Then
                                    If bln_Pcs_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sPcsText, True)
                                            If sStr <> "" Then sPcsText = sStr
                                        End If
                                        sPcsText = Mid(sPcsText, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            ' The value is read from the view's PCs column, while
                                            ' the tblFld name matched is Pcs.
                                            sBody = sLeft_Space & sPcsText & Space(iColumn_Header_Width - Len(sPcsText)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("PCs").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sPcsText & Space(iColumn_Header_Width - Len(sPcsText)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("PCs").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Field04_Name" Then
                                    If bln_Field04_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField04_Text, True)
                                            If sStr <> "" Then sField04_Text = sStr
                                        End If
                                        sField04_Text = Mid(sField04_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField04_Text & Space(iColumn_Header_Width - Len(sField04_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field04_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField04_Text & Space(iColumn_Header_Width - Len(sField04_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field04_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                If sHeader = "Field05_Name" Then
                                    If bln_Field05_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField05_Text, True)
                                            If sStr <> "" Then sField05_Text = sStr
                                        End If
                                        sField05_Text = Mid(sField05_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField05_Text & Space(iColumn_Header_Width - Len(sField05_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field05_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField05_Text & Space(iColumn_Header_Width - Len(sField05_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field05_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If

                                If sHeader = "Field06_Name" Then
                                    If bln_Field06_IsVisible Then
                                        If iLanguage_Type <> Language_Type.English Then
                                            Dim sStr As String = ModLanguage.get_ResourceString(sField06_Text, True)
                                            If sStr <> "" Then sField06_Text = sStr
                                        End If
                                        sField06_Text = Mid(sField06_Text, 1, iColumn_Header_Width)
                                        If sBody = "" Then
                                            sBody = sLeft_Space & sField06_Text & Space(iColumn_Header_Width - Len(sField06_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field06_Name").ToString(), iColumn_Value_Width)
                                        Else
                                            sBody &= sMid_Space & sField06_Text & Space(iColumn_Header_Width - Len(sField06_Text)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Field06_Name").ToString(), iColumn_Value_Width)
                                        End If
                                        iNo += 1
                                    End If
                                End If
                                ' In two-column mode a line is written only after a second field
                                ' is placed, so an unmatched or hidden tblFld row between two
                                ' fields does not break the pair. Any other Slip_Column value
                                ' writes each field on its own line.
                                If objDos_Print.Slip_Column = 2 Then
                                    If iNo = 2 Then
                                        Call sw.WriteLine(sBody)
                                        iNo = 0
                                        sBody = ""
                                    End If
                                Else
                                    If sBody <> "" Then Call sw.WriteLine(sBody)
                                    sBody = ""
                                End If
                            Next
                            ' Writes a lone field left over in two-column mode. For example, with
                            ' Party, Item and Vehicle visible, the first line holds Party and Item
                            ' and this writes Vehicle.
                            If sBody <> "" Then Call sw.WriteLine(sBody)
                            sBody = ""
                        End If
                        ' Charges prints on its own line from the Charges column whenever the
                        ' switch is on, whatever tblFld lists.
                        If objDos_Print.Print_Charge Then
                            Dim StrCharge As String
                            If iLanguage_Type <> Language_Type.English Then
                                StrCharge = ModLanguage.get_ResourceString("Charges", True)
                                If StrCharge <> "" Then StrCharge = StrCharge Else StrCharge = "Charges"
                            Else
                                StrCharge = "Charges"
                            End If

                            StrCharge = Mid(StrCharge, 1, iColumn_Header_Width)
                            sBody = sLeft_Space & StrCharge & Space(iColumn_Header_Width - Len(StrCharge)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Charges").ToString(), iColumn_Value_Width)
                            sw.WriteLine(sBody)
                        End If
                        If objDos_Print.Print_Line_Weight_Seprater Then
                            sBody = sLeft_Space & sLine
                            Call sw.WriteLine(sBody)
                        End If
                        Dim sGrossTime As String = ""
                        Dim sTareTime As String = ""
                        ' Dates go through ToString, so a null column gives an empty string and no
                        ' date text. A non-empty value is parsed by Convert.ToDateTime, which
                        ' throws on text it cannot read and sends the call to the catch. The time
                        ' column is appended unformatted after " : ".
                        If Ds_Draft.Tables("tbl").Rows(0).Item("GrossDate").ToString() <> "" Then
                            sGrossTime = Convert.ToDateTime(Ds_Draft.Tables("tbl").Rows(0).Item("GrossDate").ToString()).ToString("dd/MM/yyyy") & " : " & Ds_Draft.Tables("tbl").Rows(0).Item("GrossTime").ToString()
                        Else
                            sGrossTime = ""
                        End If
                        If Ds_Draft.Tables("tbl").Rows(0).Item("TareDate").ToString <> "" Then
                            sTareTime = Convert.ToDateTime(Ds_Draft.Tables("tbl").Rows(0).Item("TareDate").ToString()).ToString("dd/MM/yyyy") & " : " & Ds_Draft.Tables("tbl").Rows(0).Item("TareTime").ToString()
                        Else
                            sTareTime = ""
                        End If
                        ' The row prints if either the weight or the date is switched on. With
                        ' only the date on, the weight part is empty and the line is margin,
                        ' middle gap and date.
                        If objDos_Print.Print_Gross_Wt Or objDos_Print.Print_Gross_Date Then
                            Dim sGrossWt As String = Change_Gross_Tare_Label("Gross") & " Weight"
                            If iLanguage_Type <> Language_Type.English Then
                                Dim sStr As String = ModLanguage.get_ResourceString(sGrossWt, True)
                                If sStr <> "" Then sGrossWt = sStr
                            End If
                            sGrossWt = Mid(sGrossWt, 1, iColumn_Header_Width)
                            ' Val turns the column's text into a number, then AlignRight pads it
                            ' to iWt_Char: 12500 with width 10 becomes five spaces and 12500. The
                            ' figure sits between escape-character sequences and is followed by "
                            ' Kg.".
                            sGrossWt = IIf(objDos_Print.Print_Gross_Wt = True, sGrossWt & Space((iColumn_Header_Width - Len(sGrossWt))) & ": " & Chr(27) & "W" & Chr(1) & AlignRight((Val(Ds_Draft.Tables("tbl").Rows(0).Item("GrossWt").ToString())), iWt_Char) & Chr(27) & "W" & Chr(0) & " Kg." & "", "")
                            sw.WriteLine(sLeft_Space & sGrossWt & sMid_Space & IIf(objDos_Print.Print_Gross_Date = True, sGrossTime, ""))
                        End If
                        If objDos_Print.Print_Tare_Wt Or objDos_Print.Print_Tare_Date Then
                            ' Same layout as the gross row, from TareWt, TareDate and TareTime.
                            Dim sTareWt As String = Change_Gross_Tare_Label("Tare") & " Weight"
                            If iLanguage_Type <> Language_Type.English Then
                                Dim sStr As String = ModLanguage.get_ResourceString(sTareWt, True)
                                If sStr <> "" Then sTareWt = sStr
                            End If
                            sTareWt = Mid(sTareWt, 1, iColumn_Header_Width)
                            sTareWt = IIf(objDos_Print.Print_Tare_Wt = True, sTareWt & Space((iColumn_Header_Width - Len(sTareWt))) & ": " & Chr(27) & "W" & Chr(1) & AlignRight((Val(Ds_Draft.Tables("tbl").Rows(0).Item("TareWt").ToString())), iWt_Char) & Chr(27) & "W" & Chr(0) & " Kg." & "", "")
                            sw.WriteLine(sLeft_Space & sTareWt & sMid_Space & IIf(objDos_Print.Print_Tare_Date = True, sTareTime, ""))
                        End If
                        ' The net row has no date part. Its caption comes from the
                        ' Net_Weight_Caption setting, and the added vbCrLf leaves a blank line
                        ' under it.
                        If objDos_Print.Print_Net_Wt Then
                            Dim sNetWt As String = objDos_Print.Net_Weight_Caption
                            If iLanguage_Type <> Language_Type.English Then
                                Dim sStr As String = ModLanguage.get_ResourceString(sNetWt, True)
                                If sStr <> "" Then sNetWt = sStr
                            End If
                            sNetWt = Mid(sNetWt, 1, iColumn_Header_Width)
                            sNetWt = IIf(objDos_Print.Print_Net_Wt = True, sNetWt & Space((iColumn_Header_Width - Len(sNetWt))) & ": " & Chr(27) & "W" & Chr(1) & AlignRight((Val(Ds_Draft.Tables("tbl").Rows(0).Item("NetWt").ToString())), iWt_Char) & Chr(27) & "W" & Chr(0) & " Kg." & "", "")
                            sw.WriteLine(sLeft_Space & sNetWt & vbCrLf)
                        End If
                        ' Price and amount share one line: the amount is joined by the middle gap
                        ' when a price is present, and the left margin is added only when the line
                        ' is written.
                        If blnActive_Price_And_Amount_Facility Then
                            sBody = ""
                            If objDos_Print.Print_Price Then
                                Dim sPrice As String
                                If iLanguage_Type <> Language_Type.English Then
                                    sPrice = ModLanguage.get_ResourceString("Price", True)
                                    If sPrice <> "" Then sPrice = sPrice Else sPrice = "Price"
                                Else
                                    sPrice = "Price"
                                End If
                                sHeader = Mid(sPrice, 1, iColumn_Header_Width)
                                sBody = sHeader & Space(iColumn_Header_Width - Len(sHeader)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Price").ToString(), iColumn_Value_Width)
                            End If
                            If objDos_Print.Print_Amount Then
                                Dim AmtText As String
                                If iLanguage_Type <> Language_Type.English Then
                                    AmtText = ModLanguage.get_ResourceString("Amount", True)
                                    If AmtText <> "" Then AmtText = AmtText Else AmtText = "Amount"
                                Else
                                    AmtText = "Amount"
                                End If
                                sHeader = Mid(AmtText, 1, iColumn_Header_Width)
                                sBody = IIf(sBody = "", "", sBody & sMid_Space) & sHeader & Space(iColumn_Header_Width - Len(sHeader)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Amount").ToString(), iColumn_Value_Width)
                            End If
                            If sBody <> "" Then Call sw.WriteLine(sLeft_Space & sBody)
                        End If
                        ' The deduction and final-weight row follows the same pattern, gated by
                        ' blnActive_Bardan_Weight_Deduction_Facility.
                        If blnActive_Bardan_Weight_Deduction_Facility Then
                            sBody = ""
                            If objDos_Print.Print_Deduction Then
                                Dim sDeductWtText As String
                                If iLanguage_Type <> Language_Type.English Then
                                    sDeductWtText = ModLanguage.get_ResourceString("Deduction_Wt", True)
                                    ' The fallback caption already ends in " : " and is then cut
                                    ' to the header width: "Deducted Wt  : " (15 characters) with
                                    ' width 12 becomes "Deducted Wt ", followed by ": " and the
                                    ' value.
                                    If sDeductWtText <> "" Then sDeductWtText = sDeductWtText & " : " Else sDeductWtText = "Deducted Wt  : "
                                Else
                                    sDeductWtText = "Deducted Wt  : "
                                End If
                                sHeader = Mid(sDeductWtText, 1, iColumn_Header_Width)
                                sBody = sHeader & Space(iColumn_Header_Width - Len(sHeader)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Deduction_wt").ToString(), iColumn_Value_Width)
                            End If

                            If objDos_Print.Print_Final_Wt Then
                                Dim sFinalWtText As String
                                If iLanguage_Type <> Language_Type.English Then
                                    sFinalWtText = ModLanguage.get_ResourceString("Final_Wt", True)
                                    If sFinalWtText <> "" Then sFinalWtText = sFinalWtText & " : " Else sFinalWtText = "Final Wt  : "
                                Else
                                    sFinalWtText = "Final Wt  : "
                                End If
                                sHeader = Mid(sFinalWtText, 1, iColumn_Header_Width)
                                ' The final weight is read from the Final_Weight_After_Deduction
                                ' column and joins the deduction with the middle gap when both
                                ' print.
                                sBody = IIf(sBody = "", "", sBody & sMid_Space) & sHeader & Space(iColumn_Header_Width - Len(sHeader)) & ": " & Get_String_Len(Ds_Draft.Tables("tbl").Rows(0).Item("Final_Weight_After_Deduction").ToString(), iColumn_Value_Width)
                            End If
                            If sBody <> "" Then Call sw.WriteLine(sLeft_Space & sBody)
                        End If
                        If objDos_Print.Print_Operator_Sign Then
                            Dim sStr As String
                            If iLanguage_Type <> Language_Type.English Then
                                sStr = ModLanguage.get_ResourceString("Operator_sign", True)
                                If sStr <> "" Then sStr = sStr & " : " Else sStr = "Operator Sign  : "
                            Else
                                sStr = "Operator Sign  : "
                            End If
                            ' Right-aligned so the text ends at iTotal_Space minus the right
                            ' margin: with 75 and 5 it ends at column 70, so "Operator Sign  : "
                            ' (17 characters) gets 53 leading spaces.
                            sw.WriteLine(AlignRight((sStr), iTotal_Space - Len(sRight_Space)))
                        End If

                        If objDos_Print.Print_User_Name Then
                            Dim sStr As String
                            If iLanguage_Type <> Language_Type.English Then
                                sStr = ModLanguage.get_ResourceString("User_Name", True)
                                If sStr <> "" Then sStr = sStr & " : " Else sStr = "User Name : "
                            Else
                                sStr = "User Name : "
                            End If
                            ' The user name is part of the aligned text, so a longer name shifts
                            ' the caption left. If caption and name together exceed the target
                            ' width, Space gets a negative count and the call ends in the catch.
                            sw.WriteLine(AlignRight(sStr & UserName, iTotal_Space - Len(sRight_Space)))
                        End If
                        If objDos_Print.Print_Line_End Then
                            sBody = sLeft_Space & sLine
                            Call sw.WriteLine(sBody)
                        End If
                        If objDos_Print.Print_Footer Then
                            ' The footer text is written as stored, not cut to the line width.
                            sw.WriteLine(sLeft_Space & objDos_Print.Print_Footer_Text)
                        End If
                        ' Bottom_Blank_Line empty lines, then a single dash as the file's last
                        ' line.
                        For k As Integer = 1 To iBottom_Space
                            sw.WriteLine("")
                        Next
                        sw.WriteLine("-")
                        ' Flush and Close finish the file before it is reopened for reading below.
                        sw.Flush()
                        sw.Close()
                    End If
                End Using
            End If

            ' Declared before the Copy label so GoTo Copy does not reset them; they carry the copy
            ' counts across reprints. Moving the label above them would restart the counting on
            ' each pass.
            Dim iFirst_Ticket As Integer = 1
            Dim iNo_Of_Ticket_print As Integer = 1
Copy:
            ' A new printer object is created and chosen for every copy; its calls are late-bound
            ' because it is typed as Object.
            Dim pr As Object = New LPrinter
            pr.ChoosePrinter()
            ' Exit Function here returns False, even when earlier copies were already printed.
            If pr.Open("Test Page") = False Then Exit Function

            ' Raw control sequences starting with the escape character are sent before the ticket
            ' text through pr.Print.
            pr.Print(Chr(27) & "@")
            pr.Print(Chr(27) & "x" & Chr(0))
            pr.Print(Chr(27) & "j" & Chr(216) & Chr(0))
            pr.Print(Chr(27) & "j" & Chr(216) & Chr(0))

            pr.Print(vbCrLf)
            Dim Path As String = Application.StartupPath & "\Print_Ticket.txt"
            ' The file is read back exactly as written above, and reprints jump here to send the
            ' same text again. The loop prints before testing, so the final Nothing from ReadLine
            ' goes out as one extra line break.
            Using sr As New StreamReader(Path)
                Dim line As String
                Do
                    line = sr.ReadLine()
                    pr.Print(line & vbCrLf)
                    ' DoEvents lets the window process its messages between lines while printing.
                    Application.DoEvents()
                Loop While Not line Is Nothing
            End Using

            ' Trailing control sequences, sent once after the ticket text.
            pr.Print(Chr(27) & "d" & Chr(1) & Chr(27) & "d" & Chr(1))

            pr.Close()
            pr = Nothing

            ' Only the first enabled copy mode applies: ask after each copy, a fixed count per
            ' weighment, or a count typed once.
            If blnAsk_To_User_For_Print_Another_Copy = True Then
                ' Each Yes prints one more copy, with no upper limit.
                If MsgBox("Print Another Copy ?.", vbYesNo) = vbYes Then
                    GoTo Copy
                End If
            ElseIf blnAsk_To_User_For_Print_1st_2nd_Wt_Copy Then
                ' Weighment 0, returned for a ticket not found, matches neither branch and leaves
                ' one copy.
                iWeighment_Entry_No = Get_Weighment_No(Val(pTicket_No))

                If iWeighment_Entry_No = 1 Then
                    ' Each pass enters the loop afresh and jumps out on its first step, so
                    ' iFirst_Ticket grows by one per copy. With iFirst_Wt_Print_No_Of_Copy = 3: ii
                    ' 1 to 2 prints copy 2, ii 2 to 2 prints copy 3, and ii 3 to 2 runs no step,
                    ' three copies in all. A setting of 1 or less gives one copy.
                    For ii As Integer = iFirst_Ticket To (iFirst_Wt_Print_No_Of_Copy - 1)
                        iFirst_Ticket += 1
                        GoTo Copy
                    Next
                ElseIf iWeighment_Entry_No = 2 Then
                    For ii As Integer = iFirst_Ticket To (iSecond_Wt_Print_No_Of_Copy - 1)
                        iFirst_Ticket += 1
                        GoTo Copy
                    Next
                End If
            ElseIf blnAsk_To_User_For_Enter_No_Of_Print_Copy Then
                ' iFirst_Ticket is 1 only before the prompt, so the question is asked once, and
                ' afterwards the variable holds the typed count. Val of a blank or cancelled entry
                ' gives 0, which prints no extra copy.
                If iFirst_Ticket = 1 Then
                    iFirst_Ticket = Val(InputBox("Enter No Of Copies Value", "Enter No Of Copies", 1))
                End If
                ' Same jump-out pattern: typing 3 runs ii 1 to 2 (copy 2), then ii 2 to 2 (copy
                ' 3), then no step, three copies in all.
                For ii As Integer = iNo_Of_Ticket_print To (iFirst_Ticket - 1)
                    iNo_Of_Ticket_print += 1
                    GoTo Copy
                Next
            End If
            ' Reached only after the last copy; the catch path leaves the return value False.
            Print_DosBase = True
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "", ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Pads vStr on the right based on its trimmed length, so leading or trailing spaces add to the
    ''' width. When the trimmed text is longer than vSpace it keeps vSpace - 3 characters: vSpace 10
    ''' and "ABCDEFGHIJKL" give "ABCDEFG". Cutting with vSpace under 3 makes Left throw.
    ''' </summary>
    Public Function AlignLeft(ByVal vStr As String, ByVal vSpace As Integer) As String
        If Len(Trim(vStr)) > vSpace Then
            AlignLeft = Left(vStr, vSpace - 3)
        Else
            AlignLeft = vStr & Space(vSpace - Len(Trim(vStr)))
        End If
    End Function

    ''' <summary>
    ''' Left-pads vNumber so its trimmed length ends at vSpace: "850" in 6 gives three spaces and
    ''' "850". The untrimmed value is appended, so its own spaces add width, and a trimmed length
    ''' over vSpace gives Space a negative count, which throws.
    ''' </summary>
    Public Function AlignRight(ByVal vNumber As String, ByVal vSpace As Integer) As String
        AlignRight = Space(vSpace - Len(Trim(vNumber))) & vNumber
    End Function
    ''' <summary>
    ''' Returns sStr fixed to exactly iLen characters: shorter text is right-padded with spaces and
    ''' longer text is cut. With iLen 15, "Steel" becomes "Steel" plus 10 spaces, and a 20-character
    ''' name loses its last 5. Equal length passes the first test unchanged.
    ''' </summary>
    Private Function Get_String_Len(ByVal sStr As String, ByVal iLen As Integer) As String
        Get_String_Len = ""
        If Len(sStr) >= iLen Then
            Get_String_Len = sStr
        End If
        If Len(sStr) < iLen Then
            Get_String_Len = sStr & Space(iLen - Len(sStr))
        End If
        If Len(sStr) > iLen Then
            Get_String_Len = Mid(sStr, 1, iLen)
        End If
        Return Get_String_Len
    End Function
    ''' <summary>
    ''' The weighment (1 first, 2 second) the ticket stands at, from tblSlip; 0 when the ticket is
    ''' not found.
    ''' </summary>
    Public Function Get_Weighment_No(ByVal iTicket_No As Integer) As Integer
        Try
            ' The connection is disposed on leaving the Using block, including through the Return
            ' inside it.
            Using Con As New SqlClient.SqlConnection(clsConnection.ConStrComp)
                Con.Open()
                ' The ticket number is passed as a parameter rather than joined into the SQL text.
                Dim Cmd As New SqlClient.SqlCommand(" Select Weighment_No From tblSlip Where Ticket_No = @Ticket_No ", Con)
                Cmd.Parameters.AddWithValue("@Ticket_No", iTicket_No)
                ' ExecuteScalar gives Nothing when no row matches; joining with "" turns that into
                ' an empty string, and Val then returns 0. Text that does not start with digits
                ' also gives 0.
                Return Val(Cmd.ExecuteScalar() & "")
            End Using
        Catch ex As Exception
            ' Connection or query failures are logged and fall through to the 0 below, the same
            ' result as a missing ticket.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, "", ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
        Return 0
    End Function
End Module
End Namespace
