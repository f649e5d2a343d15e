Namespace SampleApp
Module ModDataBase
    ''' <summary>
    ''' Shared scratch buffer for SQL text. CheckTableName, Check_View_Name and CheckField overwrite
    ''' it, so callers assign sQry only after their CheckTableName call and immediately before
    ''' passing it on; reordering those two lines would send the lookup query instead of the CREATE.
    ''' </summary>
    Private sQry As String
    ''' <summary>
    ''' Only InsertDefaultMenu uses this DataSet, to hold the current tblMenu rows for the row-count
    ''' check; it is set to Nothing on both exit paths of that method.
    ''' </summary>
    Private Ds As DataSet
    ''' <summary>
    ''' View over the tblMenu table in Ds; its Count decides whether InsertDefaultMenu rebuilds the
    ''' menu rows.
    ''' </summary>
    Private Dw As DataView

    ''' <summary>
    ''' Creates every missing table on connection type 3 and adds missing columns to existing ones,
    ''' for whichever database type clsComp.pDataBase_Type selects. The work runs unconditionally on
    ''' a database with no tblKey; otherwise it runs only when the INI flag Auto_Modify_Database is
    ''' not 0. Whatever happens, the flag is written back as 0 at the end, so an upgrade runs once
    ''' per request.
    ''' </summary>
    Public Sub CreateCompanyDataBaseTable()
        Dim bKey As Boolean
        Dim clsApp_Setting As UsrRegister.clsApplicationSetting
        Try
            ' bKey marks a database that has not been built yet; only then is the INI gate below
            ' bypassed.
            bKey = False

            ' Both database types perform the identical tblKey test. Any pDataBase_Type other than
            ' 0 or 1 leaves bKey False, and the table-building branches below match neither value,
            ' so only the INI reset at the end has an effect.
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblKey", 3) = False Then
                    bKey = True
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblKey", 3) = False Then
                    bKey = True
                End If
            End If

            ' tblKey exists, so the schema is already in place and an upgrade runs only on
            ' request.
            If bKey = False Then
                clsApp_Setting = New UsrRegister.clsApplicationSetting()
                ' A stored flag of 0 ends the method here, before any DDL, and without rewriting
                ' the INI key; "0" is also passed as the default-value argument of the read.
                If clsApp_Setting.INIRead("", "WB_2_11", "Auto_Modify_Database", "0") = 0 Then
                    ' The settings object is dropped before the early exit, since Exit Sub
                    ' bypasses the release on the next line.
                    clsApp_Setting = Nothing
                    Exit Sub
                End If
                clsApp_Setting = Nothing
            End If

            ' SQL Server schema. Tables are created with NOT NULL and Default constraints; when a
            ' table already exists, the Else branch calls CheckField for columns added after its
            ' first release. A column added to a CREATE statement here must also get a CheckField
            ' call, or existing databases will lack it.
            If clsComp.pDataBase_Type = 0 Then
                '----  For sql Server ----------- 
                If CheckTableName("tblKey", 3) = False Then
                    ' tblKey has one int column and is seeded by InsertDefaultValue with a single
                    ' row; the table's presence is also what the bKey test above looks for.
                    sQry = " CREATE TABLE dbo.tblKey( iKey int NOT NULL ) "
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblRepType", 3) = False Then
                    ' Report definition tables share trailing audit columns CoCode, YearID,
                    ' UserID, EntryDate and UpdateDate; the same set appears on most tables in
                    ' both branches.
                    sQry = " Create Table tblRepType (RepTypeCode int Not Null Default(0), RepType_Name nVarchar(50) Not Null Default(''), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(RepTypeCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblRepGroup", 3) = False Then
                    sQry = " Create Table tblRepGroup (GrpCode int Not Null Default(0), GrpName nvarchar(15) Default(''), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (GrpCode) ) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblReport", 3) = False Then
                    ' ViewName is part of the CREATE for new databases and is added by the Else
                    ' branch for databases built before it existed.
                    sQry = " Create Table tblReport (RepCode int Not Null Default(0), RepName nVarchar(50) Not Null Default(''), GrpCode int Default(0), RepType int Default(0), RepDirectQry  Bit, SqlQuery nVarchar(1000), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, ViewName nVarChar(100), Primary Key(RepCode)) "
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' CheckField looks the column up in sys.columns first, so this call does
                    ' nothing when ViewName is already present.
                    CheckField("ViewName", "nVarChar(100)", "tblReport", 3)
                End If

                If CheckTableName("tblRepColumn", 3) = False Then
                    ' Primary key is ColCode alone, so column codes must be unique across all
                    ' reports, not just within one RepCode.
                    sQry = " Create Table tblRepColumn (RepCode int Default(0), ColCode int Not Null Default(0), ColSrNo int Default(0), TableName nVarchar(30) default(''), ColumnName nVarchar(30) default(''), ColumnHeader nVarchar(30) default(''), ColWidth int Default(0), ColMakeSum Bit, ColShow Bit,CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(ColCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepJoin", 3) = False Then
                    ' Join rows are keyed by JoinCode only; RepCode links them back to tblReport,
                    ' with no foreign key declared.
                    sQry = " Create Table tblRepJoin (RepCode int Not Null Default(0), JoinCode int Default(0), JoinSrNo int Default(0), TableName1 nVarchar(30) default(''), ColumnName1 nVarchar(30) default(''), TableName2 nVarchar(30) default(''), ColumnName2 nVarchar(30) default(''), ReletionType nVarchar(20), JoinOperetor nVarchar(10), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(JoinCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepWhere", 3) = False Then
                    sQry = " Create Table tblRepWhere (RepCode int Not Null Default(0), WhrCode int Default(0), WhrSrNo int Default(0), TableName nVarchar(30) default(''), ColumnName nVarchar(30) default(''), WhrOperetor1 nVarchar(10) default(''), WhrValue nVarchar(30) default(''), WhrOperetor2 nVarchar(10) default(''), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(WhrCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepSortOrder", 3) = False Then
                    sQry = " Create Table tblRepSortOrder (RepCode int Not Null Default(0), OrdCode int Default(0), OrdSrNo int Default(0), TableName nVarchar(30) default(''), ColumnName nVarchar(30) default(''), OrdName nVarchar(10) default(''), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(OrdCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepGroupBy", 3) = False Then
                    sQry = " Create Table tblRepGroupBy (RepCode int Not Null Default(0), GrpByCode int Default(0), OrdSrNo int Default(0), TableName nVarchar(30) default(''), ColumnName nVarchar(30) default(''), CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key(GrpByCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblImpExpSetting", 3) = False Then
                    ' ImpExpCode is the primary key; ColumnName is the only NOT NULL text column,
                    ' defaulting to an empty string.
                    sQry = " Create Table tblImpExpSetting (SrNo int, TableName nVarchar(50) Default(''), TemplateName nVarchar(50) Default(''), ColumnName nVarchar(50) Not Null Default(''), ColumnHeader nVarchar(50) Default(''), IsMandetory Bit, IsRecordCheck Bit, IsMasterField Bit, MstTableName nVarchar(50) Default(''), MstNameField nVarchar(50) Default(''), MstCodeField nVarchar(50) Default(''), ImpExpCode int, CoCode int Default(0), YearID int Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime,  Primary Key(ImpExpCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblHelp", 3) = False Then
                    ' HelpQry is nVarchar(2000) here and Memo in the Access branch, so stored help
                    ' queries can exceed the 255-character Access Text limit on either database.
                    sQry = " Create Table tblHelp (HelpCode int, HelpQry nVarchar(2000) Not Null Default(''), FormKey int Default(0), FormName nVarchar(40) Not Null Default(''), FormCaption nVarchar(40) Not Null Default(''),  HelpPkNm nVarchar(30) Default(''), HelpTableName nVarchar(30) Default(''), CoCode int, YearID int, UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key (HelpCode) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblTable", 3) = False Then
                    sQry = " Create Table tblTable(TableCode int, TableName nVarchar(30) Default(''), TableText nVarchar(30) Default(''), TableAlias nVarchar(5) Default(''), TablePkName nVarchar(30) Default(''), CoCode int, YearID int, UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key (TableCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblColumn", 3) = False Then
                    sQry = " Create Table tblColumn(ColumnCode int, ColumnName nVarchar(30) Default(''), ColumnText nVarchar(30) Default(''), TableName nVarchar(30) Default(''), TableText nVarchar(30) Default(''), ColumnSrNo int, CoCode int, YearID int, UserID int , EntryDate DateTime , UpdateDate DateTime, Primary Key (ColumnCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblUserMaster", 3) = False Then
                    ' Password_Auto_Expire appears in the CREATE for new databases; older ones
                    ' gain it in the Else branch below.
                    sQry = " Create Table tblUserMaster(UsrCode int, UsrName nVarchar(50) DEFAULT (''), UsrPassWord nVarchar(50) DEFAULT (''), User_Desription nVarchar(50) DEFAULT (''), UsrType int, CoCode int Not NULL DEFAULT (0) , YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime, UpdateDate DateTime, Password_Auto_Expire DateTime, PRIMARY KEY (UsrCode))"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' User_Desription is back-filled only in this SQL Server branch; the Access
                    ' branch relies on it being in the CREATE.
                    CheckField("User_Desription", "nVarchar(50) DEFAULT ('')", "tblUserMaster", 3)
                    CheckField("Password_Auto_Expire", "DateTime", "tblUserMaster", 3)
                    ' Rows whose new Password_Auto_Expire is still NULL get today's date,
                    ' formatted by DateFormatStore and wrapped in single quotes. The WHERE clause
                    ' limits it to NULLs, so reruns leave dates already set untouched.
                    ExicuteNoneQuery("Update tblUserMaster Set Password_Auto_Expire = '" & Format(Now.Date, DateFormatStore) & "' Where Password_Auto_Expire IS NULL ", 3)
                End If

                If CheckTableName("tblUserRight", 3) = False Then
                    ' Composite key of form name, user code and company: one rights row per user
                    ' per form per company, and inserting a duplicate triple fails.
                    sQry = " Create Table tblUserRight(UsrRightCode int, UsrRightUsrCode int Not Null, UsrRightFormName nVarchar(50) Not Null Default(''), FormKey int Default(0), RightAdd bit, RightEdit bit, RightDelete bit, RightView bit, CoCode int Not NULL DEFAULT (0) , YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime , UpdateDate DateTime, PRIMARY KEY (UsrRightFormName, UsrRightUsrCode, CoCode )) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblCompanySetting", 3) = False Then
                    ' Keyed by SettingName plus CoCode, so each setting name occurs once per
                    ' company.
                    sQry = " Create table tblCompanySetting ( SettingName nVarchar(50) Default(''), SettingValue nVarchar(50) Default(''), SettingType Int Default(0), CoCode Int Default(0), YearID Int Default(0), UserID Int Default(0), EntryDate DateTime, UpdateDate DateTime, Primary Key (SettingName,CoCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblDeletedData", 3) = False Then
                    ' No primary key; DataString is nVarchar(Max) so any serialised row fits.
                    sQry = " Create Table tblDeletedData (DataString nVarchar(Max), DeleteDate DateTime,PkCode Int, UserID Int, CoCode Int, YearId Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Item_Master", 3) = False Then
                    sQry = " Create Table tbl_Item_Master (Item_Name nvarchar(30) Default(''), Item_Code_No nvarchar(10) Default(''),  Item_Unit nvarchar(10) Default(''), Item_Type nvarchar(10) Default(''), Item_Prise Numeric(18, 2) Not Null Default(0),  Item_Max_Qty Numeric(18, 2) Not Null Default(0), Item_Min_Qty Numeric(18, 2) Not Null Default(0), Item_Code int Not Null Default(0),  CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Item_Code) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Party_Master", 3) = False Then
                    sQry = " Create Table tbl_Party_Master (Party_Name nvarchar(45) Default(''),  PartyFirstName nvarchar(15) Default(''),PartyMidName nvarchar(15) Default(''),  PartyLastName nvarchar(15) Default(''),  Party_Code_No nvarchar(10) Default(''), Party_Add1 nvarchar(30) Default(''),  Party_Add2 nvarchar(30) Default(''), Party_City nvarchar(30) Default(''),  Party_Phone nvarchar(15) Default(''), Party_Website nvarchar(30) Default(''), Party_Email nvarchar(30) Default(''), Party_Mobile nvarchar(15) Default(''),  Party_Type nvarchar(10) Default(''), Party_Vat_No nvarchar(15) Default(''), Party_Code int Not Null Default(0), Party_Charge Numeric(18, 2) Not Null Default(0), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime ,UpdateDate DateTime, primary key (Party_Code) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblParty_Type_Master", 3) = False Then
                    sQry = "Create Table tblParty_Type_Master (Party_Type_Code int Not Null Default(0), Type_Name nvarchar(15) Default(''), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Party_Type_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Vehicle_Master", 3) = False Then
                    ' TareWeight is part of new tables and back-filled below as Float for older
                    ' ones.
                    sQry = "Create Table tbl_Vehicle_Master(Vehicle_Code int Not Null Default(0), Party_Code int Not Null Default(0), Driver_Name nvarchar(30) Default(''),  Vehicle_No nvarchar(15) Default(''), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime,  TareWeight Float, primary key (Vehicle_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                Else
                    CheckField("TareWeight", "Float", "tbl_Vehicle_Master", 3)
                End If

                If CheckTableName("tbl_ComPort_Setup", 3) = False Then
                    ' The last five columns were added after the table's first version; the Else
                    ' branch adds them, and four older optional columns, to existing tables.
                    sQry = " Create Table tbl_ComPort_Setup (ComPort_Setup_Code int Not Null Default(0), Port_Name nVarchar(6) Not Null Default(0), Buad_Rate int, Data_Bit int, Char_Start_From Int, Char_Len Int, sChar_Format nVarchar(15) Default(''), Comp_Description nVarchar(30), SrNo Int, Is_Reverse_String Bit,  PrintSize int Not Null Default(0), Start_Char nVarchar(2) Default(''),  CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime,  Is_Selected Bit,  Weighing_Type Int, Total_String_Len Int, Decimal_Point_In_String Int, Is_Decimal_Point Bit, primary key (ComPort_Setup_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Each CheckField issues its own ALTER TABLE, so a column already present
                    ' costs only one sys.columns lookup.
                    CheckField("Is_Selected", "Bit", "tbl_ComPort_Setup", 3)
                    CheckField("Weighing_Type", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Total_String_Len", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Decimal_Point_In_String", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Is_Decimal_Point", "Bit", "tbl_ComPort_Setup", 3)
                    CheckField("Comp_Description", "nVarchar(30)", "tbl_ComPort_Setup", 3)
                    CheckField("SrNo", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Is_Reverse_String", "Bit", "tbl_ComPort_Setup", 3)
                    CheckField("Start_Char", "nVarchar(2)", "tbl_ComPort_Setup", 3)

                End If
                If CheckTableName("tbl_Field_Setting", 3) = False Then
                    ' No primary key on this table; InsertDefaultValue avoids duplicates by
                    ' testing Field_Name before each insert.
                    sQry = " Create Table tbl_Field_Setting (Field_Code Int, Field_Name nVarchar(50), Field_Text nVarchar(50), IsVisible Bit, IsMendetory Bit,   SrNo Int,  CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime )"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    CheckField("SrNo", "Int", "tbl_Field_Setting", 3)
                End If

                If CheckTableName("tblField01", 3) = False Then
                    ' tblField01 to tblField03 share one layout, differing only in the numeric
                    ' part of the table and column names.
                    sQry = " Create Table tblField01(Field01_Code Int, Field01_Name nVarchar(30),  CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field01_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblField02", 3) = False Then
                    sQry = " Create Table tblField02(Field02_Code Int, Field02_Name nVarchar(30),  CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field02_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblField03", 3) = False Then
                    sQry = " Create Table tblField03(Field03_Code Int, Field03_Name nVarchar(30),  CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field03_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblAudit_Main", 3) = False Then
                    ' The audit tables have no primary key; Audit_Code links a tblAudit_Main row
                    ' to its tblAudit_Detail rows.
                    sQry = " Create Table tblAudit_Main (Audit_Type nVarchar(10), Audit_Code Int, Audit_Date DateTime, Audit_Time DateTime,  Key_Code Numeric, Form_Name nVarChar(200), CoCode Int, YearId Int, UserId Int, EntryDate DateTime )"
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblAudit_Detail", 3) = False Then
                    sQry = " Create Table tblAudit_Detail(Audit_Code Int, Sr_No Int, Field_Name nVarChar(50), Old_Value nVarChar(200) Default(''), New_Value nVarChar(200) Default(''), Deleted_Data_String nVarchar(Max) Default(''))"
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblUser_Report_Right", 3) = False Then
                    ' Report rights table with no key; rows carry User_Code and report names as
                    ' text.
                    sQry = " Create Table tblUser_Report_Right(User_Report_Right_Code Int, User_Code Int, Reports_Name nVarChar(60), Parent_Reports nVarChar(50), CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If
                If CheckTableName("tblCustome_Reports_Setting", 3) = False Then
                    ' Long statements are joined with & _ continuation lines; each piece begins
                    ' with a space so tokens from adjacent pieces stay separated.
                    sQry = " Create Table tblCustome_Reports_Setting(Setting_Code Int, Print_Header Bit, Print_Footer Bit, Print_PageNo Bit, " & _
                    " Print_User_Name Bit, Print_Grid_Line Bit, Auto_Fit_In_Page Bit, Print_Report_Name Bit, Header_Size int, Footer_Size int, " & _
                    " Grid_Font_Name nVarChar(30), Grid_Font_Size Int, Grid_Font_Bold Bit, " & _
                    " Header_Font_Name nVarChar(30), Header_Font_Size Int, Header_Font_Bold Bit, " & _
                    " Paper_Size nVarChar(30), Orientation int, iTop Float, iLeft Float, iRight Float, iBottom Float, " & _
                    " CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                '----------- Slip ---------------
                If CheckTableName("tblSlip", 3) = False Then
                    ' The & "" pieces append nothing. The primary key is the pair SlipCode,
                    ' Ticket_No, so the same ticket number may repeat under different slip codes.
                    sQry = " Create Table tblSlip (SlipCode int Not Null Default(0), " & "" & _
                    " Ticket_No int Not Null Default(0), WeighType int Not Null Default(0), " & "" & _
                    " Vehicle_No nVarChar(50), Party_Code int Not Null Default(0), " & "" & _
                    " Item_Code int Not Null Default(0), Charges  Numeric(18, 2) Not Null Default(0), " & "" & _
                    " GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " & "" & _
                    " NetWt Numeric(18, 2) Not Null Default(0), " & "" & _
                    " GrossDate Datetime, GrossTime nVarChar(5), TareDate DateTime, TareTime nVarChar(5), " & "" & _
                    " EntryType int Not Null Default(0), " & "" & _
                    " PaymentMode Int, Party_Name nVarChar(50), Item_Name nVarChar(50), " & "" & _
                    " Field01_Name nVarChar(50), Field03_Name nVarChar(50), Field02_Name nVarChar(50), " & "" & _
                    " File_Path_1 nVarChar(200), File_Path_2 nVarChar(200), Multi_Weigh_Group_No Int, AutoManual Int, Weight_Seq nVarChar(200), " & "" & _
                    " Pcs nVarChar(50), Field04_Name nVarChar(50), Field05_Name nVarChar(50), Field06_Name nVarChar(50), Stable_Gross_Tare Int, Reference_Ticket_No Int, " & "" & _
                    " Wb_Id nVarChar(15), Is_Offline_Upload Int, Net_Date DateTime, " & "" & _
                    " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (SlipCode, Ticket_No))"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Every column added to tblSlip after its first release is listed here; a new
                    ' column needs both an entry in the CREATE above and a CheckField line here.
                    CheckField("PaymentMode", "Int", "tblSlip", 3)
                    CheckField("Party_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Vehicle_No", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Item_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field03_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field01_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field02_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Pcs", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field04_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field05_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Field06_Name", "nVarChar(50)", "tblSlip", 3)
                    CheckField("Stable_Gross_Tare", "Int", "tblSlip", 3)
                    CheckField("Reference_Ticket_No", "Int", "tblSlip", 3)
                    CheckField("File_Path_1", "nVarChar(200)", "tblSlip", 3)
                    CheckField("File_Path_2", "nVarChar(200)", "tblSlip", 3)
                    CheckField("Multi_Weigh_Group_No", "Int", "tblSlip", 3)
                    CheckField("AutoManual", "Int", "tblSlip", 3)
                    CheckField("Weight_Seq", "nVarChar(200)", "tblSlip", 3)

                    CheckField("Wb_Id", "nVarChar(15)", "tblSlip", 3)
                    CheckField("Is_Offline_Upload", "Int", "tblSlip", 3)
                    CheckField("Net_Date", "DateTime", "tblSlip", 3)

                End If

                If CheckTableName("tblSlip_Deleted", 3) = False Then
                    ' Same column list as tblSlip but without a primary key, so several copies of
                    ' one slip can be stored.
                    sQry = " Create Table tblSlip_Deleted (SlipCode int Not Null Default(0), " & "" & _
                    " Ticket_No int Not Null Default(0), WeighType int Not Null Default(0), " & "" & _
                    " Vehicle_No nVarChar(50), Party_Code int Not Null Default(0), " & "" & _
                    " Item_Code int Not Null Default(0), Charges  Numeric(18, 2) Not Null Default(0), " & "" & _
                    " GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " & "" & _
                    " NetWt Numeric(18, 2) Not Null Default(0), " & "" & _
                    " GrossDate Datetime, GrossTime nVarChar(5), TareDate DateTime, TareTime nVarChar(5), " & "" & _
                    " EntryType int Not Null Default(0), " & "" & _
                    " PaymentMode Int, Party_Name nVarChar(50), Item_Name nVarChar(50), " & "" & _
                    " Field01_Name nVarChar(50), Field02_Name nVarChar(50), Field03_Name nVarChar(50)," & "" & _
                    " File_Path_1 nVarChar(200), File_Path_2 nVarChar(200), Multi_Weigh_Group_No Int, AutoManual Int, Weight_Seq nVarChar(200), " & "" & _
                    " Pcs nVarChar(50), Field04_Name nVarChar(50), Field05_Name nVarChar(50), Field06_Name nVarChar(50), Stable_Gross_Tare Int, Reference_Ticket_No Int, " & "" & _
                    " Wb_Id nVarChar(15), Is_Offline_Upload Int, Net_Date DateTime, " & "" & _
                    " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime)"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Only the three newest columns are back-filled here, so older deleted-slip
                    ' tables may lack columns that tblSlip received via its own CheckField list.
                    CheckField("Wb_Id", "nVarChar(15)", "tblSlip_Deleted", 3)
                    CheckField("Is_Offline_Upload", "Int", "tblSlip_Deleted", 3)
                    CheckField("Net_Date", "DateTime", "tblSlip_Deleted", 3)
                End If

                If CheckTableName("tbl_RFID_Master", 3) = False Then
                    ' RFID_Card_No is the primary key, so a card number can be registered only
                    ' once.
                    sQry = " Create Table tbl_RFID_Master( RFID_Mst_Code Int, RFID_Card_No nVarChar(20), " & _
                        " Entry_Date DateTime, Valid_Date DateTime, Card_Status Bit, " & _
                        "  CoCode Int, YearID Int, EntryDate DateTime, UserID Int, Primary Key(RFID_Card_No))"
                    ExicuteNoneQuery(sQry, 3)
                Else

                End If
                If CheckTableName("tbl_RFID_Issue", 3) = False Then
                    ' Issues are keyed by RFID_Code, so one card number can appear in many issue
                    ' rows.
                    sQry = " Create Table tbl_RFID_Issue(RFID_Code Int, RFID_Card_No nVarChar(20), " & _
                        " Vehicle_No nVarChar(20), Driver_Name nVarChar(50), Issue_Date DateTime, Valid_Date DateTime, Card_Issue_Status Bit, " & _
                        "  CoCode Int, YearID Int, EntryDate DateTime, UserID Int, Primary Key(RFID_Code))"
                    ExicuteNoneQuery(sQry, 3)
                Else

                End If

            ElseIf clsComp.pDataBase_Type = 1 Then 'End Sql Server Data Base Table ------------------
                ' Access schema. Types use Access names: Text(n) for strings, YesNo for bits, Memo
                ' for long text, Date for dates, Number and Double for decimals; no NOT NULL or
                ' Default clauses are given.
                If CheckTableName("tbl_RFID_Master", 3) = False Then
                    sQry = " Create Table tbl_RFID_Master( RFID_Mst_Code Int, RFID_Card_No Text(20), " & _
                        " Entry_Date Date, Valid_Date Date, Card_Status YesNo, " & _
                        "  CoCode Int, YearID Int, EntryDate Date, UserID Int, Primary Key(RFID_Card_No))"
                    ExicuteNoneQuery(sQry, 3)
                Else

                End If
                If CheckTableName("tbl_RFID_Issue", 3) = False Then
                    sQry = " Create Table tbl_RFID_Issue(RFID_Code Int, RFID_Card_No Text(20), " & _
                        " Vehicle_No Text(20), Driver_Name Text(50), Issue_Date Date, Valid_Date Date, Card_Issue_Status YesNo, " & _
                        "  CoCode Int, YearID Int, EntryDate Date, UserID Int, Primary Key(RFID_Code))"
                    ExicuteNoneQuery(sQry, 3)
                Else

                End If

                'For Access Data base --------------------------------
                If CheckTableName("tblKey", 3) = False Then
                    ' Same single-column tblKey as the SQL Server branch, without NOT NULL.
                    sQry = " CREATE TABLE  tblKey( iKey Int) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepType", 3) = False Then
                    sQry = " Create Table tblRepType (RepTypeCode Int, RepType_Name Text(50), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(RepTypeCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepGroup", 3) = False Then
                    sQry = " Create Table tblRepGroup (GrpCode Int, GrpName Text(15), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (GrpCode) ) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblReport", 3) = False Then
                    ' SqlQuery is Memo here because Access Text columns cannot hold 1000
                    ' characters.
                    sQry = " Create Table tblReport (RepCode Int, RepName Text(50), GrpCode Int, RepType Int, RepDirectQry  YesNo, SqlQuery Memo, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, ViewName Text(100), Primary Key(RepCode)) "
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' CheckField's Access branch adds the column using the type text exactly as
                    ' given, so it must be valid Access DDL.
                    CheckField("ViewName", "Text(100)", "tblReport", 3)
                End If

                If CheckTableName("tblRepColumn", 3) = False Then
                    sQry = " Create Table tblRepColumn (RepCode Int, ColCode Int, ColSrNo Int, TableName Text(30), ColumnName Text(30), ColumnHeader Text(30), ColWidth Int, ColMakeSum YesNo, ColShow YesNo,CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(ColCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepJoin", 3) = False Then
                    sQry = " Create Table tblRepJoin (RepCode Int, JoinCode Int, JoinSrNo Int, TableName1 Text(30), ColumnName1 Text(30), TableName2 Text(30), ColumnName2 Text(30), ReletionType Text(20), JoinOperetor Text(10), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(JoinCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepWhere", 3) = False Then
                    sQry = " Create Table tblRepWhere (RepCode Int, WhrCode Int, WhrSrNo Int, TableName Text(30), ColumnName Text(30), WhrOperetor1 Text(10), WhrValue Text(30), WhrOperetor2 Text(10), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(WhrCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepSortOrder", 3) = False Then
                    sQry = " Create Table tblRepSortOrder (RepCode Int, OrdCode Int, OrdSrNo Int, TableName Text(30), ColumnName Text(30), OrdName Text(10), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(OrdCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblRepGroupBy", 3) = False Then
                    sQry = " Create Table tblRepGroupBy (RepCode Int, GrpByCode Int, OrdSrNo Int, TableName Text(30), ColumnName Text(30), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key(GrpByCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblImpExpSetting", 3) = False Then
                    sQry = " Create Table tblImpExpSetting (SrNo Int, TableName Text(50), TemplateName Text(50), ColumnName Text(50), ColumnHeader Text(50), IsMandetory YesNo, IsRecordCheck YesNo, IsMasterField YesNo, MstTableName Text(50), MstNameField Text(50), MstCodeField Text(50), ImpExpCode Int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date,  Primary Key(ImpExpCode)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblHelp", 3) = False Then
                    sQry = " Create Table tblHelp (HelpCode Int, HelpQry Memo, FormKey Int, FormName Text(40), FormCaption Text(40),  HelpPkNm Text(30), HelpTableName Text(30), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (HelpCode) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblTable", 3) = False Then
                    sQry = " Create Table tblTable(TableCode Int, TableName Text(30), TableText Text(30), TableAlias Text(5), TablePkName Text(30), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (TableCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblColumn", 3) = False Then
                    sQry = " Create Table tblColumn(ColumnCode Int, ColumnName Text(30), ColumnText Text(30), TableName Text(30), TableText Text(30), ColumnSrNo Int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (ColumnCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblUserMaster", 3) = False Then
                    sQry = " Create Table tblUserMaster(UsrCode Int, UsrName Text(50), UsrPassWord Text(50), User_Desription Text(50), UsrType Int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Password_Auto_Expire Date, PRIMARY KEY (UsrCode))"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Only Password_Auto_Expire is back-filled in Access; User_Desription is not
                    ' checked in this branch.
                    CheckField("Password_Auto_Expire", "Date", "tblUserMaster", 3)
                    ' Unlike the SQL Server branch, the date literal is wrapped in DFStart and
                    ' DFEnd rather than single quotes, so the literal form follows whatever those
                    ' hold for the active database.
                    ExicuteNoneQuery("Update tblUserMaster Set Password_Auto_Expire = " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " Where Password_Auto_Expire IS NULL ", 3)
                End If

                If CheckTableName("tblUserRight", 3) = False Then
                    sQry = " Create Table tblUserRight(UsrRightCode Int, UsrRightUsrCode Int, UsrRightFormName Text(50), FormKey Int, RightAdd YesNo, RightEdit YesNo, RightDelete YesNo, RightView YesNo, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, PRIMARY KEY (UsrRightFormName, UsrRightUsrCode, CoCode )) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblCompanySetting", 3) = False Then
                    sQry = " Create table tblCompanySetting ( SettingName Text(50), SettingValue Text(50), SettingType Int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (SettingName,CoCode))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblDeletedData", 3) = False Then
                    sQry = " Create Table tblDeletedData (DataString Memo, DeleteDate Date,PkCode Int, UserID Int, CoCode Int, YearId Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Item_Master", 3) = False Then
                    ' Number columns replace the Numeric(18, 2) columns of the SQL Server branch.
                    sQry = " Create Table tbl_Item_Master (Item_Name Text(30), Item_Code_No Text(10),  Item_Unit Text(10), Item_Type Text(10), Item_Prise Number,  Item_Max_Qty Number, Item_Min_Qty Number, Item_Code Int,  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Item_Code) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Party_Master", 3) = False Then
                    sQry = " Create Table tbl_Party_Master (Party_Name Text(45),  PartyFirstName Text(15),PartyMidName Text(15),  PartyLastName Text(15),  Party_Code_No Text(10), Party_Add1 Text(30),  Party_Add2 Text(30), Party_City Text(30),  Party_Phone Text(15), Party_Website Text(30), Party_Email Text(30), Party_Mobile Text(15),  Party_Type Text(10), Party_Vat_No Text(15), Party_Code Int, Party_Charge Number, CoCode Int, YearID Int, UserID Int, EntryDate Date,UpdateDate Date, primary key (Party_Code) )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblParty_Type_Master", 3) = False Then
                    sQry = "Create Table tblParty_Type_Master (Party_Type_Code Int, Type_Name Text(15), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Party_Type_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_Vehicle_Master", 3) = False Then
                    ' No Else branch here, so an existing Access tbl_Vehicle_Master without
                    ' TareWeight is not upgraded.
                    sQry = "Create Table tbl_Vehicle_Master(Vehicle_Code Int, Party_Code Int,Driver_Name Text(30),  Vehicle_No Text(15), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date,  TareWeight Double, primary key (Vehicle_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tbl_ComPort_Setup", 3) = False Then
                    sQry = " Create Table tbl_ComPort_Setup (ComPort_Setup_Code Int, Port_Name Text(6), Buad_Rate Int, Data_Bit Int, Char_Start_From Int, Char_Len Int, sChar_Format Text(15), Comp_Description Text(30), SrNo Int, Is_Reverse_String YesNo, PrintSize Int, Start_Char Text(2),  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date,  Is_Selected YesNo,  Weighing_Type Int, Total_String_Len Int, Decimal_Point_In_String Int, Is_Decimal_Point YesNo, primary key (ComPort_Setup_Code)) "
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Types are passed in Access syntax and used verbatim by CheckField's Access
                    ' branch; its SQL Server type translation does not run on this path.
                    CheckField("Comp_Description", "Text(30)", "tbl_ComPort_Setup", 3)
                    CheckField("SrNo", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Is_Reverse_String", "YesNo", "tbl_ComPort_Setup", 3)
                    CheckField("Start_Char", "Text(2)", "tbl_ComPort_Setup", 3)
                    CheckField("Is_Decimal_Point", "YesNo", "tbl_ComPort_Setup", 3)
                    ' Passed as "Integer" here while its neighbours pass "Int"; both go unchanged
                    ' into the ALTER TABLE.
                    CheckField("Decimal_Point_In_String", "Integer", "tbl_ComPort_Setup", 3)
                    CheckField("Weighing_Type", "Int", "tbl_ComPort_Setup", 3)
                    CheckField("Is_Selected", "YesNo", "tbl_ComPort_Setup", 3)
                    CheckField("Total_String_Len", "Int", "tbl_ComPort_Setup", 3)
                End If

                If CheckTableName("tbl_Field_Setting", 3) = False Then
                    sQry = " Create Table tbl_Field_Setting (Field_Code Int, Field_Name Text(50), Field_Text Text(50), IsVisible YesNo, IsMendetory YesNo,   SrNo Int,  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblField01", 3) = False Then
                    sQry = " Create Table tblField01(Field01_Code Int, Field01_Name Text(30),  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field01_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblField02", 3) = False Then
                    sQry = " Create Table tblField02(Field02_Code Int, Field02_Name Text(30),  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field02_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblField03", 3) = False Then
                    sQry = " Create Table tblField03(Field03_Code Int, Field03_Name Text(30),  CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field03_Code))"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblAudit_Main", 3) = False Then
                    sQry = " Create Table tblAudit_Main (Audit_Type Text(10), Audit_Code Int, Audit_Date Date, Audit_Time Date,  Key_Code Numeric, Form_Name Text(200), CoCode Int, YearId Int, UserId Int, EntryDate Date )"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblAudit_Detail", 3) = False Then
                    sQry = " Create Table tblAudit_Detail(Audit_Code Int, Sr_No Int, Field_Name Text(50), Old_Value Text(200), New_Value Text(200), Deleted_Data_String Memo)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblUser_Report_Right", 3) = False Then
                    sQry = " Create Table tblUser_Report_Right(User_Report_Right_Code Int, User_Code Int, Reports_Name Text(60), Parent_Reports Text(50), CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                If CheckTableName("tblCustome_Reports_Setting", 3) = False Then
                    ' Column names such as PrInt_Header differ only in letter case from the SQL
                    ' Server names.
                    sQry = " Create Table tblCustome_Reports_Setting(Setting_Code Int, PrInt_Header YesNo, PrInt_Footer YesNo, PrInt_PageNo YesNo, " & _
                    " Print_User_Name YesNo, Print_Grid_Line YesNo, Auto_Fit_In_Page YesNo, Print_Report_Name YesNo, Header_Size Int, Footer_Size Int, " & _
                    " Grid_Font_Name Text(30), Grid_Font_Size Int, Grid_Font_Bold YesNo, " & _
                    " Header_Font_Name Text(30), Header_Font_Size Int, Header_Font_Bold YesNo, " & _
                    " Paper_Size Text(30), Orientation Int, iTop Double, iLeft Double, iRight Double, iBottom Double, " & _
                    " CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    ExicuteNoneQuery(sQry, 3)
                End If

                '----------- Slip ---------------
                If CheckTableName("tblSlip", 3) = False Then
                    ' Access tblSlip uses the same composite key SlipCode, Ticket_No as the SQL
                    ' Server version.
                    sQry = " Create Table tblSlip (SlipCode Int, " & "" & _
                    " Ticket_No Int, WeighType Int, " & "" & _
                    " Vehicle_No Text(50), Party_Code Int, " & "" & _
                    " Item_Code Int, Charges  Number, " & "" & _
                    " GrossWt Number, TareWt Number, " & "" & _
                    " NetWt Number, " & "" & _
                    " GrossDate Datetime, GrossTime Text(5), TareDate Date, TareTime Text(5), " & "" & _
                    " EntryType Int, " & "" & _
                    " PaymentMode Int, Party_Name Text(50), Item_Name Text(50), " & "" & _
                    " Field01_Name Text(50), Field03_Name Text(50), Field02_Name Text(50), " & "" & _
                    " File_Path_1 Text(200), File_Path_2 Text(200), Multi_Weigh_Group_No Int, AutoManual Int, Weight_Seq Text(200), " & "" & _
                    " Pcs Text(50), Field04_Name Text(50), Field05_Name Text(50), Field06_Name Text(50), Stable_Gross_Tare Int, Reference_Ticket_No Int, " & "" & _
                    " Wb_Id Text(15), Is_Offline_Upload Int, Net_Date Date, " & "" & _
                    " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (SlipCode, Ticket_No))"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Only four columns are back-filled in Access, against the longer list in the
                    ' SQL Server branch, so older Access tables gain just these.
                    CheckField("Weight_Seq", "Text(200)", "tblSlip", 3)
                    CheckField("Wb_Id", "Text(15)", "tblSlip", 3)
                    CheckField("Is_Offline_Upload", "Int", "tblSlip", 3)
                    CheckField("Net_Date", "DateTime", "tblSlip", 3)

                End If

                If CheckTableName("tblSlip_Deleted", 3) = False Then
                    ' Access deleted-slip table, no primary key, mirroring tblSlip's columns.
                    sQry = " Create Table tblSlip_Deleted (SlipCode Int, " & "" & _
                    " Ticket_No Int, WeighType Int, " & "" & _
                    " Vehicle_No Text(50), Party_Code Int, " & "" & _
                    " Item_Code Int, Charges  Number, " & "" & _
                    " GrossWt Number, TareWt Number, " & "" & _
                    " NetWt Number, " & "" & _
                    " GrossDate Datetime, GrossTime Text(5), TareDate Date, TareTime Text(5), " & "" & _
                    " EntryType Int, " & "" & _
                    " PaymentMode Int, Party_Name Text(45), Item_Name Text(50), " & "" & _
                    " Field01_Name Text(50), Field03_Name Text(50), Field02_Name Text(50), " & "" & _
                    " File_Path_1 Text(200), File_Path_2 Text(200), Multi_Weigh_Group_No Int, AutoManual Int, Weight_Seq Text(200), " & "" & _
                    " Pcs Text(50), Field04_Name Text(50), Field05_Name Text(50), Field06_Name Text(50), Stable_Gross_Tare Int, Reference_Ticket_No Int, " & "" & _
                    " Wb_Id Text(15), Is_Offline_Upload Int, Net_Date Date, " & "" & _
                    " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date)"
                    ExicuteNoneQuery(sQry, 3)
                Else
                    ' Net_Date is passed as "DateTime" for tblSlip above and "Date" here; each
                    ' string goes into the ALTER TABLE as given.
                    CheckField("Weight_Seq", "Text(200)", "tblSlip_Deleted", 3)
                    CheckField("Wb_Id", "Text(15)", "tblSlip_Deleted", 3)
                    CheckField("Is_Offline_Upload", "Int", "tblSlip_Deleted", 3)
                    CheckField("Net_Date", "Date", "tblSlip_Deleted", 3)
                End If
            End If
            If clsComp.pDataBase_Type = 0 Then
            ElseIf clsComp.pDataBase_Type = 1 Then
            End If
            ' Reached only when no exception escaped; clearing the flag means the next start skips
            ' the upgrade unless the flag is set again.
            clsApp_Setting = New UsrRegister.clsApplicationSetting()
            clsApp_Setting.INIWrite("", "WB_2_11", "Auto_Modify_Database", "0")
            clsApp_Setting = Nothing
        Catch myerror As Exception
            ' The error path also clears the flag, so steps after the failure will not be retried
            ' on the next start unless Auto_Modify_Database is set to 1 again.
            clsApp_Setting = New UsrRegister.clsApplicationSetting()
            clsApp_Setting.INIWrite("", "WB_2_11", "Auto_Modify_Database", "0")
            clsApp_Setting = Nothing
            ' Reflection supplies the method and declaring type names for the log entry; the final
            ' True argument is passed through to ErrorLogWrite unchanged.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Ensures Net_Date exists on tblSlip and tblSlip_Deleted regardless of the INI flag that gates
    ''' CreateCompanyDataBaseTable. Missing tables are skipped, not created.
    ''' </summary>
    Public Sub Create_Company_DataBase_Table_Extra_Field()
        Dim bStatus As Boolean
        Try
            '------------------- Other Exra Field

            bStatus = CheckTableName("tblSlip", 3)
            If bStatus = True Then
                ' The type string goes to CheckField; its SQL Server branch uses DateTime as is,
                ' and its Access branch passes it unchanged to ALTER TABLE.
                CheckField("Net_Date", "DateTime", "tblSlip", 3)
            End If
            bStatus = CheckTableName("tblSlip_Deleted", 3)
            If bStatus = True Then
                CheckField("Net_Date", "DateTime", "tblSlip_Deleted", 3)
            End If
        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds tblCompany, tblYear and tblMenu on connection type 2, then seeds one company and one
    ''' year if their tables are empty. Table creation happens only for Access; for other database
    ''' types the seed steps still run against whatever tables exist.
    ''' </summary>
    Public Sub CreateMainDataBaseTable()
        Dim dtFromDate, dtToDate As Date

        Try

            ' No SQL Server branch exists here, so on pDataBase_Type 0 these three tables must
            ' already exist for the seeding below to work.
            If clsComp.pDataBase_Type = 1 Then

                If CheckTableName("tblCompany", 2) = False Then
                    ' The " & " joins between literal pieces only concatenate text; the statement
                    ' is one CREATE.
                    sQry = " CREATE TABLE tblCompany(CoCode Int, CompName Text(50) ,  CompShortName Text(50) , CompAdd1 Text(100) , CompAdd2 Text(100) , " & " CompCity Text(30) , CompFax Text(20) , CompWebsite Text(50) , " & " CompTel Text(20) , CompEmail Text(30) , " & " RegKey Text(100) , Dt Date, " & " EntryDate Date , PRIMARY KEY (CoCode))"
                    ExicuteNoneQuery(sQry, 2)
                Else
                    ' Dt was added after the first tblCompany layout and is back-filled for older
                    ' files.
                    CheckField("Dt", "Date", "tblCompany", 2)
                End If

                If CheckTableName("tblYear", 2) = False Then
                    ' Composite key CoCode plus YearID allows one row per company per financial
                    ' year.
                    sQry = " CREATE TABLE tblYear(StartDate Date, EndDate Date, CurentYear Text(10), SqlServerName Text(50) , SqlDataBaseName Text(50) , " & " SqlUserName Text(50) , " & " SqlPassword Text(50) , " & " SqlMode YesNo, ClosedYear YesNo, " & " YearID Int, CoCode Int, " & " EntryDate Date, YearKey Int, PRIMARY KEY (CoCode, YearID))"
                    ExicuteNoneQuery(sQry, 2)
                End If

                If CheckTableName("tblMenu", 2) = False Then
                    sQry = " CREATE TABLE tblMenu(" & _
                    " MnCode Int, MnName Text(50), MnText Text(50), " & _
                    " MnSubOf Text(50), MnKey Int, MnSep Int, " & _
                    " MnImg Memo, MnShortCut Text(50), MnMainMenuNo Int, " & _
                    " MnSubMenuNo Int, MnShowFormInUserRight Int, CoCode Int, " & _
                    " YearID Int, UserID int , EntryDate Date , UpdateDate Date, MnIsSubMenu Int, PRIMARY KEY (MnCode))"
                    ExicuteNoneQuery(sQry, 2)
                Else
                    ' "Integer" is passed through unchanged to the Access ALTER TABLE on this
                    ' path.
                    CheckField("MnIsSubMenu", "Integer", "tblMenu", 2)
                End If

            End If
            sQry = " Select * From tblCompany "
            ' The seed insert runs only when ExecuteScalar on this query yields 0, i.e. when no
            ' first value is found; a company row already present prevents a second seed.
            If ExecuteScalar(sQry, 2) = 0 Then
                ' Seeds CoCode 1 with placeholder name and address text; only EntryDate is
                ' dynamic, formatted with DateFormatStore and wrapped in DFStart and DFEnd.
                sQry = "Insert Into tblCompany (CoCode, CompShortName, CompName, CompAdd1, CompAdd2, CompCity, CompFax, CompWebsite, " & _
                " CompTel, CompEmail, RegKey, EntryDate ) Values( " & _
                " 1 , 'Co1', 'Demo Company', 'Add1', 'Add2', '', '', '', '', '', '', " & _
                " " & DFStart & Format(Now, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 2)
            End If

            sQry = " Select CoCode From tblYear"
            ' Same emptiness test for tblYear, so the default year is inserted only once.
            If ExecuteScalar(sQry, 2) = 0 Then
                ' The year runs from 1 January to 31 December of the current calendar year: for
                ' year Y the strings "Y/01/01" and "Y/12/31" are converted by CDate.
                dtFromDate = CDate(Year(Now.Date) & "/01/01")
                dtToDate = CDate(Year(Now.Date) & "/12/31")
                ' Format returns a string that is converted back into Date on assignment, so the
                ' value goes through the current culture's date parsing once more before being
                ' formatted again below.
                dtFromDate = Format(dtFromDate, DateFormatStore)
                dtToDate = Format(dtToDate, DateFormatStore)
                ' Seeds YearID 1 for CoCode 1, CurentYear as the year number text, SqlDataBaseName
                ' from CompDB, ClosedYear False and YearKey 1.
                sQry = "Insert Into tblYear (CoCode, YearID, StartDate, EndDate, CurentYear, SqlDataBaseName, ClosedYear, EntryDate,YearKey) Values( " & _
                " 1, 1, " & DFStart & Format(dtFromDate, DateFormatStore) & DFEnd & ", " & _
                " " & DFStart & Format(dtToDate, DateFormatStore) & DFEnd & ", '" & Year(Now.Date) & "', '" & CompDB & "', " & _
                " " & FalseValue & ", " & _
                " " & DFStart & Format(Now, DateFormatStore) & DFEnd & ",1) "
                ExicuteNoneQuery(sQry, 2)
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a table with the exact name exists on the given connection. SQL Server
    ''' counts matching rows in sys.Tables; Access asks GetSchema for Tables restricted by name. If
    ''' the lookup throws, the error is logged and the function returns its default False, which
    ''' callers treat as a missing table and answer with a CREATE.
    ''' </summary>
    Public Function CheckTableName(ByVal sTableName As String, ByVal ConType As Integer) As Boolean
        Dim dtTable As DataTable
        Dim sField(3) As String
        Try

            If clsComp.pDataBase_Type = 0 Then
                ' RecordExist returns the count; any value above zero means the table exists.
                sQry = " select count(*) as cnt from sys.Tables A Where A.Name = '" & sTableName & "'"
                If RecordExist(sQry, ConType) > 0 Then
                    CheckTableName = True
                Else
                    CheckTableName = False
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Access 
                sField(2) = sTableName

                dtTable = GetSchema("Tables", sField, ConType)
                ' An empty result means no table of that name; one or more rows means it exists.
                If dtTable.Rows.Count = 0 Then
                    CheckTableName = False
                Else
                    CheckTableName = True
                End If

                ' The schema table is disposed once its row count has been read.
                dtTable.Dispose()
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of CheckTableName for views: sys.Views on SQL Server, GetSchema "Views" on
    ''' Access. On an exception it logs and returns the default False, which leads Create_View to
    ''' skip the DROP.
    ''' </summary>
    Public Function Check_View_Name(ByVal sViewName As String, ByVal ConType As Integer) As Boolean
        Dim dtTable As DataTable
        Dim sField(3) As String
        Try

            If clsComp.pDataBase_Type = 0 Then
                ' The view name is placed into the query text between single quotes, so it must
                ' not contain a quote character.
                sQry = " select count(*) as cnt from sys.Views A Where A.Name = '" & sViewName & "'"
                If RecordExist(sQry, ConType) > 0 Then
                    Check_View_Name = True
                Else
                    Check_View_Name = False
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                'Access 
                sField(2) = sViewName

                ' The Access lookup is made on connection type 3 regardless of the ConType
                ' argument.
                dtTable = GetSchema("Views", sField, 3)
                If dtTable.Rows.Count = 0 Then
                    Check_View_Name = False
                Else
                    Check_View_Name = True
                End If

                dtTable.Dispose()
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the named database already exists or is created successfully, False
    ''' otherwise. The lookup in SysDatabases and the CREATE DATABASE both go through connection
    ''' type 1; the CREATE uses the non-transaction executor because SQL Server rejects CREATE
    ''' DATABASE inside a user transaction.
    ''' </summary>
    Public Function CreateDataBase(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean
        Dim dsDatabase As New DataSet

        Try
            CreateDataBase = False
            ' Single quotes in the name are doubled, e.g. Co'1 becomes 'Co''1', so the literal
            ' stays closed; surrounding spaces are trimmed first.
            sQry = "Select * from SysDatabases Where name='" & Replace(sDBaseName.Trim, "'", "''") & "'"
            dsDatabase = FillDataSet(sQry, 1)
            ' An existing database counts as success and nothing is created.
            If dsDatabase.Tables(0).Rows.Count > 0 Then
                CreateDataBase = True
                Exit Function
            End If
            dsDatabase = Nothing
            ' A closing bracket in the name is doubled inside the bracketed identifier, e.g. A]B
            ' becomes [A]]B], so the name cannot end the identifier early.
            sQry = "Create Database [" & Replace(Trim(sDBaseName), "]", "]]") & "]"
            ' A False return from the executor leaves CreateDataBase at False.
            If ExicuteNoneQueryWithoutTransection(sQry, 1) = False Then
                Exit Function
            Else
                CreateDataBase = True
            End If
        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try

    End Function

    ''' <summary>
    ''' Tests only whether a connection to the server's master database can be opened. On failure a
    ''' message box names the server and False is returned; an exception is swallowed without
    ''' logging and also returns False.
    ''' </summary>
    Public Function CheckServerExist(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean
        Dim dsDatabase As New DataSet

        Try


            CheckServerExist = False
            ' ConStrMaster is overwritten here as a side effect, so any later code reading that
            ' variable sees this server and these credentials.
            ConStrMaster = GetConnectionString(sServerName, sUID, sPWD, "Master", sMode)
            If CheckConnection(ConStrMaster) = False Then
                MsgBox("Could Not Connect to Server " & sServerName)
            Else
                CheckServerExist = True
            End If
        Catch myerror As Exception

        End Try

    End Function


    ''' <summary>
    ''' Returns True only when the server answers on its master database and SysDatabases lists the
    ''' given name. A connection failure shows a message box and returns False without running the
    ''' query.
    ''' </summary>
    Public Function CheckDatabaseExist(ByVal sServerName As String, ByVal sUID As String, ByVal sPWD As String, ByVal sDBaseName As String, ByVal sMode As Integer) As Boolean
        Dim dsDatabase As New DataSet

        Try


            CheckDatabaseExist = False
            ConStrMaster = GetConnectionString(sServerName, sUID, sPWD, "Master", sMode)
            If CheckConnection(ConStrMaster) = False Then
                MsgBox("Could Not Connect to Server " & sServerName)
                Exit Function
            End If
            ' Same quote-doubling as CreateDataBase; the query runs on connection type 1.
            sQry = "Select * from SysDatabases Where name='" & Replace(sDBaseName.Trim, "'", "''") & "'"
            dsDatabase = FillDataSet(sQry, 1)
            ' No row means the database does not exist, and the default False is returned.
            If dsDatabase.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If
            dsDatabase = Nothing
            CheckDatabaseExist = True

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try

    End Function

    ''' <summary>
    ''' Makes sure both Access database files exist, creating their folders and copying template
    ''' .mdb files from the Script folder under the startup path. Copying the main file lets
    ''' execution continue, but copying the second file ends the whole process after a message, so
    ''' the program must be restarted to use the new file. Any exception is logged and also ends the
    ''' process.
    ''' </summary>
    Public Function Check_Access_DataBase(ByVal pAccess_Main_DataBase_Path As String, ByVal pAccess_DataBase_Path As String) As Boolean
        Dim sTempPath As String
        Dim clsApp_Setting As UsrRegister.clsApplicationSetting
        Check_Access_DataBase = False
        Try
            ' The folder part keeps everything up to and including the last backslash: for
            ' Dir\Sub\Main.mdb, InStrRev returns 8 and Substring(0, 8) gives Dir\Sub\. A path with
            ' no backslash yields an empty folder string, which CreateDirectory rejects, sending
            ' control to the Catch.
            sTempPath = pAccess_Main_DataBase_Path.Substring(0, InStrRev(pAccess_Main_DataBase_Path, "\", Len(pAccess_Main_DataBase_Path), CompareMethod.Text))
            If System.IO.Directory.Exists(sTempPath) = False Then
                System.IO.Directory.CreateDirectory(sTempPath)
            End If
            If System.IO.File.Exists(pAccess_Main_DataBase_Path) = False Then
                ' The template is copied only when the target is missing, so an existing main
                ' database is never overwritten.
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Script\Bank MainWeDb.mdb", pAccess_Main_DataBase_Path)
            End If

            'Check Create Db folder 
            sTempPath = pAccess_DataBase_Path.Substring(0, InStrRev(pAccess_DataBase_Path, "\", Len(pAccess_DataBase_Path), CompareMethod.Text))
            If System.IO.Directory.Exists(sTempPath) = False Then
                System.IO.Directory.CreateDirectory(sTempPath)
            End If
            If System.IO.File.Exists(pAccess_DataBase_Path) = False Then
                ' New second database: after the template copy, both INI flags are set to 1, so
                ' the next start initialises the application and CreateCompanyDataBaseTable runs
                ' its upgrade pass instead of exiting early.
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Script\Bank WehingDB.mdb", pAccess_DataBase_Path)
                clsApp_Setting = New UsrRegister.clsApplicationSetting
                clsApp_Setting.INIWrite("", "WB_2_11", "Application_Initialize", "1")

                clsApp_Setting.INIWrite("", "WB_2_11", "Auto_Modify_Database", "1")
                clsApp_Setting = Nothing

                ' End terminates the process immediately after the message, so nothing below runs
                ' and Check_Access_DataBase never returns True in this case.
                MsgBox("System Created Data Base Successfully.")
                End
            End If
            ' Reached only when both files already existed or only the main file had to be copied.
            Check_Access_DataBase = True
        Catch myerror As Exception
            ' The error is logged and then the process ends, so a failure here also stops the
            ' application.
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
            End
        End Try
    End Function

    ''' <summary>
    ''' Copies the contents of the source folder into the destination folder, creating the
    ''' destination first. CopyDirectory throws when the source is missing; that exception is logged
    ''' here and the function returns False.
    ''' </summary>
    Public Function Auto_Backup_Access(ByVal pSource_Path As String, ByVal pDestination_Path As String) As Boolean
        Auto_Backup_Access = False
        Try

            If System.IO.Directory.Exists(pDestination_Path) = False Then
                System.IO.Directory.CreateDirectory(pDestination_Path)
            End If
            CopyDirectory(pSource_Path, pDestination_Path)
            Auto_Backup_Access = True

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try


    End Function

    ''' <summary>
    ''' Recursively copies every file and subfolder of Src into Dest, replacing files that already
    ''' exist. Unlike most methods in this module it throws instead of logging, so callers need
    ''' their own Try. Dest must be non-empty, since its last character is read.
    ''' </summary>
    Public Function CopyDirectory(ByVal Src As String, ByVal Dest As String, Optional ByVal bQuiet As Boolean = False) As Boolean


        If Not System.IO.Directory.Exists(Src) Then
            ' Failing fast keeps a missing source from being reported as a successful empty copy.
            Throw New System.IO.DirectoryNotFoundException("The directory " & Src & " does not exists")
        End If

        ' Appending the separator lets file names be joined by plain concatenation below: Bk
        ' becomes Bk\ and Bk\x.mdb follows.
        If Not Dest.Substring(Dest.Length - 1, 1) = System.IO.Path.DirectorySeparatorChar Then Dest &= System.IO.Path.DirectorySeparatorChar

        If Not System.IO.Directory.Exists(Dest) Then System.IO.Directory.CreateDirectory(Dest)

        ' GetFileSystemEntries returns files and subfolders together; the Directory.Exists test
        ' tells them apart.
        For Each s As String In System.IO.Directory.GetFileSystemEntries(Src)

            If System.IO.Directory.Exists(s) Then
                ' Each subfolder is copied into a folder of the same name under Dest; the
                ' recursive call creates it when missing.
                CopyDirectory(s, Dest & System.IO.Path.GetFileName(s), True)
            Else
                ' An existing target file is deleted before the copy, which also passes overwrite
                ' True; a read-only or locked target makes Delete throw out of this method.
                If System.IO.File.Exists(Dest & System.IO.Path.GetFileName(s)) Then System.IO.File.Delete(Dest & System.IO.Path.GetFileName(s))
                System.IO.File.Copy(s, Dest & System.IO.Path.GetFileName(s), True)
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Drops and recreates three views over the party, item and slip tables on connection type 3 so
    ''' their definitions match this code. Returns True only after all three statements run without
    ''' an exception escaping; otherwise the error is logged and the default False is returned.
    ''' </summary>
    Public Function Create_View() As Boolean
        ' This local sQry hides the module-level variable, but Check_View_Name still writes the
        ' module one, so the two do not interfere.
        Dim sQry As String = ""
        Dim bStatus As Boolean
        Try
            ' Dropping before creating is needed because CREATE VIEW fails when a view of that
            ' name already exists.
            bStatus = Check_View_Name("Party_Master", 3)
            If bStatus = True Then
                sQry = " Drop View Party_Master "
                ExicuteNoneQuery(sQry, 3)
            End If
            ' Bracketed aliases give spaced column headings such as [Party Name]; renaming a base
            ' column in tbl_Party_Master requires editing this SELECT.
            sQry = " Create View Party_Master AS " & _
                    "SELECT Party_Name As [Party Name], PartyFirstName As [First Name], PartyMidName As [Midle Name], PartyLastName as [Last Name], " & _
                    "Party_Code_No as [Party Code No.],  Party_Add1 as [Party Add], Party_City as [City], " & _
                    "Party_Phone as [Phone], Party_Mobile as [Mobile], Party_Vat_No as [Vat No] " & _
                    "FROM tbl_Party_Master "
            ExicuteNoneQuery(sQry, 3)

            bStatus = Check_View_Name("Item_Master", 3)
            If bStatus = True Then
                sQry = " Drop View Item_Master "
                ExicuteNoneQuery(sQry, 3)
            End If
            sQry = " Create View Item_Master AS " & _
                    "Select Item_Name As [Item Name], Item_Code_No as [Item Code No], Item_Unit as [Unit], Item_Prise as [Prise], Item_Max_Qty as [Max Qty], " & _
                    "Item_Min_Qty as [Min Qty] " & _
                    "From tbl_Item_Master "
            ExicuteNoneQuery(sQry, 3)

            bStatus = Check_View_Name("Slip_Transaction", 3)
            If bStatus = True Then
                sQry = " Drop View Slip_Transaction "
                ExicuteNoneQuery(sQry, 3)
            End If
            ' Slip_Transaction lists only part of tblSlip's columns; columns added to tblSlip
            ' appear here only if added to this SELECT.
            sQry = " Create View Slip_Transaction AS " & _
                    "SELECT Ticket_No, Vehicle_No, Charges, GrossWt, TareWt, NetWt, GrossDate, GrossTime, TareDate, TareTime, " & _
                    "PaymentMode, Party_Name, Item_Name, Field01_Name,  " & _
                    "Field03_Name, Field02_Name, Pcs, Field04_Name, Field05_Name, Field06_Name " & _
                    "FROM tblSlip "
            ExicuteNoneQuery(sQry, 3)
            Create_View = True

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Seeds default rows on connection type 3: the tblKey row, an Admin user, eleven field
    ''' settings and five serial-port setups. Each insert is guarded by a count query, so rerunning
    ''' adds only rows that are missing. GetKey supplies the codes for the new rows.
    ''' </summary>
    Public Sub InsertDefaultValue(ByVal iCoCode As Integer, ByVal iYearID As Integer)
        Dim sQry As String
        Dim i As Short

        ' GetSetting reads the Windows registry under the application's product name, a separate
        ' store from the INI file used elsewhere for the same key name. The default "1" means
        ' seeding runs when the registry value was never written; a stored 0 skips everything.
        If GetSetting(Application.ProductName, Application.ProductName, "Auto_Modify_Database", CStr(1)) = 0 Then
            Exit Sub
        End If
        Try

            sQry = " Select Count(*) as cnt From tblKey"
            ' tblKey gets one row, and only when it is empty.
            If RecordExist(sQry, 3) = 0 Then
                sQry = " insert into tblKey (iKey) Values(2500)"
                ExicuteNoneQuery(sQry, 3)
            End If

            ' Admin is created with an empty password, UsrType 0 and UserId 1; the test is by
            ' name, so renaming Admin would cause a second insert on the next run.
            If RecordExist("Select count(*) as Cnt From tblUserMaster where UsrName = 'Admin' ", 3) = 0 Then
                sQry = "Insert Into tblUserMaster(UsrCode, UserId,UsrName,UsrPassword,UsrType, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "',1,'Admin','',0,'" & iCoCode & "','" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If

            ' i numbers the field rows in display order and is incremented whether or not each
            ' insert runs, so every field keeps a fixed SrNo: Party_Name 1, Vehicle_No 2,
            ' Item_Name 3, Charges 4, Field01_Name 5 up to Field06_Name 11.
            i = 1

            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where Field_Name = 'Party_Name' ", 3) = 0 Then
                ' The first four fields are inserted visible (TrueValue) and none is mandatory;
                ' TrueValue and FalseValue hold the boolean literal text for the active database.
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Party_Name','Party_Name'," & TrueValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where Field_Name = 'Vehicle_No' ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "','" & i & "', 'Vehicle_No','Vehicle_No'," & TrueValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1


            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where Field_Name = 'Item_Name'", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code,SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "','" & i & "', 'Item_Name','Item_Name'," & TrueValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where Field_Name = 'Charges' ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "','" & i & "', 'Charges','Charges'," & TrueValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            ' From Field01_Name on, fields are seeded invisible, so they stay hidden until enabled
            ' in field settings.
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field01_Name') ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Field01_Name','Field01_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field02_Name') ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Field02_Name','Field02_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field03_Name') ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Field03_Name','Field03_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where Field_Name = 'Pcs' ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Pcs','Pcs'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field04_Name') ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "','" & i & "', 'Field04_Name','Field04_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field05_Name')", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code,SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Field05_Name','Field05_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            i = i + 1
            If RecordExist("Select count(*) as Cnt From tbl_Field_Setting Where (Field_Name = 'Field06_Name') ", 3) = 0 Then
                sQry = "Insert Into tbl_Field_Setting(Field_Code, SrNo, Field_Name, Field_Text,IsVisible, IsMendetory, CoCode, YearID, EntryDate) Values  ('" & GetKey("GetKey", 3) & "', '" & i & "', 'Field06_Name','Field06_Name'," & FalseValue & "," & FalseValue & ",'" & CoCode & "', '" & iYearID & "'," & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If
            '------------------

            'Insert Weighment Setting Data 

            Dim iComPortNo As Long = 0
            ' The first port setup is recognised by SrNo 1 and the remaining four by their
            ' Comp_Description text; changing either in the table makes the next run insert a
            ' duplicate.
            If RecordExist("Select count(*) as Cnt From tbl_ComPort_Setup Where SrNo = 1 ", 3) = 0 Then
                iComPortNo = GetKey("GetKey", 3)
                ' Values in column order: COM1, baud '2400', 8 data bits, total length 10, start
                ' 2, length 7, a seven-character # format, PrintSize 1, selected, weighing type 0,
                ' no decimal point, SrNo 1. Only this row is inserted with Is_Selected True.
                sQry = "Insert Into tbl_ComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                    " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected," & _
                    " Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                    " Start_Char,  CoCode, YearID, EntryDate) Values  (" & iComPortNo & ", 'COM1', '2400',8, 10, 2, 7,'#######', 1," & TrueValue & ", 0, 0," & FalseValue & ", 'IT Kit', 1, '', " & CoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & ") "
                ExicuteNoneQuery(sQry, 3)
            End If

            ' In each seed row the # pattern has as many characters as Char_Len, and
            ' Char_Start_From + Char_Len - 1 stays within Total_String_Len; here 1 + 7 - 1 = 7 ≤
            ' 7.
            If RecordExist("Select count(*) as Cnt From tbl_ComPort_Setup Where Comp_Description = 'Indicator' ", 3) = 0 Then
                iComPortNo = GetKey("GetKey", 3)
                sQry = "Insert Into tbl_ComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                    " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected," & _
                    " Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                    " Start_Char,  CoCode, YearID, EntryDate) Values  (" & iComPortNo & ", 'COM2', '1200',8, 7, 1, 7,'#######', 1," & FalseValue & ", 1, 0, " & FalseValue & ", 'Indicator', 2, '', " & CoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
                ExicuteNoneQuery(sQry, 3)
            End If

            ' Third setup: start 7 and length 5 within 13 characters, 7 + 5 - 1 = 11 ≤ 13, with a
            ' five-character pattern.
            If RecordExist("Select count(*) as Cnt From tbl_ComPort_Setup Where Comp_Description = 'New IT Kit' ", 3) = 0 Then
                iComPortNo = GetKey("GetKey", 3)
                sQry = "Insert Into tbl_ComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                    " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected," & _
                    " Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                    " Start_Char,  CoCode, YearID, EntryDate) Values  (" & iComPortNo & ", 'COM3', '2400',8, 13, 7, 5,'#####', 1," & FalseValue & ", 0, 0, " & FalseValue & ", 'New IT Kit', 3, '', " & CoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
                ExicuteNoneQuery(sQry, 3)
            End If

            ' Fourth setup is the only one with a non-empty Start_Char; start 3 and length 6
            ' within 9 characters.
            If RecordExist("Select count(*) as Cnt From tbl_ComPort_Setup Where Comp_Description = 'LEON Indicator' ", 3) = 0 Then
                iComPortNo = GetKey("GetKey", 3)
                sQry = "Insert Into tbl_ComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                    " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected," & _
                    " Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                    " Start_Char,  CoCode, YearID, EntryDate) Values  (" & iComPortNo & ", 'COM4', '2400', 8, 9, 3, 6, '######', 1," & FalseValue & ", 0, 0, " & FalseValue & ", 'LEON Indicator', 4, 'P', " & CoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
                ExicuteNoneQuery(sQry, 3)
            End If
            ' Fifth setup: baud '9600', start 10 and length 8 within 20 characters, weighing type
            ' 1, SrNo 5.
            If RecordExist("Select count(*) as Cnt From tbl_ComPort_Setup Where Comp_Description = 'CAS Indicator' ", 3) = 0 Then
                iComPortNo = GetKey("GetKey", 3)
                sQry = "Insert Into tbl_ComPort_Setup(ComPort_Setup_Code, Port_Name, Buad_Rate, Data_Bit, " & _
                    " Total_String_Len, Char_Start_From, Char_Len, sChar_Format, PrintSize, Is_Selected," & _
                    " Weighing_Type, Decimal_Point_In_String, Is_Decimal_Point, Comp_Description, SrNo, " & _
                    " Start_Char,  CoCode, YearID, EntryDate) Values  (" & iComPortNo & ", 'COM5', '9600', 8, 20, 10, 8, '########', 1," & FalseValue & ", 1, 0, " & FalseValue & ", 'CAS Indicator', 5, '', " & CoCode & ", " & iYearID & ", " & DFStart & Format(Now.Date, DateFormatStore) & DFEnd & " ) "
                ExicuteNoneQuery(sQry, 3)
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Ensures three report groups exist for the given company, creating each missing one with a
    ''' key from GetKey. The existence test includes CoCode, so each company gets its own set.
    ''' </summary>
    Private Sub Create_Customeze_Reprots(ByVal iCoCode As Integer, ByVal iYearID As Integer)
        Dim iGrpCode As Long
        Dim sQry As String
        Try
            sQry = ""

            ' The count is per group name and company, so an existing group is never inserted
            ' twice for the same CoCode.
            If RecordExist("Select Count(*) as Cnt From tblRepGroup Where GrpName = 'Master' And CoCode =" & iCoCode & " ", 3) = 0 Then
                iGrpCode = GetKey("GetKey", 3)
                ' The date here is wrapped in plain single quotes rather than DFStart and DFEnd,
                ' unlike most other inserts in this module.
                sQry = "Insert Into tblRepGroup(GrpCode, GrpName,  CoCode, YearID, EntryDate) Values  (" & iGrpCode & ", 'Master', " & iCoCode & ", " & iYearID & ", '" & Format(Now.Date, DateFormatStore) & "') "
                ExicuteNoneQuery(sQry, 3)
            End If

            If RecordExist("Select Count(*) as Cnt From tblRepGroup Where GrpName = 'Transaction' And CoCode =" & iCoCode & " ", 3) = 0 Then
                iGrpCode = GetKey("GetKey", 3)
                sQry = "Insert Into tblRepGroup(GrpCode, GrpName,  CoCode, YearID, EntryDate) Values  (" & iGrpCode & ", 'Transaction', " & iCoCode & ", " & iYearID & ", '" & Format(Now.Date, DateFormatStore) & "') "
                ExicuteNoneQuery(sQry, 3)
            End If

            If RecordExist("Select Count(*) as Cnt From tblRepGroup Where GrpName = 'Other Reports' And CoCode =" & iCoCode & " ", 3) = 0 Then
                iGrpCode = GetKey("GetKey", 3)
                sQry = "Insert Into tblRepGroup(GrpCode, GrpName,  CoCode, YearID, EntryDate) Values  (" & iGrpCode & ", 'Other Reports', " & iCoCode & ", " & iYearID & ", '" & Format(Now.Date, DateFormatStore) & "') "
                ExicuteNoneQuery(sQry, 3)
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    ''' <summary>
    ''' Runs two SQL script files from the Script folder on connection type 3 via
    ''' Execute_SqlProcedure, first GetKey.sql, then Create_DataBase_Bakup.sql.
    ''' </summary>
    Public Sub PrepareSqlProcedure()
        ' The handler shows a message box; it catches only errors raised here, since
        ' Execute_SqlProcedure logs its own exceptions.
        On Error GoTo PrepareSqlProcedureErr
        'prepare getkey procedure
        sQry = Application.StartupPath & "\Script\GetKey.sql"

        Execute_SqlProcedure(sQry)

        'Prepare Data Base Backup Procedure
        sQry = Application.StartupPath & "\Script\Create_DataBase_Bakup.sql"

        Execute_SqlProcedure(sQry)


        Exit Sub
PrepareSqlProcedureErr:
        MsgBox("Error In Create Procedure " & vbCrLf & Err.Description, vbInformation, "BasDatabase")
    End Sub
    ''' <summary>
    ''' Reads a script file whole, splits it into batches at each occurrence of the uppercase text
    ''' GO, and executes each batch on connection type 3. Batches run in file order, and a failing
    ''' batch does not stop later ones.
    ''' </summary>
    Private Sub Execute_SqlProcedure(ByVal sPath As String)
        Dim strLines As String
        Dim arrSqlQuery() As String
        Dim iIndex As Short
        Dim FileNumber As Short
        Try
            ' FreeFile supplies an unused file number for the legacy FileOpen and LineInput calls.
            FileNumber = FreeFile()
            FileOpen(FileNumber, sPath, OpenMode.Input)
            ' The script is read line by line until the end of the file.
            strLines = ""
            Do While Not EOF(FileNumber)
                ' LineInput strips line endings, so vbCrLf is re-appended to keep statements on
                ' separate lines.
                strLines = strLines & LineInput(FileNumber) & vbCrLf
            Loop
            FileClose(FileNumber)
            ' Split is case-sensitive and matches GO anywhere in the text, not only on a line of
            ' its own, so scripts must not contain those two uppercase letters elsewhere. The text
            ' after the final GO, often only line breaks, is sent as a batch as well.
            arrSqlQuery = Split(strLines, "GO")

            For iIndex = 0 To UBound(arrSqlQuery)
                ' DoEvents lets the UI repaint between batches while a long script runs.
                Application.DoEvents()
                ' The executor's result is not acted on; the next batch runs either way.
                If ExicuteNoneQuery(arrSqlQuery(iIndex), 3) = False Then
                End If
            Next

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds two columns on connection type 3 through CheckField; each is skipped when already
    ''' present.
    ''' </summary>
    Public Sub AddedField()
        Try
            CheckField("MenuName", "Varchar(50)", "tblUserRights", 3)
            ' The type text contains none of the words CheckField translates, so on SQL Server it
            ' passes unchanged into ALTER TABLE ... ADD.
            CheckField("SrNo", "int IDENTITY (1, 1) NOT NULL", "tblGlobleSettings", 3)
        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, "", BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a column to a table when it is missing. SQL Server checks sys.objects joined to
    ''' sys.columns and converts Access-style type names before ALTER TABLE; Access reads the
    ''' table's columns through a SELECT and uses FieldType unchanged. Exceptions are logged, not
    ''' thrown, so a failed ALTER does not stop the caller's next step.
    ''' </summary>
    Private Sub CheckField(ByVal FldName As String, ByVal FieldType As String, ByVal TableName As String, Optional ByVal ConType As Integer = 3)
        Dim iStart As Integer
        Dim strNum As String
        Dim bStatus As Boolean
        Try
            '---------- Check Field in Table for Sql Server
            'Check Table
            If clsComp.pDataBase_Type = 0 Then
                ' The left join with Count(B.Name) counts only rows where both the user table
                ' (type 'u') and the column name match, so 0 means the column is absent or the
                ' table does not exist.
                sQry = " select Count(B.Name) as cnt  from " & _
                " sys.objects A left join  sys.columns B on A.object_Id = b.object_Id  " & _
                " where A.type = 'u' and A.name = '" & TableName.Trim & "' and B.name = '" & FldName.Trim & "' "
                If RecordExist(sQry, ConType) = 0 Then
                    ' StrComp and InStr here use binary comparison, so only these exact spellings
                    ' are translated: YesNo to Bit NOT NULL DEFAULT 0, any type containing Text to
                    ' VarChar, Double to Float, Single to Real, Integer to SmallInt. Everything
                    ' else, such as nVarChar(50), passes unchanged.
                    If StrComp(FieldType, "YesNo") = 0 Then
                        ' NOT NULL with DEFAULT 0 lets the column be added to a table that already
                        ' has rows.
                        FieldType = "Bit NOT NULL DEFAULT 0"
                    ElseIf InStr(FieldType, "Text") <> 0 Then
                        ' Worked example: Text(100) loses "Text" to give (100), the parentheses
                        ' are removed to give 100, Val returns 100, and FieldType becomes
                        ' VarChar(100). Plain Text with no size gives Val("") = 0, producing
                        ' VarChar(0).
                        strNum = Replace(FieldType, "Text", "")
                        strNum = Replace(strNum, "(", "")
                        strNum = Replace(strNum, ")", "")
                        FieldType = "VarChar(" & Val(strNum) & ")"
                    ElseIf StrComp(FieldType, "Double") = 0 Then
                        FieldType = "Float"
                    ElseIf StrComp(FieldType, "Single") = 0 Then
                        FieldType = "Real"
                    ElseIf StrComp(FieldType, "Integer") = 0 Then
                        FieldType = "SmallInt"
                    End If
                    sQry = "Alter Table " & TableName & " Add " & FldName & " " & FieldType & ""
                    ExicuteNoneQuery(sQry, ConType)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' SELECT * is used only to obtain the column list of the table on Access.
                sQry = " Select * From " & TableName & " "
                Dim Ds As New DataSet
                Ds = FillDataTable(sQry, "tbl", Ds, ConType)
                If Ds.Tables(0).Columns.Count > 0 Then
                    For iStart = 0 To Ds.Tables(0).Columns.Count - 1
                        ' Column names are compared case-insensitively through UCase, so netdate
                        ' and NetDate count as the same column.
                        If UCase(FldName) = UCase(Ds.Tables(0).Columns(iStart).ColumnName.ToString) Then
                            bStatus = True
                            Exit For
                        End If
                    Next
                End If
                ' bStatus starts False and becomes True only on a name match, so a table with no
                ' columns in the result also leads to the ALTER.
                If bStatus = False Then
                    sQry = "Alter Table " & TableName & " Add " & FldName & " " & FieldType & ""
                    ExicuteNoneQuery(sQry, ConType)
                End If
                Ds = Nothing
            End If

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds tblMenu on connection type 2 unless it already holds exactly 33 rows. Any other
    ''' count, more or fewer, deletes every row and reinserts the fixed set below, so menu edits
    ''' stored in the table are lost whenever the count differs.
    ''' </summary>
    Public Sub InsertDefaultMenu()
        Dim sPath As String
        Try
            Ds = New DataSet

            Ds = FillDataTable(" Select * From tblMenu", "tblMenu", Ds, 2)
            Dw = New DataView(Ds.Tables("tblMenu"))
            ' 33 equals the number of InsertMenuData calls below (7 top-level plus 26 children),
            ' so a table filled by this method passes the check on the next run.
            If Dw.Count = 33 Then
                Ds = Nothing
                Dw = Nothing
                Exit Sub
            End If
            sPath = Application.StartupPath & "\Form Icon\"

            ' All rows are removed first, so the inserts cannot collide with existing MnCode
            ' values.
            ExicuteNoneQuery("Delete From tblMenu", 2)

            ' Top-level rows: MnSubOf "None", MnMainMenuNo 1 to 7 for ordering, and the eleventh
            ' argument 0 stored as MnIsSubMenu.
            InsertMenuData(1, "None", "File", 1, "&File", 0, "None", "Alt + F", 1, 0, 0, 1)
            InsertMenuData(2, "None", "Master", 2, "&Master", 0, "None", "Alt + M", 2, 0, 0, 1)
            InsertMenuData(3, "None", "Transaction", 3, "&Transaction", 0, "None", "Alt + T", 3, 0, 0, 1)
            InsertMenuData(4, "None", "Tool", 4, "&Tool", 0, "None", "Alt + T", 4, 0, 0, 1)
            InsertMenuData(5, "None", "Reports", 5, "&Reports", 0, "None", "Alt + R", 5, 0, 0, 1)
            InsertMenuData(6, "None", "Utility", 6, "&Utility", 0, "None", "Alt + U", 6, 0, 0, 1)
            InsertMenuData(7, "None", "Help", 7, "&Help", 0, "None", "Alt + H", 7, 0, 0, 1)


            ' Child rows name their parent through MnSubOf, which must equal a top-level MnText
            ' such as "File"; MnSubMenuNo orders items within the parent, and the omitted optional
            ' arguments store 1 in both MnIsSubMenu and MnShowFormInUserRight.
            InsertMenuData(101, "File", "Server Setting", 101, "&Server Setting", 0, "Server Setting.ico", "Alt + S", 0, 1)
            InsertMenuData(102, "File", "Company Master", 102, "&Company Master", 0, "Company.ico", "", 0, 2)
            InsertMenuData(103, "File", "System Setting", 103, "System Se&tting", 1, "Setting.ico", "", 0, 3)
            InsertMenuData(104, "File", "User Master", 104, "&User Master", 0, "User Master.ico", "", 0, 4)
            InsertMenuData(107, "File", "Log In", 107, "&Log In", 0, "User Login.ico", "", 0, 7)
            InsertMenuData(108, "File", "Exit", 108, "&Exit", 0, "Close.ico", "", 0, 8)

            InsertMenuData(202, "Master", "Party Master", 202, "&Party Master", 0, "Party.ico", "", 0, 1)
            InsertMenuData(204, "Master", "Party Type Master", 204, "Party &Type Master", 0, "Party Type Master.ico", "", 0, 2)
            InsertMenuData(201, "Master", "Item Master", 201, "&Item Master", 0, "Item Master.ico", "", 0, 3)
            InsertMenuData(205, "Master", "Vehicle Master", 205, "&Vehicle Master", 0, "Vehicle master.ico", "", 0, 4)
            ' These three rows pass 1, 1 explicitly, matching the defaults.
            InsertMenuData(209, "Master", "Field01", 209, "Field&1", 0, "Field01_Name.ico", "", 0, 6, 1, 1)
            InsertMenuData(210, "Master", "Field02", 210, "Field&2", 0, "Field02_Name.ico", "", 0, 7, 1, 1)
            InsertMenuData(211, "Master", "Field03", 211, "Field&3", TrueValue, "Field03_Name.ico", "", 0, 8, 1, 1)
            InsertMenuData(206, "Master", "Comport Setup", 206, "&Comport Setup", 0, "Comport Setup.ico", "", 0, 9)
            InsertMenuData(207, "Master", "Select Comport", 207, "Select &Comport", 0, "Select Comport.ico", "", 0, 10)
            InsertMenuData(208, "Master", "Field Setting", 208, "&Field Setting", 0, "Setting.ico", "", 0, 11)

            InsertMenuData(301, "Transaction", "Slip Entry", 301, "&Slip Entry", 0, "Slip Entry.ico", "", 0, 1)

            ' The Tool items pass 0 as the last argument, so their MnShowFormInUserRight is 0,
            ' unlike most other children.
            InsertMenuData(401, "Tool", "Menu Master", 401, "&Menu Master", 0, "Menu.ico", "", 0, 1, 1, 0)
            InsertMenuData(402, "Tool", "Help Entry", 402, "&Help Entry", 0, "Help Entry.ico", "", 0, 2, 1, 0)
            InsertMenuData(404, "Tool", "Default Record Entry", 404, "&Default Record Entry", 0, "Default Entry.ico", "", 0, 4, 1, 0)

            InsertMenuData(504, "Reports", "Analysis Report", 504, "&Analysis Report", 0, "Report.ico", "", 0, 4)

            InsertMenuData(604, "Utility", "SAP File Export", 604, "&SAP File Export", 0, "SAP Export.ico", "", 0, 4)


            InsertMenuData(607, "Utility", "Delete Slip Data", 607, "&Delete Slip Data", 0, "Delete_SLip_Data.ico", "", 0, 7)

            InsertMenuData(608, "Utility", "Change User Password", 608, "&Change User Password", 0, "User Login.ico", "", 0, 8)
            InsertMenuData(609, "Utility", "Photo Viewer", 609, "&Photo Viewer", 0, "Ptoto_Viewer.ico", "", 0, 9, 1, 0)

            InsertMenuData(701, "Help", "Operation Manual Help", 701, "&Operation Manual Help", 0, "About.ico", "", 0, 1)
            Ds = Nothing
            Dw = Nothing
        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one tblMenu row on connection type 2 with CoCode and YearID fixed at 0. Argument
    ''' order differs from column order: the third argument goes to MnText and the fifth, with its
    ''' &amp; accelerator, to MnName. The eleventh argument is MnIsSubMenu and the twelfth
    ''' MnShowFormInUserRight, both defaulting to 1.
    ''' </summary>
    Private Sub InsertMenuData(ByVal iMenuCode As Integer, ByVal iMnSubOf As String, _
    ByVal iMnText As String, ByVal iMnKey As Integer, ByVal iMnName As String, ByVal iMnSep As Integer, ByVal iMnImg As String, _
    ByVal iMnShortCut As String, ByVal iMnMainMenuNo As Integer, ByVal iMnSubMenuNo As Integer, Optional ByVal iMnIsSubMenu As Integer = 1, _
    Optional ByVal iMnShowFormInUserRight As Integer = 1)

        Try

            ' Every value, numeric ones included, is written as a quoted literal and left to the
            ' database to convert; text containing a single quote would end its literal early, so
            ' menu texts must not contain one. First call above gives MnCode 1, MnSubOf None,
            ' MnText File, MnName &File, MnShortCut Alt + F, MnMainMenuNo 1.
            sQry = " Insert Into tblMenu ( MnCode ,MnSubOf ,MnText, MnKey , MnName ,MnSep ,MnImg ,MnShortCut ,MnMainMenuNo ,MnSubMenuNo, MnShowFormInUserRight, MnIsSubMenu, CoCode, YearID) values  ( '" & iMenuCode & "' ,'" & iMnSubOf & "' , '" & iMnText & "' , '" & iMnKey & "' , '" & iMnName & "' , '" & iMnSep & "',  '" & iMnImg & "', '" & iMnShortCut & "' , '" & iMnMainMenuNo & "' , '" & iMnSubMenuNo & "' ,'" & iMnShowFormInUserRight & "', '" & iMnIsSubMenu & "',0,0) "
            ExicuteNoneQuery(sQry, 2)

        Catch myerror As Exception
            Call ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, myerror.Message, myerror.Source, BtMsgType.BtError, True)
        End Try
    End Sub

End Module
End Namespace
