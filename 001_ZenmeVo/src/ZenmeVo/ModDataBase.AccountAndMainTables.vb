' Builds the accounting and main-database schema on demand and seeds it with default rows. A
' database-type flag picks one of three DDL dialects: 0 takes SQL Server-style text (IDENTITY,
' nvarchar, Bit), 1 takes Access-style text (AUTOINCREMENT, Text, YesNo, Memo) and 2 takes
' Oracle-style text (NUMBER, nVarchar2, sequences). Each table is guarded by CheckTableName, so
' repeated runs only create what is absent, and existing tables are patched column by column
' through CheckField. Statements go through clsConnection with an index argument: 3 for the
' account, GST and help tables, 2 for the company and menu tables. Insert_Account_Default_Year
' writes to tblYear_Master, so Create_Company_Account_Table has to run before it.
Imports System.Data.SqlClient
Imports UsrRegister
Imports UsrRegister.LogText
Imports Microsoft.Win32
Imports System.Data.OleDb

Namespace ZenmeVo
Partial Module ModDataBase

#Region "Weighing Module Default Company Data Base Table Create "

    ''' <summary>
    ''' Creates the bank, year, opening-balance, voucher, GST invoice and account report tables when
    ''' absent. Everything sits in one Try, so an exception from any statement skips every table
    ''' after it and is only logged. A rerun carries on from there, because finished tables pass the
    ''' existence check.
    ''' </summary>
    Public Sub Create_Company_Account_Table()
        Try
            ' The existence check is repeated inside each branch, so a table is created once per
            ' database however often this runs.
            If clsComp.pDataBase_Type = 0 Then
                'Account Bank Master Data
                If Not CheckTableName("tblBank_Master", 3) Then
                    ' Bank_Code is the primary key but is not generated, so callers must supply a
                    ' distinct value. Because it defaults to 0, two inserts that omit it collide
                    ' on key 0. Text columns default to '' rather than NULL.
                    sQry = " Create Table tblBank_Master" & _
                        " (Bank_Name nvarchar(50) Default('')," & _
                        " Bank_Code_No nvarchar(50) Default('')," & _
                        " Bank_Add1 nvarchar(50) Default('')," & _
                        "  Bank_Add2 nvarchar(50) Default('')," & _
                        " Bank_City nvarchar(50) Default('')," & _
                        "  Bank_Phone nvarchar(15) Default('')," & _
                        " Bank_Website nvarchar(30) Default('')," & _
                        " Bank_Email nvarchar(30) Default('')," & _
                        " Bank_Mobile nvarchar(15) Default('')," & _
                        "  Account_No nvarchar(50) Default('')," & _
                        " Bank_Code int Not Null Default(0)," & _
                        " Bank_Branch nvarchar(50) Default('')," & _
                        "  CoCode int Not Null Default(0)," & _
                        " YearID int Not Null Default(0)," & _
                        " UserID int , EntryDate DateTime ,UpdateDate DateTime," & _
                        " primary key (Bank_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Account Bank Master Data
                If Not CheckTableName("tblBank_Master", 3) Then
                    ' The Access variant keeps the same columns but declares no defaults, so
                    ' omitted text and numeric fields are stored as NULL here, unlike the SQL
                    ' Server branch. Bank_Website and Bank_Email are 50 characters wide here,
                    ' against 30 in the SQL Server table.
                    sQry = " Create Table tblBank_Master" & _
                        " (Bank_Name Text(50), Bank_Code_No Text(50), Bank_Add1 Text(50), " & _
                        " Bank_Add2 Text(50), Bank_City Text(50), Bank_Phone Text(15)," & _
                        " Bank_Website Text(50), Bank_Email Text(50), Bank_Mobile Text(15)," & _
                        " Account_No Text(50), Bank_Code Int," & _
                        " Bank_Branch nvarchar(50), " & _
                        " CoCode Int, YearID Int, UserID Int," & _
                        " EntryDate Date,UpdateDate Date, primary key (Bank_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                'Account Bank Master Data
                If Not CheckTableName("tblBank_Master", 3) Then
                    ' The Oracle variant maps every integer column to NUMBER(19) and text to
                    ' nVarchar2, and also declares no defaults.
                    sQry = " Create Table tblBank_Master" & _
                        " (Bank_Name nVarchar2(50), Bank_Code_No nVarchar2(50), Bank_Add1 nVarchar2(50), " & _
                        " Bank_Add2 nVarchar2(50), Bank_City nVarchar2(50), Bank_Phone nVarchar2(15)," & _
                        " Bank_Website nVarchar2(50), Bank_Email nVarchar2(30), Bank_Mobile nVarchar2(15)," & _
                        " Account_No nVarchar2(50), Bank_Code NUMBER(19)," & _
                        " Bank_Branch nVarchar2(50), CoCode NUMBER(19)," & _
                        " YearID NUMBER(19), UserID NUMBER(19)," & _
                        " EntryDate Date,UpdateDate Date, PRIMARY KEY(Bank_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            If clsComp.pDataBase_Type = 0 Then
                'Account Year Master Data
                If Not CheckTableName("tblYear_Master", 3) Then
                    ' Year_Code is an identity starting at 1 and stepping by 1, so on a fresh
                    ' table the three rows seeded by Insert_Account_Default_Year receive codes 1,
                    ' 2 and 3. Is_Open and Is_Display are Bit flags, which that method fills
                    ' through TrueValue.
                    sQry = " Create Table tblYear_Master(Year_Code Numeric(18,0) IDENTITY (1, 1) NOT NULL," & _
                        " Short_Name Numeric(18,0),Year_Desc nVarchar(50) Default('')," & _
                        " Is_Open Bit, Is_Display Bit, " & _
                        " Start_Date DateTime, End_Date DateTime, " & _
                        " CoCode Numeric(18,0), UserID Numeric(18,0)," & _
                        " EntryDate DateTime, UpdateDate DateTime," & _
                        " Primary Key(Year_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Account Year Master Data
                If Not CheckTableName("tblYear_Master", 3) Then
                    ' AUTOINCREMENT takes the place of the identity column here, and YesNo stands
                    ' in for Bit.
                    sQry = " Create Table tblYear_Master(Year_Code AUTOINCREMENT," & _
                        " Short_Name Int,Year_Desc Text(50)," & _
                        " Is_Open YesNo, Is_Display YesNo, " & _
                        " Start_Date Date, End_Date Date, " & _
                        " CoCode Int, UserID Int," & _
                        " EntryDate Date, UpdateDate Date," & _
                        " Primary Key(Year_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
            End If

            'Account OPB Transaction
            If clsComp.pDataBase_Type = 0 Then
                'Account OPB Transaction
                If Not CheckTableName("tblOPB", 3) Then
                    ' Credit and debit sit in separate Numeric(18,2) columns that are NOT NULL
                    ' with default 0. A row inserted with only Cr_Amount = 1500.00 therefore reads
                    ' back Dr_Amount = 0 rather than NULL. Acc_YearID is a column of its own,
                    ' apart from YearID.
                    sQry = " Create Table tblOPB (OPB_Code Int IDENTITY(1,1), Master_Code Int NOT NULL DEFAULT(0)," & _
                        " OPB_Type nVarchar(15), " & _
                        " Cr_Amount Numeric(18,2) NOT NULL DEFAULT(0), Dr_Amount Numeric(18,2) NOT NULL DEFAULT(0), OPB_Date DateTime," & _
                        " Acc_YearID int Not Null Default(0), " & _
                        " CoCode int Not Null Default(0)," & _
                        " YearID int Not Null Default(0)," & _
                        " UserID int , EntryDate DateTime ,UpdateDate DateTime," & _
                        " primary key (OPB_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Account OPB Transaction
                If Not CheckTableName("tblOPB", 3) Then
                    ' The Access Number columns carry no fixed two-decimal scale, so amounts are
                    ' not rounded to cents here as Numeric(18,2) rounds them on SQL Server.
                    sQry = " Create Table tblOPB (OPB_Code AUTOINCREMENT, Master_Code Int," & _
                        " OPB_Type Text(15), " & _
                        " Cr_Amount Number, Dr_Amount Number, OPB_Date Date," & _
                        " Acc_YearID int, " & _
                        " CoCode Int, YearID Int," & _
                        " UserID Int, EntryDate Date, UpdateDate Date," & _
                        " primary key (OPB_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
            End If

            'Account Voucher Transaction
            If clsComp.pDataBase_Type = 0 Then
                'Account Voucher Transaction
                If Not CheckTableName("tblVoucher", 3) Then
                    ' Vou_Code is the generated key. Vou_Type, Prefix_No and Vou_No carry no
                    ' unique constraint, so the table itself does not stop duplicate voucher
                    ' numbers. IsCancel defaults to 'false', which SQL Server converts to 0 for a
                    ' Bit. The card and cheque fields default to '', so one table holds every
                    ' Payment_Type.
                    sQry = " Create Table tblVoucher (Vou_Code Int IDENTITY(1,1)," & _
                        " Vou_Type nVarchar(15) NOT NULL DEFAULT(''), Vou_No Int NOT NULL DEFAULT(0), " & _
                        " Prefix_No nVarchar(50) NOT NULL DEFAULT(''), Vou_Date DateTime," & _
                        " Ref_No nVarchar(50) NOT NULL DEFAULT(''), Master_Code Int NOT NULL DEFAULT(0), " & _
                        " Amount Numeric(18,2) NOT NULL DEFAULT(0), Remarks nVarchar(200) NOT NULL DEFAULT('')," & _
                        " Payment_Type nVarchar(50) NOT NULL DEFAULT(''), " & _
                        " Card_No nVarchar(50) NOT NULL DEFAULT(''), Card_Holder nVarchar(100) NOT NULL DEFAULT('')," & _
                        " Card_Type nVarchar(50) NOT NULL DEFAULT(''), " & _
                        " Card_ExpireDt DateTime, Cheque_No nVarchar(50) NOT NULL DEFAULT(''), Bank_Code Int NOT NULL DEFAULT(0)," & _
                        " Acc_YearID int Not Null Default(0), " & _
                        " IsCancel Bit NOT NULL DEFAULT('false'), CoCode int Not Null Default(0)," & _
                        " YearID int Not Null Default(0), UserID int , EntryDate DateTime ,UpdateDate DateTime," & _
                        " primary key (Vou_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Account Voucher Transaction
                If Not CheckTableName("tblVoucher", 3) Then
                    ' Same columns as the SQL Server voucher table but without NOT NULL defaults,
                    ' and Amount is a plain NUMBER with no scale.
                    sQry = " Create Table tblVoucher (Vou_Code AUTOINCREMENT," & _
                        " Vou_Type Text(15), Vou_No Int, " & _
                        " Prefix_No Text(50), Vou_Date Date," & _
                        " Ref_No Text(50), Master_Code Int, " & _
                        " Amount NUMBER, Remarks Text(200)," & _
                        " Payment_Type Text(50), " & _
                        " Card_No Text(50), Card_Holder Text(100)," & _
                        " Card_Type Text(50), " & _
                        " Card_ExpireDt Date, Cheque_No Text(50), Bank_Code Int," & _
                        " Acc_YearID int, IsCancel YesNo, " & _
                        " CoCode int, YearID int, UserID int, EntryDate Date,UpdateDate Date," & _
                        " primary key (Vou_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
            End If

            ' This block reads UsrRegister.ModVariable.pDataBase_Type rather than
            ' clsComp.pDataBase_Type, so the GST table follows that setting. No branch here
            ' handles type 2.
            If UsrRegister.ModVariable.pDataBase_Type = 0 Then
                'Create GST Invoice Table
                If Not CheckTableName("tblGST_Invoice", 3) Then
                    ' Amount and percentage columns are Numeric(18,2): sixteen digits before the
                    ' point and two after, so a rate of 9.125 is stored as 9.13. Revarse_charges
                    ' is a single character defaulting to ''. Challan_No is the generated key.
                    sQry = " Create Table tblGST_Invoice (Challan_No Int IDENTITY(1,1), " & _
                         " Entry_Type Int NOT NULL DEFAULT(0), Customer_GST_No nVarchar(25) NOT NULL DEFAULT(''), Invoice_Date DateTime, " & _
                         " Ticket_No Int NOT NULL DEFAULT(0), Vehicle_No nVarchar(50) NOT NULL DEFAULT(''), " & _
                         " Item_HSN_Code nVarchar(100) NOT NULL DEFAULT(''), Rate Numeric(18,2) NOT NULL DEFAULT(0), CGST_Per Numeric(18,2) NOT NULL DEFAULT(0), " & _
                         " SGST_Per Numeric(18,2) NOT NULL DEFAULT(0), IGST_Per Numeric(18,2) NOT NULL DEFAULT(0), " & _
                         " Net_Wt Numeric(18,2) NOT NULL DEFAULT(0), Net_Amount Numeric(18,2) NOT NULL DEFAULT(0), CGST_Amount Numeric(18,2) NOT NULL DEFAULT(0), " & _
                         " SGST_Amount Numeric(18,2) NOT NULL DEFAULT(0), IGST_Amount Numeric(18,2) NOT NULL DEFAULT(0), Invoice_Amount Numeric(18,2) NOT NULL DEFAULT(0), " & _
                         " Round_Off Numeric(18,2) NOT NULL DEFAULT(0), Revarse_charges Char(1) NOT NULL DEFAULT(''), Op1 Int, " & _
                         " Party_Code int Not Null Default(0), Acc_YearID int Not Null Default(0), Prefix_No nVarchar(50) NOT NULL DEFAULT(''), " & _
                         " Monthly_No Numeric(18,0) NOT NULL DEFAULT(0), " & _
                         " CoCode Int, YearID Int, UserID Int, EntryDate DateTime, UpdateDate DateTime," & _
                         " primary key (Challan_No))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' On an existing table only Prefix_No and Monthly_No go through CheckField.
                    ' Any other column added to the CREATE text above reaches new databases only,
                    ' not existing ones.
                    CheckField("Prefix_No", "nVarchar(50) NOT NULL DEFAULT('')", "tblGST_Invoice", 3)
                    CheckField("Monthly_No", "Numeric(18,0) NOT NULL DEFAULT(0)", "tblGST_Invoice", 3)
                End If


            ElseIf UsrRegister.ModVariable.pDataBase_Type = 1 Then
                'Create GST Invoice Table
                If Not CheckTableName("tblGST_Invoice", 3) Then
                    ' Access variant of the invoice table. Monthly_No is a plain Number here,
                    ' against Numeric(18,0) on SQL Server.
                    sQry = " Create Table tblGST_Invoice (Challan_No AUTOINCREMENT, " & _
                         " Entry_Type Int, Customer_GST_No Text(25), Invoice_Date Date, Ticket_No Int, Vehicle_No Text(50), " & _
                         " Item_HSN_Code Text(100), Rate Number, CGST_Per Number, SGST_Per Number, IGST_Per Number, " & _
                         " Net_Wt Number, Net_Amount Number, CGST_Amount Number, SGST_Amount Number, IGST_Amount Number, Invoice_Amount Number, " & _
                         " Round_Off Number, Revarse_charges Text(1), Op1 Int, Party_Code Int, Acc_YearID int, Prefix_No Text(50), Monthly_No Number, " & _
                         " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date," & _
                         " primary key (Challan_No))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' CheckField receives the column definition in the matching dialect:
                    ' Text/Number here, and nVarchar/Numeric with defaults in the SQL Server
                    ' branch.
                    CheckField("Prefix_No", "Text(50)", "tblGST_Invoice", 3)
                    CheckField("Monthly_No", "Number", "tblGST_Invoice", 3)
                End If
            End If
            If clsComp.pDataBase_Type = 0 Then
                'Account Report Master Data
                If Not CheckTableName("tmpAccount_Report", 3) Then
                    ' Report rows take the voucher fields plus a Description and separate
                    ' Cr_Amount/Dr_Amount columns. The AR_Code identity gives each row a rising
                    ' key in insertion order.
                    sQry = " Create Table tmpAccount_Report (AR_Code Int IDENTITY(1,1)," & _
                        " Vou_Type nVarchar(15) NOT NULL DEFAULT(''), Vou_No Int NOT NULL DEFAULT(0), " & _
                        " Vou_Date DateTime, Ref_No nVarchar(50) NOT NULL DEFAULT(''), Master_Code Int NOT NULL DEFAULT(0)," & _
                        " Description nVarchar(100) NOT NULL DEFAULT(''), " & _
                        " Cr_Amount Numeric(18,2) NOT NULL DEFAULT(0), Dr_Amount Numeric(18,2) NOT NULL DEFAULT(0), Remarks nVarchar(200) NOT NULL DEFAULT(''), " & _
                        " Acc_YearID int Not Null Default(0), " & _
                        " CoCode int Not Null Default(0)," & _
                        " YearID int Not Null Default(0)," & _
                        " UserID int , EntryDate DateTime ,UpdateDate DateTime," & _
                        " primary key (AR_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Account Report Master Data
                If Not CheckTableName("tmpAccount_Report", 3) Then
                    sQry = " Create Table tmpAccount_Report (AR_Code AUTOINCREMENT," & _
                        " Vou_Type Text(15), Vou_No Int, " & _
                        " Vou_Date Date, Ref_No Text(50), Master_Code Int, Description Text(100), " & _
                        " Cr_Amount NUMBER, Dr_Amount NUMBER, Remarks Text(200)," & _
                        " Acc_YearID int, " & _
                        " CoCode int, YearID int," & _
                        " UserID int, EntryDate Date,UpdateDate Date," & _
                        " primary key (AR_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
            End If
        Catch ex As Exception
            ' Reflection supplies the method's own name and declaring type for the log entry. The
            ' exception is not rethrown, so callers get a normal return even when some tables were
            ' not created.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", CType(0, BtMsgType), True)
        End Try
    End Sub
    ''' <summary>
    ''' Seeds three April-to-March accounting years, but only when tblYear_Master has no rows. The
    ''' probe has no CoCode filter, so any existing row, for any company, skips the whole seed.
    ''' </summary>
    Public Sub Insert_Account_Default_Year()
        Try
            Dim pSQL As String = ""
            ' Val turns RecordExist's result into a number. Zero or less is taken to mean the
            ' table is empty.
            If Val(clsConnection.RecordExist("Select * From tblYear_Master", 3, True)) <= 0 Then

                ' Each year runs from 1 April to 31 March of the next year; 2018/04/01 to
                ' 2019/03/31 covers 365 days. The dates are literal text wrapped in DFStart and
                ' DFEnd, the same delimiters used for EntryDate, which holds the current time
                ' formatted with DateFormatStore plus DateTimeFormat. CoCode and UserID are
                ' concatenated from their current values, so they must be set before this is
                ' called.
                pSQL = " Insert Into tblYear_Master ( Short_Name, Year_Desc, Is_Open, Is_Display, Start_Date, End_Date, " &
                    " CoCode, UserID, EntryDate )  Values ( '1819', '2018-2019', '" & TrueValue & "', '" & TrueValue & "', " _
                    & " " & DFStart & "2018/04/01" & DFEnd & ",  " & DFStart & "2019/03/31" & DFEnd & ", " _
                    & " " & CoCode & ", " & UserID & ", " _
                    & " " & DFStart & Format(Now, DateFormatStore & " " & DateTimeFormat) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(pSQL, 3, True)

                ' The three statements run one by one with no transaction. If this insert fails,
                ' the first year stays in the table, the table is no longer empty, and the next
                ' call skips seeding entirely.
                pSQL = " Insert Into tblYear_Master ( Short_Name, Year_Desc, Is_Open, Is_Display, Start_Date, End_Date, " &
                    " CoCode, UserID, EntryDate )  Values ( '1920', '2019-2020', '" & TrueValue & "', '" & TrueValue & "', " _
                    & " " & DFStart & "2019/04/01" & DFEnd & ",  " & DFStart & "2020/03/31" & DFEnd & ", " _
                    & " " & CoCode & ", " & UserID & ", " _
                    & " " & DFStart & Format(Now, DateFormatStore & " " & DateTimeFormat) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(pSQL, 3, True)

                ' Third and last seeded year. Adding another year means another block of the same
                ' shape, with both dates and Year_Desc moved on by one year.
                pSQL = " Insert Into tblYear_Master ( Short_Name, Year_Desc, Is_Open, Is_Display, Start_Date, End_Date, " &
                    " CoCode, UserID, EntryDate )  Values ( '2021', '2020-2021', '" & TrueValue & "', '" & TrueValue & "', " _
                    & " " & DFStart & "2020/04/01" & DFEnd & ",  " & DFStart & "2021/03/31" & DFEnd & ", " _
                    & " " & CoCode & ", " & UserID & ", " _
                    & " " & DFStart & Format(Now, DateFormatStore & " " & DateTimeFormat) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(pSQL, 3, True)
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", CType(0, BtMsgType), True)
        End Try
    End Sub
    ''' <summary>
    ''' Installs Oracle objects: three sequences, plus two procedures and a trigger that draw from
    ''' them. Errors are shown in a message box instead of going to the error log, and a failure
    ''' skips every object after it.
    ''' </summary>
    Private Sub Create_Oracle_Function()
        Try
            'Create Sequence
            If Not check_Oracle_Sequence("tblSlip_Ticket_No_Seq", 3) Then
                ' Each sequence is guarded by check_Oracle_Sequence because CREATE SEQUENCE fails
                ' when the sequence already exists. It is created before the procedure that uses
                ' it, so that the procedure compiles against an existing sequence.
                sQry = " CREATE SEQUENCE tblSlip_Ticket_No_Seq  "
                clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)
            End If

            'Procedure which send newly inserted Slip Ticket No.
            sQry = " create or replace PROCEDURE Get_Max_Ticket_No ( " & _
                    "pTicket_No Out NUMBER, pCoCode In NUMBER, pYearID In NUMBER, pUserID In NUMBER" & _
                " ) " & _
                " AS " & _
                "Begin " & _
                " INSERT INTO tblSlip(Ticket_No, CoCode, YearID, UserID,  EntryDate) VALUES" & _
                " (tblSlip_Ticket_No_Seq.nextval, pCoCode, pYearID, pUserID, sysdate ); " & _
                " Select  tblSlip_Ticket_No_Seq.CURRVAL into pTicket_No From dual; " & _
                " end; "
            ' CREATE OR REPLACE lets this run on every call, redefining the procedure each time.
            ' Get_Max_Ticket_No inserts a tblSlip row keyed by the sequence's NEXTVAL and returns
            ' that number through CURRVAL. In Oracle, CURRVAL gives the value from the same
            ' session's last NEXTVAL, so concurrent sessions each get back their own ticket.
            clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)

            'Create Sequence to obtain Key_code value
            If Not check_Oracle_Sequence("tblKey_Code_seq", 3) Then
                sQry = " CREATE SEQUENCE tblKey_Code_seq "
                clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)
            End If

            'Procedure to get Key Code
            sQry = " create or replace PROCEDURE GetKey ( " & _
                    " pKey Out NUMBER" & _
                    " )  " & _
                    " AS " & _
                    "Begin " & _
                    " Select  tblKey_Code_seq.nextval into pKey From dual; " & _
                    " Update tblKey set iKey = pKey ; " & _
                    " end; "
            ' GetKey takes the next tblKey_Code_seq value and writes it to iKey on every row of
            ' tblKey, since the UPDATE has no WHERE. It returns the same value through pKey.
            clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)

            'Create Sequence tblSlip_SMS_Code_seq
            If Not check_Oracle_Sequence("tblSlip_SMS_Code_seq", 3) Then
                sQry = " CREATE SEQUENCE tblSlip_SMS_Code_seq "
                clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)
            End If

            'Create Trigger to insert SlipCode in tblSlip_SMS
            sQry = " CREATE OR REPLACE TRIGGER tblSlip_SMS_Code_Trig " & _
                    " BEFORE INSERT ON tblSlip_SMS" & _
                    " FOR EACH ROW  " & _
                    " WHEN (new.SlipCode IS NULL) " & _
                    "BEGIN " & _
                    " SELECT tblSlip_SMS_Code_seq.NEXTVAL " & _
                    " INTO  :new.SlipCode " & _
                    " FROM  dual; " & _
                " end; "
            ' The trigger fills SlipCode from tblSlip_SMS_Code_seq only when an insert leaves it
            ' NULL. Explicit SlipCode values pass through unchanged and do not advance the
            ' sequence.
            clsConnection.Execute_Oracle_Batch_Statment(sQry, 3, True)
        Catch ex As Exception
            ' MsgBox blocks until the user dismisses it, and the objects after the failing
            ' statement are not created.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates tblCompany and tblMenu on connection 2, creates tblHelp only for type 2 and on
    ''' connection 3, and then inserts a demo company when tblCompany is empty.
    ''' </summary>
    Public Sub CreateMainDataBaseTable()
        Try
            If clsComp.pDataBase_Type = 0 Then
                If Not CheckTableName("tblCompany", 2) Then
                    ' CoCode is the key on SQL Server and Access, and CoCode1 is an extra integer
                    ' column. RegKey is created 250 characters wide.
                    sQry = " CREATE TABLE dbo.tblCompany" &
                        "(CoCode1 Int, CoCode int Default(0), CompName nVarchar(50) Default(''), " &
                        " CompShortName nVarchar(50) Default(''), CompAdd1 nVarchar(100) Default(''), CompAdd2 nVarchar(100) Default(''), " &
                        " CompCity nVarchar(30) Default(''), CompFax nVarchar(20) Default(''), CompWebsite nVarchar(50) Default(''), " &
                        " CompTel nVarchar(20) Default(''), CompEmail nVarchar(30) Default(''), " &
                        " RegKey nVarchar(250) Default(''), Dt DateTime, " &
                        " PlantID nVarchar(200) Default(''), No_Of_WB Int, " &
                        " EntryDate DateTime , PRIMARY KEY (CoCode))"

                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else
                    ' For an existing table, Dt, PlantID and No_Of_WB are handed to CheckField
                    ' with SQL Server definitions.
                    CheckField("Dt", "DateTime", "tblCompany", 2)
                    CheckField("PlantID", "nVarchar(200) Default('')", "tblCompany", 2)
                    CheckField("No_Of_WB", "Int", "tblCompany", 2)
                    ' RegKey is re-declared as nVarchar(250) on every run where the table exists.
                    ' Narrowing this width would make the ALTER fail once longer keys are stored.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblCompany ALTER COLUMN RegKey nVarchar(250)", 2, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Not CheckTableName("tblCompany", 2) Then
                    ' Access creates RegKey at 100 characters. The ALTER in the else-branch runs
                    ' only for an existing table, so a table made here stays at 100 until the next
                    ' run widens it to 250.
                    sQry = " CREATE TABLE tblCompany(CoCode1 Int, CoCode Int, CompName Text(50) , " &
                        " CompShortName Text(50) , CompAdd1 Text(100) , CompAdd2 Text(100) , " &
                        " CompCity Text(30) , CompFax Text(20) , CompWebsite Text(50) , " &
                        " CompTel Text(20) , CompEmail Text(30) , " &
                        " RegKey Text(100) , Dt Date, PlantID Text(250), No_Of_WB Int," &
                        " EntryDate Date , PRIMARY KEY (CoCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else
                    CheckField("Dt", "Date", "tblCompany", 2)
                    CheckField("PlantID", "Text(200)", "tblCompany", 2)
                    CheckField("No_Of_WB", "Int", "tblCompany", 2)
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblCompany ALTER COLUMN RegKey Text(250)", 2, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If Not CheckTableName("tblCompany", 2) Then
                    ' Oracle keys tblCompany on CoCode1 rather than CoCode, and adds UserId,
                    ' YearId and UpdateDate columns.
                    sQry = " CREATE TABLE tblCompany(" &
                        " CoCode1 NUMBER(10), CompName nVarchar2(50),  " &
                        " CompShortName nVarchar2(50), CompAdd1 nVarchar2(100), CompAdd2 nVarchar2(100),  " &
                        " CompCity nVarchar2(30), CompFax nVarchar2(20), CompWebsite nVarchar2(50),  " &
                        " CompTel nVarchar2(20), CompEmail nVarchar2(30),  " &
                        " RegKey nVarchar2(100), CoCode NUMBER(5),UserId NUMBER(5),YearId NUMBER(5),Dt Date, PlantID nVarchar2(200), No_Of_WB Int, " &
                        " EntryDate Date, UpdateDate Date , PRIMARY KEY (CoCode1))"
                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else


                    ' The Oracle else-branch checks a longer list than the other dialects,
                    ' including the CoCode1 and CoCode columns themselves.
                    CheckField("CoCode1", "NUMBER(10)", "tblCompany", 2)
                    CheckField("CoCode", "NUMBER(5)", "tblCompany", 2)
                    CheckField("UserId", "NUMBER(5)", "tblCompany", 2)
                    CheckField("YearId", "NUMBER(5)", "tblCompany", 2)
                    CheckField("Dt", "Date", "tblCompany", 2)
                    CheckField("UpdateDate", "Date", "tblCompany", 2)


                    CheckField("PlantID", "nVarchar2(200)", "tblCompany", 2)
                    CheckField("No_Of_WB", "NUMBER(18)", "tblCompany", 2)

                End If
            End If

            'Create Menu Table
            If clsComp.pDataBase_Type = 0 Then
                ' MnCode is the key and is not generated, so menu rows must carry their own codes.
                ' MnSep, MnMainMenuNo and MnSubMenuNo are NOT NULL with default 0,
                ' MnShowFormInUserRight defaults to 1, and MnImg holds up to 500 characters.
                If Not CheckTableName("tblMenu", 2) Then
                    sQry = " CREATE TABLE dbo.tblMenu( MnCode int NOT NULL, MnName nVarchar(50) DEFAULT (''), MnText nVarchar(50) DEFAULT (''), " &
                                    " MnSubOf nVarchar(50) DEFAULT (''), MnKey int NULL DEFAULT (0), MnSep int NOT NULL DEFAULT (0), " &
                                    " MnImg nvarchar(500) DEFAULT (''), MnShortCut nvarchar(50) DEFAULT (''), MnMainMenuNo int Not NULL DEFAULT (0), " &
                                    " MnSubMenuNo int Not NULL DEFAULT (0), MnShowFormInUserRight int Default(1), CoCode int Not NULL DEFAULT (0) , " &
                                    " YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime , UpdateDate DateTime, MnIsSubMenu Integer," &
                                    " PRIMARY KEY (MnCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else
                    ' On an existing table only MnIsSubMenu is passed to CheckField. SQL Server
                    ' and Access both receive the type text "Integer".
                    CheckField("MnIsSubMenu", "Integer", "tblMenu", 2)
                End If

            ElseIf clsComp.pDataBase_Type = 1 Then
                If Not CheckTableName("tblMenu", 2) Then
                    sQry = " CREATE TABLE tblMenu( MnCode Int, MnName Text(50), MnText Text(50), " &
                                    " MnSubOf Text(50), MnKey Int, MnSep Int, " &
                                    " MnImg Memo, MnShortCut Text(50), MnMainMenuNo Int, " &
                                    " MnSubMenuNo Int, MnShowFormInUserRight Int, CoCode Int, " &
                                    " YearID Int, UserID int , EntryDate Date , UpdateDate Date, MnIsSubMenu Int, PRIMARY KEY (MnCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else
                    CheckField("MnIsSubMenu", "Integer", "tblMenu", 2)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If Not CheckTableName("tblMenu", 2) Then
                    sQry = " CREATE TABLE tblMenu(" &
                                    " MnCode NUMBER(10), MnName nVarchar2(50), MnText nVarchar2(50), " &
                                    " MnSubOf nVarchar2(50), MnKey NUMBER(10), MnSep NUMBER(10),  " &
                                    " MnImg nVarchar2(500), MnShortCut nVarchar2(50), MnMainMenuNo NUMBER(10),  " &
                                    " MnSubMenuNo NUMBER(10), MnShowFormInUserRight NUMBER(10), CoCode NUMBER(10),  " &
                                    " YearID NUMBER(10), UserID NUMBER(10) , EntryDate Date , UpdateDate Date, MnIsSubMenu NUMBER(10), PRIMARY KEY (MnCode)) "
                    clsConnection.ExicuteNoneQuery(sQry, 2, True)
                Else
                    CheckField("MnIsSubMenu", "NUMBER(10)", "tblMenu", 2)
                End If
            End If

            ' The help table is created only for type 2, read from UsrRegister.ModVariable, and
            ' goes through connection 3, unlike the tables around it.
            If UsrRegister.ModVariable.pDataBase_Type = 2 Then
                'Create Help Table
                If Not CheckTableName("tblHelp", 3) Then
                    ' HelpQry allows up to 2000 characters. HelpCode is the key and is not
                    ' generated.
                    sQry = " Create Table tblHelp (HelpCode NUMBER(19), HelpQry nVarchar2(2000), FormKey NUMBER(19), FormName nVarchar2(40), FormCaption nVarchar2(40), " &
                        " HelpPkNm nVarchar2(30), HelpTableName nVarchar2(30), CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19)," &
                        " EntryDate Date, UpdateDate Date, PRIMARY KEY(HelpCode) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            ' This runs for every database type once the tables exist. The scalar result of Select
            ' * compared with 0 decides whether the demo row is inserted.
            sQry = " Select * From tblCompany "
            If clsConnection.ExecuteScalar(sQry, 2, True) = 0 Then
                ' The seed sets CoCode1 and CoCode both to 1, so it fills the key column in every
                ' dialect. It also sets short name Co1 and No_Of_WB 1, and puts today's date in Dt
                ' and EntryDate, formatted with DateFormatStore only and so without a time part.
                sQry = "Insert Into tblCompany (COCODE1, CoCode, CompShortName, CompName, CompAdd1, CompAdd2, CompCity, CompFax, PlantID, CompWebsite, " &
                    " CompTel, CompEmail, RegKey, No_Of_WB, Dt, EntryDate ) Values( " _
                    & " 1, 1, 'Co1', 'Demo Company', 'Add1', 'Add2', '', '', '', '', '', '', '', " _
                    & " 1, " & DFStart & Format(Now, DateFormatStore) & DFEnd & ", " & DFStart & Format(Now, DateFormatStore) & DFEnd & ") "
                clsConnection.ExicuteNoneQuery(sQry, 2, True)
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, "", CType(0, BtMsgType), True)
        End Try
    End Sub
#End Region

End Module
End Namespace
