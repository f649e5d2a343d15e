' Copies indicator port settings between the tblComPort_Setup table and XML files kept in a
' ComPort_Setup_XML folder under the application's startup path. Export writes the row chosen in
' the export combo to a file name the user enters, then refreshes the import list. The import list
' shows the names of the files in that folder. Import reads the chosen file and, row by row,
' inserts a new record or updates the record with the same Comp_Description, then reloads both
' combos and closes the form. Import and export both stop unless the logged-in user is an
' administrator, and two radio buttons choose which group box is shown.
Imports System.IO
Imports UsrRegister
Imports UsrRegister.clsConnection

Namespace ZenmeVo
Partial Public Class FrmComport_Setup
    Inherits System.Windows.Forms.Form

    ''----------------------------------------------------------------------------------------------------------------------------------
    ' 01. MODULE / OBJECT VARIABLES
    ''----------------------------------------------------------------------------------------------------------------------------------
    ''----------------------------------------------------------------------------------------------------------------------------------

    Private Sub btnImpot_Indicator_Setting_Click(sender As Object, e As EventArgs) Handles btnImpot_Indicator_Setting.Click
        Try
            ' The permission check comes before the overwrite warning, so a non-administrator
            ' never reaches the confirmation prompt.
            If iUserType <> UserType.Administrator Then
                MsgBox("You Don't Have Permission for Import Indicator Setting, " & vbCrLf & _
                        "  Please Login With Admin User, then it try to Impport!.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim xMsgBox As MsgBoxResult = MsgBox("Please Make Sure You Are Importing Indcator Setting From File, " & vbCrLf & _
                       "  After Import New Setting, That Old Setting Will Overwrite and Not Back.", MsgBoxStyle.YesNo, "Import Indicator Setting")
            If xMsgBox = MsgBoxResult.No Then Exit Sub

            ' The file name comes from the list's selected index, so nothing can be read until a
            ' row in the list is selected.
            If lstImport_Indicator_File_List.SelectedItems.Count = 0 Then MsgBox("Please Select File Name From Above List.") : Exit Sub

            Dim sPath As String = Application.StartupPath & "\ComPort_Setup_XML\"
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If
            Dim sFile_Name As String = lstImport_Indicator_File_List.Items.Item(lstImport_Indicator_File_List.SelectedIndex).ToString
            Dim ds As New DataSet
            ' Only the first table in the file is processed, which is the single "ComPort_Setup"
            ' table that the export handler writes.
            ds.ReadXml(sPath & "\" & sFile_Name & ".Xml")

            Dim sQry As String = ""
            Dim bRemaining As Boolean = False
            Dim bIs_Reverse As Boolean = False
            Dim sIs_Selected As String = False
            Dim bIs_Decimal As Boolean = False
            Dim sLocal_Indicator_Name As String = ""

            ' A match on Comp_Description alone decides between insert and update, so two files
            ' with the same description update one record, not two.
            For i As Int16 = 0 To ds.Tables(0).Rows.Count - 1
                sQry = " Select Count(*) as cnt From  tblComPort_Setup Where Comp_Description = '" & ds.Tables(0).Rows(i).Item("Comp_Description").ToString.Replace("'", "''") & "' "
                ' The file text, such as "True", is converted to Boolean here. Later, UCase of
                ' that Boolean gives "TRUE" or "FALSE", and the comparison with "TRUE" picks
                ' TrueValue or FalseValue. Text that cannot be converted, such as an empty string,
                ' raises an exception, which the Catch shows as a message. Rows already written
                ' before that point stay written.
                bIs_Reverse = UCase(ds.Tables(0).Rows(i).Item("Is_Reverse_String").ToString)

                sIs_Selected = UCase(ds.Tables(0).Rows(i).Item("Is_Selected").ToString)
                bIs_Decimal = UCase(ds.Tables(0).Rows(i).Item("Is_Decimal_Point").ToString)
                ' RecordExist runs the Count(*) query against the main database, and its result
                ' picks the INSERT branch or the UPDATE branch.
                If RecordExist(sQry, DB.MainDB) = False Then
                    ' This is set only on the insert branch, so after the loop it holds the
                    ' description of the last newly inserted row, or stays empty if every row was
                    ' an update.
                    sLocal_Indicator_Name = ds.Tables(0).Rows(i).Item("Comp_Description").ToString

                    ' Numeric fields go through Val, so "9600" becomes 9600 and an empty or
                    ' non-numeric value becomes 0. Most of these are then written inside quotes,
                    ' for example Buad_Rate = '9600'. Text fields have each single quote doubled.
                    ' EntryDate and UpdateDate are both set to today's date, and the key, SrNo,
                    ' CoCode, YearID and UserID are taken from the file as they are.
                    sQry = " Insert Into tblComPort_Setup ( ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, Char_Start_From, " & _
                               "Char_Len, sChar_Format, Comp_Description, SrNo, Is_Reverse_String, PrintSize, Start_Char, CoCode, YearID, " & _
                               "UserID, EntryDate, UpdateDate, Is_Selected, Weighing_Type, Total_String_Len, Decimal_Point_In_String, " & _
                               "Is_Decimal_Point, Parity, StopBits, Flow_Control, TM_Interval, Company_Type, Indicator_Type, " & _
                               "Indicator_Port, Indicator_IP, IP_User_Name, Dtr_Enable) " & _
                               " Values (  " & Val(ds.Tables(0).Rows(i).Item("ComPort_Setup_Code")) & ",  " & _
                               "'" & ds.Tables(0).Rows(i).Item("Port_Name").ToString.Replace("'", "''") & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Buad_Rate").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Data_Bit").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Char_Start_From").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Char_Len").ToString) & "', " & _
                               " '" & ds.Tables(0).Rows(i).Item("sChar_Format").ToString.Replace("'", "''") & "', " & _
                               " '" & ds.Tables(0).Rows(i).Item("Comp_Description").ToString.Replace("'", "''") & "', " & _
                               " " & Val(ds.Tables(0).Rows(i).Item("SrNo").ToString) & ", " & _
                               " '" & IIf(UCase(bIs_Reverse) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " " & Val(ds.Tables(0).Rows(i).Item("PrintSize").ToString) & ", " & _
                               " '" & ds.Tables(0).Rows(i).Item("Start_Char").ToString.Replace("'", "''") & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("CoCode").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("YearID").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("UserID").ToString) & "', " & _
                               " " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ", " & _
                               " " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ", " & _
                               " '" & IIf(UCase(sIs_Selected) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Weighing_Type").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Total_String_Len").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Decimal_Point_In_String").ToString) & "', " & _
                               " '" & IIf(UCase(bIs_Decimal) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Parity").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("StopBits").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Flow_Control").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("TM_Interval").ToString) & "', " & _
                               " " & Val(ds.Tables(0).Rows(i).Item("Company_Type").ToString) & ", " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Indicator_Type").ToString) & "', " & _
                               " '" & Val(ds.Tables(0).Rows(i).Item("Indicator_Port").ToString) & "', " & _
                               " '" & ds.Tables(0).Rows(i).Item("Indicator_IP").ToString.Replace("'", "''") & "', " & _
                               " '" & ds.Tables(0).Rows(i).Item("IP_User_Name").ToString.Replace("'", "''") & "', " & _
                               " '" & IIf(UCase(ds.Tables(0).Rows(i).Item("Dtr_Enable").ToString) = UCase("true"), TrueValue, FalseValue) & "' " & _
                               " )"
                Else
                    ' The update leaves the key, SrNo, CoCode, YearID, UserID, EntryDate,
                    ' IP_User_Name and Dtr_Enable unchanged. It sets PrintSize and Company_Type to
                    ' 0 whatever the file holds, and it copies the other settings from the file.
                    sQry = "Update tblComPort_Setup Set  Port_Name = '" & ds.Tables(0).Rows(i).Item("Port_Name").ToString.Replace("'", "''") & "', " & _
                               " Buad_Rate = '" & Val(ds.Tables(0).Rows(i).Item("Buad_Rate").ToString) & "', " & _
                               " Data_Bit = '" & Val(ds.Tables(0).Rows(i).Item("Data_Bit").ToString) & "', " & _
                               " Char_Start_From = '" & Val(ds.Tables(0).Rows(i).Item("Char_Start_From").ToString) & "', " & _
                               " Char_Len = '" & Val(ds.Tables(0).Rows(i).Item("Char_Len").ToString) & "', " & _
                               " sChar_Format = '" & ds.Tables(0).Rows(i).Item("sChar_Format").ToString.Replace("'", "''") & "', " & _
                               " Is_Reverse_String = '" & IIf(UCase(bIs_Reverse) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " PrintSize = 0, " & _
                               " Start_Char = '" & ds.Tables(0).Rows(i).Item("Start_Char").ToString.Replace("'", "''") & "', " & _
                               " UpdateDate = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ", " & _
                               " Is_Selected = '" & IIf(UCase(sIs_Selected) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " Weighing_Type = '" & Val(ds.Tables(0).Rows(i).Item("Weighing_Type").ToString) & "', " & _
                               " Total_String_Len = '" & Val(ds.Tables(0).Rows(i).Item("Total_String_Len").ToString) & "', " & _
                               " Decimal_Point_In_String = '" & Val(ds.Tables(0).Rows(i).Item("Decimal_Point_In_String").ToString) & "', " & _
                               " Is_Decimal_Point = '" & IIf(UCase(bIs_Decimal) = UCase("true"), TrueValue, FalseValue) & "', " & _
                               " Parity = '" & Val(ds.Tables(0).Rows(i).Item("Parity").ToString) & "', " & _
                               " StopBits = '" & Val(ds.Tables(0).Rows(i).Item("StopBits").ToString) & "', " & _
                               " Flow_Control = '" & Val(ds.Tables(0).Rows(i).Item("Flow_Control").ToString) & "', " & _
                               " TM_Interval = '" & Val(ds.Tables(0).Rows(i).Item("TM_Interval").ToString) & "', " & _
                               " Company_Type = 0, " & _
                               " Indicator_Type = '" & Val(ds.Tables(0).Rows(i).Item("Indicator_Type").ToString) & "', " & _
                               " Indicator_Port = '" & Val(ds.Tables(0).Rows(i).Item("Indicator_Port").ToString) & "', " & _
                               " Indicator_IP = '" & ds.Tables(0).Rows(i).Item("Indicator_IP").ToString.Replace("'", "''") & "' " & _
                               " Where Comp_Description = '" & ds.Tables(0).Rows(i).Item("Comp_Description").ToString.Replace("'", "''") & "' "
                End If

                ' Each row's statement runs on its own, followed by Wait(100), so the time an
                ' import takes grows with the number of rows in the file.
                ExicuteNoneQuery(sQry, DB.MainDB)
                Wait(100)
            Next i

            ds = Nothing
            MsgBox("Indicator Setting Import Succussfully.", MsgBoxStyle.OkOnly)

            ' The local combo's DataSource is cleared before FillCombo rebinds it, so newly
            ' inserted descriptions appear in it.
            cmbLocal_Indicator_Name.DataSource = Nothing
            FillCombo(cmbLocal_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", , DB.MainDB)
            FillCombo(cmbExport_Indicator_Name, "tblComPort_Setup", "Comp_Description", "ComPort_Setup_Code", , DB.MainDB)

            ' The INI entry Local_Indicator_Name is written only when at least one row was
            ' inserted. For example, a file with rows "A" (new) and "B" (existing) stores "A".
            If sLocal_Indicator_Name <> "" Then
                clsApp.INIWrite("", sSection_Name, "Local_Indicator_Name", sLocal_Indicator_Name)
            End If
            ' The form closes only after a successful import. After a failure it stays open with
            ' the error message shown.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Indicator_Setting_Click(sender As Object, e As EventArgs) Handles btnExport_Indicator_Setting.Click
        Try
            If iUserType <> UserType.Administrator Then
                MsgBox("You Don't Have Permission for Export Indicator Setting, " & vbCrLf & _
                       "  Please Login With Admin User, then it try to Export!.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Choosing No stops the export before any query runs or any folder is created.
            If MsgBox(" Are You Sure Do You Want To Export ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            Dim ds As New DataSet
            ' The SelectedValue of the export combo is ComPort_Setup_Code, so the exported DataSet
            ' holds the one matching row, in a table named "ComPort_Setup".
            sQry = "Select * From tblComPort_Setup Where ComPort_Setup_Code = " & cmbExport_Indicator_Name.SelectedValue & ""
            ds = FillDataTable(sQry, "ComPort_Setup", ds, DB.MainDB)

            Dim sPath As String = Application.StartupPath & "\ComPort_Setup_XML\"
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If
            Dim sFile_Name As String = ""

            ' The suggested name joins the shown description to "Indicator_Setting_", for example
            ' "Indicator_Setting_Scale1". InputBox returns an empty string on Cancel, so the check
            ' on the next line also covers Cancel.
            sFile_Name = InputBox("Enter XML File Name.", "XML Format File Name.", "Indicator_Setting_" & cmbExport_Indicator_Name.Text)
            If sFile_Name = "" Then Exit Sub

            ' The overwrite prompt appears only when a file with that name already exists.
            ' Answering No leaves the existing file unchanged.
            If System.IO.File.Exists(sPath & sFile_Name & ".XML") Then
                If MsgBox("this File Name allready Exist, Do You Want to Owerrite File ?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' WriteXml writes the table with its column names as element names, and these are the
            ' names the import handler reads with Item(...).
            ds.WriteXml(sPath & sFile_Name & ".XML")
            ds = Nothing

            ' The import list is reloaded so the file just written can be selected for import at
            ' once.
            Call Fill_XML_Import_Indicator_File_List()
            MsgBox("Indicator Setting Export Succussfully.", MsgBoxStyle.OkOnly)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub opsImport_CheckedChanged(sender As Object, e As EventArgs) Handles opsImport.CheckedChanged
        ' CheckedChanged also fires on the button that becomes unchecked. Returning early means
        ' only the newly checked button changes which group is visible.
        If opsImport.Checked = False Then Exit Sub

        If opsImport.Checked = True Then
            grpExport_Indicator.Visible = False
            grpImport_Indicator.Visible = True
        End If
    End Sub

    Private Sub opsExport_CheckedChanged(sender As Object, e As EventArgs) Handles opsExport.CheckedChanged
        ' As with opsImport, only the newly checked button changes the group visibility, which
        ' shows export and hides import.
        If opsExport.Checked = False Then Exit Sub

        If opsExport.Checked = True Then
            grpExport_Indicator.Visible = True
            grpImport_Indicator.Visible = False
        End If
    End Sub

    Private Sub Fill_XML_Import_Indicator_File_List()
        Try
            Dim NamesA As String()
            Dim iTotalNumbers As Integer
            Dim myArr As String()
            Dim sFile_Path As String
            iTotalNumbers = 0
            Dim myFileLoader As String
            ' The list is cleared first, so repeated calls after each export do not add duplicate
            ' entries.
            lstImport_Indicator_File_List.Items.Clear()

            sFile_Path = Application.StartupPath & "\ComPort_Setup_XML\"
            If Directory.Exists(sFile_Path) Then
                ' Every file in the folder is listed, not only XML files, and only the extension
                ' is dropped, so "Indicator_Setting_A.1.XML" appears as
                ' "Indicator_Setting_A.1" and import then looks for "Indicator_Setting_A.1.Xml".
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(sFile_Path)
                    myFileLoader = foundFile
                    ' The last item after splitting on backslashes is the bare file name, which is
                    ' then passed to GetFileNameWithoutExtension.
                    NamesA = myFileLoader.Split("\")
                    iTotalNumbers = NamesA.Length
                    myArr = New String() {Path.GetFileNameWithoutExtension(NamesA(iTotalNumbers - 1))}
                    lstImport_Indicator_File_List.Items.Add(myArr(0).ToString)
                Next
            End If
        Catch ex As Exception
            ' Failures here are written to the error log instead of shown in a message, so a
            ' listing error leaves the list empty or partly filled without alerting the user.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
