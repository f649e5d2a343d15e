' Keeps a printable ticket layout in the table tblTicket_Net_Print_Setting and prints one
' weighbridge ticket with it through System.Drawing.Printing. Create_Print_Table creates that
' table for database type 0, 1 or 2, or adds later columns and fills their NULLs with defaults.
' Fill_Net_Print_Data loads the visible rows for the configured ticket type into Pds and copies
' page settings from the first row into module fields. Net_Printing loads the ticket row into
' iDs_Net_Print, sizes a PrintDocument from those fields, then previews or prints it.
' pdoc_PrintPage walks the Pds rows in Sr_No order, turns each into text through Add_fieldValue,
' and draws it once per copy.
Imports UsrRegister.ModVariable
Imports UsrRegister


Namespace ZenmeVo
Module ModNet_Printing
    ''' <summary>
    ''' Page and logo geometry copied from the first layout row by Fill_Net_Print_Data. Net_Printing
    ''' and pdoc_PrintPage read these values as the last load left them, so a layout change shows
    ''' only after a reload.
    ''' </summary>
    Private iHeight As Integer
    Private iWidth As Integer
    ''' <summary>
    ''' Number of times Net_Printing sends its feed sequence, less one: the loop runs from 0 to this
    ''' value, and a 0 is first raised to 1.
    ''' </summary>
    Private iPaper_Reverse_Feed As Int16
    Private blnIs_Logo_Active As Boolean
    Private iLogo_Top As Integer
    Private iLogo_Left As Integer
    Private iLogo_Width As Integer
    Private iLogo_Height As Integer
    Private sLogo_Path As String
    Public IsResize As Boolean

    ''' <summary>
    ''' Scratch SQL text shared by Create_Print_Table and CheckField. CheckField overwrites it, so a
    ''' statement built here must be executed before the next CheckField call.
    ''' </summary>
    Dim sQry As String = ""

    ''' <summary>
    ''' These defaults are in effect only until Fill_Net_Print_Data first succeeds. Slip_Left shifts
    ''' every field to the right, and Slip_Top shifts every field, box and line down.
    ''' </summary>
    Private Slip_Top As Integer = 5
    Private Slip_Left As Integer = 5
    ''' <summary>
    ''' Sets the length of the dashed separator text. With 79, pdoc_PrintPage asks for (79 / 2) + 1
    ''' = 40.5 repeats; the Integer parameter rounds this to 40, giving 40 copies of "- ", which is
    ''' 80 characters.
    ''' </summary>
    Private iTotal_Char As Int16 = 79
    Private bln_Draw_Box As Boolean = False
    Private bln_Is_Preprinted As Boolean = False
    ''' <summary>
    ''' When true, the Print_Date field prints today's date instead of the stored EntryDate (see
    ''' Add_fieldValue).
    ''' </summary>
    Public blnIs_Print_Entry_Date As Boolean = False
    Private blnActive_Paper_Reverse_Feed As Boolean = False
    Private blnActive_Paper_Line_Feed As Boolean = False


    ''' <summary>
    ''' Values 0 and 1 are what the Ticket_Type column holds and what the Net_Print_Ticket_Type
    ''' setting is compared against when the layout rows are selected.
    ''' </summary>
    Public Enum Net_Print_Type
        Ticket_2_Column
        Ticket_1_Column
    End Enum
    ''' <summary>
    ''' Brings the layout table up to the full column set for the engine chosen by
    ''' clsComp.pDataBase_Type (0, 1 or 2); any other value does nothing. A missing table is created
    ''' in one statement with every column. An existing table gets each later column through
    ''' CheckField, and most of them then get a default written into rows where they are NULL. The
    ''' NULL updates run on every call, but they touch only rows that are still empty, so they can
    ''' be repeated safely.
    ''' </summary>
    Public Sub Create_Print_Table()


        ' Type 0 uses SQL Server types: Bit for flags, nVarchar for text.
        If clsComp.pDataBase_Type = 0 Then
            'SQLSERVER
            If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                'Table Creation
                sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No Int, Field_Name nVarchar(100), " & _
                       " Field_Text nVarchar(250), Heading_Size Int,Value_Size Int, Ticket_Width Int, Ticket_Height Int, " & _
                       "  iTop Int, iLeft Int, Field_Width Int, Field_Height Int, " & _
                       " Font_Size Int, IsBold Bit, IsVisible Bit, Text_Align Int, Slip_Top Int, " & _
                       "Slip_Left Int, Draw_Box Bit, Ticket_Type Int, " & _
                       " Is_PrePrinted Bit, Total_Char Int, Is_Print_Entry_Date Bit, " & _
                       " IsTwo_Copy_In_One_Page Bit, " & _
                       " Is_Logo_Active Bit, Logo_Path nVarchar(400), Logo_Top Int, Logo_Left Int, Logo_Height Int, Logo_Width Int, " & _
                       " Font_Name nVarChar(100), No_Of_Copy Int, Is_Ticket_Cutting_Line Bit, Ticket_Print_Set_TopMost Bit,  " & _
                       "Ask_User_To_Print_Another_Copy Bit, Printer_Name nVarchar(100), Is_Manual_Weight_Indication Bit, " & _
                       "Is_Duplicate_Label_On_RePrint Bit, " & _
                       "Visible_On Int, Active_Paper_Reverse_Feed Bit, Paper_Reverse_Feed Int, Active_Paper_Line_Feed Bit, Paper_Line_Feed Int)  "
                ' A new table has no rows, so the next Fill_Net_Print_Data finds no layout and
                ' opens FrmNetPrintSetting for one to be entered.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)


            Else
                ' Each column is added before its UPDATE runs; reversing the pair would make the
                ' UPDATE refer to a column that does not exist yet.
                CheckField("Active_Paper_Reverse_Feed", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Reverse_Feed = " & FalseValue & " Where Active_Paper_Reverse_Feed IS NULL ", 3, True)

                CheckField("Active_Paper_Line_Feed", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Line_Feed = " & FalseValue & " Where Active_Paper_Line_Feed IS NULL ", 3, True)


                CheckField("Paper_Reverse_Feed", "Int", "tblTicket_Net_Print_Setting")
                ' Paper_Reverse_Feed defaults to 2, so Net_Printing sends its feed sequence three
                ' times (loop 0 To 2) when reverse feed is switched on.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Reverse_Feed = 2 Where Paper_Reverse_Feed IS NULL ", 3, True)


                CheckField("Paper_Line_Feed", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Line_Feed = 2 Where Paper_Line_Feed IS NULL ", 3, True)

                CheckField("Visible_On", "Int", "tblTicket_Net_Print_Setting")
                ' Concatenating the enum yields its number, so the default written is 0.
                ' pdoc_PrintPage treats 0 as a row that prints on every weighment.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Visible_On = " & Visible_On.Both & " Where Visible_On IS NULL ", 3, True)

                CheckField("Is_Duplicate_Label_On_RePrint", "Bit", "tblTicket_Net_Print_Setting")
                ' Unlike the feed flags just above, this UPDATE puts FalseValue inside quotes.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Duplicate_Label_On_RePrint ='" & FalseValue & "' Where Is_Duplicate_Label_On_RePrint IS NULL ", 3, True)

                CheckField("Is_Manual_Weight_Indication", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Manual_Weight_Indication ='" & FalseValue & "' Where Is_Manual_Weight_Indication IS NULL ", 3, True)

                CheckField("Printer_Name", "nVarchar(100)", "tblTicket_Net_Print_Setting")
                ' Rows with no printer name get the literal 'Default'.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Printer_Name ='Default' Where Printer_Name IS NULL ", 3, True)


                CheckField("Ask_User_To_Print_Another_Copy", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ask_User_To_Print_Another_Copy ='" & FalseValue & "' Where Ask_User_To_Print_Another_Copy IS NULL ", 3, True)


                CheckField("Ticket_Print_Set_TopMost", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ticket_Print_Set_TopMost ='" & FalseValue & "' Where Ticket_Print_Set_TopMost IS NULL ", 3, True)

                CheckField("Font_Name", "nVarchar(100)", "tblTicket_Net_Print_Setting")
                ' Same font that Fill_Net_Print_Data falls back to when Font_Name is blank.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Font_Name ='Courier New' Where Font_Name IS NULL ", 3, True)

                CheckField("No_Of_Copy", "Int", "tblTicket_Net_Print_Setting")
                ' A NULL copy count becomes 1. Fill_Net_Print_Data reads a blank count as 0, which
                ' stops the multi-copy loop in pdoc_PrintPage from repeating.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set No_Of_Copy ='1' Where No_Of_Copy IS NULL ", 3, True)

                CheckField("Is_Ticket_Cutting_Line", "Bit", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Ticket_Cutting_Line ='" & FalseValue & "' Where Is_Ticket_Cutting_Line IS NULL ", 3, True)

                ' These columns are only added, never backfilled. On older rows they stay NULL,
                ' and Fill_Net_Print_Data then reads blank Is_PrePrinted, IsTwo_Copy_In_One_Page
                ' and Is_Logo_Active as off, and a blank Total_Char as 0.
                CheckField("Is_Logo_Active", "Bit", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Path", "nVarchar(400)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Top", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Left", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Height", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Width", "Int", "tblTicket_Net_Print_Setting")
                CheckField("IsTwo_Copy_In_One_Page", "Bit", "tblTicket_Net_Print_Setting")
                CheckField("Is_PrePrinted", "Bit", "tblTicket_Net_Print_Setting")
                ' With Total_Char at 0, the separator becomes (0 / 2) + 1 = 1 repeat, a single "-
                ' ".
                CheckField("Total_Char", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Is_Print_Entry_Date", "Bit", "tblTicket_Net_Print_Setting")
            End If
        ElseIf clsComp.pDataBase_Type = 1 Then
            'MSACCESS


            If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                'Table Creation
                sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No Int, Field_Name Text(100), " & _
                       "Field_Text Text(250),Ticket_Width Int,Heading_Size Int,Value_Size Int, Ticket_Height Int, " & _
                       "iTop Int, iLeft Int, Field_Width Int, Field_Height Int, " & _
                       " Font_Size Int, IsBold YesNo, IsVisible YesNo, Text_Align Int, Slip_Top Int, " & _
                       "Slip_Left Int, Draw_Box YesNo, Ticket_Type Int, " & _
                       " Is_PrePrinted YesNo, Total_Char Int, Is_Print_Entry_Date YesNo, " & _
                       " IsTwo_Copy_In_One_Page YesNo, " & _
                       " Is_Logo_Active YesNo, Logo_Path Text(250), Logo_Top Int, Logo_Left Int, Logo_Height Int, Logo_Width Int, " & _
                       " Font_Name Text(100), No_Of_Copy Int, Is_Ticket_Cutting_Line YesNo, Ticket_Print_Set_TopMost YesNo,  " & _
                       "Ask_User_To_Print_Another_Copy YesNo, Printer_Name Text(100), Is_Manual_Weight_Indication YesNo, " & _
                       "Is_Duplicate_Label_On_RePrint YesNo, " & _
                       "Visible_On Int, Active_Paper_Reverse_Feed YESNO, Paper_Reverse_Feed Int, Active_Paper_Line_Feed YESNO, Paper_Line_Feed Int)  "
                ' Type 1 uses Access types: YesNo flags and Text columns. Logo_Path is Text(250)
                ' here, against nVarchar(400) in the type 0 branch.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)


            Else
                ' Same add-then-default sequence as the type 0 branch, with Access type names
                ' passed to CheckField.
                CheckField("Active_Paper_Reverse_Feed", "YESNO", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Reverse_Feed = " & FalseValue & " Where Active_Paper_Reverse_Feed IS NULL ", 3, True)

                CheckField("Active_Paper_Line_Feed", "YESNO", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Line_Feed = " & FalseValue & " Where Active_Paper_Line_Feed IS NULL ", 3, True)


                CheckField("Paper_Reverse_Feed", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Reverse_Feed = 2 Where Paper_Reverse_Feed IS NULL ", 3, True)


                CheckField("Paper_Line_Feed", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Line_Feed = 2 Where Paper_Line_Feed IS NULL ", 3, True)

                CheckField("Visible_On", "Int", "tblTicket_Net_Print_Setting")
                ' Writes 0 (Visible_On.Both) into rows with no Visible_On, so those rows print on
                ' every weighment.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Visible_On = " & Visible_On.Both & " Where Visible_On IS NULL ", 3, True)

                CheckField("Is_Duplicate_Label_On_RePrint", "YesNo", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Duplicate_Label_On_RePrint ='" & FalseValue & "' Where Is_Duplicate_Label_On_RePrint IS NULL ", 3, True)

                CheckField("Is_Manual_Weight_Indication", "YesNo", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Manual_Weight_Indication ='" & FalseValue & "' Where Is_Manual_Weight_Indication IS NULL ", 3, True)

                CheckField("Printer_Name", "Text(100)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Printer_Name ='Default' Where Printer_Name IS NULL ", 3, True)


                CheckField("Ask_User_To_Print_Another_Copy", "YesNo", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ask_User_To_Print_Another_Copy ='" & FalseValue & "' Where Ask_User_To_Print_Another_Copy IS NULL ", 3, True)


                CheckField("Ticket_Print_Set_TopMost", "YesNo", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ticket_Print_Set_TopMost ='" & FalseValue & "' Where Ticket_Print_Set_TopMost IS NULL ", 3, True)

                CheckField("Font_Name", "Text(100)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Font_Name ='Courier New' Where Font_Name IS NULL ", 3, True)

                CheckField("No_Of_Copy", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set No_Of_Copy ='1' Where No_Of_Copy IS NULL ", 3, True)

                CheckField("Is_Ticket_Cutting_Line", "YesNo", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Ticket_Cutting_Line ='" & FalseValue & "' Where Is_Ticket_Cutting_Line IS NULL ", 3, True)

                ' As in the type 0 branch, these columns are added with no default and may stay
                ' NULL on existing rows.
                CheckField("Is_Logo_Active", "YesNo", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Path", "Text(250)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Top", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Left", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Height", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Width", "Int", "tblTicket_Net_Print_Setting")
                CheckField("IsTwo_Copy_In_One_Page", "YesNo", "tblTicket_Net_Print_Setting")
                CheckField("Is_PrePrinted", "YesNo", "tblTicket_Net_Print_Setting")
                CheckField("Total_Char", "Int", "tblTicket_Net_Print_Setting")
                CheckField("Is_Print_Entry_Date", "YesNo", "tblTicket_Net_Print_Setting")

                ' These label columns and Operator_Sign are not in the CREATE statement above. A
                ' table created on one call gets them only on a later call, when the table already
                ' exists and this branch runs.
                CheckField("Ticket_No_Lable", "Text(20)", "tblTicket_Net_Print_Setting")
                CheckField("Gross_Lable", "Text(20)", "tblTicket_Net_Print_Setting")
                CheckField("Tare_Lable", "Text(20)", "tblTicket_Net_Print_Setting")
                CheckField("Net_Lable", "Text(20)", "tblTicket_Net_Print_Setting")
                CheckField("User_Name_Lable", "Text(20)", "tblTicket_Net_Print_Setting")


                ' Widest of the label columns, at 30 characters against 20 for the others.
                CheckField("Operator_Sign", "Text(30)", "tblTicket_Net_Print_Setting")
            End If

        ElseIf clsComp.pDataBase_Type = 2 Then
            'ORACLE

            If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                'Table Creation
                sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No NUMBER(19), Field_Name nVarchar2(100), " & _
                       "Field_Text nVarchar2(250),Ticket_Width NUMBER(19),Heading_Size NUMBER(19),Value_Size NUMBER(19), Ticket_Height NUMBER(19), " & _
                       "iTop NUMBER(19), iLeft NUMBER(19), Field_Width NUMBER(19), Field_Height NUMBER(19), " & _
                       " Font_Size NUMBER(19), IsBold CHAR(1), IsVisible CHAR(1), Text_Align NUMBER(19), Slip_Top NUMBER(19), " & _
                       "Slip_Left NUMBER(19), Draw_Box CHAR(1), Ticket_Type NUMBER(19), " & _
                       " Is_PrePrinted CHAR(1), Total_Char NUMBER(19), Is_Print_Entry_Date CHAR(1), " & _
                       " IsTwo_Copy_In_One_Page CHAR(1), " & _
                       " Is_Logo_Active CHAR(1), Logo_Path nVarchar2(250), Logo_Top NUMBER(19), Logo_Left NUMBER(19), Logo_Height NUMBER(19), Logo_Width NUMBER(19), " & _
                       " Font_Name nVarchar2(100), No_Of_Copy NUMBER(19), Is_Ticket_Cutting_Line CHAR(1), Ticket_Print_Set_TopMost CHAR(1),  " & _
                       "Ask_User_To_Print_Another_Copy CHAR(1), Printer_Name nVarchar2(100), Is_Manual_Weight_Indication CHAR(1), " & _
                       "Is_Duplicate_Label_On_RePrint CHAR(1), " & _
                       "Visible_On NUMBER(1), Active_Paper_Reverse_Feed CHAR(1), Paper_Reverse_Feed Int, Active_Paper_Line_Feed CHAR(1), Paper_Line_Feed Int)  "
                ' Type 2 uses Oracle types: CHAR(1) for flags, NUMBER for integers, nVarchar2 for
                ' text. Paper_Reverse_Feed and Paper_Line_Feed are still declared as Int, which
                ' Oracle accepts as a numeric type.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)


            Else
                ' Same add-then-default sequence as the other branches, with the flags stored as
                ' CHAR(1).
                CheckField("Active_Paper_Reverse_Feed", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Reverse_Feed = " & FalseValue & " Where Active_Paper_Reverse_Feed IS NULL ", 3, True)

                CheckField("Active_Paper_Line_Feed", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Active_Paper_Line_Feed = " & FalseValue & " Where Active_Paper_Line_Feed IS NULL ", 3, True)


                CheckField("Paper_Reverse_Feed", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Reverse_Feed = 2 Where Paper_Reverse_Feed IS NULL ", 3, True)


                CheckField("Paper_Line_Feed", "Int", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Paper_Line_Feed = 2 Where Paper_Line_Feed IS NULL ", 3, True)

                CheckField("Visible_On", "NUMBER(1)", "tblTicket_Net_Print_Setting")
                ' Visible_On is declared NUMBER(1), enough for the values 0 to 2 of the Visible_On
                ' enum.
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Visible_On = " & Visible_On.Both & " Where Visible_On IS NULL ", 3, True)

                CheckField("Is_Duplicate_Label_On_RePrint", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Duplicate_Label_On_RePrint ='" & FalseValue & "' Where Is_Duplicate_Label_On_RePrint IS NULL ", 3, True)

                CheckField("Is_Manual_Weight_Indication", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Manual_Weight_Indication ='" & FalseValue & "' Where Is_Manual_Weight_Indication IS NULL ", 3, True)

                CheckField("Printer_Name", "nVarchar2(100)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Printer_Name ='Default' Where Printer_Name IS NULL ", 3, True)


                CheckField("Ask_User_To_Print_Another_Copy", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ask_User_To_Print_Another_Copy ='" & FalseValue & "' Where Ask_User_To_Print_Another_Copy IS NULL ", 3, True)


                CheckField("Ticket_Print_Set_TopMost", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Ticket_Print_Set_TopMost ='" & FalseValue & "' Where Ticket_Print_Set_TopMost IS NULL ", 3, True)

                CheckField("Font_Name", "nVarchar2(100)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Font_Name ='Courier New' Where Font_Name IS NULL ", 3, True)

                ' No_Of_Copy is added as NUMBER(19) here, while creation in this branch also uses
                ' NUMBER(19). The defaulting UPDATE still writes the quoted '1'.
                CheckField("No_Of_Copy", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set No_Of_Copy ='1' Where No_Of_Copy IS NULL ", 3, True)

                CheckField("Is_Ticket_Cutting_Line", "CHAR(1)", "tblTicket_Net_Print_Setting")
                clsConnection.ExicuteNoneQuery("Update tblTicket_Net_Print_Setting Set Is_Ticket_Cutting_Line ='" & FalseValue & "' Where Is_Ticket_Cutting_Line IS NULL ", 3, True)

                CheckField("Is_Logo_Active", "CHAR(1)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Path", "nVarchar2(250)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Top", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Left", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Height", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                CheckField("Logo_Width", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                CheckField("IsTwo_Copy_In_One_Page", "CHAR(1)", "tblTicket_Net_Print_Setting")
                CheckField("Is_PrePrinted", "CHAR(1)", "tblTicket_Net_Print_Setting")
                CheckField("Total_Char", "NUMBER(19)", "tblTicket_Net_Print_Setting")
                CheckField("Is_Print_Entry_Date", "CHAR(1)", "tblTicket_Net_Print_Setting")

                ' Like the Access branch, the label columns and Operator_Sign are added only when
                ' the table already exists.
                CheckField("Ticket_No_Lable", "nVarchar2(20)", "tblTicket_Net_Print_Setting")
                CheckField("Gross_Lable", "nVarchar2(20)", "tblTicket_Net_Print_Setting")
                CheckField("Tare_Lable", "nVarchar2(20)", "tblTicket_Net_Print_Setting")
                CheckField("Net_Lable", "nVarchar2(20)", "tblTicket_Net_Print_Setting")
                CheckField("User_Name_Lable", "nVarchar2(20)", "tblTicket_Net_Print_Setting")

                CheckField("Operator_Sign", "nVarchar2(30)", "tblTicket_Net_Print_Setting")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds FldName to TableName with the given type unless the table already has a column of that
    ''' name, compared case-insensitively. Any exception in the lookup or the ALTER is caught with
    ''' no action, so Create_Print_Table goes on to its next step either way.
    ''' </summary>
    Private Sub CheckField(ByVal FldName As String, ByVal FieldType As String, ByVal TableName As String, Optional ByVal ConType As Integer = 0)
        Dim Ds As DataSet
        Dim blnFOund As Boolean
        Try
            ' Every row is fetched, but only the column names of the result are inspected. That
            ' still works when the table has no rows.
            sQry = " Select * From " & TableName & " "
            Ds = New DataSet
            Ds.Tables.Clear()
            Ds = clsConnection.FillDataTable(sQry, "tbl", Ds, ConType, True)
            If Ds.Tables(0).Columns.Count > 0 Then
                For i = 0 To Ds.Tables(0).Columns.Count - 1
                    ' UCase on both sides makes "logo_path" match a column named "Logo_Path", so
                    ' no duplicate column is added.
                    If UCase(FldName) = UCase(Ds.Tables(0).Columns(i).ColumnName.ToString) Then
                        blnFOund = True
                        Exit For
                    End If
                Next i
            End If

            If blnFOund = False Then
                ' The column is added with no default value; existing rows hold NULL in it until
                ' something writes a value.
                sQry = "Alter Table " & TableName & " Add " & FldName & " " & FieldType
                clsConnection.ExicuteNoneQuery(sQry, ConType, True)

            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

#Region "Sub For Net Print"
    ''' <summary>
    ''' Font used by Fill_Net_Print_Data's fallback. pdoc_PrintPage overwrites it with each row's
    ''' Font_Name as it draws, so after a page it holds the last row's font.
    ''' </summary>
    Public sFont_Name As String = "Courier New"
    Public blnIs_Ticket_Cutting_Line As Boolean = False
    ''' <summary>
    ''' When true, every copy goes on one tall page, each shifted down by iHeight. Net_Printing then
    ''' sets the page height to iHeight times iNo_Of_Copy, plus 2.
    ''' </summary>
    Public blnIsTwo_Copy_In_One_Page As Boolean = True
    Public iNo_Of_Copy As Integer = 1
    ''' <summary>
    ''' Vertical offset of the copy being drawn: 0 for the first copy, then iHeight times (copy
    ''' number minus 1). pdoc_PrintPage resets it at both the start and the end of each page.
    ''' </summary>
    Public iRepit_Print_Top As Integer = 0
    ''' <summary>
    ''' Cached layout rows, in a table named "Prt". The code looks it up as "prt", which works
    ''' because DataTableCollection name lookup ignores case when no two tables differ only by case.
    ''' </summary>
    Dim Pds As New DataSet
    ''' <summary>
    ''' Slip data for the ticket being printed. Only row 0 is read, by pdoc_PrintPage and
    ''' Add_fieldValue.
    ''' </summary>
    Public iDs_Net_Print As New DataSet
    Public iDs_Net_Print_UDF As New DataSet
    ''' <summary>
    ''' Format pattern for most weights. "#######" rounds to a whole number, so 1234.56 prints as
    ''' 1235; a zero weight formats to empty text, because "#" digits suppress zeros.
    ''' </summary>
    Public sFormat As String = "#######"
    Public iDecimal_Point As Integer = 0
    Private blnTicket_Print_Set_TopMost As Boolean = False
    Public blnIs_Manual_Weight_Indication As Boolean = False


    ''' <summary>
    ''' Loads the layout for the ticket type stored in the Net_Print_Ticket_Type setting. It takes
    ''' the visible rows in Sr_No order, which is also the order pdoc_PrintPage draws them, and
    ''' copies the page-wide values from the first row into module fields. If the layout is still
    ''' empty after the settings form closes, reading row 0 throws. The message box then shows and
    ''' the module fields keep their earlier values; Pds stays empty, so Net_Printing calls this
    ''' method again on its next ticket.
    ''' </summary>
    Public Sub Fill_Net_Print_Data()

        Try
            Dim itmp As Int16 = 0
            ' Val converts the stored setting text to a number for the Int16 variable.
            itmp = Val(GetSettingValues("Net_Print_Ticket_Type", Net_Print_Type.Ticket_2_Column))
            Pds.Tables.Clear()
            ' Only rows whose IsVisible equals TrueValue are loaded, so hidden fields are never
            ' drawn and do not count toward the row loop in pdoc_PrintPage.
            Pds = clsConnection.FillDataTable(" Select * From tblTicket_Net_Print_Setting Where IsVisible = " & TrueValue & " And Ticket_Type =" & Val(itmp) & " " & _
                                              "Order By Sr_No ", "Prt", Pds, 3, True)
            If Pds.Tables(0).Rows.Count = 0 Then
                ' Shown modally, so the query below runs only after the form is closed.
                FrmNetPrintSetting.ShowDialog()
                ' The layout the form has written is read again, for the ticket type it has saved.
                itmp = Val(GetSettingValues("Net_Print_Ticket_Type", Net_Print_Type.Ticket_2_Column))
                Pds.Tables.Clear()
                Pds = clsConnection.FillDataTable(" Select * From tblTicket_Net_Print_Setting Where IsVisible = " & TrueValue & " And Ticket_Type =" & Val(itmp) & " " & _
                                                  "Order By Sr_No ", "Prt", Pds, 3, True)
            End If
            ' Page-wide values come from row 0 alone; the values on the other rows in these
            ' columns are ignored.
            iTotal_Char = Val(Pds.Tables("prt").Rows(0).Item("Total_Char").ToString)
            Slip_Top = Val(Pds.Tables("prt").Rows(0).Item("Slip_Top").ToString)
            Slip_Left = Val(Pds.Tables("prt").Rows(0).Item("Slip_Left").ToString)
            ' Flags are mapped through FalseValue and TrueValue after a compare with 0, so a flag
            ' stored as 0 is off and any other stored value is on.
            bln_Draw_Box = IIf(Pds.Tables("prt").Rows(0).Item("Draw_Box") = 0, FalseValue, TrueValue)
            ' A blank flag (a column added to an older table without a value) reads as off.
            bln_Is_Preprinted = IIf(Pds.Tables("prt").Rows(0).Item("Is_Preprinted").ToString = "" OrElse Pds.Tables("prt").Rows(0).Item("Is_Preprinted") = 0, FalseValue, TrueValue)
            blnIsTwo_Copy_In_One_Page = IIf(Pds.Tables("prt").Rows(0).Item("IsTwo_Copy_In_One_Page").ToString = "" OrElse Pds.Tables("prt").Rows(0).Item("IsTwo_Copy_In_One_Page") = 0, FalseValue, TrueValue)

            ' A blank No_Of_Copy gives 0 through Val. The copy loop in pdoc_PrintPage needs more
            ' than 1 to draw extra copies.
            iNo_Of_Copy = Val(Pds.Tables("prt").Rows(0).Item("No_Of_Copy").ToString)
            blnIs_Ticket_Cutting_Line = IIf(Pds.Tables("prt").Rows(0).Item("Is_Ticket_Cutting_Line") = 0, FalseValue, TrueValue)

            ' A blank Is_Print_Entry_Date means print today's date.
            If Pds.Tables("prt").Rows(0).Item("Is_Print_Entry_Date").ToString = "" Then
                blnIs_Print_Entry_Date = True
            Else
                blnIs_Print_Entry_Date = IIf(Pds.Tables("prt").Rows(0).Item("Is_Print_Entry_Date") = 0, FalseValue, TrueValue)
            End If

            ' Height and width of one ticket in hundredths of an inch, the unit of PaperSize.
            ' Net_Printing multiplies the height by the copy count when copies share a page.
            iHeight = Val(Pds.Tables("prt").Rows(0).Item("Ticket_Height").ToString)

            iWidth = Val(Pds.Tables("prt").Rows(0).Item("Ticket_Width").ToString)

            blnIs_Logo_Active = IIf(Pds.Tables("prt").Rows(0).Item("Is_Logo_Active").ToString = "" OrElse Pds.Tables("prt").Rows(0).Item("Is_Logo_Active") = 0, FalseValue, TrueValue)
            ' The path is used as stored. pdoc_PrintPage checks that the file exists before every
            ' draw and silently skips a missing logo.
            sLogo_Path = Pds.Tables("prt").Rows(0).Item("Logo_Path").ToString

            iLogo_Top = Val(Pds.Tables("prt").Rows(0).Item("Logo_Top").ToString)
            iLogo_Left = Val(Pds.Tables("prt").Rows(0).Item("Logo_Left").ToString)

            iLogo_Width = Val(Pds.Tables("prt").Rows(0).Item("Logo_Width").ToString)
            iLogo_Height = Val(Pds.Tables("prt").Rows(0).Item("Logo_Height").ToString)
            blnTicket_Print_Set_TopMost = IIf(Pds.Tables("prt").Rows(0).Item("Ticket_Print_Set_TopMost") = 0, FalseValue, TrueValue)

            blnIs_Manual_Weight_Indication = IIf(Pds.Tables("prt").Rows(0).Item("Is_Manual_Weight_Indication") = 0, FalseValue, TrueValue)

            blnActive_Paper_Reverse_Feed = IIf(Pds.Tables("prt").Rows(0).Item("Active_Paper_Reverse_Feed") = 0, FalseValue, TrueValue)
            blnActive_Paper_Line_Feed = IIf(Pds.Tables("prt").Rows(0).Item("Active_Paper_Line_Feed") = 0, FalseValue, TrueValue)
            ' Val is applied to the cell object directly, with no ToString as the other fields
            ' use.
            iPaper_Reverse_Feed = Val(Pds.Tables("prt").Rows(0).Item("Paper_Reverse_Feed"))

            sFont_Name = Pds.Tables("prt").Rows(0).Item("Font_Name").ToString

            ' Only an empty name is replaced; a name that is not an installed font is passed
            ' through as it is.
            If sFont_Name = "" Then
                sFont_Name = "Courier New"
            End If

        Catch ex As Exception
            ' Any failure, including an empty layout, is reported only by a message box; no
            ' exception reaches the caller.
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilt on each Net_Printing call, and pdoc_PrintPage is attached to each new instance.
    ''' </summary>
    Dim pdoc As System.Drawing.Printing.PrintDocument = Nothing
    ''' <summary>
    ''' When the first flag is set and the second is clear, pdoc_PrintPage blanks fields according
    ''' to their Visible_On value and the ticket's Weighment_No and WeighType.
    ''' </summary>
    Public blnActive_Second_Weight_Print_in_Same_Paper_Dordarel As Boolean = False
    Public blnActive_Second_Weight_Print_in_Same_Paper_Dordarel_Full_Print As Boolean = False
    ''' <summary>
    ''' Prints one ticket. It loads the slip row (and UDF row) for iTicket_No, making sure the
    ''' layout is loaded, optionally sends a paper feed to the printer, sizes a PrintDocument, picks
    ''' a printer by weighment number, then either previews or prints directly according to the
    ''' ModVariable options. iInOut narrows the query only when blnActive_InOut_Entry_Facility is
    ''' on. A missing ticket ends the method with a message; any other failure is shown in a message
    ''' box.
    ''' </summary>
    Public Sub Net_Printing(ByVal iTicket_No As Integer, ByVal Navigate_Print As String, Optional ByVal iInOut As Integer = 0)

        Try

            ' This PrintDialog is never shown. It is used only to carry the document and its
            ' PrinterSettings.
            Dim ps As New PrintDialog
            pdoc = New System.Drawing.Printing.PrintDocument

            iDs_Net_Print.Tables.Clear()
            ' Joins the user table so that Add_fieldValue can print UsrName for the User_Name
            ' field. The left join keeps the ticket even when no matching user exists.
            iDs_Net_Print = clsConnection.FillDataTable("Select A.*, B.UsrName From View_Slip_ALL A Left Join  tblUser_Master B On (A.UserID = B.UsrCode) Where A.Ticket_No = " & Val(iTicket_No) & IIf(ModVariable.blnActive_InOut_Entry_Facility, " And A.InOut_Type_Code = " & iInOut, ""), "tblSlip", iDs_Net_Print, 3, True)
            ' The early exit leaves iDs_Net_Print empty. Nothing prints, and pdoc_PrintPage is
            ' never attached for this call.
            If iDs_Net_Print.Tables(0).Rows.Count = 0 Then
                iDs_Net_Print.Tables.Clear()
                MsgBox("This Ticket No Not Found, Please Check this,", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' UDF rows are loaded only while UDF fields are switched on. Otherwise
            ' iDs_Net_Print_UDF keeps whatever it held before, and Add_fieldValue does not read
            ' it.
            If blnActive_UDF_Field = True Then
                iDs_Net_Print_UDF.Tables.Clear()
                iDs_Net_Print_UDF = clsConnection.FillDataTable("Select * From View_UDF Where UDF_Ticket_No = " & Val(iTicket_No), "View_UDF", iDs_Net_Print_UDF, 3, True)
            End If

            ' The layout is loaded once and then kept in Pds. Later layout changes are picked up
            ' only after Pds is emptied; a load that found no layout is tried again.
            If Pds.Tables.Count = 0 OrElse Pds.Tables(0).Rows.Count = 0 Then
                Fill_Net_Print_Data()
            End If


            ' The feed goes out as raw text before the document is built. At this point ps has no
            ' document yet, so its PrinterSettings is a new object naming the system default
            ' printer, not the per-weighment printer chosen further down.
            If blnActive_Paper_Reverse_Feed = True Then
                ' Declared as Object, so PrinterName, Open, Print and Close are bound at run time.
                ' If Open returns False, the whole print is abandoned.
                Dim Ps1 As Object = New UsrRegister.LPrinter
                Ps1.PrinterName = ps.PrinterSettings.PrinterName
                If Ps1.Open("Test Page") = False Then
                    Exit Sub
                End If

                If iPaper_Reverse_Feed = 0 Then
                    iPaper_Reverse_Feed = 1
                End If

                ' Runs iPaper_Reverse_Feed + 1 times: the default of 2 sends the sequence three
                ' times, and a stored 0 (raised to 1) sends it twice. DoEvents lets the window
                ' repaint between sends.
                For i As Int16 = 0 To iPaper_Reverse_Feed
                    Ps1.Print(Chr(27) & "j" & ChrW(216) & Chr(0))
                    Application.DoEvents()
                Next i
                Ps1.Close()

            End If


            ' A custom PaperSize is assigned first because PaperSize allows Width and Height to be
            ' changed only when its Kind is Custom. The 100 by 200 are placeholders that are
            ' overwritten below.
            Dim cSize As New System.Drawing.Printing.PaperSize("Custom", 100, 200)

            ' Assigning the document makes ps.PrinterSettings refer to pdoc's own settings. That
            ' is why the printer name set further down reaches the document that prints.
            ps.Document = pdoc
            ps.Document.DefaultPageSettings.PaperSize = cSize

            If blnIsTwo_Copy_In_One_Page = True Then
                ' Room for every copy stacked on one page. For example, iHeight 550 with 3 copies
                ' gives 550 * 3 + 2 = 1652 hundredths of an inch.
                pdoc.DefaultPageSettings.PaperSize.Height = (iHeight * iNo_Of_Copy) + 2
            Else
                pdoc.DefaultPageSettings.PaperSize.Height = iHeight
            End If

            pdoc.DefaultPageSettings.PaperSize.Width = iWidth

            AddHandler pdoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf pdoc_PrintPage)
            Dim ppd As New clsCustomPrintPreviewDialog
            ppd.Document = pdoc
            ' The preview window is 50 units larger than the page in each direction.
            ppd.Width = iWidth + 50

            ppd.Height = Val(pdoc.DefaultPageSettings.PaperSize.Height) + 50

            ' Weighment_No decides the printer: 1 uses the first-weight printer and 2 the second,
            ' unless that name is "Default", in which case the document's current printer is kept.
            Dim tempWeygination As Integer = Val(iDs_Net_Print.Tables(0).Rows(0).Item("Weighment_No").ToString)

            If Val(tempWeygination) = 1 And ModVariable.sPrinter_Name_FirstWt <> "Default" Then
                ps.PrinterSettings.PrinterName = ModVariable.sPrinter_Name_FirstWt
            ElseIf tempWeygination = 2 And ModVariable.sPrinter_Name_SecondWt <> "Default" Then
                ps.PrinterSettings.PrinterName = ModVariable.sPrinter_Name_SecondWt
            End If
            ppd.ShowIcon = False

            With ppd
                .Text = "Print Preview" & " :     " & "P = Print, " & "     Esc/Alt+C = Close Print Preview"
            End With
            ' With slip prompting on, the user sees a preview. A TopMost preview is modal and is
            ' disposed once closed; otherwise it is modeless and this method returns while it is
            ' still open.
            If blnAskForSlipPrint = True Then
                If blnTicket_Print_Set_TopMost = True Then
                    ppd.TopMost = True
                    ppd.ShowDialog()
                    ppd.Dispose()
                Else
                    ppd.Show()
                End If

                ppd.BringToFront()
                ppd.Top = 20
                ' Centres the preview horizontally. For example, a 1366-pixel screen with iWidth
                ' 350 gives (1366 - 400) / 2 = 483.
                ppd.Left = (Val(Screen.PrimaryScreen.Bounds.Width) - Val(iWidth + 50)) / 2
            Else
                'Call to print without prompting.
                If blnAsk_To_User_For_Print_Another_Copy = True Then
                    pdoc.Print()
                    Wait(1000)
                    Do
                        If MsgBox("Print Another Copy ?.", vbYesNo) = vbYes Then
                            Wait(1000)
                            pdoc.Print()
                            Wait(1000)
                        Else
                            Exit Do
                        End If
                    Loop
                ElseIf blnAsk_To_User_For_Print_1st_2nd_Wt_Copy = True Then
                    ' Copy counts per weighment come from ModVariable. A Weighment_No other than 1
                    ' or 2 prints nothing in this branch.
                    If Val(tempWeygination) = 1 Then
                        For i As Integer = 1 To iFirst_Wt_Print_No_Of_Copy
                            pdoc.Print()
                            Wait(100)
                        Next i
                    ElseIf tempWeygination = 2 Then
                        For i As Integer = 1 To iSecond_Wt_Print_No_Of_Copy
                            pdoc.Print()
                            Wait(100)
                        Next i
                    End If
                ElseIf blnAsk_To_User_For_Enter_No_Of_Print_Copy = True Then
                    Dim iMynoOfCPoy As Integer = 0
                    ' Val turns the typed text into a number: "3" prints three times, while "12"
                    ' is over 9 and is reset to 1. Non-numeric text, 0 or a negative number gives
                    ' a loop that runs zero times, so nothing prints.
                    iMynoOfCPoy = Val(InputBox("Enter No Of Copies Value", "Enter No Of Copies", 1))
                    If iMynoOfCPoy > 9 Then
                        iMynoOfCPoy = 1
                    End If
                    For i As Integer = 1 To iMynoOfCPoy
                        pdoc.Print()
                        Wait(100)
                    Next i

                Else
                    pdoc.Print()
                End If
            End If
            ' Only the local references are dropped. A modeless preview still holds the document,
            ' and printing from it later raises pdoc_PrintPage against whatever Pds and
            ' iDs_Net_Print hold at that moment.
            ps = Nothing
            ppd = Nothing
            pdoc = Nothing


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Prints the given document through a new PrinterSettings that names a fixed printer and sets
    ''' PrintToFile, with the file name built from DocumentName. Both objects are declared as
    ''' Object, so their members are bound at run time; a print failure is shown in a message box.
    ''' </summary>
    Private Sub Print_PDF(pdoc As Printing.PrintDocument)
        Dim ps As Object = New PrintDialog
        Dim pset As Object = New System.Drawing.Printing.PrinterSettings
        ps.Document = pdoc
        ps.Document.DocumentName = "Your filename here"
        pset.PrinterName = "Bullzip PDF Printer"
        pset.PrintToFile = True
        pset.PrintFileName = "C:\\" + ps.Document.DocumentName + ".pdf"
        ps.Document.OriginAtMargins = True
        pset.DefaultPageSettings.Margins.Left = 2
        ' Replaces the document's printer settings as a whole, so any printer chosen earlier for
        ' pdoc no longer applies.
        pdoc.PrinterSettings = DirectCast(pset, Drawing.Printing.PrinterSettings)
        Try
            pdoc.Print()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the entire ticket on a single page; HasMorePages is never set. Each pass of the Do
    ''' loop draws every layout row once, shifted down by iRepit_Print_Top. When copies share a page
    ''' and iNo_Of_Copy is over 1, the pass repeats until the last copy has been drawn. Row text
    ''' comes from Field_Text, from company data, or from Add_fieldValue, depending on Field_Name.
    ''' Any exception stops drawing and shows a message box.
    ''' </summary>
    Private Sub pdoc_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Becomes true when the pass for the final copy is prepared. The check after that pass
            ' then leaves the loop.
            Dim blnActive_2nd_Print_Half As Boolean = False
            Dim g As Graphics = e.Graphics
            ' Mono's libgdiplus places text on a printer page in points, not in the 1/100 inch the
            ' layout (and its lines, boxes and logo) are in, and clips it to a wrongly sized box: there
            ' the text is scaled to 1/100 inch and drawn unclipped (Windows and the preview need neither).
            Dim blnMono_Printer As Boolean = Environment.OSVersion.Platform = PlatformID.Unix AndAlso Not CType(sender, System.Drawing.Printing.PrintDocument).PrintController.IsPreview
            ' Dash-dot pen shared by the separator lines and the cutting line between copies.
            Dim Dash_Pen As New Pen(Color.Black) With {.DashStyle = Drawing2D.DashStyle.DashDot, _
                                                       .DashCap = Drawing2D.DashCap.Round}
            Dim Font1 As Font = New Font(sFont_Name, 10)
            Dim FontHeight As Single = Font1.GetHeight

            Dim iHeading_Size As Integer
            Dim iValue_Size As Integer
            Dim iTmpTop As Integer
            Dim iTmpLeft As Integer
            Dim iTmp_Field_Width As Integer
            Dim iTmp_FIeld_Height As Integer
            Dim iFont_Size As Integer
            Dim bln_IsBold As Boolean
            Dim sText As String = ""
            Dim sField_Name As String = ""
            Dim sField_Value As String = ""
            Dim iNo_Of_Print_Times As Integer = 1
            Dim iVisible_On As Integer = 0


            ' Each page starts with the first copy at offset 0, whatever a previous page left
            ' behind.
            iRepit_Print_Top = 0

            ' Weighment_No is matched against each row's Visible_On, and WeighType decides whether
            ' gross or tare fields are blanked (see the visibility block below).
            Dim iTmpWeyghNo As Integer = Val(iDs_Net_Print.Tables(0).Rows(0).Item("Weighment_No").ToString)

            Dim iTmpWeightType As Integer = Val(iDs_Net_Print.Tables(0).Rows(0).Item("WeighType").ToString)

            Dim b As System.Drawing.RectangleF
            Dim pen As Pen
            Dim format As StringFormat

            Do

                b = New RectangleF(Slip_Left, 4, iWidth - Slip_Left, iHeight - Slip_Top)
                pen = New Pen(Color.Black)
                format = New StringFormat
                If blnMono_Printer Then format.FormatFlags = StringFormatFlags.NoClip
                ' Centre is only the starting alignment for each pass. A row whose Text_Align is
                ' not 0, 1 or 2 keeps the alignment the previous row set.
                format.Alignment = StringAlignment.Center

                ' The box and logo for the first copy are drawn here; those for later copies are
                ' drawn where the copy offset is advanced.
                If iNo_Of_Print_Times = 1 Then
                    If bln_Draw_Box = True Then
                        g.DrawRectangle(pen, Slip_Left, 4, iWidth - Slip_Left - 5, iHeight - Slip_Top - 5)
                    End If


                    ' No logo is drawn on pre-printed layouts. The image is loaded from disk and
                    ' disposed on every draw, so a changed file is picked up on the next page.
                    If blnIs_Logo_Active = True And bln_Is_Preprinted = False Then
                        If System.IO.File.Exists(sLogo_Path) Then
                            Dim img As Image = Image.FromFile(sLogo_Path)
                            g.DrawImage(img, iLogo_Left, iLogo_Top, iLogo_Width, iLogo_Height)
                            img.Dispose()
                        End If
                    End If
                End If

                Dim sTmpText As String = ""

                ' Rows are drawn in Sr_No order, as Fill_Net_Print_Data loaded them.
                For i As Int16 = 0 To Pds.Tables("prt").Rows.Count - 1

                    iTmpTop = Val(Pds.Tables("prt").Rows(i).Item("iTop").ToString)
                    ' Slip_Left is added to the left edge here, while Slip_Top is added to the top
                    ' only when the rectangle or line is built.
                    iTmpLeft = Val(Pds.Tables("prt").Rows(i).Item("iLeft").ToString) + Slip_Left
                    iTmp_Field_Width = Val(Pds.Tables("prt").Rows(i).Item("Field_Width").ToString)
                    iTmp_FIeld_Height = Val(Pds.Tables("prt").Rows(i).Item("Field_Height").ToString)
                    iHeading_Size = Val(Val(Pds.Tables("prt").Rows(i).Item("Heading_Size").ToString))
                    iValue_Size = Val(Val(Pds.Tables("prt").Rows(i).Item("Value_Size").ToString))
                    ' The module-level font name is replaced by each row's font, so every row is
                    ' drawn in its own font.
                    sFont_Name = Pds.Tables("prt").Rows(i).Item("Font_Name").ToString
                    iFont_Size = Val(Pds.Tables("prt").Rows(i).Item("Font_Size").ToString)
                    bln_IsBold = IIf(Pds.Tables("prt").Rows(i).Item("IsBold") = 0, FalseValue, TrueValue)

                    ' 0 shows the row on every weighment, 1 only on the first and 2 only on the
                    ' second. This applies only while the visibility flags tested below are
                    ' active.
                    iVisible_On = Val(Pds.Tables("prt").Rows(i).Item("Visible_On").ToString)
                    sField_Value = Pds.Tables("prt").Rows(i).Item("Field_Text").ToString
                    sField_Name = Pds.Tables("prt").Rows(i).Item("Field_Name").ToString
                    sText = ""

                    ' Field_Name picks how the text is built. Names that no branch lists fall
                    ' through to the final Else, which prints a caption followed by the value
                    ' Add_fieldValue finds for the name.
                    If sField_Name = "Company_Name" Then
                        sText = clsComp.pCompNm

                    ElseIf sField_Name = "Duplicate_Print" Then
                        sText = ""
                        If bln_Print_Duplicate_Lable_On_Re_Printing = True Then
                            ' The duplicate label is filled in only when reprint labelling is
                            ' enabled; otherwise the row prints empty.
                            sText = Get_Print_No_Of_Copy(Val(iDs_Net_Print.Tables(0).Rows(0).Item("Ticket_No").ToString))
                        End If

                    ElseIf sField_Name = "Company_Address" Then
                        sText = clsComp.pCompAdd & "," & clsComp.pCompAdd2

                    ElseIf sField_Name = "Weight_Seprater_Line" Or sField_Name = "Heading_Seprater_Line" Or sField_Name = "Signature_Seprater_Line" Then
                        ' Separator rows produce dashed text here, but further down they are drawn
                        ' as a line, not as this text, unless their name has been cleared.
                        sText = Get_Repeat_String("- ", (iTotal_Char / 2) + 1)

                    ElseIf sField_Name = "Operator_sign" Then
                        sText = sField_Value

                    ElseIf sField_Name = "Footer_Detail" Or sField_Name = "Extra1" Or sField_Name = "Extra2" Or sField_Name = "Extra3" Or sField_Name = "Extra4" Then
                        sText = sField_Value

                    ElseIf sField_Name = "Print_Date" Then
                        If bln_Is_Preprinted = True Then
                            ' Pre-printed layouts print the value without a caption. Mid keeps the
                            ' first 10 characters, which is the whole of the dd/MM/yyyy text
                            ' Add_fieldValue builds for today's date.
                            sText = Mid(Add_fieldValue(sField_Name).ToString, 1, 10)
                        Else
                            sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, 10)
                        End If

                    ElseIf sField_Name = "Gross_Date" Or sField_Name = "Tare_Date" Then
                        ' The caption is padded toward 11 characters before the colon. A
                        ' 10-character caption gets one space, and one of 11 or more gets none.
                        ' The padding counts the full caption even after Mid cuts it to
                        ' iHeading_Size.
                        Dim iSpace As Long = 11 - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        If bln_Is_Preprinted = True Then
                            sText = Mid(Add_fieldValue(sField_Name).ToString, 1, 10)
                        Else
                            sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, 10)
                        End If

                        iSpace = 0

                    ElseIf sField_Name = "Print_Time" Or sField_Name = "Gross_Time" Or sField_Name = "Tare_Time" Then
                        ' Times are cut to 15 characters. The current-time text from
                        ' Add_fieldValue is 11 characters, so it passes through whole.
                        sText = Mid(Add_fieldValue(sField_Name).ToString, 1, 15)

                    ElseIf sField_Name = "PaymentMode" Then
                        If bln_Is_Preprinted = True Then
                            sText = Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)
                        Else
                            ' A blank Field_Text drops both the caption and the colon, leaving
                            ' only the value cut to iValue_Size.
                            sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)
                        End If

                    ElseIf sField_Name = "User_Name" Then
                        If bln_Is_Preprinted = True Then
                            sText = Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)
                        Else
                            sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)
                        End If

                    ElseIf sField_Name = "Gr_Kg" Or sField_Name = "Tr_Kg" Or sField_Name = "Nt_Kg" Or sField_Name = "Deduction_Kg" Or sField_Name = "Final_Kg" Then
                        ' These rows print only their Field_Text; no ticket data is looked up for
                        ' them.
                        sText = sField_Value

                    ElseIf sField_Name = "Net_Wt" Or sField_Name = "Deduction_Wt" Or sField_Name = "Final_Wt" Then
                        ' These rows print only a caption padded to 10 characters and a colon. The
                        ' weight itself comes from rows such as Net_Weight, handled in the branch
                        ' for formatted values.
                        Dim iSpace As Long = 10 - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":")
                        iSpace = 0

                    ElseIf sField_Name = "Tare_Wt" Then
                        ' When manual indication is on and the ticket's AutoManual is 1, " * " is
                        ' added to the caption before padding. "Tare" becomes "Tare * " (7
                        ' characters), and 3 spaces then lead to the colon.
                        If blnIs_Manual_Weight_Indication = True Then
                            If Val(iDs_Net_Print.Tables(0).Rows(0).Item("AutoManual").ToString) = 1 Then
                                sField_Value = sField_Value & " * "
                            End If
                        End If

                        Dim iSpace As Long = 10 - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":")
                        iSpace = 0

                    ElseIf sField_Name = "Gross_Wt" Then
                        If blnIs_Manual_Weight_Indication = True Then
                            If Val(iDs_Net_Print.Tables(0).Rows(0).Item("AutoManual_Gross").ToString) = 1 Then
                                sField_Value = sField_Value & " * "
                            End If
                        End If

                        Dim iSpace As Long = 10 - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":")
                        iSpace = 0

                    ElseIf sField_Name = "Ticket_No" Then
                        ' Pads the caption to iHeading_Size. For example, "Ticket No" (9
                        ' characters) with iHeading_Size 12 gets 3 spaces, then ":" and the ticket
                        ' number cut to iValue_Size.
                        Dim iSpace As Long = iHeading_Size - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        If bln_Is_Preprinted = True Then
                            sText = Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)
                        Else
                            sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":") & Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)
                        End If
                        iSpace = 0

                    ElseIf sField_Name = "Gross_Weight" Or sField_Name = "Tare_Weight" Or sField_Name = "Net_Weight" Or sField_Name = "Deduction_Weight" Or sField_Name = "Final_Weight" _
                        Or sField_Name = "Price" Or sField_Name = "Amount" Or sField_Name = "Supplier_Wt" Or sField_Name = "Supplier_Wt_Diffrence" Then
                        ' These numbers print with no caption: just the value that Add_fieldValue
                        ' formatted, cut to iValue_Size.
                        sText = Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)

                    ElseIf sField_Name = "Bardan_Qty" Or sField_Name = "Bardan_Wt" Then
                        ' Caption and value are joined directly, with no colon or padding between
                        ' them.
                        sText = sField_Value & Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)

                    ElseIf sField_Name = "Rain_Leaf" Or sField_Name = "Red_Leaf" Or sField_Name = "Long_Leaf" Or sField_Name = "Add_Charges" Then
                        sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)

                    ElseIf sField_Name = "SFT_L" Or sField_Name = "SFT_B" Or sField_Name = "SFT_H" Or sField_Name = "SFT_LBH" Then
                        sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)

                    ElseIf sField_Name = "Carton_Wt" Then
                        sText = IIf(sField_Value = "", "", sField_Value & ":") & Mid(Add_fieldValue(sField_Name).ToString, 1, iValue_Size)
                    Else
                        ' Generic row: an optional padded caption and colon, then the value
                        ' Add_fieldValue finds by Field_Name. This includes UDF columns when UDF
                        ' fields are on.
                        Dim iSpace As Long = iHeading_Size - Len(sField_Value)
                        If iSpace <= 0 Then
                            iSpace = 0
                        End If
                        If bln_Is_Preprinted = True Then
                            sText = Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)
                        Else
                            sText = IIf(sField_Value = "", "", Mid(sField_Value, 1, iHeading_Size) & Space(iSpace) & ":") & Mid(Add_fieldValue(Pds.Tables("prt").Rows(i).Item("Field_Name").ToString), 1, iValue_Size)
                        End If
                        iSpace = 0
                    End If

                    ' IIf returns an Object, so Val turns it back into the numeric style: 1 for
                    ' Bold, 0 for Regular.
                    Dim fonstStyle As Drawing.FontStyle = Val(IIf(bln_IsBold = True, Drawing.FontStyle.Bold, Drawing.FontStyle.Regular))


                    ' Maps the Text_Align enum onto StringFormat: Left (0) to Near, Right (1) to
                    ' Far, Center (2) to Center.
                    If Val(Pds.Tables("prt").Rows(i).Item("Text_Align").ToString) = Text_Align.Left Then
                        format.Alignment = StringAlignment.Near

                    ElseIf Val(Pds.Tables("prt").Rows(i).Item("Text_Align").ToString) = Text_Align.Right Then
                        format.Alignment = StringAlignment.Far

                    ElseIf Val(Pds.Tables("prt").Rows(i).Item("Text_Align").ToString) = Text_Align.Center Then
                        format.Alignment = StringAlignment.Center
                    End If


                    ' Filtering by weighment applies only when the first flag is on and the
                    ' full-print flag is off. Rows with Visible_On 0 are never filtered.
                    If blnActive_Second_Weight_Print_in_Same_Paper_Dordarel And blnActive_Second_Weight_Print_in_Same_Paper_Dordarel_Full_Print = False Then

                        If iVisible_On <> 0 Then
                            If sField_Name = "Gross_Weight" Or sField_Name = "Gross_Wt" Or sField_Name = "Gr_Kg" Or sField_Name = "Gross_Date" Or sField_Name = "Gross_Time" Then
                                ' Gross fields are blanked on a WeighType 2 ticket, and also
                                ' whenever their text is exactly "0".
                                If iTmpWeightType = 2 Or sText = "0" Then
                                    sText = ""

                                End If

                            ElseIf sField_Name = "Tare_Weight" Or sField_Name = "Tare_Wt" Or sField_Name = "Tr_Kg" Or sField_Name = "Tare_Date" Or sField_Name = "Tare_Time" Then
                                ' Tare fields are blanked on a WeighType 1 ticket, and also
                                ' whenever their text is exactly "0".
                                If iTmpWeightType = 1 Or sText = "0" Then
                                    sText = ""
                                End If
                            ElseIf sField_Name = "Weight_Seprater_Line" Or sField_Name = "Heading_Seprater_Line" Or sField_Name = "Signature_Seprater_Line" Then
                                ' For separator rows the name is cleared instead of the text,
                                ' which keeps the row out of the line-drawing branch below.
                                If Val(iDs_Net_Print.Tables(0).Rows(0).Item("Weighment_No").ToString) <> iVisible_On Then
                                    sField_Name = ""
                                End If
                            Else
                                ' Any other row tagged for the other weighment prints empty text.
                                ' For example, a Visible_On 2 row on a Weighment_No 1 ticket
                                ' leaves its area blank.
                                If Val(iDs_Net_Print.Tables(0).Rows(0).Item("Weighment_No").ToString) <> iVisible_On Then
                                    sText = ""
                                End If
                            End If
                        End If
                    End If

                    If sField_Name = "Weight_Seprater_Line" Or sField_Name = "Heading_Seprater_Line" Or sField_Name = "Signature_Seprater_Line" Then
                        If blnIsTwo_Copy_In_One_Page = True Then
                            ' The line sits 5 units above the row's top and runs symmetrically.
                            ' With iTmpLeft 15 and iWidth 400 it spans x = 15 to 385.
                            g.DrawLine(Dash_Pen, New Point(iTmpLeft, (iRepit_Print_Top + iTmpTop) + Slip_Top - 5), New Point(iWidth - iTmpLeft, (iRepit_Print_Top + iTmpTop) + Slip_Top - 5))
                        Else
                            g.DrawLine(Dash_Pen, New Point(iTmpLeft, (iTmpTop) + Slip_Top - 5), New Point(iWidth - iTmpLeft, (iTmpTop) + Slip_Top - 5))
                        End If

                    Else

                        If blnIsTwo_Copy_In_One_Page = True Then
                            ' Only the two-in-one-page layout adds the copy offset; single-copy
                            ' pages always use offset 0.
                            b = New RectangleF(iTmpLeft, iRepit_Print_Top + iTmpTop + Slip_Top, iTmp_Field_Width, iTmp_FIeld_Height)
                        Else
                            b = New RectangleF(iTmpLeft, iTmpTop + Slip_Top, iTmp_Field_Width, iTmp_FIeld_Height)
                        End If

                        If blnMono_Printer Then g.ScaleTransform(0.72F, 0.72F)
                        g.DrawString(sText, New Font(sFont_Name, iFont_Size, fonstStyle), New SolidBrush(Color.Black), b, format)
                        If blnMono_Printer Then g.ResetTransform()
                    End If

                    iHeading_Size = 0
                    iValue_Size = 0
                    iTmpTop = 0
                    iTmpLeft = 0
                    iTmp_Field_Width = 0
                    iTmp_FIeld_Height = 0
                    iFont_Size = 0

                Next i

                ' Repeats the row pass for the next copy only when copies share the page and more
                ' than one is wanted. Otherwise the first pass is the last.
                If blnIsTwo_Copy_In_One_Page = True And iNo_Of_Copy > 1 And blnActive_2nd_Print_Half = False Then


                    If iNo_Of_Print_Times <> iNo_Of_Copy Then


                        ' Only the left edge taken here is used below, as the left end of the
                        ' cutting line. The right end mirrors it at iWidth minus that edge.
                        iTmpTop = Val(Pds.Tables("prt").Rows(0).Item("iTop").ToString)
                        iTmpLeft = Val(Pds.Tables("prt").Rows(0).Item("iLeft").ToString) + Slip_Left
                        iTmp_Field_Width = Val(Pds.Tables("prt").Rows(0).Item("Field_Width").ToString)
                        iTmp_FIeld_Height = Val(Pds.Tables("prt").Rows(0).Item("Field_Height").ToString)
                        iHeading_Size = Val(Val(Pds.Tables("prt").Rows(0).Item("Heading_Size").ToString))
                        iValue_Size = Val(Val(Pds.Tables("prt").Rows(0).Item("Value_Size").ToString))
                        iFont_Size = Val(Pds.Tables("prt").Rows(0).Item("Font_Size").ToString)
                        bln_IsBold = IIf(Pds.Tables("prt").Rows(0).Item("IsBold") = 0, FalseValue, TrueValue)


                        iNo_Of_Print_Times = iNo_Of_Print_Times + 1

                        ' Copy 2 starts at iHeight and copy 3 at 2 * iHeight. With iHeight 550
                        ' those offsets are 550 and 1100, which fit inside the 1652-unit page
                        ' Net_Printing set for 3 copies.
                        iRepit_Print_Top = iHeight * (iNo_Of_Print_Times - 1)

                        ' Once the counter reaches iNo_Of_Copy, this pass is the last. After its
                        ' rows are drawn, the loop exits through the outer Else.
                        If iNo_Of_Print_Times >= iNo_Of_Copy Then
                            blnActive_2nd_Print_Half = True
                        End If

                        If bln_Draw_Box = True Then
                            ' Later copies get their box at the copy offset plus Slip_Top.
                            g.DrawRectangle(pen, Slip_Left, iRepit_Print_Top + Slip_Top, iWidth - Slip_Left - 5, iHeight - Slip_Top - 5)
                        End If

                        If blnIs_Ticket_Cutting_Line = True Then
                            ' The cutting line is drawn 5 units above the new copy's top,
                            ' separating it from the copy above.
                            g.DrawLine(Dash_Pen, New Point(iTmpLeft, iRepit_Print_Top + Slip_Top - 5), New Point(iWidth - iTmpLeft, iRepit_Print_Top + Slip_Top - 5))
                        End If

                        If blnIs_Logo_Active = True And bln_Is_Preprinted = False Then
                            If System.IO.File.Exists(sLogo_Path) Then
                                Dim img As Image = Image.FromFile(sLogo_Path)
                                ' The logo for later copies is shifted by both the copy offset and
                                ' Slip_Top.
                                g.DrawImage(img, iLogo_Left, iRepit_Print_Top + iLogo_Top + Slip_Top, iLogo_Width, iLogo_Height)
                                img.Dispose()
                            End If
                        End If


                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

            iHeading_Size = 0
            iValue_Size = 0
            iTmpTop = 0
            iTmpLeft = 0
            iTmp_Field_Width = 0
            iTmp_FIeld_Height = 0
            iFont_Size = 0
            iNo_Of_Print_Times = 0
            ' Cleared so that code reading this public field after the page sees 0.
            iRepit_Print_Top = 0
            b = Nothing
            Dash_Pen = Nothing
            FontHeight = Nothing
            Font1 = Nothing
            pen = Nothing
            format = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Returns its argument unchanged.
    ''' </summary>
    Public Function Get_Field_Text(ByVal sNm As String) As String

        Dim Seprater As String = ""

        Seprater = sNm

        Return Seprater

    End Function

    ''' <summary>
    ''' Concatenates sStr iNo_Of_Reapeat times; a count of 0 or less gives an empty string. A count
    ''' above the Int16 range fails on the conversion before the loop; the message box shows and the
    ''' empty string is returned.
    ''' </summary>
    Private Function Get_Repeat_String(ByVal sStr As String, ByVal iNo_Of_Reapeat As Integer) As String
        Dim sTxt As String = ""
        Try

            Dim j As Int16 = iNo_Of_Reapeat
            For i As Int16 = 1 To j
                sTxt = sTxt & sStr
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try

        Return sTxt

    End Function
    ''' <summary>
    ''' Maps a layout field name to the matching column of the ticket row in iDs_Net_Print,
    ''' formatting weights and amounts. A name no branch lists is looked up among the UDF columns,
    ''' after removing any "btn" from it. On any exception it shows a message box and returns an
    ''' empty string, because sValue has not yet been set.
    ''' </summary>
    Function Add_fieldValue(ByVal sNm As String) As String

        Dim sValue As String = ""
        Try


            Dim Seprater As String = ""

            If sNm = "Ticket_No" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Ticket_No").ToString

            ElseIf sNm = "Supplier_Name" Then
                ' A slip view without a Supplier_Name column raises an error that is swallowed
                ' here, so the field prints empty rather than stopping the ticket.
                Try
                    Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Supplier_Name").ToString
                Catch ex As Exception
                End Try
            ElseIf sNm = "Print_Date" Then
                If blnIs_Print_Entry_Date = True Then
                    ' The flag chooses today's date in dd/MM/yyyy or the stored EntryDate text.
                    ' pdoc_PrintPage keeps only the first 10 characters of either.
                    Seprater = Format(Now.Date, "dd/MM/yyyy")
                Else
                    Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("EntryDate").ToString
                End If

            ElseIf sNm = "Party_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Party_Name").ToString

            ElseIf sNm = "Vehicle_No" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Vehicle_No").ToString

            ElseIf sNm = "Item_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Item_Name").ToString

            ElseIf sNm = "Field01_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field01_Name").ToString

            ElseIf sNm = "Field02_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field02_Name").ToString

            ElseIf sNm = "Field03_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field03_Name").ToString

            ElseIf sNm = "Field04_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field04_Name").ToString

            ElseIf sNm = "Field05_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field05_Name").ToString

            ElseIf sNm = "Field06_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Field06_Name").ToString

            ElseIf sNm = "Supplier_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Supplier_Name").ToString

            ElseIf sNm = "PCS" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Pcs").ToString

            ElseIf sNm = "Gross_Date" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("GrossDate").ToString

            ElseIf sNm = "Tare_Date" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("TareDate").ToString

            ElseIf sNm = "Gross_Weight" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("GrossWt").ToString
                ' CDbl needs numeric text. A blank GrossWt throws here, so the message box shows
                ' and the field prints empty. The three weights here have no blank check, unlike
                ' the deduction and supplier values below.
                Seprater = Format(CDbl(Seprater), sFormat)

            ElseIf sNm = "Tare_Weight" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("TareWt").ToString
                Seprater = Format(CDbl(Seprater), sFormat)

            ElseIf sNm = "Net_Weight" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("NetWt").ToString
                Seprater = Format(CDbl(Seprater), sFormat)


            ElseIf sNm = "Deduction_Per" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Deduction_Per").ToString

            ElseIf sNm = "Bardan_Qty" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Bardan_Qty").ToString

            ElseIf sNm = "Bardan_Wt" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Bardan_Wt").ToString
                If Seprater.Trim <> "" Then
                    ' Blank values print as "0": the Integer 0 is converted to the String result.
                    Seprater = Format(CDbl(Seprater), sDed_Wt_Format)
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Deduction_Weight" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Deduction_wt").ToString
                If Seprater.Trim <> "" Then
                    Seprater = Format(CDbl(Seprater), sDed_Wt_Format)
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Final_Weight" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Final_Weight_After_Deduction").ToString
                If Seprater.Trim <> "" Then
                    Seprater = Format(CDbl(Seprater), sDed_Wt_Format)
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Supplier_Wt" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Supplier_Wt").ToString
                If Seprater.Trim <> "" Then
                    Seprater = Format(CDbl(Seprater), sFormat)
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Supplier_Wt_Diffrence" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Supplier_Wt_Diffrent").ToString
                If Seprater.Trim <> "" Then
                    Seprater = Format(CDbl(Seprater), sFormat)
                Else
                    Seprater = 0
                End If


            ElseIf sNm = "Price" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Price").ToString
                If Seprater.Trim <> "" Then
                    Seprater = Format(CDbl(Seprater), "")
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Amount" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Amount").ToString
                If Seprater.Trim <> "" Then
                    ' Converts through Double and back to text with no pattern, so "1250.50"
                    ' prints as "1250.5".
                    Seprater = CDbl(Seprater)
                Else
                    Seprater = 0
                End If

            ElseIf sNm = "Rain_Leaf" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Rain_Leaf").ToString

            ElseIf sNm = "Red_Leaf" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Red_Leaf").ToString

            ElseIf sNm = "Long_Leaf" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Long_Leaf").ToString

            ElseIf sNm = "Add_Charges" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Add_Charges").ToString

            ElseIf sNm = "SFT_L" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("SFT_L").ToString

            ElseIf sNm = "SFT_B" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("SFT_B").ToString

            ElseIf sNm = "SFT_H" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("SFT_H").ToString

            ElseIf sNm = "SFT_LBH" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("SFT_LBH").ToString

            ElseIf sNm = "Carton_Wt" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Carton_Wt").ToString

            ElseIf sNm = "Charges" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Charges").ToString

            ElseIf sNm = "PaymentMode" Then
                ' Only a stored "0" prints Cash. Any other value, blank included, prints Credit/On
                ' Ac.
                Seprater = IIf(iDs_Net_Print.Tables(0).Rows(0).Item("PaymentMode").ToString = "0", "Cash", "Credit/On Ac")

            ElseIf sNm = "Print_Time" Then
                ' Current time on a 12-hour clock with AM/PM: 11 characters.
                Seprater = Format(Now, "hh:mm:ss tt")

            ElseIf sNm = "Gross_Time" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("GrossTime").ToString

            ElseIf sNm = "Tare_Time" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("TareTime").ToString

            ElseIf sNm = "User_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("UsrName").ToString

            ElseIf sNm = "Footer_Detail" Then
                ' Always empty here. pdoc_PrintPage prints Footer_Detail from Field_Text and does
                ' not call this method for it.
                Seprater = ""

            ElseIf sNm = "InOut_Type" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("InOut_Type").ToString

            ElseIf sNm = "Batch_Name" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Batch_Name").ToString


            ElseIf sNm = "Batch_No" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Batch_No").ToString

            ElseIf sNm = "Reel_No" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Reel_No").ToString

            ElseIf sNm = "Daily_Ref_Ticket_No" Then
                Seprater = iDs_Net_Print.Tables(0).Rows(0).Item("Daily_Ref_Ticket_No").ToString

            Else
                ' Checks every UDF row and column; if several match, the last one checked wins.
                ' With UDF fields off, or no matching column, the result stays empty.
                If blnActive_UDF_Field = True Then
                    If iDs_Net_Print_UDF.Tables(0).Rows.Count > 0 Then
                        For i As Integer = 0 To iDs_Net_Print_UDF.Tables(0).Rows.Count - 1
                            For j As Integer = 0 To iDs_Net_Print_UDF.Tables(0).Columns.Count - 1
                                ' "btn" is removed from the field name before comparing, so a
                                ' layout field named btnColour matches a UDF column named Colour.
                                If sNm.Replace("btn", "") = iDs_Net_Print_UDF.Tables(0).Columns(j).ToString Then
                                    Seprater = iDs_Net_Print_UDF.Tables(0).Rows(i).Item(j).ToString
                                End If
                            Next j
                        Next i
                    End If
                End If

            End If

            sValue = Seprater


        Catch ex As Exception
            MsgBox(ex.Message)

            ' Jumps out of the Catch to the shared return, returning the empty sValue.
            GoTo RtLine
        Finally
        End Try
RtLine:

        Return sValue

    End Function

#End Region

#Region "Sub For Net Print Setting"



    Public Enum Printing_Type
        Cr85_Printing
        DRAFT_Printing
        CCTV_IMAGE_Printing
        Net_Printing
        Frx_Printing
        Dotmatrix_DOS_Printing
    End Enum

    ''' <summary>
    ''' Values stored in Text_Align: 0 Left, 1 Right, 2 Center. pdoc_PrintPage maps them to
    ''' StringAlignment.
    ''' </summary>
    Public Enum Text_Align
        Left
        Right
        Center
    End Enum


    ''' <summary>
    ''' Values stored in Visible_On: 0 prints on both weighments and is the default
    ''' Create_Print_Table writes. 1 and 2 are compared with the ticket's Weighment_No.
    ''' </summary>
    Public Enum Visible_On
        Both
        First
        Second
    End Enum

#End Region

End Module
End Namespace
