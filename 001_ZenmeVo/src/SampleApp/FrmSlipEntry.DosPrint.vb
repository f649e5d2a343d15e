' Writes a plain-text weighing ticket for the current slip to Print_Ticket.txt in the startup
' folder, then runs Print_File.BAT to print it and offers further copies. Layout comes from
' objDos_Print: widths, margins, which sections appear, and one or two field columns. Company
' lines come from clsComp, field order from the tblFld table in Ds_Print, and values from the
' form's controls. Get_String_Len and AlignRight pad text to fixed widths so columns line up in a
' monospaced printout. Print_DosBase reads objDos_Print, Ds_Print and the caption and visibility
' fields directly, so they must be loaded before it runs; exceptions are logged rather than
' raised.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Imports System.IO
Imports _Tarazu.BL

Imports System.Data.SqlClient

Imports Weighing_Management.DataAccess

Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the ticket from top to bottom: centred company lines, then date and time, a rule, the
    ''' slip number, the configured fields, charges, weights, signature lines, footer and trailing
    ''' blank lines. Each labelled row is the margin, then the caption padded to
    ''' Column_Header_Width, then ": ", then the value padded or cut to Column_Value_Width, so
    ''' values start in the same column on every row.
    ''' </summary>
    Private Function Print_DosBase() As Boolean
        Try
            Dim sSpace, sSpacer As String
            Dim iLineLimit As Integer
            Dim iLineIndex, iBottomChr As Integer
            Dim sPrintFile As String
            Dim sFill, sFill1 As String
            Dim iHdrWdt, iValWdt As Integer
            Dim sStr, sPrint, sString, sTemp, sDateCap As String

            Dim iFldCtr As Integer
            Dim FileWrite As System.IO.StreamWriter
            Dim WtChar As Integer
            sPrintFile = String.Empty
            ' The ticket path is fixed under the startup folder, where the batch file run later
            ' also sits.
            sPrintFile = Application.StartupPath + "\Print_Ticket.txt"
            iLineLimit = objDos_Print.Total_Width
            iLineIndex = 0
            sString = objDos_Print.Slip_No_Caption
            ' sSpace is the left margin put before most lines; sSpacer is used only through its
            ' length, to pull right-aligned and footer lines in from Total_Width.
            sSpace = Microsoft.VisualBasic.Space(objDos_Print.Left_Space)
            sSpacer = Microsoft.VisualBasic.Space(objDos_Print.Right_Space)
            iBottomChr = objDos_Print.Bottom_Blank_Line
            ' sFill separates two items that share a line: the date and time, a weight and its
            ' timestamp, or two fields in two-column mode.
            sFill = Microsoft.VisualBasic.Space(objDos_Print.Mid_Width)
            iHdrWdt = objDos_Print.Column_Header_Width
            iValWdt = objDos_Print.Column_Value_Width
            WtChar = objDos_Print.Weight_Char
            Dim sFldNm As String = String.Empty
            sTemp = String.Empty

            ' The rule line is Total_Width dashes, so a width of 40 gives 40 dashes, printed after
            ' the margin.
            sFill1 = Microsoft.VisualBasic.StrDup(iLineLimit, "-")

            ' Print_Ticket.txt is created when it is missing, and the ticket is overwritten, not
            ' appended.
            If System.IO.File.Exists(sPrintFile) = False Then
                System.IO.File.WriteAllText(sPrintFile, String.Empty)
            End If
            If System.IO.File.Exists(sPrintFile) = True Then
                ' Passing False opens the file for overwrite, so each call replaces the previous
                ' ticket.
                FileWrite = New System.IO.StreamWriter(sPrintFile, False)
                Try
                    If objDos_Print.Print_Comp_Name = True Then
                        ' The name is cut to the line width and written back to clsComp, so later
                        ' readers see the cut value; the cut also keeps the centring count from
                        ' going negative.
                        clsComp.pCompNm = Microsoft.VisualBasic.Mid(clsComp.pCompNm, 1, iLineLimit)
                        ' Centring splits the spare width with /, which gives a Double that is
                        ' rounded when passed to Space. A width of 40 and a 25-character name give
                        ' 7.5, rounded to 8 on each side, so the line is 41 characters after the
                        ' margin; a 24-character name gives exactly 40.
                        sTemp = sSpace + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompNm)) / 2) + clsComp.pCompNm + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompNm)) / 2)
                        FileWrite.WriteLine(sTemp)
                    End If
                    If objDos_Print.Print_Address1 = True Then
                        ' Address lines follow the same cut-and-centre rule as the name and also
                        ' write the cut value back to clsComp.
                        clsComp.pCompAdd = Microsoft.VisualBasic.Mid(clsComp.pCompAdd, 1, iLineLimit)
                        sTemp = sSpace + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompAdd)) / 2) + clsComp.pCompAdd + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompAdd)) / 2)
                        FileWrite.WriteLine(sTemp)
                    End If
                    If objDos_Print.Print_Address2 = True Then
                        clsComp.pCompAdd2 = Microsoft.VisualBasic.Mid(clsComp.pCompAdd2, 1, iLineLimit)
                        sTemp = sSpace + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompAdd2)) / 2) + clsComp.pCompAdd2 + Microsoft.VisualBasic.Space((iLineLimit - Microsoft.VisualBasic.Len(clsComp.pCompAdd2)) / 2)
                        FileWrite.WriteLine(sTemp)
                    End If
                    sTemp = ""
                    If objDos_Print.Print_Date = True Then
                        ' The date caption is cut to the header width but not padded, so the date
                        ' follows it directly.
                        sDateCap = Microsoft.VisualBasic.Mid("Date : ", 1, iHdrWdt)
                        sTemp = sSpace + sDateCap + Format(Now.Date, ModVariable.DateFormatShow)
                    End If
                    If objDos_Print.Print_Time = True Then
                        ' Time joins the date line after sFill when a date was written; otherwise
                        ' it starts the line after the margin. Its parts are not zero-padded, so
                        ' 09:05:03 prints as 9:5:3.
                        sTemp = sTemp & IIf(sTemp = "", sSpace, sFill) & "Time : " & Now.Hour & ":" & Now.Minute & ":" & Now.Second
                    End If
                    ' Nothing is written when both date and time are off, so no blank line
                    ' appears.
                    If sTemp <> "" Then
                        FileWrite.WriteLine(sTemp)
                    End If

                    sTemp = sSpace + sFill1
                    FileWrite.WriteLine(sTemp)
                    ' The slip number row is skipped when bln_Slip_No_Hide is set; its caption
                    ' comes from Slip_No_Caption and is padded to the header width.
                    If bln_Slip_No_Hide = False Then
                        sString = Microsoft.VisualBasic.Mid(sString, 1, iHdrWdt)
                        sTemp = sSpace + sString + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sString)) + ": " + txtTicket_No.Text
                        FileWrite.WriteLine(sTemp)
                    End If
                    sTemp = ""
                    ' The tblFld rows set the print order. Each row's Field_Name is matched
                    ' against the known names, and only fields whose visibility flag is set add
                    ' text; other names add nothing.
                    If Ds_Print.Tables("tblFld").Rows.Count > 0 Then
                        For iFldCtr = 0 To Ds_Print.Tables("tblFld").Rows.Count - 1
                            sFldNm = ""
                            sFldNm = Ds_Print.Tables("tblFld").Rows(iFldCtr)("Field_Name")
                            If sFldNm = "Party_Name" Then
                                If bln_Party_IsVisible = True Then
                                    ' The caption field is cut to iHdrWdt and stored back, which
                                    ' keeps the padding count non-negative on this print and on
                                    ' later ones.
                                    sParty_Text = Microsoft.VisualBasic.Mid(sParty_Text, 1, iHdrWdt)
                                    ' An empty sTemp means this field starts a new line and gets
                                    ' the margin; otherwise it is the second column and is joined
                                    ' to the first with sFill.
                                    If sTemp = "" Then
                                        sTemp = sSpace + sParty_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sParty_Text)) + ": " + Get_String_Len(cmbParty.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sParty_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sParty_Text)) + ": " + Get_String_Len(cmbParty.Text, iValWdt)
                                    End If
                                    ' iLineIndex counts the fields placed on the current line and
                                    ' is read only in two-column mode.
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            ' Item, vehicle and the numbered fields repeat the party pattern, each
                            ' with its own caption field, visibility flag and control.
                            If sFldNm = "Item_Name" Then
                                If bln_Item_IsVisible = True Then
                                    sItem_Text = Microsoft.VisualBasic.Mid(sItem_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sItem_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sItem_Text)) + ": " + Get_String_Len(cmbItem.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sItem_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sItem_Text)) + ": " + Get_String_Len(cmbItem.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If

                            If sFldNm = "Vehicle_No" Then
                                If bln_Vehicle_IsVisible = True Then
                                    sVehicle_Text = Microsoft.VisualBasic.Mid(sVehicle_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sVehicle_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sVehicle_Text)) + ": " + Get_String_Len(cmbVehicle.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sVehicle_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sVehicle_Text)) + ": " + Get_String_Len(cmbVehicle.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Charges" Then
                                If sTemp = "" Then
                                Else
                                End If
                            End If
                            If sFldNm = "Field01_Name" Then
                                If bln_Field01_IsVisible = True Then
                                    sField01_Text = Microsoft.VisualBasic.Mid(sField01_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField01_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField01_Text)) + ": " + Get_String_Len(cmbField01.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField01_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField01_Text)) + ": " + Get_String_Len(cmbField01.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Field02_Name" Then
                                If bln_Field02_IsVisible = True Then
                                    sField02_Text = Microsoft.VisualBasic.Mid(sField02_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField02_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField02_Text)) + ": " + Get_String_Len(cmbField02.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField02_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField02_Text)) + ": " + Get_String_Len(cmbField02.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Field03_Name" Then
                                If bln_Field03_IsVisible = True Then
                                    sField03_Text = Microsoft.VisualBasic.Mid(sField03_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField03_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField03_Text)) + ": " + Get_String_Len(cmbField03.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField03_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField03_Text)) + ": " + Get_String_Len(cmbField03.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            ' Pcs and fields 04 to 06 take their values from text boxes, while the
                            ' earlier fields read combo boxes.
                            If sFldNm = "Pcs" Then
                                If bln_Pcs_IsVisible = True Then
                                    sPcsText = Microsoft.VisualBasic.Mid(sPcsText, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sPcsText + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sPcsText)) + ": " + Get_String_Len(txtPcs.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sPcsText + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sPcsText)) + ": " + Get_String_Len(txtPcs.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Field04_Name" Then
                                If bln_Field04_IsVisible = True Then
                                    sField04_Text = Microsoft.VisualBasic.Mid(sField04_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField04_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField04_Text)) + ": " + Get_String_Len(txtField04.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField04_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField04_Text)) + ": " + Get_String_Len(txtField04.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Field05_Name" Then
                                If bln_Field05_IsVisible = True Then
                                    sField05_Text = Microsoft.VisualBasic.Mid(sField05_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField05_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField05_Text)) + ": " + Get_String_Len(txtField05.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField05_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField05_Text)) + ": " + Get_String_Len(txtField05.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If
                            If sFldNm = "Field06_Name" Then
                                If bln_Field06_IsVisible = True Then
                                    sField06_Text = Microsoft.VisualBasic.Mid(sField06_Text, 1, iHdrWdt)
                                    If sTemp = "" Then
                                        sTemp = sSpace + sField06_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField06_Text)) + ": " + Get_String_Len(txtField06.Text, iValWdt)
                                    Else
                                        sTemp = sTemp + sFill + sField06_Text + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sField06_Text)) + ": " + Get_String_Len(txtField06.Text, iValWdt)
                                    End If
                                    iLineIndex = iLineIndex + 1
                                End If
                            End If

                            ' In two-column mode a line is written once two visible fields have
                            ' been joined. For example, party then item make one line and vehicle
                            ' then field01 the next; hidden fields are not counted, so pairing
                            ' follows only the visible ones. With Left_Space 2, Mid_Width 4,
                            ' header 10 and value 12, a paired line is 2+10+2+12+4+10+2+12 = 54
                            ' characters. In single-column mode each row writes whatever it
                            ' produced and then clears it.
                            If objDos_Print.Slip_Column = 2 Then
                                If iLineIndex = 2 Then
                                    FileWrite.WriteLine(sTemp)
                                    iLineIndex = 0
                                    sTemp = ""
                                End If
                            Else
                                If sTemp <> "" Then
                                    FileWrite.WriteLine(sTemp)
                                End If
                                sTemp = ""
                            End If
                        Next iFldCtr
                        ' Writes a last field left alone in two-column mode when the number of
                        ' visible fields is odd.
                        If sTemp <> "" Then
                            FileWrite.WriteLine(sTemp)
                        End If
                        sTemp = ""
                    End If
                    ' Charges print on their own line after the field block, using a fixed caption
                    ' cut to the header width.
                    If objDos_Print.Print_Charge = True Then
                        sTemp = Microsoft.VisualBasic.Mid("Charges", 1, iHdrWdt)
                        sTemp = sSpace + sTemp + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sTemp)) + ": " + Get_String_Len(txtCharges.Text, iValWdt)
                        FileWrite.WriteLine(sTemp)
                    End If

                    If objDos_Print.Print_Line_Weight_Seprater = True Then
                        sTemp = sSpace + sFill1
                        FileWrite.WriteLine(sTemp)
                    End If
                    ' The gross line shows the weight, the date and time, or both. When the weight
                    ' is off, the line holds the margin and sFill before the date.
                    If objDos_Print.Print_Gross_Wt = True Or objDos_Print.Print_Gross_Date = True Then
                        sStr = "Gross Weight"
                        sStr = Microsoft.VisualBasic.Mid(sStr, 1, iHdrWdt)
                        ' IIf evaluates both branches, so AlignRight runs even when the weight is
                        ' not printed. Val turns the text into a number, giving 0 for empty or
                        ' non-numeric text, and AlignRight pads it to Weight_Char columns: 1250
                        ' with Weight_Char 8 becomes four spaces and then 1250.
                        sStr = IIf(objDos_Print.Print_Gross_Wt = True, sStr + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sStr)) + ": " & AlignRight(Microsoft.VisualBasic.Val(txtGrossWt.Text), WtChar) & " Kg.", "")
                        FileWrite.WriteLine(sSpace + sStr + sFill & IIf(objDos_Print.Print_Gross_Date = True, Format(DtpGrossDate.Value, ModVariable.DateFormatShow) + " " + DtpGrossTime.Text, ""))
                    End If
                    ' The tare line follows the gross layout, with its own flags, text box and
                    ' date pickers.
                    If objDos_Print.Print_Tare_Wt = True Or objDos_Print.Print_Tare_Date = True Then
                        sTemp = "Tare Weight"
                        sTemp = Microsoft.VisualBasic.Mid(sTemp, 1, iHdrWdt)
                        sTemp = IIf(objDos_Print.Print_Tare_Wt = True, sTemp + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sTemp)) + ": " + AlignRight(Microsoft.VisualBasic.Val(txtTareWt.Text), WtChar) + " Kg.", "")
                        FileWrite.WriteLine(sSpace + sTemp + sFill & IIf(objDos_Print.Print_Tare_Date = True, Format(DtpTareDate.Value, ModVariable.DateFormatShow) + " " + DtpTareTime.Text, ""))
                    End If
                    ' The net line has no timestamp and takes its caption from Net_Weight_Caption
                    ' instead of a fixed text.
                    If objDos_Print.Print_Net_Wt = True Then
                        sString = objDos_Print.Net_Weight_Caption
                        ' Net_Weight_Caption is cut to iHdrWdt so that Space never gets a negative
                        ' count.
                        sString = Microsoft.VisualBasic.Mid(sString, 1, iHdrWdt)
                        sTemp = IIf(objDos_Print.Print_Net_Wt = True, sString + Microsoft.VisualBasic.Space(iHdrWdt - Microsoft.VisualBasic.Len(sString)) + ": " + AlignRight(Microsoft.VisualBasic.Val(txtNetWt.Text), WtChar) + " Kg.", "")
                        FileWrite.WriteLine(sSpace & sTemp)
                    End If

                    If objDos_Print.Print_Operator_Sign = True Then
                        ' Signature and user-name lines have no left margin. AlignRight ends them
                        ' at Total_Width minus Right_Space, so a width of 40 with Right_Space 2
                        ' puts the last character in column 38.
                        FileWrite.WriteLine(AlignRight("Operator Sign.", iLineLimit - Microsoft.VisualBasic.Len(sSpacer)))
                    End If
                    If objDos_Print.Print_User_Name = True Then
                        FileWrite.WriteLine(AlignRight("User Name : " + ModVariable.UserName, iLineLimit - Microsoft.VisualBasic.Len(sSpacer)))
                    End If
                    If objDos_Print.Print_Line_End = True Then
                        sTemp = sSpace + sFill1
                        FileWrite.WriteLine(sTemp)
                    End If
                    If objDos_Print.Print_Footer Then

                        ' The footer is padded or cut to the line width less Right_Space.
                        FileWrite.WriteLine(Get_String_Len(sSpace + objDos_Print.Print_Footer_Text, iLineLimit - Microsoft.VisualBasic.Len(sSpacer)))
                    End If
                    ' Bottom_Blank_Line empty lines and then a single-dash line end the file; a
                    ' value of zero or less writes no blank lines.
                    For iFldCtr = 1 To iBottomChr
                        FileWrite.WriteLine("")
                    Next
                    FileWrite.WriteLine("-")
                    FileWrite.Flush()
                    ' Closing here releases the file before the batch file is started below.
                    FileWrite.Close()


                Finally
                    ' The Finally block disposes the writer even if writing throws part-way
                    ' through; a Dispose after Close has no further effect.
                    If FileWrite Is Nothing = False Then
                        FileWrite.Dispose()
                    End If
                End Try
            End If

            sPrint = Application.StartupPath + "\Print_File.BAT"
            ' Shell starts the batch file hidden and returns without waiting, so the prompt below
            ' can appear while printing still runs.
            Shell(sPrint, AppWinStyle.Hide)
            ' Each Yes reruns the batch file without rewriting the ticket, so every copy carries
            ' the same content. No ends the loop, and the loop is skipped entirely when
            ' IsPrint_Continue is not set.
            Do While IsPrint_Continue = True
                If MsgBox("Print Another Copy ?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Shell(sPrint, AppWinStyle.Hide)
                Else
                    Exit Do
                End If
            Loop



        Catch ex As Exception

            ' Any exception in building, writing or shelling is logged with the method and form
            ' names and is not rethrown, so the caller gets no exception.
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Pads vStr on the right, counting its trimmed length against vSpace: "AB" with 5 gives "AB"
    ''' followed by three spaces. Text whose trimmed length exceeds vSpace takes the first branch
    ''' and is cut to vSpace - 3 characters.
    ''' </summary>
    Function AlignLeft(ByVal vStr As String, ByVal vSpace As Integer) As String
        If Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(vStr)) > vSpace Then
            Return Microsoft.VisualBasic.Left(vStr, vSpace - 3)
        Else
            Return vStr & Microsoft.VisualBasic.Space(vSpace - Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(vStr)))
        End If
    End Function
    ''' <summary>
    ''' Right-aligns vNumber in vSpace columns by putting spaces before it, counted from its trimmed
    ''' length. Callers must keep vSpace at least that length, because Space throws on a negative
    ''' count.
    ''' </summary>
    Function AlignRight(ByVal vNumber As String, ByVal vSpace As Integer) As String
        AlignRight = Microsoft.VisualBasic.Space(vSpace - Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(vNumber))) & vNumber
    End Function
    ''' <summary>
    ''' Returns sStr padded with spaces or cut to exactly iLen characters: ("AB", 5) gives "AB" and
    ''' three spaces, and ("ABCDEFG", 5) gives "ABCDE". Text of exactly iLen passes the first test
    ''' and is returned unchanged. A Nothing string counts as length 0 and becomes iLen spaces.
    ''' </summary>
    Private Function Get_String_Len(ByVal sStr As String, ByVal iLen As Integer) As String
        Get_String_Len = ""
        If Microsoft.VisualBasic.Len(sStr) >= iLen Then
            Get_String_Len = sStr
        End If
        If Microsoft.VisualBasic.Len(sStr) < iLen Then
            Get_String_Len = sStr & Microsoft.VisualBasic.Space(iLen - Microsoft.VisualBasic.Len(sStr))
        End If

        If Microsoft.VisualBasic.Len(sStr) > iLen Then
            Get_String_Len = Microsoft.VisualBasic.Mid(sStr, 1, iLen)
        End If

        Return Get_String_Len
    End Function

End Class
End Namespace
