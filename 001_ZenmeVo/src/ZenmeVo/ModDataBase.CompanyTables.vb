Imports UsrRegister

Namespace ZenmeVo
Partial Module ModDataBase

    ''' <summary>
    ''' Brings the company database up to the schema this build expects. The branch used depends on
    ''' clsComp.pDataBase_Type: 0 uses SQL Server syntax (IDENTITY, Bit, nVarchar(Max)), 1 uses
    ''' Access syntax (AUTOINCREMENT, YesNo, Memo) and 2 uses Oracle syntax (NUMBER(19), nVarchar2,
    ''' CLOB, CHAR(1)). It creates each missing table, adds the listed columns to tables that exist,
    ''' then rebuilds the views. Every CREATE is guarded by an existence check, and the ALTER and
    ''' UPDATE statements on existing tables leave data unchanged when run again, so the method can
    ''' run on the same database more than once. With a type other than 0, 1 or 2 no table statement
    ''' is sent, but Increase_tbl_Column_Size, Drop_View, Create_UDF_View and Create_Print_Table are
    ''' still called and the INI key is still reset.
    ''' </summary>
    Public Sub CreateCompanyDataBaseTable()
        ' The gate, every table block, the view rebuild and the final INI write all sit inside
        ' this one Try. The first statement that throws ends the pass on the spot. Every later
        ' table, the views, Create_UDF_View, Create_Print_Table and the write of 0 to
        ' Application_Initialize are then skipped, and control moves to the Catch at the bottom. A
        ' failure in any block added here therefore also stops all the blocks written after it.
        Try

            ' blnCreateFlag ends True only when tblKey is absent. The three branches make the same
            ' check, so for types 0, 1 and 2 the result does not depend on the dialect. For any
            ' other type the flag stays False and the INI key alone decides.
            Dim blnCreateFlag As Boolean = False

            ' pDataBase_Type is read again at every test in this method, and nothing in the method
            ' assigns it, so every block of one pass takes the same dialect branch. Only the
            ' branch that matches the current type runs, so CheckTableName for tblKey is called
            ' once here whatever the dialect.
            If clsComp.pDataBase_Type = 0 Then
                ' CheckTableName gets the bare table name with no schema, and a False answer is
                ' read as "table missing". The same call repeats in each dialect branch, so a
                ' change to how tblKey is found has to be made in all three places to keep them in
                ' step.
                If CheckTableName("tblKey", 3) = False Then
                    ' A database with no tblKey always gets the full pass, because a True flag
                    ' skips the INI test below entirely. Application_Initialize may read 0 on such
                    ' a database and the schema is still built.
                    blnCreateFlag = True
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' Same test for an Access company database. Here too, this result alone decides
                ' whether the gate below reads the INI file at all.
                If CheckTableName("tblKey", 3) = False Then
                    blnCreateFlag = True
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                ' Same test for Oracle. It feeds the same flag, so the gate below behaves
                ' identically whichever of the three dialects is in use.
                If CheckTableName("tblKey", 3) = False Then
                    blnCreateFlag = True
                End If
            End If

            ' This is the gate. When tblKey already exists, the pass runs only if the INI key
            ' Application_Initialize under sSection_Name reads something other than 0. A
            ' successful pass writes 0 back at the end, so an ordinary start on a database that is
            ' already set up returns here without touching the schema. Setting the key to a
            ' non-zero value forces one more full pass.
            If blnCreateFlag = False Then
                ' A settings object is made just for this one read and dropped again on both ways
                ' out of this If, so none outlives the gate. The final write and the Catch each
                ' build their own object in the same way.
                Dim _AppSetting_Check As New clsApplicationSetting
                ' The INI text is compared with the number 0, so Visual Basic converts it to a
                ' number before comparing. "0" and "00" both count as zero and the method returns,
                ' while "1" or "2" force a full pass. Text that does not convert, such as a word,
                ' makes the comparison throw. The Catch then logs it and writes
                ' Auto_Modify_Database without any schema work being done.
                If _AppSetting_Check.INIRead("", sSection_Name, "Application_Initialize", "0") = 0 Then
                    ' The early exit skips the whole method: the table checks,
                    ' Increase_tbl_Column_Size, Drop_View, the view rebuild and the INI write at
                    ' the end. Nothing in the database or the INI file changes on this path.
                    _AppSetting_Check = Nothing
                    ' Exit Sub from inside the Try leaves without entering the Catch, so neither
                    ' Auto_Modify_Database nor the event log is written on this path.
                    Exit Sub
                End If
                ' Reached only when tblKey exists and the INI key is non-zero. The full pass that
                ' follows is built to be repeated: CREATEs run only for missing tables, CheckField
                ' adds only missing columns, and the backfill UPDATEs touch only NULL values.
                _AppSetting_Check = Nothing
            End If

            '----------------------------------------------
            'CREATE Table tblKey------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                ' tblKey is created first, and its presence is what the gate at the top looks for.
                ' Once it exists, later starts depend only on the INI key. A pass that stops with
                ' an exception after this point is therefore run again on the next start only if
                ' Application_Initialize is non-zero.
                If CheckTableName("tblKey", 3) = False Then
                    ' Only this statement names the dbo schema. The other SQL Server statements
                    ' use the connection's default schema, and CheckTableName is given the bare
                    ' table name.
                    sQry = " CREATE TABLE dbo.tblKey( iKey int NOT NULL ) "
                    ' sQry is not declared in this method. Each block sets it just before sending
                    ' it, so once the method ends it holds whichever statement was built last.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblKey", 3) = False Then
                    ' Unlike the SQL Server and Oracle statements, the Access column carries no
                    ' NOT NULL, so an Access tblKey accepts a row with a NULL iKey. The gate tests
                    ' only that the table exists, so its contents never affect this method.
                    sQry = " CREATE TABLE  tblKey( iKey Int) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblKey", 3) = False Then
                    ' Oracle accepts int as a type name and stores the column as NUMBER(38), a
                    ' whole number. As on SQL Server, the column is NOT NULL.
                    sQry = " CREATE TABLE tblKey( iKey int NOT NULL ) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            '----------------------------------------------
            'CREATE Table tblKey------End-----------------------
            '----------------------------------------------

            If clsComp.pDataBase_Type = 0 Then
                ' Every table from here on follows one pattern: a CheckTableName test per dialect,
                ' then a CREATE with the full column list when the table is missing. Some tables
                ' also have CheckField calls in the Else that bring an older table up to the same
                ' list. tblHelp has no Else in any branch, so an existing tblHelp is left exactly
                ' as it is.
                If CheckTableName("tblHelp", 3) = False Then
                    ' HelpCode is the key and has no IDENTITY, so callers supply every code.
                    ' Inserting a code that already exists fails on the primary key.
                    sQry = " Create Table tblHelp (HelpCode int, HelpQry nVarchar(2000) Not Null Default(''), FormKey int Default(0), " &
                            "FormName nVarchar(40) Not Null Default(''), FormCaption nVarchar(40) Not Null Default(''), " &
                            " HelpPkNm nVarchar(30) Default(''), HelpTableName nVarchar(30) Default(''), CoCode int, YearID int, UserID int , EntryDate DateTime , UpdateDate DateTime, " &
                            "Primary Key (HelpCode) )"
                    ' HelpQry is NOT NULL with an empty-text default. An insert that leaves the
                    ' column out succeeds, but one that passes NULL for it explicitly is refused.
                    ' A help query longer than 2000 characters is refused by SQL Server, not
                    ' stored in part.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblHelp", 3) = False Then
                    ' On Access the help query is a Memo, which is not bound by the 255-character
                    ' limit of a Text column. FormName and FormCaption stay Text(40) as on SQL
                    ' Server. No column here has a default, so an insert that leaves columns out
                    ' stores NULL in them.
                    sQry = " Create Table tblHelp (HelpCode Int, HelpQry Memo, FormKey Int, FormName Text(40), FormCaption Text(40), " &
                           " HelpPkNm Text(30), HelpTableName Text(30), CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (HelpCode) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblHelp", 3) = False Then
                    ' On Oracle the help query is nVarchar2(2000), the same 2000-character limit
                    ' as on SQL Server. Every numeric column is NUMBER(19), a whole number of up
                    ' to 19 digits.
                    sQry = " Create Table tblHelp (HelpCode NUMBER(19), HelpQry nVarchar2(2000), FormKey NUMBER(19), FormName nVarchar2(40), FormCaption nVarchar2(40), " &
                           " HelpPkNm nVarchar2(30), HelpTableName nVarchar2(30), CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(HelpCode) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblPC_Node", 3) = False Then
                    ' NodeCode is numbered by the database from 1 in steps of 1 (first row 1, next
                    ' 2), and numbers freed by deletes are not reused.
                    sQry = " Create Table tblPC_Node (NodeCode Int IDENTITY (1, 1) NOT NULL, Data nVarchar(2000) Not Null Default(''), Primary Key (NodeCode) )"
                    ' Data is NOT NULL with a default, so a node row inserted with no Data value
                    ' still stores a value, not NULL. Text longer than 2000 characters is refused.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblPC_Node", 3) = False Then
                    ' On Access NodeCode is AUTOINCREMENT, which by default numbers rows 1, 2, 3
                    ' and so on. On both dialects inserts leave the key out and the database
                    ' assigns it.
                    sQry = " Create Table tblPC_Node (NodeCode AUTOINCREMENT, Data Memo, Primary Key (NodeCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then

            End If

            If clsComp.pDataBase_Type = 0 Then
                ' RepCode is numbered by IDENTITY, and this statement declares no primary key. The
                ' Is... flags are Bits with no default, so a report inserted without them stores
                ' NULL in each. View_Both_Export and IsExport_Header read 0 when omitted.
                If CheckTableName("tblQuery_Report", 3) = False Then
                    sQry = " Create Table tblQuery_Report (RepCode Int IDENTITY (1, 1) NOT NULL, Report_Name nVarchar(100),  Rep_SrNo Int, Query_String nVarchar(2000) Not Null Default(''), " &
                    " Where_String nVarchar(2000) Not Null Default(''), Order_By_String nVarchar(2000) Not Null Default(''),  IsDt Bit, " &
                    "IsTime Bit, IsParty Bit, IsSupplier Bit, IsItem Bit, IsVehicle Bit, IsField01 Bit, IsField02 Bit, IsField03 Bit, " &
                    " IsField04 Bit, IsField05 Bit, IsField06 Bit, IsPcs Bit, IsTicket_No Bit, IsPayMode Bit, IsTicket_Status Bit, " &
                    " IsUser Bit,  IsBatch Bit, IsAudit Bit, IsExport Bit, View_Both_Export Int Not NULL DEFAULT (0), " &
                    " IsExport_Header Bit Not NULL DEFAULT (0), " &
                    " CoCode int Not NULL DEFAULT (0) , YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime, UpdateDate DateTime)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' These column names also appear in the CREATE above, so new and upgraded
                    ' tables end up with the same columns. A column added to the CREATE needs a
                    ' CheckField line here, and the reverse, or the two kinds of database drift
                    ' apart.
                    CheckField("IsBatch", "bit", "tblQuery_Report", 3)
                    ' Each CheckField call gives the column name, the type text and the table. The
                    ' type text takes the place of a column definition, so it can carry NOT NULL
                    ' and DEFAULT clauses, as the View_Both_Export line below shows.
                    CheckField("IsAudit", "bit", "tblQuery_Report", 3)
                    CheckField("IsExport", "bit", "tblQuery_Report", 3)
                    ' Rep_SrNo is added as a plain nullable Int. Reports saved before it existed
                    ' read NULL here, because nothing in this pass backfills it.
                    CheckField("Rep_SrNo", "Int", "tblQuery_Report", 3)
                    ' On SQL Server a NOT NULL column can be added to a table that already has
                    ' rows only when a DEFAULT is given, and the existing rows then take that
                    ' default, here 0. Without the DEFAULT in this text the add fails on any table
                    ' that holds rows.
                    CheckField("View_Both_Export", "Int Not NULL DEFAULT (0)", "tblQuery_Report", 3)
                    CheckField("IsExport_Header", "Bit Not NULL DEFAULT (0)", "tblQuery_Report", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' The Access table has the same report flags as YesNo columns and the three query
                ' texts as Memo. Long query, where and order-by texts are therefore not cut at 255
                ' characters.
                If CheckTableName("tblQuery_Report", 3) = False Then
                    sQry = " Create Table tblQuery_Report (RepCode  AUTOINCREMENT, Report_Name Text(100),  Rep_SrNo Int, Query_String Memo, " &
                   " Where_String Memo, Order_By_String Memo,  IsDt YesNo, " &
                   "IsTime YesNo, IsParty YesNo, IsSupplier YesNo, IsItem YesNo, IsVehicle YesNo, IsField01 YesNo, IsField02 YesNo, IsField03 YesNo, " &
                   " IsField04 YesNo, IsField05 YesNo, IsField06 YesNo, IsPcs YesNo, IsTicket_No YesNo, IsPayMode YesNo, IsTicket_Status YesNo, " &
                   " IsUser YesNo, IsBatch YesNo, IsAudit YesNo, IsExport YesNo, View_Both_Export Int, " &
                   " IsExport_Header YESNO DEFAULT 0 NOT NULL, " &
                   " CoCode int, YearID int, UserID int , EntryDate Date, UpdateDate Date)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Access uses its own type names, so each dialect branch passes its own type
                    ' text to CheckField while the column names stay the same as in the SQL Server
                    ' branch.
                    CheckField("IsBatch", "YesNo", "tblQuery_Report", 3)
                    CheckField("IsAudit", "YesNo", "tblQuery_Report", 3)
                    CheckField("IsExport", "YesNo", "tblQuery_Report", 3)
                    CheckField("Rep_SrNo", "Int", "tblQuery_Report", 3)
                    CheckField("View_Both_Export", "Int", "tblQuery_Report", 3)
                    ' IsExport_Header gets DEFAULT 0 NOT NULL in both the Access CREATE and this
                    ' CheckField text, the same rule the SQL Server branch gives it with NOT NULL
                    ' DEFAULT (0).
                    CheckField("IsExport_Header", "YESNO DEFAULT 0 NOT NULL", "tblQuery_Report", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then

            End If

            ' View_Audit, built at the end of the pass, joins tblUser_Master on UsrCode. This
            ' table has to exist by then, or that CREATE VIEW fails and the pass ends in the
            ' Catch.
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUser_Master", 3) = False Then
                    ' UsrCode is the key and is not generated, so a duplicate user code fails the
                    ' insert. Block_User is NOT NULL with default 0, so a new user row counts as
                    ' unblocked unless a value is given.
                    sQry = " Create Table tblUser_Master(UsrCode int, UsrName nVarchar(50) DEFAULT (''), UsrPassWord nVarchar(50) DEFAULT (''), " &
                               " User_Desription nVarchar(50) DEFAULT (''), UsrType int, InOut_Type_Code Int, Active_Edit bit, Active_Delete Bit, " &
                           "Active_Print Bit, Active_Right_User_Wise Bit, " &
                           "Active_Manual_Weight_Entry Bit, Block_User Bit Not NULL DEFAULT (0), " &
                               " IsAllowed_Tare_Tolerance_Verification bit, " &
                               " CoCode int Not NULL DEFAULT (0) ," &
                               " YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime," &
                               " UpdateDate DateTime, Password_Auto_Expire DateTime, PRIMARY KEY (UsrCode))"
                    ' Password_Auto_Expire is a DateTime with no default, so a user inserted
                    ' without it holds NULL there. The Active_ flags also have no default and
                    ' start NULL unless the insert gives them a value.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' A table created by this method already has this column, so CheckField finds
                    ' it. The UPDATE that follows then only fills NULLs left by user rows that
                    ' were inserted without a value for the flag. Because it runs on every full
                    ' pass, it also catches users added since the previous pass.
                    CheckField("IsAllowed_Tare_Tolerance_Verification", "Bit", "tblUser_Master", 3)
                    ' The UPDATE follows CheckField because it names the column CheckField may
                    ' just have added. On an older table that column is NULL in every existing
                    ' row, and this sets it to FalseValue, whose text is pasted into the SQL as
                    ' is. Once no NULLs remain, running it again changes nothing.
                    clsConnection.ExicuteNoneQuery("Update tblUser_Master Set IsAllowed_Tare_Tolerance_Verification = " & FalseValue & " Where IsAllowed_Tare_Tolerance_Verification IS NULL ", 3, True)

                    ' A table created by this method declares InOut_Type_Code as plain Int. The
                    ' NOT NULL DEFAULT(0) text applies only where the column is being added to an
                    ' existing table.
                    CheckField("InOut_Type_Code", "Int Not Null DEFAULT(0)", "tblUser_Master", 3)

                    ' SQL Server converts the string 'False' to bit 0, so this default behaves
                    ' like DEFAULT(0).
                    CheckField("Block_User", "Bit Not Null DEFAULT('False')", "tblUser_Master", 3)
                End If

            ElseIf clsComp.pDataBase_Type = 1 Then
                ' No column in the Access user table has a DEFAULT. Block_User and InOut_Type_Code
                ' therefore start NULL for a user inserted without them, and the backfill UPDATEs
                ' in the Else below turn such NULLs into definite values on the next full pass.
                If CheckTableName("tblUser_Master", 3) = False Then
                    sQry = " Create Table tblUser_Master(UsrCode Int, UsrName Text(50), UsrPassWord Text(50), " &
                         "User_Desription Text(50), UsrType Int,InOut_Type_Code Int, " &
                         " Active_Edit YesNo, Active_Delete YesNo, Active_Print YesNo, Active_Right_User_Wise YesNo, " &
                         "Active_Manual_Weight_Entry YesNo, Block_User YesNo, " &
                         " IsAllowed_Tare_Tolerance_Verification YESNO, " &
                        " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Password_Auto_Expire Date, PRIMARY KEY (UsrCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' All the CheckField calls in this branch run before the UPDATE that names the
                    ' same column. By the time each UPDATE runs, its column exists, whether the
                    ' table is old or was created on an earlier pass.
                    CheckField("IsAllowed_Tare_Tolerance_Verification", "YesNo", "tblUser_Master", 3)
                    clsConnection.ExicuteNoneQuery("Update tblUser_Master Set IsAllowed_Tare_Tolerance_Verification = " & FalseValue & " Where IsAllowed_Tare_Tolerance_Verification IS NULL ", 3, True)

                    ' Block_User is added here as a plain YesNo, without the DEFAULT that the SQL
                    ' Server branch gives it. On Access it is the UPDATE further down that gives
                    ' existing users a value.
                    CheckField("Block_User", "YesNo", "tblUser_Master", 3)

                    ' InOut_Type_Code likewise arrives as a plain Int. The UPDATE below turns its
                    ' NULLs into 0, the same value the DEFAULT(0) gives on SQL Server.
                    CheckField("InOut_Type_Code", "Int", "tblUser_Master", 3)
                    ' On Access the backfills come after the CheckField calls that may create
                    ' Block_User and InOut_Type_Code, so rows from before those columns get 0 and
                    ' FalseValue instead of NULL.
                    clsConnection.ExicuteNoneQuery("Update tblUser_Master Set InOut_Type_Code =0 Where InOut_Type_Code IS NULL ", 3, True)
                    ' Runs on every full pass, so it also fills Block_User for users inserted
                    ' since the last pass without a value. A user already holding a value is not
                    ' touched, because the WHERE keeps only NULL rows.
                    clsConnection.ExicuteNoneQuery("Update tblUser_Master Set Block_User = " & FalseValue & " Where Block_User IS NULL ", 3, True)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                ' The Oracle user table is built with a longer column list. It includes columns
                ' such as Active_Multi_Weight, Active_Tag_Binding and Sensor_Deactivation_Process
                ' that the SQL Server and Access statements do not create.
                If CheckTableName("tblUser_Master", 3) = False Then

                    ' The Oracle flags are CHAR(1) because Oracle has no Bit or YesNo column type.
                    ' Which character means true is set by the code that writes these columns.
                    sQry = " Create Table tblUser_Master(UsrCode NUMBER(19), UsrName nVarchar2(50), UsrPassWord nVarchar2(50), " &
                            " User_Desription nVarchar2(50), UsrType NUMBER(19),In_Type NUMBER(19), " &
                            " Active_Edit CHAR(1), Active_Delete CHAR(1), Active_Print CHAR(1), Active_Right_User_Wise CHAR(1), " &
                            "Active_DO_Weight_Edit_Right CHAR(1), " &
                            " Active_Manual_Weight_Entry CHAR(1), InOut_Type_Code NUMBER(19), " &
                            "Active_Multi_Weight CHAR(1), Active_Re_Weight CHAR(1), Active_Cancel_Weighment CHAR(1), " &
                            "Active_Card_Submit_By_Force CHAR(1), " &
                            " Active_Vehicle_Forcely_Out CHAR(1), Active_Vehicle_Back_To_Draft CHAR(1), Active_Boom_Open_Manualy CHAR(1), " &
                            " Active_Vehicle_Blocked CHAR(1), Active_Vehicle_Unblocked CHAR(1), Active_Tag_Binding CHAR(1), Sensor_Deactivation_Process CHAR(1), " &
                            "Block_User CHAR(1), IsAllowed_Tare_Tolerance_Verification CHAR(1), " &
                            " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, Password_Auto_Expire Date, PRIMARY KEY(UsrCode))"
                    ' UsrCode is NUMBER(19), a whole number, and the primary key refuses a second
                    ' user with the same code, just as on the other dialects.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else

                End If


            End If

            If clsComp.pDataBase_Type = 0 Then
                ' The same three key columns are named in every dialect's CREATE, so the rule of
                ' one rights row per form, user and company holds on SQL Server, Access and Oracle
                ' alike.
                If CheckTableName("tblUser_Right", 3) = False Then
                    ' The primary key (UsrRightFormName, UsrRightUsrCode, CoCode) allows one
                    ' rights row per form, user and company, and a second row for the same three
                    ' values fails. Neither UsrRightCode nor YearID is part of the key, so rights
                    ' do not differ by year.
                    sQry = " Create Table tblUser_Right(UsrRightCode int, UsrRightUsrCode int Not Null, UsrRightFormName nVarchar(50) Not Null Default(''), FormKey int Default(0), RightAdd bit, RightEdit bit, RightDelete bit, RightView bit, CoCode int Not NULL DEFAULT (0) , YearID int Not NULL DEFAULT (0), UserID int , EntryDate DateTime , UpdateDate DateTime, PRIMARY KEY (UsrRightFormName, UsrRightUsrCode, CoCode )) "
                    ' Worked example: a row for form A, user 5 and company 1 can exist once, while
                    ' the same form and user with company 2 is a separate row that is allowed.
                    ' UsrRightFormName defaults to empty text, so a second row with the form name
                    ' left out for the same user and company is refused.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUser_Right", 3) = False Then
                    ' Access does not allow NULL in primary key columns. An Access rights row with
                    ' no form name, user code or company code is refused, even though these column
                    ' definitions carry no NOT NULL.
                    sQry = " Create Table tblUser_Right(UsrRightCode Int, UsrRightUsrCode Int, UsrRightFormName Text(50), FormKey Int, RightAdd YesNo, RightEdit YesNo, RightDelete YesNo, RightView YesNo, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, PRIMARY KEY (UsrRightFormName, UsrRightUsrCode, CoCode )) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblUser_Right", 3) = False Then
                    ' The four rights are CHAR(1) columns, so Oracle refuses any value longer than
                    ' one character.
                    sQry = " Create Table tblUser_Right(UsrRightCode NUMBER(19), UsrRightUsrCode NUMBER(19), UsrRightFormName nVarchar2(50), FormKey NUMBER(19), RightAdd CHAR(1), RightEdit CHAR(1), RightDelete CHAR(1), RightView CHAR(1), CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(UsrRightFormName, UsrRightUsrCode, CoCode )) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUser_Report_Right", 3) = False Then
                    ' The table has no key, so repeated rows for the same user and report are
                    ' accepted.
                    sQry = " Create Table tblUser_Report_Right(User_Report_Right_Code Int, User_Code Int, Reports_Name nVarChar(60), Parent_Reports nVarChar(50), CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ' Reports_Name allows 60 characters and Parent_Reports 50 on all three
                    ' dialects, so a report name that fits one database fits the others.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUser_Report_Right", 3) = False Then
                    ' Access column types mirror the SQL Server ones, Text(60) and Text(50), and
                    ' no column has a default.
                    sQry = " Create Table tblUser_Report_Right(User_Report_Right_Code Int, User_Code Int, Reports_Name Text(60), Parent_Reports Text(50), CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblUser_Report_Right", 3) = False Then
                    ' On Oracle the codes are NUMBER(19), whole numbers of up to 19 digits.
                    sQry = " Create Table tblUser_Report_Right(User_Report_Right_Code NUMBER(19), User_Code NUMBER(19), Reports_Name nVarchar2(60), Parent_Reports nVarchar2(50), CoCode NUMBER(19), YearID NUMBER(19), EntryDate Date, UserID Int)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblCompany_Setting", 3) = False Then
                    ' The key (SettingName, CoCode) gives each setting one value per company,
                    ' shared across years. A second insert for the same pair fails, so a changed
                    ' value must replace the existing row.
                    sQry = " Create table tblCompany_Setting ( SettingName nVarchar(255) Default(''), " &
                             "SettingValue nVarchar(4000) Default(''), SettingType Int Default(0), " &
                             "CoCode Int Default(0), YearID Int Default(0), UserID Int Default(0), " &
                             "EntryDate DateTime, UpdateDate DateTime, Primary Key (SettingName,CoCode))"
                    ' Every column except the two dates has a default. An insert that names only
                    ' SettingName and SettingValue stores SettingType 0, CoCode 0, YearID 0 and
                    ' UserID 0, and that CoCode 0 becomes part of the row's key.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Runs on every pass. Declaring SettingValue as nVarchar(4000) again changes
                    ' nothing when it already has that size and widens a smaller one. 4000 is the
                    ' largest fixed nVarchar size SQL Server allows, and past that only
                    ' nVarchar(Max) remains.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblCompany_Setting ALTER COLUMN SettingValue nVarchar(4000)", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' Access has no ALTER in its Else for this table, so an existing Access
                ' SettingValue keeps the type it already has.
                If CheckTableName("tblCompany_Setting", 3) = False Then
                    ' An Access Text column stops at 255 characters, which is why SettingName is
                    ' Text(255) and SettingValue is Memo.
                    sQry = " Create table tblCompany_Setting ( SettingName Text(255), SettingValue Memo, SettingType Int, " &
                            "CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (SettingName,CoCode))"
                    ' No Access column has a default here. An insert that leaves out CoCode is
                    ' refused, because CoCode is part of the primary key and Access does not allow
                    ' NULL in key columns.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblCompany_Setting", 3) = False Then
                    ' The Oracle table has the same two-column key, with SettingName limited to
                    ' 255 characters as on the other dialects.
                    sQry = " Create table tblCompany_Setting ( SettingName nVarchar2(255), SettingValue nVarchar2(4000), SettingType NUMBER(19), " &
                            "CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(SettingName,CoCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblWeb_Rep_Setting", 3) = False Then
                    ' Same key rule as tblCompany_Setting: one value per setting name and company.
                    ' SettingValue is limited to 255 characters here, against 4000 there.
                    sQry = " Create table tblWeb_Rep_Setting ( SettingName nVarchar(255) Default(''), SettingValue nVarchar(255) Default(''), SettingType Int Default(0), " &
                               "CoCode Int Default(0), YearID Int Default(0), UserID Int Default(0), " &
                               "EntryDate DateTime, UpdateDate DateTime, Primary Key (SettingName,CoCode))"
                    ' The ALTER in the Else runs on every full pass and sets SettingValue to 255
                    ' characters. SQL Server refuses it if any stored value is longer, and that
                    ' refusal sends the whole pass to the Catch.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Applies nVarchar(255) on every pass so that an existing SettingValue ends at
                    ' the same size as one in a newly created table.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblWeb_Rep_Setting ALTER COLUMN SettingValue nVarchar(255)", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblWeb_Rep_Setting", 3) = False Then
                    ' On Access SettingValue is Text(255), the largest size an Access Text column
                    ' allows.
                    sQry = " Create table tblWeb_Rep_Setting ( SettingName Text(255), SettingValue Text(255), SettingType Int, " &
                           "CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (SettingName,CoCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' This ALTER runs on every full Access pass. It leaves SettingValue as
                    ' Text(255), the same type the CREATE above uses.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblWeb_Rep_Setting ALTER COLUMN SettingValue Text(255)", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblWeb_Rep_Setting", 3) = False Then
                    ' On Oracle SettingValue holds 200 characters. A value of 201 to 255
                    ' characters that the other two dialects accept is refused here.
                    sQry = " Create table tblWeb_Rep_Setting ( SettingName nVarchar2(255), SettingValue nVarchar2(200), SettingType NUMBER(19), " &
                            "CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(SettingName,CoCode))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblItem_Master", 3) = False Then
                    ' Item_Code is the key and is not generated. Numeric(18, 2) holds up to 16
                    ' digits before the point and 2 after, so 1234.567 is stored as 1234.57.
                    ' Item_Prise, Item_Max_Qty and Item_Min_Qty are NOT NULL with default 0.
                    sQry = " Create Table tblItem_Master (Item_Name nvarchar(150) Default(''), Item_Code_No nvarchar(10) Default(''), " &
                              " Item_Unit nvarchar(10) Default(''), Item_Type nvarchar(10) Default(''), Item_Prise Numeric(18, 2) Not Null Default(0), " &
                              " Tare_Weight Numeric(18, 2), " &
                              " Item_Max_Qty Numeric(18, 2) Not Null Default(0), Item_Min_Qty Numeric(18, 2) Not Null Default(0), " &
                              "Item_Code int Not Null Default(0), " &
                              " HSN_Code nvarchar(30) Default(''), " &
                              " CoCode int Not Null Default(0), YearID int Not Null Default(0), " &
                              "UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Item_Code) )"
                    ' Tare_Weight is the one weight column with no NOT NULL or default, so an item
                    ' saved without it reads NULL, not 0.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Both columns also appear in the CREATE, so new and upgraded tables end with
                    ' the same columns. Keep the two lists in step when adding more.
                    CheckField("HSN_Code", "nvarchar(30)", "tblItem_Master", 3)
                    ' Tare_Weight is added as Numeric(18, 2), the type the CREATE uses, so old and
                    ' new tables both store item tare weights with two decimals.
                    CheckField("Tare_Weight", "Numeric(18, 2)", "tblItem_Master", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblItem_Master", 3) = False Then
                    ' In Access DDL, Number without a size is a Double, a binary floating-point
                    ' type, unlike the exact Numeric(18, 2) used on SQL Server. Sums of prices or
                    ' weights may differ in the last digits between the two databases.
                    sQry = " Create Table tblItem_Master (Item_Name Text(150), Item_Code_No Text(10), " &
                               " Item_Unit Text(10), Item_Type Text(10), Item_Prise Number, " &
                               " Item_Max_Qty Number, Item_Min_Qty Number, Item_Code Int, Tare_Weight Number, " &
                               " HSN_Code Text(30), " &
                               " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Item_Code) )"
                    ' Item_Code is a plain Int primary key here as well, so on every dialect the
                    ' caller supplies item codes and a duplicate is refused.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("HSN_Code", "Text(30)", "tblItem_Master", 3)
                    ' Tare_Weight is added as Number, the same Double type the Access CREATE uses
                    ' for the item's other quantities.
                    CheckField("Tare_Weight", "Number", "tblItem_Master", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblItem_Master", 3) = False Then
                    ' Oracle NUMBER(19,2) keeps 17 digits before the point and 2 after.
                    ' Tare_Weight is NUMBER(19) with no scale, which stores whole numbers only.
                    sQry = " Create Table tblItem_Master (Item_Name nVarchar2(150), Item_Code_No nVarchar2(10), " &
                              " Item_Unit nVarchar2(10), Item_Type nVarchar2(10), Item_Prise NUMBER(19,2), " &
                              " Item_Max_Qty NUMBER(19,2), Item_Min_Qty NUMBER(19,2), Item_Code NUMBER(19), " &
                              " Tare_Weight NUMBER(19), " &
                              " HSN_Code nVarchar2(30), " &
                              " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(Item_Code) )"
                    ' On Oracle Item_Prise and the two quantity limits keep two decimals, while
                    ' Item_Code is a whole-number key.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' HSN_Code is nVarchar2(30), the same 30-character limit as Text(30) on Access
                    ' and nvarchar(30) on SQL Server.
                    CheckField("HSN_Code", "nVarchar2(30)", "tblItem_Master", 3)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblParty_Master", 3) = False Then
                    ' Party_Code is the key and is not generated. Party_Charge and Rate_Type are
                    ' NOT NULL with default 0.
                    sQry = " Create Table tblParty_Master (Party_Name nvarchar(150) Default(''), " &
                              "Party_Code_No nvarchar(10) Default(''), Party_Add1 nvarchar(50) Default(''), " &
                              " Party_Add2 nvarchar(50) Default(''), Party_City nvarchar(30) Default(''), " &
                              " Party_Phone nvarchar(15) Default(''), Party_Website nvarchar(30) Default(''), " &
                              "Party_Email nvarchar(30) Default(''), Party_Mobile nvarchar(15) Default(''), " &
                              " Party_Type nvarchar(10) Default(''), Party_Vat_No nvarchar(15) Default(''), " &
                              "Party_Code int Not Null Default(0), Party_Charge Numeric(18, 2) Not Null Default(0), Rate_Type Int Not Null Default(0), " &
                              " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime ,UpdateDate DateTime, primary key (Party_Code) )"
                    ' Party_Email and Party_Website are 30 characters on SQL Server, so longer
                    ' entries are refused. Party_Add1 and Party_Add2 allow 50 characters here but
                    ' 30 on Access and Oracle.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The DEFAULT lets the NOT NULL column be added to a table that holds parties,
                    ' and existing parties take 0.
                    CheckField("Rate_Type", "Int Not Null Default(0)", "tblParty_Master", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblParty_Master", 3) = False Then
                    ' On Access Rate_Type also carries DEFAULT 0 NOT NULL, so on both SQL Server
                    ' and Access a party saved without a rate type reads 0.
                    sQry = " Create Table tblParty_Master (Party_Name Text(150), Party_Code_No Text(10), " &
                               "Party_Add1 Text(30),  Party_Add2 Text(30), " &
                               "Party_City Text(30), Party_Phone Text(15), " &
                               "Party_Website Text(30), Party_Email Text(30), " &
                               "Party_Mobile Text(15), Party_Type Text(10), " &
                               "Party_Vat_No Text(15), Party_Code Int, Party_Charge Number, Rate_Type Int DEFAULT 0 NOT NULL, " &
                               " CoCode Int, YearID Int, UserID Int, EntryDate Date,UpdateDate Date, primary key (Party_Code) )"
                    ' Party_Charge is Number, a Double on Access, where SQL Server uses
                    ' Numeric(18, 2).
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The CheckField text repeats the DEFAULT 0 NOT NULL of the Access CREATE, so
                    ' a Rate_Type added later follows the same rule as one created with the table.
                    CheckField("Rate_Type", "Int DEFAULT 0 NOT NULL", "tblParty_Master", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblParty_Master", 3) = False Then
                    ' The Oracle party table also has PartyFirstName, PartyMidName and
                    ' PartyLastName, 15 characters each. The SQL Server and Access statements do
                    ' not create these columns.
                    sQry = " Create Table tblParty_Master (Party_Name nVarchar2(150), PartyFirstName nVarchar2(15),PartyMidName nVarchar2(15), " &
                               " PartyLastName nVarchar2(15), Party_Code_No nVarchar2(10), Party_Add1 nVarchar2(30), " &
                               " Party_Add2 nVarchar2(30), Party_City nVarchar2(30), " &
                               "Party_Phone nVarchar2(15), Party_Website nVarchar2(30), Party_Email nVarchar2(30), " &
                               "Party_Mobile nVarchar2(15), Party_Type nVarchar2(10), " &
                               "Party_Vat_No nVarchar2(15), Party_Code NUMBER(19), Party_Charge NUMBER(19,2), Rate_Type NUMBER(19), " &
                               " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date,UpdateDate Date, PRIMARY KEY(Party_Code) )"
                    ' Party_Charge is NUMBER(19,2) on Oracle and keeps two decimals, like the
                    ' Numeric(18, 2) on SQL Server.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblRate_Master", 3) = False Then
                    ' Rate_Code is the only key. Nothing makes (Party_Code, Item_Code) unique, so
                    ' the same party and item can appear in several rows with different Rate_Code
                    ' values.
                    sQry = " Create Table tblRate_Master (Rate_Code Int Not Null Default(0), Party_Code Int Not Null Default(0), " &
                         " Item_Code Int Not Null Default(0), Rate Numeric(18,2) NOT NULL DEFAULT(0) , " &
                         " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime ,UpdateDate DateTime, primary key (Rate_Code) )"
                    ' Rate keeps two decimals, so a rate given as 12.345 is stored as 12.35, and a
                    ' row saved without a rate reads 0. Party_Code and Item_Code default to 0 as
                    ' well.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblRate_Master", 3) = False Then
                    ' Access declares no defaults apart from Rate's DEFAULT 0 NOT NULL. A rate row
                    ' saved without Party_Code or Item_Code therefore stores NULL in them, where
                    ' SQL Server would store 0.
                    sQry = " Create Table tblRate_Master (Rate_Code Int, Party_Code Int, " &
                               " Item_Code Int, Rate Number DEFAULT 0 NOT NULL, " &
                               " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Rate_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSupplier_Master", 3) = False Then
                    ' Supplier_Code is the key and is not generated, so callers supply it and a
                    ' duplicate fails.
                    sQry = " Create Table tblSupplier_Master (Supplier_Name nvarchar(150) Default(''), Supplier_Code_No nvarchar(10) Default(''), Supplier_Add1 nvarchar(50) Default(''), " &
                               " Supplier_Add2 nvarchar(50) Default(''), Supplier_City nvarchar(30) Default(''), Supplier_Phone nvarchar(15) Default(''), Supplier_Website nvarchar(30) Default(''), " &
                               "Supplier_Email nvarchar(30) Default(''), Supplier_Mobile nvarchar(15) Default(''), " &
                               "Supplier_Type nvarchar(10) Default(''), Supplier_Vat_No nvarchar(15) Default(''), " &
                               "Supplier_Code int Not Null Default(0), Supplier_Charge Numeric(18, 2) Not Null Default(0), " &
                               "CoCode int Not Null Default(0), YearID int Not Null Default(0), " &
                               "UserID int , EntryDate DateTime ,UpdateDate DateTime, primary key (Supplier_Code) )"
                    ' Supplier_Charge is NOT NULL with default 0, like Party_Charge, so a supplier
                    ' saved without a charge reads 0.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSupplier_Master", 3) = False Then
                    ' The Access supplier address lines keep the SQL Server length of 50, while
                    ' the Access party table uses 30. Lengths are set table by table and are not
                    ' shared.
                    sQry = " Create Table tblSupplier_Master (Supplier_Name Text(150), Supplier_Code_No Text(10), Supplier_Add1 Text(50), " &
                               " Supplier_Add2 Text(50), Supplier_City Text(30), Supplier_Phone Text(15), Supplier_Website Text(30), " &
                               "Supplier_Email Text(30), Supplier_Mobile Text(15), " &
                               "Supplier_Type Text(10), Supplier_Vat_No Text(15), " &
                               "Supplier_Code Int, Supplier_Charge Number, " &
                               "CoCode Int, YearID Int, UserID Int, EntryDate Date,UpdateDate Date, primary key (Supplier_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSupplier_Master", 3) = False Then
                    ' Oracle supplier address lines are 30 characters, shorter than the 50 used on
                    ' SQL Server and Access.
                    sQry = " Create Table tblSupplier_Master (Supplier_Name nVarchar2(150), Supplier_Code_No nVarchar2(10), Supplier_Add1 nVarchar2(30), " &
                               " Supplier_Add2 nVarchar2(30), Supplier_City nVarchar2(30), Supplier_Phone nVarchar2(15), Supplier_Website nVarchar2(30), " &
                               "Supplier_Email nVarchar2(30), Supplier_Mobile nVarchar2(15), " &
                               "Supplier_Type nVarchar2(10), Supplier_Vat_No nVarchar2(15), " &
                               "Supplier_Code NUMBER(19), Supplier_Charge NUMBER(19,2), " &
                               " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date,UpdateDate Date, PRIMARY KEY(Supplier_Code) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)

                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblVehicle_Type", 3) = False Then
                    ' Vehicle_Type_Code is the key and is not generated. Type_Name is limited to
                    ' 15 characters.
                    sQry = "Create Table tblVehicle_Type (Vehicle_Type_Code int Not Null Default(0), Type_Name nvarchar(15) Default(''), " &
                    " Amount Int, No_Of_Wheels Int, " &
                    " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Vehicle_Type_Code)) "
                    ' Amount and No_Of_Wheels are plain Int with no default, so a vehicle type
                    ' saved without them reads NULL. Access and Oracle declare no default for them
                    ' either.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblVehicle_Type", 3) = False Then
                    ' On Access the key column has no NOT NULL of its own, but as a primary key it
                    ' still refuses NULL and duplicates.
                    sQry = "Create Table tblVehicle_Type (Vehicle_Type_Code Int, Type_Name Text(15), Amount Int, No_Of_Wheels Int, " &
                    " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Vehicle_Type_Code)) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblVehicle_Type", 3) = False Then
                    ' On Oracle Amount is NUMBER(19), a whole number, matching the Int used on SQL
                    ' Server and Access.
                    sQry = "Create Table tblVehicle_Type (Vehicle_Type_Code NUMBER(19), Type_Name nVarchar2(15), Amount NUMBER(19), No_Of_Wheels NUMBER(19), " &
                    " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(Vehicle_Type_Code)) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblVehicle_Master", 3) = False Then
                    ' Vehicle_Code is the key. Vehicle_No allows 50 characters here, 15 on Access
                    ' and 30 on Oracle, so a vehicle number accepted by one database can be too
                    ' long for another.
                    sQry = "Create Table tblVehicle_Master(Vehicle_Code int Not Null Default(0), Party_Code int Not Null Default(0), Driver_Name nvarchar(50) Default(''), " &
               " RTO_Wt Float, Driver_Lic_No nvarchar(50), Vehicle_Type nvarchar(25), No_Of_Axel Int, " &
               " Vehicle_No nvarchar(50) Default(''), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, " &
               " TareDate DateTime, TareTime nVarChar(8), Upper_Limit Int, Lower_Limit Int, " &
               " TareWeight Float, primary key (Vehicle_Code)) "
                    ' RTO_Wt and TareWeight are Float, so these weights are held in binary
                    ' floating point. TareTime is 8 characters, which a time text such as 23:59:59
                    ' fills exactly.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' All four columns also appear in the CREATE. CheckField matters only for
                    ' tables that lack them.
                    CheckField("TareDate", "DateTime", "tblVehicle_Master", 3)
                    ' TareTime is added with the same width of 8 as in the CREATE, so a longer
                    ' time text is refused on old and new tables alike.
                    CheckField("TareTime", "nVarChar(8)", "tblVehicle_Master", 3)

                    ' Upper_Limit and Lower_Limit are whole numbers with no default. Vehicles
                    ' saved before these columns existed read NULL in both, because no backfill
                    ' follows.
                    CheckField("Upper_Limit", "Int", "tblVehicle_Master", 3)
                    CheckField("Lower_Limit", "Int", "tblVehicle_Master", 3)

                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblVehicle_Master", 3) = False Then
                    ' Vehicle_No is Text(15) on Access. A vehicle number of 16 to 50 characters,
                    ' accepted on SQL Server, is refused here.
                    sQry = "Create Table tblVehicle_Master(Vehicle_Code Int, Party_Code Int," &
           "Driver_Name Text(50),  RTO_Wt Double, Driver_Lic_No Text(50), Vehicle_Type Text(25), No_Of_Axel Int, " &
           " Vehicle_No Text(15), TareDate Date, TareTime Text(8), Upper_Limit Int, Lower_Limit Int, " &
           " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, " &
           " TareWeight Double, primary key (Vehicle_Code)) "
                    ' RTO_Wt and TareWeight are Double on Access, the same binary floating point
                    ' that Float gives on SQL Server.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("TareDate", "Date", "tblVehicle_Master", 3)
                    ' Text(8) matches the width used on the other dialects for TareTime.
                    CheckField("TareTime", "Text(8)", "tblVehicle_Master", 3)

                    CheckField("Upper_Limit", "Int", "tblVehicle_Master", 3)
                    CheckField("Lower_Limit", "Int", "tblVehicle_Master", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblVehicle_Master", 3) = False Then
                    ' On Oracle RTO_Wt is NUMBER(19, 2), an exact two-decimal number. TareWeight
                    ' is FLOAT(49), a binary floating point with 49 bits of precision.
                    sQry = "Create Table tblVehicle_Master(Vehicle_Code NUMBER(19), Party_Code NUMBER(19), Driver_Name nVarchar2(30), " &
                " RTO_Wt NUMBER(19, 2), Driver_Lic_No nvarchar2(50), Vehicle_Type nvarchar2(25), No_Of_Axel NUMBER(19), " &
                " Vehicle_No nVarchar2(30), TareDate Date, TareTime nVarChar2(8), Upper_Limit NUMBER(19), Lower_Limit NUMBER(19), " &
                " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, " &
                " TareWeight FLOAT(49), PRIMARY KEY(Vehicle_Code)) "
                    ' Driver_Name is 30 characters on Oracle, against 50 on SQL Server and Access.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("TareDate", "Date", "tblVehicle_Master", 3)
                    CheckField("TareTime", "nVarChar2(8)", "tblVehicle_Master", 3)

                    CheckField("Upper_Limit", "NUMBER(19)", "tblVehicle_Master", 3)
                    ' These Oracle checks mirror the four on SQL Server and Access, so all three
                    ' dialects add the same tare date, time and limit columns to an older vehicle
                    ' table.
                    CheckField("Lower_Limit", "NUMBER(19)", "tblVehicle_Master", 3)
                End If
            End If
            '----------------------------------------------
            'Create Table tblVehicle_Master------End-----------------------
            '----------------------------------------------

            '----------------------------------------------
            'Create Table tblComPort_Setup------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblComPort_Setup", 3) = False Then
                    sQry = " Create Table tblComPort_Setup (ComPort_Setup_Code int Not Null Default(0), Port_Name nVarchar(6) Not Null Default(0), " &
                            "Buad_Rate int, Data_Bit int, Char_Start_From Int, Char_Len Int, sChar_Format nVarchar(15) Default(''), " &
                              "Comp_Description nVarchar(30), SrNo Int, Is_Reverse_String Bit, " &
                              " PrintSize int Not Null Default(0), Start_Char nVarchar(10) Default(''), " &
                                " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, " &
                                " Is_Selected Bit, " &
                                " Weighing_Type Int, Total_String_Len Int, Decimal_Point_In_String Int, Is_Decimal_Point Bit, " &
                                " Parity Int, StopBits Int, Flow_Control Int, TM_Interval Int, IP_User_Name nVarchar(30), " &
                                " Dtr_Enable Bit, IsChar_Replace Bit, OldReplace_Char nVarchar(30), NewReplace_char nVarchar(30), IsQuery_Indicator Bit, " &
                                " Company_Type Int, Indicator_Type Int, Indicator_Port Int, Indicator_IP nVarchar(50), primary key (ComPort_Setup_Code)) "
                    ' Port_Name is NOT NULL with DEFAULT(0). For this six-character text column,
                    ' SQL Server stores that default as the text 0. A name such as COM12 is five
                    ' characters and fits.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The CheckField calls must stay ahead of the UPDATEs further down this block.
                    ' The UPDATEs name these columns and would fail on a table that does not have
                    ' them yet.
                    CheckField("IP_User_Name", "nVarchar(30)", "tblComPort_Setup", 3)
                    CheckField("Indicator_IP", "nVarchar(50)", "tblComPort_Setup", 3)
                    CheckField("Indicator_Port", "Int", "tblComPort_Setup", 3)
                    CheckField("Indicator_Type", "Int", "tblComPort_Setup", 3)

                    ' TM_Interval is added as a plain Int. Rows that predate it read NULL until
                    ' the backfill at the end of this branch fills them.
                    CheckField("TM_Interval", "Int", "tblComPort_Setup", 3)
                    ' Is_Selected is a nullable Bit. An existing port row reads NULL in it until
                    ' something saves a value, because no backfill in this branch touches it.
                    CheckField("Is_Selected", "Bit", "tblComPort_Setup", 3)
                    CheckField("Weighing_Type", "Int", "tblComPort_Setup", 3)
                    CheckField("Total_String_Len", "Int", "tblComPort_Setup", 3)

                    ' Decimal_Point_In_String is a plain Int added with no backfill, so older rows
                    ' hold NULL in it.
                    CheckField("Decimal_Point_In_String", "Int", "tblComPort_Setup", 3)
                    CheckField("Is_Decimal_Point", "Bit", "tblComPort_Setup", 3)

                    CheckField("Comp_Description", "nVarchar(30)", "tblComPort_Setup", 3)
                    CheckField("SrNo", "Int", "tblComPort_Setup", 3)
                    CheckField("Is_Reverse_String", "Bit", "tblComPort_Setup", 3)
                    CheckField("Start_Char", "nVarchar(10)", "tblComPort_Setup", 3)
                    ' Company_Type is the last plain column added before the Start_Char ALTER.
                    CheckField("Company_Type", "Int", "tblComPort_Setup", 3)

                    ' CheckField adds Start_Char only when it is missing. This ALTER brings an
                    ' existing Start_Char to nVarchar(10) whatever size it had, and it runs on
                    ' every pass. SQL Server rejects the ALTER if a stored value is longer than 10
                    ' characters.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblComPort_Setup ALTER COLUMN Start_Char nVarchar(10)", 3, True)

                    ' Parity, StopBits and Flow_Control are checked only after the Start_Char
                    ' ALTER. If that ALTER is refused because of an over-long stored Start_Char,
                    ' the pass ends first, and these three columns and all the backfills below are
                    ' not added on that pass.
                    CheckField("Parity", "Int", "tblComPort_Setup", 3)
                    CheckField("StopBits", "Int", "tblComPort_Setup", 3)
                    CheckField("Flow_Control", "Int", "tblComPort_Setup", 3)
                    ' Each flag or text column from here on is followed at once by its own
                    ' backfill, so the column and the first value it gets always come as a pair.
                    CheckField("Dtr_Enable", "BIT", "tblComPort_Setup", 3)
                    ' Dtr_Enable is filled with a literal 0, while the flags below are filled with
                    ' FalseValue.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Dtr_Enable = 0  Where Dtr_Enable Is Null ", 3, True)
                    CheckField("IsChar_Replace", "BIT", "tblComPort_Setup", 3)
                    ' These UPDATEs run on every full pass, so they also fill NULLs in rows
                    ' inserted since the previous pass without a value for the flag.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsChar_Replace = " & FalseValue & "  Where IsChar_Replace Is Null ", 3, True)
                    CheckField("OldReplace_Char", "nVarchar(30)", "tblComPort_Setup", 3)
                    ' The replacement texts of rows that exist at the time of the pass are set to
                    ' empty text, so code reading them there gets text, not NULL.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set OldReplace_Char = ''  Where OldReplace_Char Is Null ", 3, True)
                    CheckField("NewReplace_char", "nVarchar(30)", "tblComPort_Setup", 3)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set NewReplace_char = ''  Where NewReplace_char Is Null ", 3, True)
                    CheckField("IsQuery_Indicator", "Bit", "tblComPort_Setup", 3)
                    ' The SQL text for IsQuery_Indicator is built from FalseValue in the same way
                    ' as the IsChar_Replace update above.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsQuery_Indicator = " & FalseValue & "  Where IsQuery_Indicator Is Null ", 3, True)

                    ' Backfills rows that existed before these columns with Parity 0, StopBits 1,
                    ' Flow_Control 0, TM_Interval 100 and IP_User_Name 'Admin'. Each UPDATE
                    ' touches only NULLs, so a value a user has set is kept on later passes.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Parity = 0  Where Parity Is Null ", 3, True)
                    ' StopBits is backfilled with 1, while Parity and Flow_Control get 0. A row
                    ' that already holds StopBits 0 is left alone, because only NULLs change.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set StopBits = 1  Where StopBits Is Null ", 3, True)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Flow_Control =0  Where Flow_Control Is Null ", 3, True)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set TM_Interval = 100  Where TM_Interval Is Null ", 3, True)
                    ' Only rows whose IP_User_Name is NULL get Admin. A row holding an empty text
                    ' keeps it, because SQL Server does not treat empty text as NULL.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IP_User_Name = 'Admin'  Where IP_User_Name Is Null ", 3, True)

                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblComPort_Setup", 3) = False Then
                    ' Same columns as the SQL Server table, with YesNo in place of Bit and Text in
                    ' place of nVarchar.
                    sQry = " Create Table tblComPort_Setup (ComPort_Setup_Code Int, Port_Name Text(6), " &
                               "Buad_Rate Int, Data_Bit Int, Char_Start_From Int, Char_Len Int, sChar_Format Text(15), " &
                               "Comp_Description Text(30), SrNo Int, Is_Reverse_String YesNo, " &
                               "PrintSize Int, Start_Char Text(10), " &
                                " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, " &
                                " Is_Selected YesNo, " &
                                " Weighing_Type Int, Total_String_Len Int, Decimal_Point_In_String Int, Is_Decimal_Point YesNo, " &
                                " Parity Int, StopBits Int, Flow_Control Int, TM_Interval Int, IP_User_Name Text(30), " &
                                " Dtr_Enable YESNO, IsChar_Replace YESNO, OldReplace_Char Text(30), NewReplace_char Text(30), IsQuery_Indicator YesNo, " &
                                " Company_Type Int, Indicator_Type Int, " &
                                " Indicator_Port Int, Indicator_IP Text(50), primary key (ComPort_Setup_Code)) "
                    ' No column in the Access CREATE has a default. A port row inserted without
                    ' Parity, StopBits or Flow_Control reads NULL until the backfills in the Else
                    ' run on a later full pass.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Access Else adds the same columns as the SQL Server one. Its order
                    ' differs, but each backfill still follows the CheckField for its column.
                    CheckField("IP_User_Name", "Text(30)", "tblComPort_Setup", 3)
                    CheckField("Indicator_IP", "Text(50)", "tblComPort_Setup", 3)
                    CheckField("Indicator_Port", "Int", "tblComPort_Setup", 3)
                    CheckField("Indicator_Type", "Int", "tblComPort_Setup", 3)

                    CheckField("TM_Interval", "Int", "tblComPort_Setup", 3)
                    CheckField("Comp_Description", "Text(30)", "tblComPort_Setup", 3)
                    CheckField("SrNo", "Int", "tblComPort_Setup", 3)
                    CheckField("Is_Reverse_String", "YesNo", "tblComPort_Setup", 3)
                    CheckField("Start_Char", "Text(10)", "tblComPort_Setup", 3)
                    CheckField("Is_Decimal_Point", "YesNo", "tblComPort_Setup", 3)
                    ' Decimal_Point_In_String is added as Integer, while the Access CREATE says
                    ' Int. Access DDL reads both as the same 32-bit Long Integer.
                    CheckField("Decimal_Point_In_String", "Integer", "tblComPort_Setup", 3)
                    CheckField("Weighing_Type", "Int", "tblComPort_Setup", 3)
                    CheckField("Is_Selected", "YesNo", "tblComPort_Setup", 3)
                    CheckField("Total_String_Len", "Int", "tblComPort_Setup", 3)
                    ' Company_Type is the last column checked before the Start_Char ALTER. As on
                    ' SQL Server, an ALTER that is refused ends the pass before the columns below.
                    CheckField("Company_Type", "Int", "tblComPort_Setup", 3)

                    ' Unlike the other Access statements in this block, this ALTER goes through
                    ' ExicuteNoneQuery_Access, the same call the Access view statements at the end
                    ' use. It also runs on every pass.
                    clsConnection.ExicuteNoneQuery_Access("ALTER TABLE tblComPort_Setup ALTER COLUMN Start_Char Text(10)", 3, True)

                    CheckField("Dtr_Enable", "YESNO", "tblComPort_Setup", 3)
                    ' The literal 0 fills Dtr_Enable for existing rows. On a later pass the UPDATE
                    ' changes nothing, because no NULLs remain.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Dtr_Enable = 0  Where Dtr_Enable Is Null ", 3, True)

                    CheckField("Parity", "Int", "tblComPort_Setup", 3)
                    CheckField("StopBits", "Int", "tblComPort_Setup", 3)
                    ' The three serial settings come last among the plain Int columns, so the
                    ' backfills that follow can name all of them.
                    CheckField("Flow_Control", "Int", "tblComPort_Setup", 3)

                    ' Same backfill values as the SQL Server branch. The statements come after the
                    ' CheckField calls for Parity, StopBits and Flow_Control, which they depend
                    ' on.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Parity = 0  Where Parity Is Null ", 3, True)
                    ' StopBits gets 1, as on SQL Server, and a value a user has already set is
                    ' left alone because only NULLs change.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set StopBits = 1  Where StopBits Is Null ", 3, True)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Flow_Control = 0  Where Flow_Control Is Null ", 3, True)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set TM_Interval = 100  Where TM_Interval Is Null ", 3, True)
                    ' Only NULLs become Admin. An empty IP_User_Name is a value and is kept as it
                    ' is.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IP_User_Name = 'Admin'  Where IP_User_Name Is Null ", 3, True)

                    ' On Access the replace flag and its two texts are checked after the backfill
                    ' block, but each still comes right before its own UPDATE.
                    CheckField("IsChar_Replace", "YESNO", "tblComPort_Setup", 3)
                    ' The false value is written as the text of FalseValue, the same way as on SQL
                    ' Server.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsChar_Replace = " & FalseValue & "  Where IsChar_Replace Is Null ", 3, True)
                    CheckField("OldReplace_Char", "Text(30)", "tblComPort_Setup", 3)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set OldReplace_Char = ''  Where OldReplace_Char Is Null ", 3, True)
                    CheckField("NewReplace_char", "Text(30)", "tblComPort_Setup", 3)
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set NewReplace_char = ''  Where NewReplace_char Is Null ", 3, True)

                    CheckField("IsQuery_Indicator", "YesNo", "tblComPort_Setup", 3)
                    ' IsQuery_Indicator is the last column this branch checks. After this UPDATE
                    ' the existing Access port rows hold no NULL flag among those the branch
                    ' names.
                    clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set IsQuery_Indicator = " & FalseValue & "  Where IsQuery_Indicator Is Null ", 3, True)

                End If

            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblComPort_Setup", 3) = False Then
                    sQry = " Create Table tblComPort_Setup (ComPort_Setup_Code NUMBER(19), Port_Name nVarchar2(6), " &
                                  "Buad_Rate NUMBER(19), Data_Bit NUMBER(19), Char_Start_From NUMBER(19), Char_Len NUMBER(19), sChar_Format nVarchar2(15), " &
                                  "Comp_Description nVarchar2(30), SrNo NUMBER(19), Is_Reverse_String CHAR(1), " &
                                  " PrintSize NUMBER(19), Start_Char nVarchar2(10), " &
                                   " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, " &
                                   " Is_Selected CHAR(1), " &
                                   " Weighing_Type NUMBER(19), Total_String_Len NUMBER(19), Decimal_Point_In_String NUMBER(19), Is_Decimal_Point CHAR(1), " &
                                   " Parity  NUMBER(19), StopBits  NUMBER(19), Flow_Control  NUMBER(19), " &
                                   " TM_Interval NUMBER(19), Dtr_Enable CHAR(1), " &
                                   " Company_Type NUMBER(19), Indicator_Type NUMBER(19), Indicator_Port NUMBER(19), Indicator_IP nVarchar2(50), PRIMARY KEY(ComPort_Setup_Code)) "
                    ' Oracle gets only this CREATE and a single CheckField for IP_User_Name in the
                    ' Else. No backfill UPDATE runs on Oracle, so an IP_User_Name added to an
                    ' existing table stays NULL in older rows.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Oracle type text is nVarchar2(30), the same 30-character width as on the
                    ' other dialects.
                    CheckField("IP_User_Name", "nVarchar2(30)", "tblComPort_Setup", 3)

                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblComPort_Setup_Flexy", 3) = False Then
                    sQry = " Create Table tblComPort_Setup_Flexy (Comp_Description nVarchar(100), Indicator_Type Int, Indcator_Remark nVarchar(200) Default(''), " &
                             " End_Char nVarchar(20) Default(''),  " &
                              " Flexy_Str1 nVarchar(100) Default(''), Flexy_Str2 nVarchar(100) Default(''), " &
                              " Flexy_Int1 int Not Null Default(0), Flexy_Int2 int Not Null Default(0) ) "
                    ' This table has no key and no Else. An existing tblComPort_Setup_Flexy is
                    ' never altered by this pass, and two rows may share one Comp_Description.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else

                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblComPort_Setup_Flexy", 3) = False Then
                    ' On Access Flexy_Int1 and Flexy_Int2 are plain Int with no default. A row
                    ' saved without them reads NULL, where SQL Server gives 0.
                    sQry = " Create Table tblComPort_Setup_Flexy (Comp_Description Text(100), Indicator_Type Int, Indcator_Remark Text(200), " &
                              "End_Char Text(20), " &
                               " Flexy_Str1 Text(100), Flexy_Str2 Text(100), " &
                               " Flexy_Int1 Int, Flexy_Int2 Int) "
                    ' As on SQL Server, the Access Else is empty, so an existing Flexy table keeps
                    ' its columns.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else

                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblComPort_Setup_Query", 3) = False Then
                    sQry = " Create Table tblComPort_Setup_Query (Comp_Description nVarchar(100), Actie_Query_Sending_Text_For_Weight_Receive Bit,  " &
                               " Query_Sending_Text_For_Weight_Receive nVarchar(100) Default(''), Actie_Query_Sending_Text_For_Lock_Unlock_Weight Bit,  " &
                               " Query_Sending_Text_For_Lock_Weight nVarchar(100) Default(''), Query_Sending_Text_For_UnLock_Weight nVarchar(100) Default(''), " &
                               " Query_Sending_Text_For_Zero_Weight nVarchar(100) Default(''), Query_Wait_After_Sending_Text Int,  " &
                                " Actie_Query_Clear_Sending_Text_After_Sent Bit, EntryDate DateTime, UserID Int ) "
                    ' Comp_Description is nVarchar(100) here but nVarchar(30) in tblComPort_Setup.
                    ' A description of 31 to 100 characters fits this side table but not the main
                    ' setup table.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else

                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblComPort_Setup_Query", 3) = False Then
                    ' The three Actie_ flags are YesNo on Access and Bit on SQL Server, and the
                    ' sending texts are 100 characters on both.
                    sQry = " Create Table tblComPort_Setup_Query (Comp_Description Text(100), Actie_Query_Sending_Text_For_Weight_Receive YesNo,  " &
                               " Query_Sending_Text_For_Weight_Receive Text(100), Actie_Query_Sending_Text_For_Lock_Unlock_Weight YesNo,  " &
                               " Query_Sending_Text_For_Lock_Weight Text(100), Query_Sending_Text_For_UnLock_Weight Text(100), " &
                               " Query_Sending_Text_For_Zero_Weight Text(100), Query_Wait_After_Sending_Text Int,  " &
                                " Actie_Query_Clear_Sending_Text_After_Sent YesNo, EntryDate Date, UserID Int ) "
                    ' No key and no column checks: an existing query table is left as it is, and
                    ' one description can have several rows.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else

                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblField_Setting", 3) = False Then
                    sQry = " Create Table tblField_Setting (Field_Code Int, Field_Name nVarchar(50), Field_Text nVarchar(50), IsVisible Bit, " &
                    "IsMendetory Bit, IsCheck_From_Master Bit,  " &
                    " SrNo Int,  CoCode Int Not Null Default(0), YearID int Not Null Default(0), " &
                    "UserID int, EntryDate DateTime, UpdateDate DateTime )"
                    ' There is no key, so nothing stops two rows with the same Field_Code. The
                    ' three flags are nullable Bits with no default.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblField_Setting", 3) = False Then
                    ' Access types mirror the SQL Server ones. Without NOT NULL DEFAULT on CoCode
                    ' and YearID, an insert that leaves them out stores NULL.
                    sQry = " Create Table tblField_Setting (Field_Code Int, Field_Name Text(50), Field_Text Text(50), IsVisible YESNO, " &
                    "IsMendetory YESNO, IsCheck_From_Master YESNO,  " &
                    " SrNo Int,  CoCode Int, YearID Int, " &
                    "UserID Int, EntryDate Date, UpdateDate Date )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblField_Setting", 3) = False Then
                    ' The Oracle flags are Char(1), and all numeric columns are NUMBER(19).
                    sQry = " Create Table tblField_Setting (Field_Code NUMBER(19), Field_Name nVarchar2(50), Field_Text nVarchar2(50), IsVisible Char(1), " &
                          "IsMendetory Char(1), IsCheck_From_Master Char(1),  " &
                          " SrNo NUMBER(19),  CoCode NUMBER(19), YearID NUMBER(19), " &
                          "UserID NUMBER(19), EntryDate Date, UpdateDate Date )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblField01", 3) = False Then
                    ' Field01_Code is the key and is not generated. tblField02 and tblField03
                    ' below share this layout, and CheckField keeps Code_No and Remarks present in
                    ' all three.
                    sQry = " Create Table tblField01(Field01_Code Int, Field01_Name nVarchar(150), " &
                           " Code_No nVarchar(30), " &
                           " Remarks nVarchar(150), " &
                           " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field01_Code))"
                    ' On SQL Server CoCode and YearID are NOT NULL with default 0, so a row saved
                    ' without them reads 0 in both. Code_No allows 30 characters and Remarks 150.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "nVarchar(30)", "tblField01", 3)
                    ' Remarks is added with the same 150-character width as in the CREATE.
                    CheckField("Remarks", "nVarchar(150)", "tblField01", 3)
                End If

            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblField01", 3) = False Then
                    sQry = " Create Table tblField01(Field01_Code Int, Field01_Name Text(150), " &
                              " Code_No nVarchar(30), " &
                              " Remarks nVarchar(150), " &
                              " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field01_Code))"
                    ' Field01_Name is Text(150) on Access. Access Text columns stop at 255
                    ' characters, so that width is within the limit.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "Text(30)", "tblField01", 3)
                    ' On Access the added columns are Text(30) and Text(150), both within the
                    ' 255-character limit of an Access Text column.
                    CheckField("Remarks", "Text(150)", "tblField01", 3)
                End If

            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblField01", 3) = False Then
                    sQry = " Create Table tblField01(Field01_Code NUMBER(19), Field01_Name nVarchar2(150), " &
                             " Code_No nVarchar2(30), " &
                             " Remarks nVarchar2(150), " &
                             " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(Field01_Code))"
                    ' On Oracle the key is NUMBER(19), and Code_No and Remarks have the same
                    ' widths as on the other dialects.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If

            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblField02", 3) = False Then
                    ' tblField02 is built like tblField01 with 02 in the code and name columns. A
                    ' change to one of the three field tables needs the same change in the other
                    ' two.
                    sQry = " Create Table tblField02(Field02_Code Int, Field02_Name nVarchar(150), " &
                             " Code_No nVarchar(30), " &
                             " Remarks nVarchar(150), " &
                             " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field02_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "nVarchar(30)", "tblField02", 3)
                    ' Same two checks as for tblField01, on the second field table.
                    CheckField("Remarks", "nVarchar(150)", "tblField02", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblField02", 3) = False Then
                    sQry = " Create Table tblField02(Field02_Code Int, Field02_Name Text(150), " &
                            " Code_No nVarchar(30), " &
                            " Remarks nVarchar(150), " &
                            " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field02_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "Text(30)", "tblField02", 3)
                    CheckField("Remarks", "Text(150)", "tblField02", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblField02", 3) = False Then
                    sQry = " Create Table tblField02(Field02_Code NUMBER(19), Field02_Name nVarchar2(150), " &
                            " Code_No nVarchar2(30), " &
                            " Remarks nVarchar2(150), " &
                            " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(Field02_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If

            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblField03", 3) = False Then
                    ' tblField03 repeats the same layout a third time, with its own key column
                    ' Field03_Code.
                    sQry = " Create Table tblField03(Field03_Code Int, Field03_Name nVarchar(150), " &
                         " Code_No nVarchar(30), " &
                         " Remarks nVarchar(150), " &
                         " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Field03_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "nVarchar(30)", "tblField03", 3)
                    ' Same checks again, so all three field tables end a pass with Code_No and
                    ' Remarks.
                    CheckField("Remarks", "nVarchar(150)", "tblField03", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblField03", 3) = False Then
                    sQry = " Create Table tblField03(Field03_Code Int, Field03_Name Text(150), " &
                       " Code_No nVarchar(30), " &
                       " Remarks nVarchar(150), " &
                       " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Field03_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Code_No", "Text(30)", "tblField03", 3)
                    ' Access checks for tblField03, with the same Text widths as for the other two
                    ' tables.
                    CheckField("Remarks", "Text(150)", "tblField03", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblField03", 3) = False Then
                    sQry = " Create Table tblField03(Field03_Code NUMBER(19), Field03_Name nVarchar2(150), " &
                       " Code_No nVarchar2(30), " &
                       " Remarks nVarchar2(150), " &
                       " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(Field03_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            '----------------------------------------------
            'Create Table tblAUDIT------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAudit_Main", 3) = False Then
                    ' Audit_Date and Audit_Time are separate date-time columns, and View_Audit
                    ' exposes both. Key_Code is Numeric with no precision, which SQL Server treats
                    ' as Numeric(18, 0): whole numbers of up to 18 digits.
                    sQry = " Create Table tblAudit_Main (Audit_Type nVarchar(10), Audit_Code Int, Audit_Date DateTime, " &
                           "Audit_Time DateTime, " &
                           " Is_Offline_Upload Bit, Key_Code Numeric, Form_Name nVarChar(200), " &
                           "CoCode Int, YearId Int, UserId Int, EntryDate DateTime )"
                    ' Audit_Code is a plain Int with no key or identity, so the code that writes
                    ' audits assigns it. It must use the same Audit_Code in tblAudit_Detail for
                    ' View_Audit to pair header and detail.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Is_Offline_Upload is added as a nullable Bit with no backfill, so older
                    ' audit rows read NULL in it.
                    CheckField("Is_Offline_Upload", "Bit", "tblAudit_Main", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAudit_Main", 3) = False Then
                    ' On Access Audit_Date and Audit_Time are both Date columns, which hold a date
                    ' and a time together. Form_Name is Text(200), within the 255-character Access
                    ' limit.
                    sQry = " Create Table tblAudit_Main (Audit_Type Text(10), Audit_Code Int, Audit_Date Date, " &
                           "Audit_Time Date, " &
                           " Is_Offline_Upload YesNo, Key_Code Numeric, Form_Name Text(200), " &
                           "CoCode Int, YearId Int, UserId Int, EntryDate Date )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' YesNo is the Access counterpart of the Bit added on SQL Server.
                    CheckField("Is_Offline_Upload", "YesNo", "tblAudit_Main", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblAudit_Main", 3) = False Then
                    sQry = " Create Table tblAudit_Main (Audit_Type nVarchar2(10), Audit_Code NUMBER(19), Audit_Date Date, " &
                           "Audit_Time Date, " &
                           " Is_Offline_Upload Char(1), Key_Code NUMBER(19), Form_Name nVarchar2(200), " &
                           "CoCode NUMBER(19), YearId NUMBER(19), UserId NUMBER(19), EntryDate Date )"
                    ' On Oracle Key_Code is NUMBER(19), whole numbers of up to 19 digits, one
                    ' digit more than the Numeric(18, 0) that the plain Numeric gives on SQL
                    ' Server.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Char(1) is the Oracle counterpart of the Bit and YesNo flags on the other
                    ' dialects.
                    CheckField("Is_Offline_Upload", "Char(1)", "tblAudit_Main", 3)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAudit_Detail", 3) = False Then
                    ' Old_Value and New_Value stop at 4000 characters, the largest fixed nVarChar
                    ' size. Deleted_Data_String is nVarchar(Max), which holds up to 2 GB. The
                    ' table has no key; View_Audit joins it to tblAudit_Main on Audit_Code.
                    sQry = " Create Table tblAudit_Detail(Audit_Code Int, Sr_No Int, Field_Name nVarChar(200), " &
                           "Old_Value nVarChar(4000) Default(''), New_Value nVarChar(4000) Default(''), " &
                           "Deleted_Data_String nVarchar(Max) Default(''))"
                    ' Sr_No is a plain Int that the writer supplies to order the details of one
                    ' audit. No key stops two details of the same audit from sharing a Sr_No.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' All three ALTERs run on every pass and bring existing columns to these
                    ' sizes. SQL Server rejects any of them if a stored value is longer than the
                    ' new size.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN Field_Name nVarchar(200)", 3, True)
                    ' Old_Value is set to 4000 characters on every pass, the size the CREATE gives
                    ' it.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN Old_Value nVarchar(4000)", 3, True)
                    ' New_Value is set to the same 4000 characters, so an old and a new value have
                    ' the same limit.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN New_Value nVarchar(4000)", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAudit_Detail", 3) = False Then
                    sQry = " Create Table tblAudit_Detail(Audit_Code Int, Sr_No Int, Field_Name Text(200), " &
                           "Old_Value Memo, New_Value Memo, " &
                           "Deleted_Data_String Memo)"
                    ' On Access all three long texts are Memo from the start. The ALTERs in the
                    ' Else only matter for tables built before that.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Memo removes the 255-character limit of an Access Text column, so long old
                    ' and new values fit. Field_Name stays Text(200).
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN Field_Name Text(200)", 3, True)
                    ' Runs on every full Access pass and leaves Old_Value as Memo.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN Old_Value Memo", 3, True)
                    ' Leaves New_Value as Memo on every full Access pass.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblAudit_Detail ALTER COLUMN New_Value Memo", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblAudit_Detail", 3) = False Then
                    ' Oracle uses CLOB for the three long text columns, matching Memo on Access
                    ' and the long nVarChar columns on SQL Server.
                    sQry = " Create Table tblAudit_Detail(Audit_Code NUMBER(19), Sr_No NUMBER(19), Field_Name nVarchar2(200), " &
                           "Old_Value CLOB, New_Value CLOB, " &
                           "Deleted_Data_String CLOB )"
                    ' Oracle has no Else here, so an existing Oracle tblAudit_Detail keeps the
                    ' types it was created with.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            '----------------------------------------------
            'Create Table tblAUDIT------End-----------------------
            '----------------------------------------------
            '----------------------------------------------
            'Create Table tblCustome_Reports------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblCustome_Reports_Setting", 3) = False Then
                    sQry = " Create Table tblCustome_Reports_Setting(Setting_Code Int, Print_Header Bit, Print_Footer Bit, Print_PageNo Bit, " &
                           " Print_User_Name Bit, Print_Grid_Line Bit, Auto_Fit_In_Page Bit, Print_Report_Name Bit, Header_Size int, Footer_Size int, " &
                           " Grid_Font_Name nVarChar(30), Grid_Font_Size Int, Grid_Font_Bold Bit, " &
                           " Header_Font_Name nVarChar(30), Header_Font_Size Int, Header_Font_Bold Bit, " &
                           " Paper_Size nVarChar(30), Orientation int, iTop Float, iLeft Float, iRight Float, iBottom Float, " &
                           " CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ' The four margins are Float, so fractional values such as 0.5 are kept. The
                    ' print flags are nullable Bits with no default.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblCustome_Reports_Setting", 3) = False Then
                    ' Access column names are not case-sensitive, so PrInt_Header here names the
                    ' same column as Print_Header on SQL Server.
                    sQry = " Create Table tblCustome_Reports_Setting(Setting_Code Int, PrInt_Header YesNo, PrInt_Footer YesNo, PrInt_PageNo YesNo, " &
                          " Print_User_Name YesNo, Print_Grid_Line YesNo, Auto_Fit_In_Page YesNo, Print_Report_Name YesNo, Header_Size Int, Footer_Size Int, " &
                          " Grid_Font_Name Text(30), Grid_Font_Size Int, Grid_Font_Bold YesNo, " &
                          " Header_Font_Name Text(30), Header_Font_Size Int, Header_Font_Bold YesNo, " &
                          " Paper_Size Text(30), Orientation Int, iTop Double, iLeft Double, iRight Double, iBottom Double, " &
                          " CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    ' The Access margins are Double, the same binary floating point as Float on
                    ' SQL Server.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblCustome_Reports_Setting", 3) = False Then
                    sQry = " Create Table tblCustome_Reports_Setting(Setting_Code NUMBER(19), Print_Header CHAR(1), Print_Footer CHAR(1), Print_PageNo CHAR(1), " &
                           " Print_User_Name CHAR(1), Print_Grid_Line CHAR(1), Auto_Fit_In_Page CHAR(1), Print_Report_Name CHAR(1), Header_Size NUMBER(19), Footer_Size NUMBER(19), " &
                           " Grid_Font_Name nVarchar2(30), Grid_Font_Size NUMBER(19), Grid_Font_Bold CHAR(1), " &
                           " Header_Font_Name nVarchar2(30), Header_Font_Size NUMBER(19), Header_Font_Bold CHAR(1), " &
                           " Paper_Size nVarchar2(30), Orientation NUMBER(19), iTop FLOAT(49), iLeft FLOAT(49), iRight FLOAT(49), iBottom FLOAT(49), " &
                           " CoCode NUMBER(19), YearID NUMBER(19), EntryDate Date, UserID Int)"
                    ' On Oracle the margins are FLOAT(49) and the flags CHAR(1).
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblData_Export_Field", 3) = False Then
                    sQry = " Create Table tblData_Export_Field(Field_Name nVarChar(50), Field_Text nVarChar(50), IsExport Bit, SrNo Int) " &
                           " "
                    ' Only four columns and no key, so two rows may share a Field_Name. SrNo is a
                    ' plain Int with no uniqueness rule.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblData_Export_Field", 3) = False Then
                    ' The same four columns on Access, with YesNo for the export flag.
                    sQry = " Create Table tblData_Export_Field(Field_Name Text(50), Field_Text Text(50), IsExport YesNo, SrNo Int) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblData_Export_Field", 3) = False Then
                    sQry = " Create Table tblData_Export_Field(Field_Name nVarChar2(50), Field_Text nVarChar2(50), IsExport Char(1), SrNo NUMBER(19)) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                    sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No Int, Field_Name nVarchar(100), " &
                           " Field_Text nVarchar(100),Heading_Size Int,Value_Size Int, Ticket_Width Int, Ticket_Height Int, " &
                           "  iTop Int, iLeft Int, Field_Width Int, Field_Height Int, " &
                           " Font_Size Int, IsBold Bit, IsVisible Bit, Text_Align Int, Slip_Top Int, Slip_Left Int, Draw_Box Bit, Ticket_Type Int, " &
                            " Is_PrePrinted Bit, Total_Char Int) " &
                           " "
                    ' Sizes and positions are whole numbers on all three dialects: Int on SQL
                    ' Server and Access, NUMBER(19) on Oracle.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Is_PrePrinted and Total_Char are added with no backfill, so existing rows
                    ' read NULL in both.
                    CheckField("Is_PrePrinted", "Bit", "tblTicket_Net_Print_Setting", 3)
                    CheckField("Total_Char", "Int", "tblTicket_Net_Print_Setting", 3)

                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                    ' The Access statement lists Ticket_Width before Heading_Size, unlike SQL
                    ' Server. Code that names the columns is unaffected, but a SELECT * returns
                    ' them in a different order on Access.
                    sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No Int, Field_Name Text(100), " &
                          "Field_Text Text(100),Ticket_Width Int,Heading_Size Int,Value_Size Int, Ticket_Height Int, " &
                          "iTop Int, iLeft Int, Field_Width Int, Field_Height Int, " &
                          " Font_Size Int, IsBold YesNo, IsVisible YesNo, Text_Align Int, Slip_Top Int, Slip_Left Int, Draw_Box YesNo, Ticket_Type Int, " &
                           " Is_PrePrinted YesNo, Total_Char Int) " &
                          " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Is_PrePrinted", "YesNo", "tblTicket_Net_Print_Setting", 3)
                    ' Total_Char is added as Int, the same type the Access CREATE uses.
                    CheckField("Total_Char", "Int", "tblTicket_Net_Print_Setting", 3)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblTicket_Net_Print_Setting", 3) = False Then
                    sQry = " Create Table tblTicket_Net_Print_Setting(Sr_No NUMBER(19), Field_Name nVarchar2(100), " &
                           " Field_Text nVarchar2(100),Heading_Size NUMBER(19),Value_Size NUMBER(19), Ticket_Width NUMBER(19), Ticket_Height NUMBER(19), " &
                           "  iTop NUMBER(19), iLeft NUMBER(19), Field_Width NUMBER(19), Field_Height NUMBER(19), " &
                           " Font_Size NUMBER(19), IsBold CHAR(1), IsVisible CHAR(1), Text_Align NUMBER(19), Slip_Top NUMBER(19), Slip_Left NUMBER(19), Draw_Box CHAR(1), Ticket_Type NUMBER(19), " &
                            " Is_PrePrinted NUMBER(19), Total_Char NUMBER(19)) " &
                           " "
                    ' On Oracle every size and position is NUMBER(19), and the text columns are
                    ' 100 characters as on the other dialects.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            '----------------------------------------------
            'Create Table tblCustome_Reports------End-----------------------
            '----------------------------------------------

            '----------------------------------------------
            'tblMail_Scheduler------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblMail_SMS_Scheduler", 3) = False Then
                    ' tblMail_SMS_Scheduler and tblMail_Scheduler below are created with identical
                    ' columns, and Email_ID_Type is added to both. A new column needs the same
                    ' treatment in each table. Email_ID_Type is NOT NULL with default 0.
                    sQry = " Create Table tblMail_SMS_Scheduler(Mail_Scheduler_Code Int , " &
                           " SrNo Int, Email_Id nVarChar(50), Mail_Time_Text nVarChar(20), Mail_Time DateTime, " &
                           " Table_Type Int, Persion_Name nVarChar(50), Mobile_No nVarChar(50), " &
                           " Email_ID_Type Int NOT NULL DEFAULT(0), " &
                           " CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ' Mail_Scheduler_Code is a plain Int with no key, so nothing stops two
                    ' schedule rows with the same code.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The DEFAULT lets the NOT NULL column be added to a table that already holds
                    ' schedule rows, and those rows take 0.
                    CheckField("Email_ID_Type", "Int NOT NULL DEFAULT(0)", "tblMail_SMS_Scheduler", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblMail_SMS_Scheduler", 3) = False Then
                    ' Access declares no default for Email_ID_Type, so a schedule row saved
                    ' without it reads NULL, where SQL Server gives 0.
                    sQry = " Create Table tblMail_SMS_Scheduler(Mail_Scheduler_Code Int , " &
                           " SrNo Int, Email_Id Text(50), Mail_Time_Text Text(20), Mail_Time Date, " &
                           " Table_Type Int, Persion_Name Text(50), Mobile_No Text(50), " &
                           " Email_ID_Type Int, " &
                           " CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Added as a plain Int on Access, with no backfill, so older rows read NULL.
                    CheckField("Email_ID_Type", "Int", "tblMail_SMS_Scheduler", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblMail_SMS_Scheduler", 3) = False Then
                    sQry = " Create Table tblMail_SMS_Scheduler(Mail_Scheduler_Code NUMBER(19) , " &
                           " SrNo NUMBER(19), Email_Id nVarChar2(50), Mail_Time_Text nVarChar2(20), Mail_Time Date, " &
                           " Table_Type NUMBER(19), Persion_Name nVarChar2(50), Mobile_No nVarChar2(50), " &
                           " Email_ID_Type NUMBER(19), " &
                           " CoCode NUMBER(19), YearID NUMBER(19), EntryDate Date, UserID NUMBER(19))"
                    ' The Oracle schedule table has the same columns, with NUMBER(19) for every
                    ' number.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblMail_Scheduler", 3) = False Then
                    sQry = " Create Table tblMail_Scheduler(Mail_Scheduler_Code Int , " &
                           " SrNo Int, Email_Id nVarChar(50), Mail_Time_Text nVarChar(20), Mail_Time DateTime, " &
                           " Table_Type Int, Persion_Name nVarChar(50), Mobile_No nVarChar(50), " &
                            " Email_ID_Type Int NOT NULL DEFAULT(0), " &
                           " CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ' Same layout as tblMail_SMS_Scheduler, including Email_ID_Type NOT NULL with
                    ' default 0.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Same NOT NULL DEFAULT text as for tblMail_SMS_Scheduler, so both tables gain
                    ' the column under the same rule.
                    CheckField("Email_ID_Type", "Int NOT NULL DEFAULT(0)", "tblMail_Scheduler", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblMail_Scheduler", 3) = False Then
                    sQry = " Create Table tblMail_Scheduler(Mail_Scheduler_Code Int, " &
                           " SrNo Int,  Email_Id Text(50), Mail_Time_Text Text(20), Mail_Time Date, " &
                           " Table_Type Int, Persion_Name Text(50), Mobile_No Text(50), " &
                           " Email_ID_Type Int, " &
                           " CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    ' Access table mirroring tblMail_SMS_Scheduler column for column.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("Email_ID_Type", "Int", "tblMail_Scheduler", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblMail_Scheduler", 3) = False Then
                    sQry = " Create Table tblMail_Scheduler(Mail_Scheduler_Code NUMBER(19) , " &
                           " SrNo NUMBER(19), Email_Id nVarChar2(50), Mail_Time_Text nVarChar2(20), Mail_Time Date, " &
                           " Table_Type NUMBER(19), Persion_Name nVarChar2(50), Mobile_No nVarChar2(50), " &
                           " Email_ID_Type NUMBER(19), " &
                           " CoCode NUMBER(19), YearID NUMBER(19), EntryDate Date, UserID NUMBER(19))"
                    ' The Oracle version matches the Oracle tblMail_SMS_Scheduler column for
                    ' column.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSMS_Setting", 3) = False Then
                    ' The key is SettingName alone, so each SMS setting has a single value for the
                    ' whole database even though CoCode is stored. tblCCTV_Setting and
                    ' tblAutoBakup_Setting below follow the same rule.
                    sQry = " Create table tblSMS_Setting( SettingName nVarchar(200), SettingValue nVarchar(4000), " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate DateTime, Primary Key (SettingName))"
                    ' SettingName is up to 200 characters and is the whole key. Two settings
                    ' differing only in CoCode cannot both be stored.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Runs on every pass, keeping SettingValue at 4000 characters on tables
                    ' created with a smaller size.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblSMS_Setting ALTER COLUMN SettingValue nVarchar(4000)", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSMS_Setting", 3) = False Then
                    sQry = " Create table tblSMS_Setting( SettingName Text(200), SettingValue Memo, " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate Date, Primary Key (SettingName))"
                    ' On Access SettingValue is Memo, so long SMS setting values are not cut at
                    ' 255 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Runs on every pass. Memo lifts the 255-character limit that an Access Text
                    ' column has.
                    clsConnection.ExicuteNoneQuery("ALTER TABLE tblSMS_Setting ALTER COLUMN SettingValue Memo", 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSMS_Setting", 3) = False Then
                    sQry = " Create table tblSMS_Setting ( SettingName nVarchar2(100), SettingValue nVarchar2(100), " &
                            " SettingType NUMBER(19), CoCode NUMBER(19), UserID NUMBER(19), EntryDate Date, Primary Key (SettingName))"
                    ' On Oracle SettingName and SettingValue are both limited to 100 characters,
                    ' against 200 and 4000 on SQL Server.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblCCTV_Setting", 3) = False Then
                    sQry = " Create table tblCCTV_Setting( SettingName nVarchar(200), SettingValue nVarchar(200), " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate DateTime, Primary Key (SettingName))"
                    ' Same one-row-per-name rule as tblSMS_Setting. SettingValue stops at 200
                    ' characters, and no ALTER widens it on later passes.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblCCTV_Setting", 3) = False Then
                    ' On Access SettingValue is Text(200), under the 255-character Text limit.
                    sQry = " Create table tblCCTV_Setting( SettingName Text(200), SettingValue Text(200), " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate Date, Primary Key (SettingName))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblCCTV_Setting", 3) = False Then
                    ' On Oracle SettingName and SettingValue are 100 characters each.
                    sQry = " Create table tblCCTV_Setting ( SettingName nVarchar2(100), SettingValue nVarchar2(100), " &
                           " SettingType NUMBER(19), CoCode NUMBER(19), UserID NUMBER(19), EntryDate Date, Primary Key (SettingName))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblField_Setting_SMS", 3) = False Then
                    sQry = " Create Table tblField_Setting_SMS (Field_Code Int, Field_Name nVarchar(50), Field_Text nVarchar(50), IsVisible Bit, " &
                           "IsMendetory Bit, " &
                           "  SrNo Int,  CoCode Int, YearID Int, " &
                           "UserID Int, EntryDate DateTime, UpdateDate DateTime )"
                    ' This table repeats the tblField_Setting layout without IsCheck_From_Master,
                    ' and it has no key either.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblField_Setting_SMS", 3) = False Then
                    ' Access version with YESNO flags and no defaults.
                    sQry = " Create Table tblField_Setting_SMS (Field_Code Int, Field_Name Text(50), Field_Text Text(50), IsVisible YESNO, " &
                          "IsMendetory YESNO, " &
                          "  SrNo Int,  CoCode Int, YearID Int, " &
                          "UserID Int, EntryDate Date, UpdateDate Date )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblField_Setting_SMS", 3) = False Then
                    ' Oracle version with Char(1) flags.
                    sQry = " Create Table tblField_Setting_SMS (Field_Code NUMBER(19), Field_Name nVarchar2(50), Field_Text nVarchar2(50), IsVisible Char(1), " &
                         "IsMendetory Char(1), " &
                         "  SrNo NUMBER(19),  CoCode NUMBER(19), YearID NUMBER(19), " &
                         "UserID NUMBER(19), EntryDate Date, UpdateDate Date )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            '----------------------------------------------
            'Create Table tblEngineer_Feedback------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblEngineer_Feedback", 3) = False Then
                    ' Feedback_Code is numbered by the database on SQL Server and Access. The
                    ' Oracle version below is a plain NUMBER(19) key, so an Oracle insert must
                    ' supply the value.
                    sQry = " Create Table tblEngineer_Feedback(Feedback_Code  Int IDENTITY (1, 1) NOT NULL, Engineer_Name nVarChar(50), " &
                           "Problem nVarChar(200), Solution nVarChar(200), Feedback nVarChar(200), Present_Person nVarChar(50), Dt DateTime, " &
                           "PRIMARY KEY(Feedback_Code))"
                    ' Engineer_Name and Present_Person are 50 characters; Problem, Solution and
                    ' Feedback are 200.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblEngineer_Feedback", 3) = False Then
                    ' AUTOINCREMENT makes Access number Feedback_Code itself, as IDENTITY does on
                    ' SQL Server.
                    sQry = " Create Table tblEngineer_Feedback(Feedback_Code  AUTOINCREMENT, Engineer_Name Text(50), " &
                           "Problem Text(200), Solution Text(200), Feedback Text(200), Present_Person Text(50), Dt Date, " &
                           "PRIMARY KEY(Feedback_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblEngineer_Feedback", 3) = False Then
                    ' On Oracle Engineer_Name allows 100 characters and Problem 100, while
                    ' Solution and Feedback keep 200.
                    sQry = " Create Table tblEngineer_Feedback(Feedback_Code  NUMBER(19), Engineer_Name nVarchar2(100), " &
             "Problem nVarchar2(100), Solution nVarChar2(200), Feedback nVarChar2(200), Present_Person nVarChar2(50), Dt Date, " &
             "PRIMARY KEY(Feedback_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If

            End If
            '----------------------------------------------
            'Create Table tblEngineer_Feedback------End-----------------------
            '----------------------------------------------


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblReport_Field_Setting", 3) = False Then
                    ' Setting_Value is Bit on SQL Server, YesNo on Access and CHAR(1) on Oracle,
                    ' so each setting here is a plain on/off value.
                    sQry = " Create Table tblReport_Field_Setting(Setting_Name nVarchar(100), Setting_Value Bit, Field_Name nVarchar(50), iType Int, Sr_No Int) " &
                           " "
                    ' The table has no key, so one setting name can appear in several rows, for
                    ' example once per Field_Name.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblReport_Field_Setting", 3) = False Then
                    ' YesNo holds the on/off value on Access.
                    sQry = " Create Table tblReport_Field_Setting(Setting_Name Text(100), Setting_Value YesNo, Field_Name Text(50), iType Int, Sr_No Int) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblReport_Field_Setting", 3) = False Then
                    sQry = " Create Table tblReport_Field_Setting(Setting_Name nVarchar2(100), Setting_Value CHAR(1), Field_Name nVarchar2(50), iType NUMBER(19), Sr_No Int) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            'Process_Date, From_Date, To_Date, UserID,  Total_Ticket, Process_Type
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblImage_Processing", 3) = False Then
                    sQry = " Create Table tblImage_Processing(Process_Date DateTime, From_Date DateTime, To_Date DateTime, UserID Int, " &
                           " Total_Ticket Int, Process_Type Int, Remarks nVarchar(200)) " &
                           " "
                    ' No key: each processing run can add one row, and two runs with the same
                    ' Process_Date are both kept. Remarks allows 200 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblImage_Processing", 3) = False Then
                    ' On Access the three dates are Date columns, holding a date and a time.
                    sQry = " Create Table tblImage_Processing(Process_Date Date, From_Date Date, To_Date Date, UserID Int, " &
                           "Total_Ticket Int, Process_Type Int, Remarks Text(200)) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblImage_Processing", 3) = False Then
                    ' On Oracle the dates are DATE columns, which hold a time to the second as
                    ' well.
                    sQry = " Create Table tblImage_Processing(Process_Date Date, From_Date Date, To_Date Date, UserID NUMBER(19), " &
                           "Total_Ticket NUMBER(19), Process_Type NUMBER(19), Remarks nVarchar2(200)) " &
                           " "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            '----------------------------------------------
            'Create Table tblWB------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblWB", 3) = False Then
                    sQry = " Create Table tblWB(WB_Code Int, WB_Name nVarchar(20), " &
                         " WB_Remark nVarchar(50), " &
                         " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int ,EntryDate DateTime, UpdateDate DateTime , Primary Key (WB_Code))"
                    ' WB_Code is the key and is not generated. WB_Name allows 20 characters and
                    ' WB_Remark 50.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblWB", 3) = False Then
                    ' The Access WB table has the same key and widths as on SQL Server.
                    sQry = " Create Table tblWB(WB_Code Int, WB_Name Text(20), " &
                      " WB_Remark nVarchar(50), " &
                      " CoCode Int,YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (WB_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblWB", 3) = False Then
                    ' The Oracle WB table has a NUMBER(19) key and the same widths.
                    sQry = " Create Table tblWB(WB_Code NUMBER(19), WB_Name nVarchar2(20), " &
                " WB_Remark nVarchar2(50), " &
                " CoCode NUMBER(19),YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, PRIMARY KEY(WB_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            '----------------------------------------------
            'Create Table tblWB------End-----------------------
            '----------------------------------------------

            '----------------------------------------------
            'Create Table tblDiesel_Entry------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblDiesel_InOut_Entry", 3) = False Then
                    ' Diesel_Code is the key and is not generated. Meter_Reading, Pump_Reading,
                    ' In_Qty and Out_Qty are NOT NULL with default 0.
                    sQry = " Create Table tblDiesel_InOut_Entry ( Diesel_Code Int,Diesel_Date Datetime, " &
                           " Driver_Name nVarChar(50), Vehicle_No nVarChar(50), Meter_Reading Numeric(18, 2) Not Null Default(0), " &
                           " Pump_Reading Numeric(18, 2) Not Null Default(0), " &
                           " Issue_By nVarChar(50), Is_Offline_Upload Int,Wb_Id nVarChar(15), DC_No nVarchar(50), " &
                           " In_Qty Numeric(18, 2) Not Null Default(0), Out_Qty Numeric(18, 2) Not Null Default(0), InOut_Type Bit,Is_Deleted Bit, CoCode int Not Null Default(0), YearID int Not Null Default(0), " &
                           "UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Diesel_Code))"
                    ' InOut_Type and Is_Deleted are nullable Bits with no default, so an entry
                    ' saved without Is_Deleted reads NULL, not false. DC_No allows 50 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    CheckField("DC_No", "nvarchar(50)", "tblDiesel_InOut_Entry", 3)
                    ' Is_Deleted is added as a nullable Bit with no backfill on SQL Server, so
                    ' older diesel rows read NULL.
                    CheckField("Is_Deleted", "bit", "tblDiesel_InOut_Entry", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblDiesel_InOut_Entry", 3) = False Then
                    ' The Access table has a Litter column that the SQL Server statement does not
                    ' create. Driver_Name is Text(20) here, against nVarChar(50) on SQL Server.
                    sQry = " Create Table tblDiesel_InOut_Entry (Diesel_Code Int, Driver_Name Text(20),Diesel_Date Date, " &
                             " Vehicle_No Text(50), Meter_Reading  Number, Litter Number, Pump_Reading Number, " &
                             " Issue_By Text(50), Is_Offline_Upload Int, Wb_Id Text(15), DC_No Text(50), " &
                              " In_Qty Number, Out_Qty Number, InOut_Type YesNo, Is_Deleted YesNo, " &
                             "CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Diesel_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' DC_No is added as Text(50), the width the Access CREATE uses.
                    CheckField("DC_No", "Text(50)", "tblDiesel_InOut_Entry", 3)
                    ' The backfill follows the CheckField that may create DC_No, so older Access
                    ' rows hold an empty text instead of NULL. It touches only NULLs.
                    clsConnection.ExicuteNoneQuery("Update tblDiesel_InOut_Entry Set DC_NO = '' Where DC_No IS NULL ", 3, True)
                    ' Is_Deleted is checked after the DC_No backfill. The order does not matter
                    ' here, because no statement in this branch names Is_Deleted.
                    CheckField("Is_Deleted", "YesNo", "tblDiesel_InOut_Entry", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblDiesel_InOut_Entry", 3) = False Then
                    sQry = " Create Table tblDiesel_InOut_Entry ( Diesel_Code NUMBER(19),Diesel_Date Date, " &
                             " Driver_Name nVarChar2(20), Vehicle_No nVarChar2(50), Meter_Reading  NUMBER(19), " &
                             " Litter NUMBER(19), Pump_Reading NUMBER(19), Wb_Id nVarChar2(15), " &
                              " Issue_By VarChar2(50), Is_Offline_Upload NUMBER(19), DC_No nVarchar2(50), " &
                              " In_Qty NUMBER(19), Out_Qty NUMBER(19), InOut_Type Char(1), Is_Deleted Char(1), " &
                             "CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19) , EntryDate Date , UpdateDate Date, primary key (Diesel_Code))"
                    ' On Oracle the readings and quantities are NUMBER(19), whole numbers, and the
                    ' two flags are Char(1).
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If
            '----------------------------------------------
            'Create Table tblDiesel_Entry------End-----------------------
            '----------------------------------------------

            '----------------------------------------------
            'Create Table tblAnti_Theft------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAnti_Theft", 3) = False Then
                    ' Entry_No is numbered by the database from 1 in steps of 1, and Wt keeps two
                    ' decimals.
                    sQry = " Create Table tblAnti_Theft ( Entry_No Int IDENTITY (1, 1) NOT NULL, Wt Numeric(18, 2), " &
                           " File_Path_1 nVarChar(200), File_Path_2 nVarChar(200), " &
                           " Dt DateTime, UserID Int, primary key (Entry_No) )"
                    ' File_Path_1 and File_Path_2 allow 200 characters each, so a longer file path
                    ' is refused.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAnti_Theft", 3) = False Then
                    sQry = " Create Table tblAnti_Theft ( Entry_No Int IDENTITY (1, 1) NOT NULL, Wt Number, " &
                           " File_Path_1 Text(200), File_Path_2 Text(200), " &
                           " Dt Date, UserID Int, primary key (Entry_No) )"
                    ' The Access table keeps the same four data columns with Access types: Number
                    ' for Wt and Text(200) for the paths.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then

            End If

            '----------------------------------------------
            'Create Table tblAnti_Theft------End-----------------------
            '----------------------------------------------
            '----------------------------------------------
            'Create Table tblSlip_Help_Code------Start-----------------------
            '----------------------------------------------

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip_Help_Code", 3) = False Then
                    ' Help_Code is the key and is not generated. Charges and the three weights are
                    ' NOT NULL with default 0.
                    sQry = " Create Table tblSlip_Help_Code ( Help_Code Int, " &
                           " Help_Code_No nVarChar(20), Vehicle_No nVarChar(50), Charges  Numeric(18, 2) Not Null Default(0), " &
                           " GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " &
                           " NetWt Numeric(18, 2) Not Null Default(0), Party_Name nVarChar(150), Item_Name nVarChar(150), " &
                           " Field01_Name nVarChar(150), Field03_Name nVarChar(150), Field02_Name nVarChar(150),  " &
                           " Pcs nVarChar(150), Field04_Name nVarChar(150), Field05_Name nVarChar(150), Field06_Name nVarChar(150), " &
                           " Supplier_Name nVarChar(150), " &
                           " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Help_Code))"
                    ' Help_Code_No allows 20 characters and Vehicle_No 50. The name columns mirror
                    ' the text columns of tblSlip at 150 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' TareWt is added NOT NULL with default 0, so existing help codes read 0 as
                    ' their tare weight.
                    CheckField("TareWt", "Numeric(18, 2) Not Null Default(0)", "tblSlip_Help_Code", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip_Help_Code", 3) = False Then
                    ' On Access the weights and charges are Number, a Double, and no column has a
                    ' default in the CREATE.
                    sQry = " Create Table tblSlip_Help_Code (Help_Code Int, Help_Code_No Text(20), " &
                           " Vehicle_No Text(50), Charges  Number, " &
                           "GrossWt Number, TareWt Number, " &
                           " NetWt Number, Party_Name Text(150), Item_Name Text(150), " &
                           " Field01_Name Text(150), Field03_Name Text(150), Field02_Name Text(150),  " &
                           " Pcs Text(150), Field04_Name Text(150), Field05_Name Text(150), Field06_Name Text(150), Supplier_Name Text(150), " &
                           " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Help_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' On Access TareWt is added as Number with default 0 and NOT NULL, the same
                    ' rule SQL Server uses for this column.
                    CheckField("TareWt", "Number Default(0) Not Null", "tblSlip_Help_Code", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSlip_Help_Code", 3) = False Then
                    ' On Oracle the weights are NUMBER(19) whole numbers, and Party_Name and
                    ' Item_Name are 50 characters.
                    sQry = " Create Table tblSlip_Help_Code ( Help_Code NUMBER(19), " &
                           " Help_Code_No nVarChar2(20), Vehicle_No nVarChar2(50), Charges  NUMBER(19), " &
                           " GrossWt NUMBER(19), TareWt NUMBER(19), " &
                           " NetWt NUMBER(19), Party_Name VarChar2(50), Item_Name nVarChar2(50), " &
                           " Field01_Name nVarChar2(150), Field03_Name nVarChar2(150), Field02_Name nVarChar2(150),  " &
                           " Pcs nVarChar2(150), Field04_Name nVarChar2(150), Field05_Name nVarChar2(150), Field06_Name nVarChar2(150), " &
                           " Supplier_Name nVarChar2(150), " &
                           " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19) , EntryDate Date , UpdateDate Date, primary key (Help_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Added as NUMBER(19), the same type as in the Oracle CREATE.
                    CheckField("TareWt", "NUMBER(19)", "tblSlip_Help_Code", 3)
                End If
            End If

            '----------------------------------------------
            'Create Table tblSlip_Help_Code------End-----------------------
            '----------------------------------------------


            '----------------------------------------------
            'Create Table tblAxel_Weight------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAxel_Weight", 3) = False Then
                    ' Weight and Max_Wt are Float, a binary floating-point type, unlike the exact
                    ' Numeric(18, 2) weights in tblSlip. A value such as 0.1 is stored only
                    ' approximately.
                    sQry = " Create Table tblAxel_Weight(Sr_No Int, Ticket_No Int, Axel_No nVarchar(20), Weight Float, Weight_Type Int, Max_Wt Float, CoCode Int)"
                    ' There is no key: Sr_No and Ticket_No carry no unique rule, so two rows can
                    ' describe the same axle of one ticket.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAxel_Weight", 3) = False Then
                    ' Access DDL reads Float as a Double, and Max_Wt is Number, also a Double.
                    sQry = " Create Table tblAxel_Weight(Sr_No Int, Ticket_No Int, Axel_No Text(20), Weight Float, Weight_Type Int, Max_Wt Number, CoCode Int)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblAxel_Weight", 3) = False Then
                    sQry = " Create Table tblAxel_Weight(Sr_No NUMBER(19), " &
                         "Ticket_No NUMBER(19), Axel_No nVarChar2(20), Weight NUMBER(19), Weight_Type NUMBER(19), Max_Wt NUMBER(19), CoCode NUMBER(19))"
                    ' On Oracle Weight and Max_Wt are NUMBER(19), whole numbers, so an axle weight
                    ' of 1250.5 is stored rounded to 1251.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            '----------------------------------------------
            'Create Table tblAxel_Weight------End-----------------------
            '----------------------------------------------

            '----------------------------------------------
            'Create Table tblSlip------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip", 3) = False Then
                    ' Ticket_No is assigned by SQL Server from 1 in steps of 1 (first ticket 1,
                    ' next 2). A number freed by a delete is not handed out again, and failed
                    ' inserts can leave gaps. The CREATE and the CheckField list below both need
                    ' the same columns as tblSlip_History, because View_Slip_ALL reads the same
                    ' list from both tables.
                    sQry = " Create Table tblSlip ( Ticket_No Int IDENTITY (1, 1) NOT NULL, " &
                              " SlipCode int Not Null Default(0), WeighType int Not Null Default(0), " &
                              " Vehicle_No nVarChar(50), Party_Code int Not Null Default(0), " &
                              " Item_Code int Not Null Default(0), Charges  Numeric(18, 2) Not Null Default(0), " &
                              " GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " &
                              " NetWt Numeric(18, 2) Not Null Default(0), " &
                              " GrossDate Datetime, GrossTime nVarChar(8), TareDate DateTime, TareTime nVarChar(8), " &
                              " EntryType int Not Null Default(0), " &
                              " PaymentMode Int, Party_Name nVarChar(150), Item_Name nVarChar(150), " &
                              " Field01_Name nVarChar(150), Field03_Name nVarChar(150), Field02_Name nVarChar(150),  " &
                              " Pcs nVarChar(150), Field04_Name nVarChar(150), Field05_Name nVarChar(150), Field06_Name nVarChar(150),  " &
                              " Multi_Weigh_Group_No Int, AutoManual Int, AutoManual_Gross Int, Weight_Seq nVarChar(250), " &
                              " Stable_Gross_Tare Int, Reference_Ticket_No Int, " &
                              " Wb_Id nVarChar(15), Wb_Id2 nVarChar(15), Op1 Int, Op2 Int, Is_Offline_Upload Int, Net_Date DateTime, Net_Time  nVarChar(8), " &
                              " Is_Ticket_Complate bit, Weighment_No Int, Supplier_Name nVarChar(150), Supplier_Code int Not Null Default(0), GrossDate_T DateTime, " &
                              "TareDate_T DateTime, Net_Date_T DateTime, Is_Deleted Bit, " &
                              " PDF_File_Path1 nVarChar(200), PDF_File_Path2 nVarChar(200), " &
                              " File_Path_1 nVarChar(200), File_Path_2 nVarChar(200), " &
                              " File_Path_1_Cam2 nVarChar(200), File_Path_2_Cam2 nVarChar(200), " &
                              " File_Path_1_Cam3 nVarChar(200), File_Path_2_Cam3 nVarChar(200), " &
                              " File_Path_1_Cam4 nVarChar(200), File_Path_2_Cam4 nVarChar(200), " &
                              "Customer_Mobile_No nVarChar(10), Customer_Mobile_No2 nVarChar(10), Customer_Mobile_No3 nVarChar(10), " &
                              " Deduction_wt Numeric(18,2), Deduction_Per Numeric(18,2), " &
                              " Final_Weight_After_Deduction Numeric(18,2),  " &
                              " Bardan_Qty Numeric(18,2), Bardan_Wt Numeric(18,2), " &
                              " Price Numeric(18, 2), Amount Numeric(18, 2), MAC_Id nVarChar(20), " &
                              " SFT_L Numeric(18, 2), SFT_B Numeric(18, 2), SFT_H Numeric(18, 2), SFT_LBH Numeric(18, 2), AmountOnSFT Bit, " &
                              " Supplier_Wt Numeric(18, 2), Supplier_Wt_Diffrent Numeric(18, 2), " &
                              " GST_Inv_Status Bit, InOut_Type_Code int Not Null Default(0), InOut_Type nVarchar(50), Batch_No Int Not Null Default(0), " &
                              "Is_Batch_Finish Bit, Is_Single_Entry Bit, " &
                              "Reel_No Int Not Null Default(0), Pallat_No Int Not Null Default(0), " &
                              " First_Wt_Type int Not Null Default(0), ROW_ID nVarChar(50) Not Null Default(''), " &
                              "Remarks nVarChar(250) Not Null Default(''), " &
                              "Carton_Wt Numeric(18,2) Not Null Default(0), " &
                              " Tolerance_Remark nVarChar(250) Not Null Default(''), Rain_Leaf Numeric(18, 2), Red_Leaf Numeric(18, 2), Long_Leaf Numeric(18, 2), Add_Charges Numeric(18, 2), " &
                              " InOutWtType nVarChar(2) Not Null Default(0), No_Of_Copy Int Not Null Default(0), Payment_Date DateTime,  " &
                              " Daily_Ticket_No int Not Null Default(0), Daily_Ref_Ticket_No nVarChar(50) Not Null Default(''), " &
                              " CoCode_Web int Not Null Default(0), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, " &
                              " CONSTRAINT pk_Ticket_No Primary key (Ticket_No))"
                    ' The key is named pk_Ticket_No in every dialect. SQL Server and Oracle want
                    ' constraint names unique within a schema, so no other table here can use that
                    ' name. NetWt and the other weights keep two decimals, and Weight_Seq allows
                    ' 250 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Every column checked here has a twin check in the tblSlip_History block
                    ' below, and most are listed in sColumn. Keeping the two blocks alike keeps
                    ' View_Slip_ALL buildable on databases upgraded from either table layout.
                    CheckField("Daily_Ticket_No", "int Not Null Default(0)", "tblSlip", 3)
                    ' Added NOT NULL with a DEFAULT, so the column can be added to a tblSlip that
                    ' already holds tickets.
                    CheckField("Daily_Ref_Ticket_No", "nVarChar(50) Not Null Default(0)", "tblSlip", 3)
                    ' The numeric default 0 is stored as the text 0 in this two-character column,
                    ' so existing tickets read 0 when InOutWtType is added. The CREATE gives the
                    ' same default.
                    CheckField("InOutWtType", "nVarChar(2) Not Null Default(0)", "tblSlip", 3)
                    ' The four SFT columns are added one by one as nullable Numeric(18, 2), so
                    ' older tickets read NULL in each.
                    CheckField("SFT_L", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("SFT_B", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("SFT_H", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("SFT_LBH", "Numeric(18, 2)", "tblSlip", 3)
                    ' AmountOnSFT is a nullable Bit with no backfill.
                    CheckField("AmountOnSFT", "Bit", "tblSlip", 3)

                    ' CoCode_Web is NOT NULL with DEFAULT(0), so existing tickets take 0 when the
                    ' column is added on SQL Server.
                    CheckField("CoCode_Web", "int Not Null Default(0)", "tblSlip", 3)
                    ' AutoManual_Gross and First_Wt_Type are added as plain Int. Older tickets
                    ' read NULL in them.
                    CheckField("AutoManual_Gross", "Int", "tblSlip", 3)
                    ' First_Wt_Type is NOT NULL with default 0 in the CREATE but plain Int here,
                    ' so on an upgraded table it stays nullable.
                    CheckField("First_Wt_Type", "Int", "tblSlip", 3)

                    ' Pallat_No, Reel_No and Batch_No are added NOT NULL with default 0, so
                    ' existing tickets read 0 in all three.
                    CheckField("Pallat_No", "Int Not Null Default(0)", "tblSlip", 3)
                    CheckField("Reel_No", "Int Not Null Default(0)", "tblSlip", 3)
                    CheckField("Batch_No", "Int Not Null Default(0)", "tblSlip", 3)
                    ' Is_Batch_Finish and Is_Single_Entry are added NOT NULL with default 0, so
                    ' every existing ticket starts as not finished and not a single entry.
                    CheckField("Is_Batch_Finish", "Bit Not Null Default(0)", "tblSlip", 3)
                    CheckField("Is_Single_Entry", "Bit Not Null Default(0)", "tblSlip", 3)

                    CheckField("Supplier_Wt", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("Supplier_Wt_Diffrent", "Numeric(18, 2)", "tblSlip", 3)

                    ' InOut_Type_Code and InOut_Type are added as plain nullable columns with no
                    ' backfill.
                    CheckField("InOut_Type_Code", "int", "tblSlip", 3)
                    CheckField("InOut_Type", "nVarChar(50)", "tblSlip", 3)
                    ' GST_Inv_Status is a nullable Bit; older tickets read NULL in it.
                    CheckField("GST_Inv_Status", "Bit", "tblSlip", 3)
                    ' MAC_Id allows 20 characters, enough for a MAC address written as six pairs
                    ' with separators (17 characters).
                    CheckField("MAC_Id", "nVarChar(20)", "tblSlip", 3)
                    ' Price and Amount keep two decimals, like the weights.
                    CheckField("Price", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("Amount", "Numeric(18, 2)", "tblSlip", 3)
                    CheckField("Deduction_wt", "Numeric(18,2)", "tblSlip", 3)
                    CheckField("Deduction_Per", "Numeric(18,2)", "tblSlip", 3)
                    ' The three deduction columns are nullable Numeric(18,2), so older tickets
                    ' read NULL in each.
                    CheckField("Final_Weight_After_Deduction", "Numeric(18,2)", "tblSlip", 3)

                    ' The mobile number columns hold at most 10 characters in every dialect,
                    ' matching the existing Customer_Mobile_No.
                    CheckField("Customer_Mobile_No2", "nVarchar(10) DEFAULT ('')", "tblSlip", 3)
                    ' DEFAULT ('') without NOT NULL means an insert that leaves the column out
                    ' stores an empty text. When the column is added to a populated table, SQL
                    ' Server gives existing rows NULL, because the column allows NULL.
                    CheckField("Customer_Mobile_No3", "nVarchar(10) DEFAULT ('')", "tblSlip", 3)
                    ' ROW_ID is added nullable here, with a default, while the CREATE makes it NOT
                    ' NULL.
                    CheckField("ROW_ID", "nVarchar(50) DEFAULT ('')", "tblSlip", 3)

                    ' Remarks and Tolerance_Remark are 250 characters each, the widths the CREATE
                    ' uses.
                    CheckField("Remarks", "nVarchar(250) DEFAULT ('')", "tblSlip", 3)
                    CheckField("Tolerance_Remark", "nVarchar(250) DEFAULT ('')", "tblSlip", 3)

                    ' Bardan_Qty and Bardan_Wt are nullable two-decimal numbers.
                    CheckField("Bardan_Qty", "Numeric(18,2)", "tblSlip", 3)
                    CheckField("Bardan_Wt", "Numeric(18,2)", "tblSlip", 3)

                    ' The three leaf columns and Add_Charges are nullable two-decimal numbers with
                    ' no backfill.
                    CheckField("Rain_Leaf", "Numeric(18,2)", "tblSlip", 3)
                    CheckField("Red_Leaf", "Numeric(18,2)", "tblSlip", 3)
                    CheckField("Long_Leaf", "Numeric(18,2)", "tblSlip", 3)
                    CheckField("Add_Charges", "Numeric(18,2)", "tblSlip", 3)

                    ' Carton_Wt is added NOT NULL with default 0, so existing tickets read 0.
                    CheckField("Carton_Wt", "Numeric(18,2) Not Null Default(0)", "tblSlip", 3)

                    ' No_Of_Copy is added NOT NULL with default 0, so existing tickets read 0
                    ' copies.
                    CheckField("No_Of_Copy", "Int Not Null Default(0)", "tblSlip", 3)
                    ' Payment_Date is added as a nullable DateTime, so older tickets read NULL in
                    ' it.
                    CheckField("Payment_Date", "DateTime", "tblSlip", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip", 3) = False Then
                    ' On Access Ticket_No is AUTOINCREMENT, so the database numbers tickets as
                    ' IDENTITY does on SQL Server.
                    sQry = " Create Table tblSlip (Ticket_No AUTOINCREMENT, " &
                              " SlipCode Int, WeighType Int, " &
                              " Vehicle_No Text(50), Party_Code Int, " &
                              " Item_Code Int, Charges  Number, " &
                              " GrossWt Number, TareWt Number, " &
                              " NetWt Number, " &
                              " GrossDate Date, GrossTime Text(8), TareDate Date, TareTime Text(8), " &
                              " EntryType Int, " &
                              " PaymentMode Int, Party_Name Text(150), Item_Name Text(150), " &
                              " Field01_Name Text(150), Field03_Name Text(150), Field02_Name Text(150),  " &
                              " Pcs Text(150), Field04_Name Text(150), Field05_Name Text(150), Field06_Name Text(150), " &
                              "Multi_Weigh_Group_No Int, AutoManual Int, AutoManual_Gross Int, Weight_Seq Text(250), " &
                              " Stable_Gross_Tare Int, Reference_Ticket_No Int, " &
                              " Wb_Id Text(15), Wb_Id2 Text(15), Op1 Int, Op2 Int, Is_Offline_Upload Int, Net_Date Date, Net_Time  Text(8), " &
                              " Is_Ticket_Complate YesNo, Weighment_No Int,  Supplier_Name Text(150), Supplier_Code Int, " &
                              " GrossDate_T Date, TareDate_T Date, Net_Date_T Date, Is_Deleted YESNO, " &
                              " PDF_File_Path1 Text(200), PDF_File_Path2 Text(200), " &
                              " File_Path_1 Text(200), File_Path_2 Text(200), " &
                              " File_Path_1_Cam2 Text(200), File_Path_2_Cam2 Text(200), " &
                              " File_Path_1_Cam3 Text(200), File_Path_2_Cam3 Text(200), " &
                              " File_Path_1_Cam4 Text(200), File_Path_2_Cam4 Text(200), " &
                              "Customer_Mobile_No Text(10), Customer_Mobile_No2 text(10), Customer_Mobile_No3 text(10), " &
                              " Deduction_wt Number, Deduction_Per Number, " &
                              " Final_Weight_After_Deduction Number,  " &
                              " Bardan_Qty Number, Bardan_Wt Number, " &
                              " Price Number, Amount Number, MAC_Id Text(20), " &
                              " SFT_L Number, SFT_B Number, SFT_H Number, SFT_LBH Number, AmountOnSFT YESNO, " &
                              " Supplier_Wt Number, Supplier_Wt_Diffrent Number, " &
                              " GST_Inv_Status YesNo, InOut_Type_Code Int, InOut_Type Text(50), Batch_No Int, " &
                              "Is_Batch_Finish YesNo, Is_Single_Entry YesNo, " &
                              "Reel_No Int, Pallat_No Int, " &
                              " First_Wt_Type int, ROW_ID Text(50), Remarks Text(250), Tolerance_Remark Text(250), " &
                              " Rain_Leaf Number, Red_Leaf Number, Long_Leaf Number, Add_Charges Number, Carton_Wt Number DEFAULT 0 NOT NULL, " &
                              " InOutWtType Text(2) DEFAULT 0 NOT NULL, " &
                              " No_Of_Copy Int DEFAULT 0 NOT NULL, " &
                                 "Payment_Date Date,  " &
                                 " Daily_Ticket_No Int DEFAULT 0 NOT NULL," &
                              " Daily_Ref_Ticket_No Text(50) DEFAULT '' NOT NULL, " &
                              " CoCode_Web int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, CONSTRAINT pk_Ticket_No Primary key (Ticket_No))"
                    ' InOutWtType, No_Of_Copy, Daily_Ticket_No, Daily_Ref_Ticket_No and Carton_Wt
                    ' are the Access columns created with DEFAULT and NOT NULL. The other columns
                    ' have no default and store NULL when an insert leaves them out.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Access type text carries DEFAULT 0 NOT NULL, and the UPDATE at the end
                    ' of this branch fills any NULL left in the column.
                    CheckField("Daily_Ticket_No", "Int DEFAULT 0 NOT NULL", "tblSlip", 3)
                    ' The empty-text default matches the Access CREATE.
                    CheckField("Daily_Ref_Ticket_No", "Text(50) DEFAULT '' NOT NULL", "tblSlip", 3)
                    ' The default for this Text(2) column is written as 0, as in the Access
                    ' CREATE.
                    CheckField("InOutWtType", "Text(2) DEFAULT 0 NOT NULL", "tblSlip", 3)
                    CheckField("SFT_L", "Number", "tblSlip", 3)
                    CheckField("SFT_B", "Number", "tblSlip", 3)
                    CheckField("SFT_H", "Number", "tblSlip", 3)
                    CheckField("SFT_LBH", "Number", "tblSlip", 3)
                    CheckField("AmountOnSFT", "YESNO", "tblSlip", 3)

                    ' On Access CoCode_Web is a plain int, without the NOT NULL DEFAULT(0) that
                    ' SQL Server gives it.
                    CheckField("CoCode_Web", "int", "tblSlip", 3)
                    CheckField("AutoManual_Gross", "Int", "tblSlip", 3)
                    CheckField("First_Wt_Type", "Int", "tblSlip", 3)
                    CheckField("Pallat_No", "Int", "tblSlip", 3)
                    CheckField("Reel_No", "Int", "tblSlip", 3)
                    CheckField("Batch_No", "Int", "tblSlip", 3)
                    ' The two batch flags are YesNo on Access.
                    CheckField("Is_Batch_Finish", "YesNo", "tblSlip", 3)
                    CheckField("Is_Single_Entry", "YesNo", "tblSlip", 3)

                    CheckField("Supplier_Wt", "Number", "tblSlip", 3)
                    CheckField("Supplier_Wt_Diffrent", "Number", "tblSlip", 3)

                    CheckField("InOut_Type_Code", "Int", "tblSlip", 3)
                    ' InOut_Type is Text(50) on Access.
                    CheckField("InOut_Type", "Text(50)", "tblSlip", 3)
                    CheckField("GST_Inv_Status", "YesNo", "tblSlip", 3)
                    CheckField("MAC_Id", "Text(20)", "tblSlip", 3)
                    CheckField("Price", "Number", "tblSlip", 3)
                    CheckField("Amount", "Number", "tblSlip", 3)
                    CheckField("Deduction_wt", "Number", "tblSlip", 3)
                    CheckField("Deduction_Per", "Number", "tblSlip", 3)
                    CheckField("Final_Weight_After_Deduction", "Number", "tblSlip", 3)

                    ' The extra mobile numbers are Text(10), the same width as Customer_Mobile_No.
                    CheckField("Customer_Mobile_No2", "Text(10)", "tblSlip", 3)
                    CheckField("Customer_Mobile_No3", "Text(10)", "tblSlip", 3)
                    CheckField("ROW_ID", "Text(50)", "tblSlip", 3)
                    CheckField("Remarks", "Text(250)", "tblSlip", 3)
                    CheckField("Tolerance_Remark", "Text(250)", "tblSlip", 3)
                    CheckField("Bardan_Qty", "Number", "tblSlip", 3)
                    CheckField("Bardan_Wt", "Number", "tblSlip", 3)
                    CheckField("Rain_Leaf", "Number", "tblSlip", 3)
                    CheckField("Red_Leaf", "Number", "tblSlip", 3)
                    CheckField("Long_Leaf", "Number", "tblSlip", 3)
                    CheckField("Add_Charges", "Number", "tblSlip", 3)
                    ' Carton_Wt keeps DEFAULT 0 NOT NULL on Access, as in the CREATE.
                    CheckField("Carton_Wt", "Number DEFAULT 0 NOT NULL", "tblSlip", 3)
                    ' No_Of_Copy keeps DEFAULT 0 NOT NULL, as in the Access CREATE.
                    CheckField("No_Of_Copy", "Int DEFAULT 0 NOT NULL", "tblSlip", 3)
                    ' Payment_Date is an Access Date, holding a date and a time.
                    CheckField("Payment_Date", "Date", "tblSlip", 3)

                    ' Access does not get NOT NULL defaults here through a backfill of its own, so
                    ' these UPDATEs set any NULL left in the two daily ticket columns to 0 and an
                    ' empty text. They touch only NULLs, so running them again changes nothing.
                    clsConnection.ExicuteNoneQuery("UPDATE tblSlip SET Daily_Ticket_No = 0 WHERE Daily_Ticket_No IS NULL", 3, True)
                    ' Daily_Ref_Ticket_No gets empty text instead of NULL in rows that lack it
                    ' when the pass runs.
                    clsConnection.ExicuteNoneQuery("UPDATE tblSlip SET Daily_Ref_Ticket_No = '' WHERE Daily_Ref_Ticket_No IS NULL", 3, True)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSlip", 3) = False Then
                    ' On Oracle Ticket_No is a plain NUMBER(19) key with no automatic numbering.
                    ' Every insert must supply a number not yet used, or it fails on pk_Ticket_No.
                    sQry = " Create Table tblSlip (Ticket_No NUMBER(19), " &
                              " SlipCode NUMBER(19), WeighType NUMBER(19), " &
                              " Vehicle_No nVarChar2(50), Party_Code NUMBER(19), " &
                              " Item_Code NUMBER(19), Charges  NUMBER(19,2), " &
                              " GrossWt NUMBER(19,2), TareWt NUMBER(19,2), " &
                              " NetWt NUMBER(19,2), " &
                              " GrossDate Date, GrossTime nVarChar2(8), TareDate Date, TareTime nVarChar2(8), " &
                              " EntryType NUMBER(19), " &
                              " PaymentMode NUMBER(19), Party_Name nVarChar2(150), Item_Name nVarChar2(150), " &
                              " Field01_Name nVarChar2(150), Field03_Name nVarChar2(150), Field02_Name nVarChar2(150),  " &
                              " Multi_Weigh_Group_No NUMBER(19), AutoManual NUMBER(19), AutoManual_Gross NUMBER(19), Weight_Seq nVarChar2(250), " &
                              " Pcs nVarChar2(150), Field04_Name nVarChar2(150), Field05_Name nVarChar2(150), Field06_Name nVarChar2(150), " &
                              "Stable_Gross_Tare NUMBER(19), Reference_Ticket_No NUMBER(19), " &
                              " Wb_Id nVarChar2(15), Is_Offline_Upload NUMBER(19), Net_Date Date, Net_Time  nVarChar2(8), " &
                              " Is_Ticket_Complate Char(1), Wb_Id2 nVarChar2(15), Op1 NUMBER(19), Op2 NUMBER(19), " &
                              " Supplier_Name nVarChar2(150), Supplier_Code NUMBER(19),  GrossDate_T Date, TareDate_T Date, " &
                              "Net_Date_T Date, Weighment_No NUMBER(19), Is_Deleted Char(1), " &
                              " PDF_File_Path1 nVarChar2(200), PDF_File_Path2 nVarChar2(200), " &
                              " File_Path_1 nVarChar2(200), File_Path_2 nVarChar2(200), " &
                              " File_Path_1_Cam2 nVarChar2(200), File_Path_2_Cam2 nVarChar2(200), " &
                              " File_Path_1_Cam3 nVarChar2(200), File_Path_2_Cam3 nVarChar2(200), " &
                              " File_Path_1_Cam4 nVarChar2(200), File_Path_2_Cam4 nVarChar2(200), " &
                              "Customer_Mobile_No nVarChar2(10), Customer_Mobile_No2 nVarChar2(10), Customer_Mobile_No3 nVarChar2(10), " &
                              " Deduction_wt NUMBER(19), Deduction_Per NUMBER(19), " &
                              " Final_Weight_After_Deduction NUMBER(19),  " &
                              " Bardan_Qty NUMBER(19), Bardan_Wt NUMBER(19), " &
                              " Price NUMBER(19), Amount NUMBER(19), MAC_Id nVarChar2(20), " &
                              " SFT_L NUMBER(19), SFT_B NUMBER(19), SFT_H NUMBER(19), SFT_LBH NUMBER(19), AmountOnSFT NUMBER(19), " &
                              " GST_Inv_Status Char(1), InOut_Type_Code NUMBER(19), InOut_Type nVarchar2(50), First_Wt_Type NUMBER(19), " &
                              "ROW_ID nVarChar2(50), Remarks nVarChar2(250), Tolerance_Remark nVarChar2(250), " &
                              " Rain_Leaf NUMBER(19,2), Red_Leaf NUMBER(19,2), Long_Leaf NUMBER(19,2), Add_Charges NUMBER(19,2), Carton_Wt NUMBER(19,2), " &
                              " InOutWtType nVarChar2(2), Payment_Date Date,  " &
                              " Daily_Ticket_No NUMBER(19), Daily_Ref_Ticket_No nVarChar2(50), " &
                              " CoCode_Web NUMBER(19), CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19) , EntryDate Date , UpdateDate Date, " &
                              "CONSTRAINT pk_Ticket_No Primary key (Ticket_No))"
                    ' Price, Amount, Deduction_wt and the other plain NUMBER(19) columns keep
                    ' whole numbers only, so an amount of 1234.56 is stored as 1235. The weights
                    ' and leaf columns are NUMBER(19,2) and keep two decimals.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Oracle adds these columns as plain types with no DEFAULT or NOT NULL, so
                    ' older tickets read NULL in each.
                    CheckField("Daily_Ticket_No", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Daily_Ref_Ticket_No", "nVarChar2(50)", "tblSlip", 3)
                    CheckField("CoCode_Web", "NUMBER(19)", "tblSlip", 3)
                    CheckField("AutoManual_Gross", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Supplier_Wt", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Supplier_Wt_Diffrent", "NUMBER(19)", "tblSlip", 3)
                    ' GST_Inv_Status is Char(1) on Oracle.
                    CheckField("GST_Inv_Status", "Char(1)", "tblSlip", 3)
                    CheckField("MAC_Id", "nVarchar2(20)", "tblSlip", 3)
                    CheckField("Price", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Amount", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Deduction_wt", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Deduction_Per", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Final_Weight_After_Deduction", "NUMBER(19)", "tblSlip", 3)

                    ' The two extra mobile numbers are nVarchar2(10), the same width as on the
                    ' other dialects.
                    CheckField("Customer_Mobile_No2", "nVarchar2(10)", "tblSlip", 3)
                    CheckField("Customer_Mobile_No3", "nVarchar2(10)", "tblSlip", 3)
                    CheckField("ROW_ID", "nVarchar2(50)", "tblSlip", 3)
                    CheckField("Remarks", "nVarChar2(250)", "tblSlip", 3)
                    CheckField("Tolerance_Remark", "nVarchar2(250)", "tblSlip", 3)

                    CheckField("Bardan_Qty", "NUMBER(19)", "tblSlip", 3)
                    CheckField("Bardan_Wt", "NUMBER(19)", "tblSlip", 3)

                    ' The leaf columns and Add_Charges keep two decimals on Oracle.
                    CheckField("Rain_Leaf", "NUMBER(19,2)", "tblSlip", 3)
                    CheckField("Red_Leaf", "NUMBER(19,2)", "tblSlip", 3)
                    CheckField("Long_Leaf", "NUMBER(19,2)", "tblSlip", 3)
                    CheckField("Add_Charges", "NUMBER(19,2)", "tblSlip", 3)

                    ' Carton_Wt is added as NUMBER(19,2), the type the Oracle CREATE uses.
                    CheckField("Carton_Wt", "NUMBER(19,2)", "tblSlip", 3)
                End If
            End If

            '----------------------------------------------
            'Create Table tblSlip------End-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip_Sub_Wt", 3) = False Then
                    ' Sub_Wt_No is NOT NULL but there is no key, so several sub-weight rows can
                    ' share a Ticket_No. The three weights are NOT NULL with default 0.
                    sQry = " Create table tblSlip_Sub_Wt (Sub_Wt_No Int Not Null,Ticket_No Int, GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " &
                        " NetWt Numeric(18, 2) Not Null Default(0), Item_Code int Not Null Default(0), Item_Name nVarChar(50), " &
                        " File_Path_1 nVarChar(200), File_Path_1_Cam2 nVarChar(200), File_Path_1_Cam3 nVarChar(200), File_Path_1_Cam4 nVarChar(200), " &
                        " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime)"
                    ' Item_Name is 50 characters here against 150 in tblSlip, so a longer item
                    ' name cannot be copied into a sub-weight row unchanged.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip_Sub_Wt", 3) = False Then
                    ' On Access the sub-weight table has no NOT NULL, so Sub_Wt_No can also be
                    ' left NULL there.
                    sQry = " Create table tblSlip_Sub_Wt (Sub_Wt_No Int ,Ticket_No Int, GrossWt Number, TareWt Number, " &
                        " NetWt Number, Item_Code int , Item_Name Text(50), " &
                        " File_Path_1 Text(200), File_Path_1_Cam2 Text(200), File_Path_1_Cam3 Text(200), File_Path_1_Cam4 Text(200), " &
                        " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip_History", 3) = False Then
                    ' Ticket_No here is a plain Int with no primary key and no link to tblSlip.
                    ' The history can hold the same ticket number more than once, and inserts must
                    ' supply the number themselves.
                    sQry = " Create Table tblSlip_History ( Ticket_No Int, " &
                                            " SlipCode int Not Null Default(0), WeighType int Not Null Default(0), " &
                                            " Vehicle_No nVarChar(50), Party_Code int Not Null Default(0), " &
                                            " Item_Code int Not Null Default(0), Charges  Numeric(18, 2) Not Null Default(0), " &
                                            " GrossWt Numeric(18, 2) Not Null Default(0), TareWt Numeric(18, 2) Not Null Default(0), " &
                                            " NetWt Numeric(18, 2) Not Null Default(0), " &
                                            " GrossDate Datetime, GrossTime nVarChar(8), TareDate DateTime, TareTime nVarChar(8), " &
                                            " EntryType int Not Null Default(0), " &
                                            " PaymentMode Int, Party_Name nVarChar(150), Item_Name nVarChar(150), " &
                                            " Field01_Name nVarChar(150), Field03_Name nVarChar(150), Field02_Name nVarChar(150),  " &
                                            " Pcs nVarChar(150), Field04_Name nVarChar(150), Field05_Name nVarChar(150), Field06_Name nVarChar(150),  " &
                                            " Multi_Weigh_Group_No Int, AutoManual Int, AutoManual_Gross Int, Weight_Seq nVarChar(250), " &
                                            " Stable_Gross_Tare Int, Reference_Ticket_No Int, " &
                                            " Wb_Id nVarChar(15), Wb_Id2 nVarChar(15), Op1 Int, Op2 Int, Is_Offline_Upload Int, Net_Date DateTime, Net_Time  nVarChar(8), " &
                                            " Is_Ticket_Complate bit, Weighment_No Int, Supplier_Name nVarChar(150), Supplier_Code int Not Null Default(0), GrossDate_T DateTime, " &
                                            "TareDate_T DateTime, Net_Date_T DateTime, Is_Deleted Bit, " &
                                            " PDF_File_Path1 nVarChar(200), PDF_File_Path2 nVarChar(200), " &
                                            " File_Path_1 nVarChar(200), File_Path_2 nVarChar(200), " &
                                            " File_Path_1_Cam2 nVarChar(200), File_Path_2_Cam2 nVarChar(200), " &
                                            " File_Path_1_Cam3 nVarChar(200), File_Path_2_Cam3 nVarChar(200), " &
                                            " File_Path_1_Cam4 nVarChar(200), File_Path_2_Cam4 nVarChar(200), " &
                                            "Customer_Mobile_No nVarChar(10), Customer_Mobile_No2 nVarChar(10), Customer_Mobile_No3 nVarChar(10), " &
                                            " Deduction_wt Numeric(18,2),  Deduction_Per Numeric(18,2), " &
                                            " Final_Weight_After_Deduction Numeric(18,2),  " &
                                            " Bardan_Qty Numeric(18, 2), Bardan_Wt Numeric(18, 2), " &
                                            " Price Numeric(18, 2), Amount Numeric(18, 2), MAC_Id nVarchar(20), " &
                                            " SFT_L Numeric(18, 2), SFT_B Numeric(18, 2), SFT_H Numeric(18, 2), SFT_LBH Numeric(18, 2), AmountOnSFT Bit, " &
                                            " Supplier_Wt Numeric(18, 2), Supplier_Wt_Diffrent Numeric(18, 2), " &
                                            " GST_Inv_Status Bit, InOut_Type_Code int Not Null Default(0), InOut_Type nVarchar(50), Batch_No Int Not Null Default(0), " &
                                            "Is_Batch_Finish Bit, Is_Single_Entry Bit, " &
                                            "Reel_No Int Not Null Default(0), Pallat_No Int Not Null Default(0), " &
                                            " First_Wt_Type int Not Null Default(0), ROW_ID nVarchar(50) Not Null Default(''), Remarks nVarchar(250) Not Null Default(''), Carton_Wt Numeric(18,2) Not Null Default(0), " &
                                            " Tolerance_Remark nVarChar(250) Not Null Default(''), Rain_Leaf Numeric(18, 2), Red_Leaf Numeric(18, 2), Long_Leaf Numeric(18, 2), Add_Charges Numeric(18, 2), " &
                                            " InOutWtType nVarChar(2) Not Null Default(0),  No_Of_Copy Int Not Null Default(0), Payment_Date DateTime, " &
                                            " Daily_Ticket_No int Not Null Default(0), Daily_Ref_Ticket_No nVarChar(50) Not Null Default(''), " &
                                            " CoCode_Web int Not Null Default(0), CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime)"
                    ' The column list matches the tblSlip CREATE apart from the identity and key
                    ' on Ticket_No, so rows can be copied between the two tables column for
                    ' column.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Each CheckField in this branch has a twin in the tblSlip Else above, with
                    ' the same column name and, for most, the same type text.
                    CheckField("Daily_Ticket_No", "int Not Null Default(0)", "tblSlip_History", 3)
                    ' Added NOT NULL with a DEFAULT, so older history rows receive a value when
                    ' the column is added.
                    CheckField("Daily_Ref_Ticket_No", "nVarChar(50) Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("InOutWtType", "nVarChar(2) Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("SFT_L", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("SFT_B", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("SFT_H", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("SFT_LBH", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("AmountOnSFT", "Bit", "tblSlip_History", 3)

                    ' CoCode_Web is added NOT NULL with default 0, so existing history rows read
                    ' 0.
                    CheckField("CoCode_Web", "Int Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("AutoManual_Gross", "Int", "tblSlip_History", 3)
                    CheckField("First_Wt_Type", "Int", "tblSlip_History", 3)

                    ' The three batch numbers are added NOT NULL with default 0, as on tblSlip.
                    CheckField("Pallat_No", "Int Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("Reel_No", "Int Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("Batch_No", "Int Not Null Default(0)", "tblSlip_History", 3)
                    ' The two batch flags are added NOT NULL with default 0, as on tblSlip.
                    CheckField("Is_Batch_Finish", "Bit Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("Is_Single_Entry", "Bit Not Null Default(0)", "tblSlip_History", 3)

                    CheckField("Supplier_Wt", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("Supplier_Wt_Diffrent", "Numeric(18, 2)", "tblSlip_History", 3)

                    ' InOut_Type_Code is added as plain Int, as on tblSlip.
                    CheckField("InOut_Type_Code", "Int", "tblSlip_History", 3)
                    CheckField("InOut_Type", "nVarchar(50)", "tblSlip_History", 3)
                    CheckField("GST_Inv_Status", "Bit", "tblSlip_History", 3)
                    CheckField("MAC_Id", "nVarchar(20)", "tblSlip_History", 3)
                    CheckField("Price", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("Amount", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("Deduction_wt", "Numeric(18,2)", "tblSlip_History", 3)
                    ' Deduction_Per is added as Numeric(18, 2), the same type tblSlip uses.
                    CheckField("Deduction_Per", "Numeric(18, 2)", "tblSlip_History", 3)
                    CheckField("Final_Weight_After_Deduction", "Numeric(18,2)", "tblSlip_History", 3)

                    ' Added with an empty-text default, as on tblSlip.
                    CheckField("Customer_Mobile_No2", "nVarchar(10) DEFAULT('')", "tblSlip_History", 3)
                    CheckField("Customer_Mobile_No3", "nVarchar(10) DEFAULT('')", "tblSlip_History", 3)
                    CheckField("ROW_ID", "nVarchar(50) DEFAULT('')", "tblSlip_History", 3)
                    CheckField("Remarks", "nVarchar(250) DEFAULT('')", "tblSlip_History", 3)
                    CheckField("Tolerance_Remark", "nVarchar(250) DEFAULT ('')", "tblSlip_History", 3)

                    CheckField("Bardan_Qty", "Numeric(18,2)", "tblSlip_History", 3)
                    CheckField("Bardan_Wt", "Numeric(18,2)", "tblSlip_History", 3)

                    CheckField("Rain_Leaf", "Numeric(18,2)", "tblSlip_History", 3)
                    CheckField("Red_Leaf", "Numeric(18,2)", "tblSlip_History", 3)
                    CheckField("Long_Leaf", "Numeric(18,2)", "tblSlip_History", 3)
                    CheckField("Add_Charges", "Numeric(18,2)", "tblSlip_History", 3)
                    ' Carton_Wt is added NOT NULL with default 0, as on tblSlip.
                    CheckField("Carton_Wt", "Numeric(18,2) Not Null Default(0)", "tblSlip_History", 3)
                    CheckField("No_Of_Copy", "Int Not Null Default(0)", "tblSlip_History", 3)
                    ' Payment_Date is the last column checked on SQL Server history, matching the
                    ' last check on tblSlip.
                    CheckField("Payment_Date", "DateTime", "tblSlip_History", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip_History", 3) = False Then
                    ' Access Number is a Double, which holds every whole value an AUTOINCREMENT
                    ' ticket number can take. Copying Ticket_No from tblSlip therefore keeps it
                    ' exact.
                    sQry = " Create Table tblSlip_History (Ticket_No Number, " &
                                            " SlipCode Int, WeighType Int, " &
                                            " Vehicle_No Text(50), Party_Code Int, " &
                                            " Item_Code Int, Charges  Number, " &
                                            " GrossWt Number, TareWt Number, " &
                                            " NetWt Number, " &
                                            " GrossDate Date, GrossTime Text(8), TareDate Date, TareTime Text(8), " &
                                            " EntryType Int, " &
                                            " PaymentMode Int, Party_Name Text(150), Item_Name Text(150), " &
                                            " Field01_Name Text(150), Field03_Name Text(150), Field02_Name Text(150),  " &
                                            " Pcs Text(150), Field04_Name Text(150), Field05_Name Text(150), Field06_Name Text(150), " &
                                            "Multi_Weigh_Group_No Int, AutoManual Int, AutoManual_Gross Int, Weight_Seq Text(250), " &
                                            " Stable_Gross_Tare Int, Reference_Ticket_No Int, " &
                                            " Wb_Id Text(15), Wb_Id2 Text(15), Op1 Int, Op2 Int, Is_Offline_Upload Int, Net_Date Date, Net_Time  Text(8), " &
                                            " Is_Ticket_Complate YesNo, Weighment_No Int,  Supplier_Name Text(150), Supplier_Code Int, " &
                                            " GrossDate_T Date, TareDate_T Date, Net_Date_T Date, Is_Deleted YESNO, " &
                                            " PDF_File_Path1 Text(200), PDF_File_Path2 Text(200), " &
                                            " File_Path_1 Text(200), File_Path_2 Text(200), " &
                                            " File_Path_1_Cam2 Text(200), File_Path_2_Cam2 Text(200), " &
                                            " File_Path_1_Cam3 Text(200), File_Path_2_Cam3 Text(200), " &
                                            " File_Path_1_Cam4 Text(200), File_Path_2_Cam4 Text(200), " &
                                            "Customer_Mobile_No Text(10), Customer_Mobile_No2 Text(10), Customer_Mobile_No3 Text(10), " &
                                            " Deduction_wt Number,  Deduction_Per Number, Final_Weight_After_Deduction Number,  " &
                                            " Bardan_Qty Number, Bardan_Wt Number, " &
                                            " Price Number, Amount Number, MAC_Id Text(20), " &
                                            " SFT_L Number, SFT_B Number, SFT_H Number, SFT_LBH Number, AmountOnSFT YESNO, " &
                                            " Supplier_Wt Number, Supplier_Wt_Diffrent Number, " &
                                            " GST_Inv_Status YesNo, InOut_Type_Code Int, InOut_Type Text(50), Batch_No Int, " &
                                            "Is_Batch_Finish YesNo, Is_Single_Entry YesNo, " &
                                            "Reel_No Int, Pallat_No Int, " &
                                            " First_Wt_Type int, ROW_ID Text(50), Remarks Text(250), Tolerance_Remark Text(250), " &
                                            " Rain_Leaf Number, Red_Leaf Number, Long_Leaf Number, Add_Charges Number, Carton_Wt Number, " &
                                            " InOutWtType Text(2) DEFAULT 0 NOT NULL, " &
                                            " No_Of_Copy Int DEFAULT 0 NOT NULL, " &
                                            "Payment_Date Date, " &
                                             " Daily_Ticket_No Int DEFAULT 0 NOT NULL," &
                                             " Daily_Ref_Ticket_No Text(50) DEFAULT '' NOT NULL, " &
                                            " CoCode_Web Int, CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date)"
                    ' The history table on Access has no primary key, so a ticket may be stored in
                    ' it more than once.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Access type text matches the one used for tblSlip.
                    CheckField("Daily_Ticket_No", "Int DEFAULT 0 NOT NULL", "tblSlip_History", 3)
                    CheckField("Daily_Ref_Ticket_No", "Text(50) DEFAULT '' NOT NULL", "tblSlip_History", 3)
                    CheckField("InOutWtType", "Text(2) DEFAULT 0 NOT NULL", "tblSlip_History", 3)
                    CheckField("SFT_L", "Number", "tblSlip_History", 3)
                    CheckField("SFT_B", "Number", "tblSlip_History", 3)
                    CheckField("SFT_H", "Number", "tblSlip_History", 3)
                    CheckField("SFT_LBH", "Number", "tblSlip_History", 3)
                    ' AmountOnSFT is YESNO on Access, as on tblSlip.
                    CheckField("AmountOnSFT", "YESNO", "tblSlip_History", 3)

                    CheckField("CoCode_Web", "Int", "tblSlip_History", 3)
                    CheckField("AutoManual_Gross", "Int", "tblSlip_History", 3)
                    CheckField("First_Wt_Type", "Int", "tblSlip_History", 3)
                    CheckField("Pallat_No", "Int", "tblSlip_History", 3)
                    CheckField("Reel_No", "Int", "tblSlip_History", 3)
                    CheckField("Batch_No", "Int", "tblSlip_History", 3)
                    CheckField("Is_Batch_Finish", "YesNo", "tblSlip_History", 3)
                    CheckField("Is_Single_Entry", "YesNo", "tblSlip_History", 3)

                    CheckField("Supplier_Wt", "Number", "tblSlip_History", 3)
                    CheckField("Supplier_Wt_Diffrent", "Number", "tblSlip_History", 3)

                    ' InOut_Type is checked before InOut_Type_Code here, unlike on tblSlip. Each
                    ' CheckField stands alone, so the order has no effect.
                    CheckField("InOut_Type", "Text(50)", "tblSlip_History", 3)
                    CheckField("InOut_Type_Code", "Int", "tblSlip_History", 3)
                    CheckField("GST_Inv_Status", "YesNo", "tblSlip_History", 3)
                    CheckField("MAC_Id", "Text(20)", "tblSlip_History", 3)
                    CheckField("Price", "Number", "tblSlip_History", 3)
                    CheckField("Amount", "Number", "tblSlip_History", 3)
                    CheckField("Deduction_wt", "Number", "tblSlip_History", 3)
                    CheckField("Deduction_Per", "Number", "tblSlip_History", 3)
                    CheckField("Final_Weight_After_Deduction", "Number", "tblSlip_History", 3)

                    CheckField("Customer_Mobile_No2", "Text(10)", "tblSlip_History", 3)
                    CheckField("Customer_Mobile_No3", "Text(10)", "tblSlip_History", 3)
                    CheckField("ROW_ID", "Text(50)", "tblSlip_History", 3)
                    CheckField("Remarks", "Text(250)", "tblSlip_History", 3)
                    CheckField("Tolerance_Remark", "Text(250)", "tblSlip_History", 3)

                    CheckField("Bardan_Qty", "Number", "tblSlip_History", 3)
                    CheckField("Bardan_Wt", "Number", "tblSlip_History", 3)

                    CheckField("Rain_Leaf", "Number", "tblSlip_History", 3)
                    CheckField("Red_Leaf", "Number", "tblSlip_History", 3)
                    CheckField("Long_Leaf", "Number", "tblSlip_History", 3)
                    CheckField("Add_Charges", "Number", "tblSlip_History", 3)
                    ' Carton_Wt is added here as plain Number, while the Access tblSlip check adds
                    ' it with DEFAULT 0 NOT NULL.
                    CheckField("Carton_Wt", "Number", "tblSlip_History", 3)
                    CheckField("No_Of_Copy", "Int DEFAULT 0 NOT NULL", "tblSlip_History", 3)
                    ' Payment_Date is added as an Access Date.
                    CheckField("Payment_Date", "Date", "tblSlip_History", 3)

                    ' Same backfill as for tblSlip, placed after the CheckField calls that may
                    ' create these columns.
                    clsConnection.ExicuteNoneQuery("UPDATE tblSlip_History SET Daily_Ticket_No = 0 WHERE Daily_Ticket_No IS NULL", 3, True)
                    ' Daily_Ref_Ticket_No gets empty text instead of NULL in older history rows.
                    clsConnection.ExicuteNoneQuery("UPDATE tblSlip_History SET Daily_Ref_Ticket_No = '' WHERE Daily_Ref_Ticket_No IS NULL", 3, True)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSlip_History", 3) = False Then
                    sQry = " Create Table tblSlip_History (Ticket_No NUMBER(19), " &
                                            " SlipCode NUMBER(19), WeighType NUMBER(19), " &
                                            " Vehicle_No nVarChar2(50), Party_Code NUMBER(19), " &
                                            " Item_Code NUMBER(19), Charges  NUMBER(19,2), " &
                                            " GrossWt NUMBER(19,2), TareWt NUMBER(19,2), " &
                                            " NetWt NUMBER(19,2), " &
                                            " GrossDate Date, GrossTime nVarChar2(8), TareDate Date, TareTime nVarChar2(8), " &
                                            " EntryType NUMBER(19), " &
                                            " PaymentMode NUMBER(19), Party_Name nVarChar2(150), Item_Name nVarChar2(150), " &
                                            " Field01_Name nVarChar2(150), Field03_Name nVarChar2(150), Field02_Name nVarChar2(150),  " &
                                            " Multi_Weigh_Group_No NUMBER(19), AutoManual NUMBER(19), AutoManual_Gross NUMBER(19), Weight_Seq nVarChar2(250), " &
                                            " Pcs nVarChar2(150), Field04_Name nVarChar2(150), Field05_Name nVarChar2(150), Field06_Name nVarChar2(150), " &
                                            "Stable_Gross_Tare NUMBER(19), Reference_Ticket_No NUMBER(19), " &
                                            " Wb_Id nVarChar2(15), Is_Offline_Upload NUMBER(19), Net_Date Date, Net_Time  nVarChar2(8), " &
                                            " Is_Ticket_Complate Char(1), Wb_Id2 nVarChar2(15), Op1 NUMBER(19), Op2 NUMBER(19), " &
                                            " Supplier_Name nVarChar2(150), Supplier_Code NUMBER(19),  GrossDate_T Date, TareDate_T Date, " &
                                            "Net_Date_T Date, Weighment_No NUMBER(19), Is_Deleted Char(1), " &
                                            " PDF_File_Path1 nVarChar2(200), PDF_File_Path2 nVarChar2(200), " &
                                            " File_Path_1 nVarChar2(200), File_Path_2 nVarChar2(200), " &
                                            " File_Path_1_Cam2 nVarChar2(200), File_Path_2_Cam2 nVarChar2(200), " &
                                            " File_Path_1_Cam3 nVarChar2(200), File_Path_2_Cam3 nVarChar2(200), " &
                                            " File_Path_1_Cam4 nVarChar2(200), File_Path_2_Cam4 nVarChar2(200), " &
                                            "Customer_Mobile_No nVarChar2(10), Customer_Mobile_No2 nVarChar2(10), Customer_Mobile_No3 nVarChar2(10), " &
                                            " Deduction_wt NUMBER(19), Deduction_Per NUMBER(19), Final_Weight_After_Deduction NUMBER(19),  " &
                                            " Bardan_Qty NUMBER(19), Bardan_Wt NUMBER(19), " &
                                            " Price NUMBER(19), Amount NUMBER(19), MAC_Id nVarchar2(20), " &
                                            " SFT_L NUMBER(19), SFT_B NUMBER(19), SFT_H NUMBER(19), SFT_LBH NUMBER(19), AmountOnSFT NUMBER(19), " &
                                            " GST_Inv_Status Char(1), InOut_Type_Code NUMBER(19), InOut_Type nVarchar2(50), Batch_No NUMBER(19), " &
                                            "Is_Batch_Finish Char(1), Is_Single_Entry Char(1), " &
                                            "Reel_No NUMBER(19), Pallat_No NUMBER(19), " &
                                            " First_Wt_Type NUMBER(19), ROW_ID nVarchar2(50), Remarks nVarchar2(250), Tolerance_Remark nVarchar2(250), " &
                                            "Rain_Leaf NUMBER(19), Red_Leaf NUMBER(19), Long_Leaf NUMBER(19), Add_Charges NUMBER(19), Carton_Wt NUMBER(19,2), " &
                                            " InOutWtType nVarChar2(2), Payment_Date Date, " &
                                             " Daily_Ticket_No NUMBER(19), Daily_Ref_Ticket_No nVarChar2(50), " &
                                            " CoCode_Web NUMBER(19), CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19) , EntryDate Date , UpdateDate Date)"
                    ' On Oracle the history has no key, like the SQL Server history, and the leaf
                    ' columns are whole-number NUMBER(19).
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Oracle history checks mirror those on the Oracle tblSlip, with plain
                    ' types and no defaults.
                    CheckField("Daily_Ticket_No", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Daily_Ref_Ticket_No", "nVarChar2(50)", "tblSlip_History", 3)
                    CheckField("CoCode_Web", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("AutoManual_Gross", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Supplier_Wt", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Supplier_Wt_Diffrent", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("GST_Inv_Status", "Char(1)", "tblSlip_History", 3)
                    CheckField("MAC_Id", "nVarchar2(20)", "tblSlip_History", 3)
                    CheckField("Price", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Amount", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Deduction_wt", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Deduction_Per", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Final_Weight_After_Deduction", "NUMBER(19)", "tblSlip_History", 3)

                    CheckField("Customer_Mobile_No2", "nVarchar2(10)", "tblSlip_History", 3)
                    CheckField("Customer_Mobile_No3", "nVarchar2(10)", "tblSlip_History", 3)
                    CheckField("ROW_ID", "nVarchar2(50)", "tblSlip_History", 3)
                    CheckField("Remarks", "nVarchar2(250)", "tblSlip_History", 3)
                    CheckField("Tolerance_Remark", "nVarchar2(250)", "tblSlip_History", 3)

                    CheckField("Bardan_Qty", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Bardan_Wt", "NUMBER(19)", "tblSlip_History", 3)

                    ' On Oracle the leaf columns are added to the history as NUMBER(19), while the
                    ' Oracle tblSlip checks use NUMBER(19,2).
                    CheckField("Rain_Leaf", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Red_Leaf", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Long_Leaf", "NUMBER(19)", "tblSlip_History", 3)
                    CheckField("Add_Charges", "NUMBER(19)", "tblSlip_History", 3)
                    ' Carton_Wt keeps two decimals, as on the Oracle tblSlip.
                    CheckField("Carton_Wt", "NUMBER(19,2)", "tblSlip_History", 3)
                End If

            End If

            '----------------------------------------------
            'Create Table tblInOut_Type------Start-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblInOut_Type", 3) = False Then
                    sQry = " Create Table tblInOut_Type (InOut_Code Int , " &
                           " InOut_Type nVarchar(50), primary key (InOut_Code) )"
                    ' InOut_Code is the key and is not generated. InOut_Type allows 50 characters,
                    ' the same width tblSlip uses for its InOut_Type.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblInOut_Type", 3) = False Then
                    sQry = " Create Table tblInOut_Type (InOut_Code Int , " &
                               " InOut_Type Text(50), primary key (InOut_Code) )"
                    ' The Access table has the same key and width.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            '----------------------------------------------
            'Create Table tblInOut_Type------End-----------------------
            '----------------------------------------------
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblBatch", 3) = False Then
                    ' Batch_Code is the key and is not generated. Batch_No carries no unique rule.
                    sQry = " Create Table tblBatch(Batch_Code Int, Batch_No Int, Batch_Name nVarchar(50), Batch_Status Bit, " &
                         " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime , Primary Key (Batch_Code))"
                    ' Batch_Status is a nullable Bit, so a batch saved without a status reads
                    ' NULL.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblBatch", 3) = False Then
                    ' The Access batch table has the same key and a YesNo status.
                    sQry = " Create Table tblBatch(Batch_Code Int, Batch_No Int, Batch_Name Text(50), Batch_Status YesNo, " &
                         " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (Batch_Code)) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblBatch_Entry_Temp", 3) = False Then
                    ' Ticket_No is the key, so a ticket appears here at most once. The weights are
                    ' Numeric(18, 3): 15 digits before the point and 3 after, against 16 and 2 in
                    ' tblSlip. A tblSlip weight with 16 whole digits would not fit here.
                    sQry = " Create Table tblBatch_Entry_Temp ( Ticket_No int Not Null Default(0), " &
                               " Vehicle_No nVarChar(50), " &
                               " GrossWt Numeric(18, 3) Not Null Default(0), TareWt Numeric(18, 3) Not Null Default(0), " &
                               " NetWt Numeric(18, 3) Not Null Default(0), " &
                               " GrossDate Datetime, GrossTime nVarChar(8), TareDate DateTime, TareTime nVarChar(8), " &
                               " Party_Name nVarChar(150), Item_Name nVarChar(150), " &
                               " Field01_Name nVarChar(150), Field03_Name nVarChar(150), Field02_Name nVarChar(150),  " &
                               " Pcs nVarChar(150), Field04_Name nVarChar(150), Field05_Name nVarChar(150), Field06_Name nVarChar(150),  " &
                               " Net_Date DateTime, Net_Time  nVarChar(8), " &
                               " Batch_No Int, Reel_No Int, Pallat_No Int, ROW_ID nVarchar(50) Not Null Default(''),  " &
                               " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int , EntryDate DateTime , UpdateDate DateTime, primary key (Ticket_No))"
                    ' Batch_No, Reel_No and Pallat_No are plain Int here, without the NOT NULL
                    ' DEFAULT(0) they have in tblSlip.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The two pieces join into "nVarchar(50)  Not Null Default('')". The doubled
                    ' space does not matter to SQL Server, and the DEFAULT lets the NOT NULL
                    ' column be added to a table that has rows.
                    CheckField("ROW_ID", "nVarchar(50) " & " Not Null Default('')", "tblBatch_Entry_Temp", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblBatch_Entry_Temp", 3) = False Then
                    ' On Access the weights are Number, a Double, and Ticket_No is the key, as on
                    ' SQL Server.
                    sQry = " Create Table tblBatch_Entry_Temp ( Ticket_No Int, " &
                               " Vehicle_No Text(50), " &
                               " GrossWt Number, TareWt Number, " &
                               " NetWt Number, " &
                               " GrossDate Date, GrossTime Text(8), TareDate Date, TareTime Text(8), " &
                               " Party_Name Text(150), Item_Name Text(150), " &
                               " Field01_Name Text(150), Field03_Name Text(150), Field02_Name Text(150),  " &
                               " Pcs nVarChar(150), Field04_Name nVarChar(150), Field05_Name Text(150), Field06_Name nVarChar(150),  " &
                               " Net_Date Date, Net_Time Text(8), " &
                               " Batch_No Int, Reel_No Int, Pallat_No Int,  ROW_ID Text(50), " &
                               " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, primary key (Ticket_No))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' On Access ROW_ID is added as plain Text(50), with no default.
                    CheckField("ROW_ID", "Text(50)", "tblBatch_Entry_Temp", 3)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip_SMS", 3) = False Then
                    ' SlipCode is numbered by the database. Ticket_No is not a key here, so one
                    ' ticket can have several rows. Customer mobile columns are 10 characters
                    ' each, as in tblSlip.
                    sQry = " Create Table tblSlip_SMS (SlipCode Int IDENTITY (1, 1) NOT NULL, " &
                                             " Ticket_No Int, WeighType Int, " &
                                             " Vehicle_No nVarchar(50), Charges  Numeric(18, 2), " &
                                             " GrossWt Numeric(18, 2), TareWt Numeric(18, 2), " &
                                             " NetWt Numeric(18, 2), " &
                                             " GrossDate DateTime, GrossTime nVarchar(8), TareDate DateTime, TareTime nVarchar(8), " &
                                             " EntryType Int, " &
                                             " PaymentMode Int, Party_Name nVarchar(150),  Supplier_Name nVarchar(150), " &
                                             "Item_Name nVarchar(150), " &
                                             " Field01_Name nVarchar(150), Field02_Name nVarchar(150), Field03_Name nVarchar(150), " &
                                             " Sending_Status Bit, Sending_Status_SMS Bit, Weighment_No Int, Net_Date DateTime, Net_Time  nVarchar(8), " &
                                             " Pcs nVarchar(150), Field04_Name nVarchar(150), Field05_Name nVarchar(150), Field06_Name nVarchar(150), " &
                                             " PDF_File_Path nVarchar(200), Customer_Mobile_No nVarChar(10), Customer_Mobile_No2 nVarChar(10), Customer_Mobile_No3 nVarChar(10), " &
                                             " Price Numeric(18, 2), Amount Numeric(18, 2), " &
                                             " Deduction_wt Numeric(18, 2), Deduction_Per Numeric(18, 2), " &
                                             " Final_Weight_After_Deduction Numeric(18, 2),  " &
                                             " Supplier_Wt Numeric(18, 2), Supplier_Wt_Diffrent Numeric(18, 2), ROW_ID nVarChar(50), " &
                                             "Daily_Ref_Ticket_No nVarChar(50), " &
                                             " CoCode Int, YearID Int, UserID Int, EntryDate DateTime, UpdateDate DateTime, primary key (SlipCode) )"
                    ' Party_Name, Supplier_Name and Item_Name are 150 characters, as in tblSlip.
                    ' PDF_File_Path allows 200 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Each column checked here also appears in the CREATE above, so new and
                    ' upgraded tables match.
                    CheckField("Daily_Ref_Ticket_No", "nVarChar(50)", "tblSlip_SMS", 3)
                    ' The deduction and supplier columns are added as nullable Numeric(18, 2), as
                    ' in tblSlip.
                    CheckField("Deduction_wt", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Deduction_Per", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Final_Weight_After_Deduction", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt_Diffrent", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    ' Price and Amount keep two decimals, as on tblSlip.
                    CheckField("Price", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Amount", "Numeric(18, 2)", "tblSlip_SMS", 3)
                    CheckField("Customer_Mobile_No2", "nVarchar(10) DEFAULT ('')", "tblSlip_SMS", 3)
                    ' Added with an empty-text default, as on tblSlip.
                    CheckField("Customer_Mobile_No3", "nVarchar(10) DEFAULT ('')", "tblSlip_SMS", 3)
                    ' The DEFAULT lets the NOT NULL ROW_ID be added to a table that holds rows;
                    ' the joined type text reads "nVarchar(50)  Not Null Default('')".
                    CheckField("ROW_ID", "nVarchar(50) " & " Not Null Default('')", "tblSlip_SMS", 3)

                End If

            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip_SMS", 3) = False Then
                    ' On Access Sending_Status_SMS is declared Bit, which Access DDL reads as
                    ' YesNo, the same type as Sending_Status. This Access statement declares no
                    ' primary key on SlipCode.
                    sQry = " Create Table tblSlip_SMS (SlipCode AUTOINCREMENT, " &
                                             " Ticket_No Int, WeighType Int, " &
                                             " Vehicle_No Text(50), Charges  Number, " &
                                             " GrossWt Number, TareWt Number, " &
                                             " NetWt Number, " &
                                             " GrossDate Date, GrossTime Text(8), TareDate Date, TareTime Text(8), " &
                                             " EntryType Int, " &
                                             " PaymentMode Int, Party_Name Text(150), " &
                                             " Supplier_Name Text(150), Item_Name Text(150), " &
                                             " Field01_Name Text(150), Field02_Name Text(150), Field03_Name Text(150), " &
                                             " Pcs Text(150), Field04_Name Text(150), Field05_Name Text(150), Field06_Name Text(150), " &
                                             " Sending_Status YesNo, Sending_Status_SMS Bit, Weighment_No Int, " &
                                             " Net_Date Date, Net_Time  Text(8), " &
                                             " PDF_File_Path Text(200), Customer_Mobile_No Text(10), " &
                                             " Customer_Mobile_No2 Text(10), Customer_Mobile_No3 Text(10), " &
                                             " Price Number, Amount Number, " &
                                             " Deduction_wt Number, Deduction_Per Number, " &
                                             " Final_Weight_After_Deduction Number,  " &
                                             " Supplier_Wt Number, Supplier_Wt_Diffrent Number, ROW_ID Text(50), " &
                                             " Daily_Ref_Ticket_No Text(50), " &
                                             " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' On Access the same columns are added with Access types: Number, Text(10) and
                    ' Text(50).
                    CheckField("Daily_Ref_Ticket_No", "Text(50)", "tblSlip_SMS", 3)
                    CheckField("Deduction_wt", "Number", "tblSlip_SMS", 3)
                    CheckField("Deduction_Per", "Number", "tblSlip_SMS", 3)
                    CheckField("Final_Weight_After_Deduction", "Number", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt", "Number", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt_Diffrent", "Number", "tblSlip_SMS", 3)
                    CheckField("Price", "Number", "tblSlip_SMS", 3)
                    CheckField("Amount", "Number", "tblSlip_SMS", 3)
                    CheckField("Customer_Mobile_No2", "Text(10)", "tblSlip_SMS", 3)
                    CheckField("Customer_Mobile_No3", "Text(10)", "tblSlip_SMS", 3)
                    ' ROW_ID is added as plain Text(50), with no default.
                    CheckField("ROW_ID", "Text(50)", "tblSlip_SMS", 3)

                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblSlip_SMS", 3) = False Then
                    ' On Oracle SlipCode is a plain NUMBER(19) key with no automatic numbering, so
                    ' every insert must supply a new value. The name columns here are 50
                    ' characters.
                    sQry = " Create Table tblSlip_SMS (SlipCode NUMBER(19), " &
                                             " Ticket_No NUMBER(19), WeighType NUMBER(19), " &
                                             " Vehicle_No nVarchar2(50), Charges  NUMBER(19,2), " &
                                             " GrossWt NUMBER(19,2), TareWt NUMBER(19,2), " &
                                             " NetWt NUMBER(19,2), " &
                                             " GrossDate Date, GrossTime nVarchar2(8), TareDate Date, TareTime nVarchar2(8), " &
                                             " EntryType NUMBER(19), " &
                                             " PaymentMode NUMBER(19), Party_Name nVarchar2(50), Supplier_Name nVarchar2(50), Item_Name nVarchar2(50), " &
                                             " Field01_Name nVarchar2(50), Field02_Name nVarchar2(50), Field03_Name nVarchar2(50), " &
                                             " Sending_Status CHAR(1), " &
                                             "Net_Date Date, Net_Time  nVarchar2(8), " &
                                             " Pcs nVarchar2(50), Field04_Name nVarchar2(50), Field05_Name nVarchar2(50), Field06_Name nVarchar2(50), " &
                                             " Sending_Status_SMS CHAR(1), " &
                                             " Weighment_No NUMBER(19), " &
                                             " PDF_File_Path nVarchar2(200), Customer_Mobile_No nVarChar2(10), Customer_Mobile_No2 nVarChar2(10), Customer_Mobile_No3 nVarChar2(10), " &
                                             " Price NUMBER(19), Amount NUMBER(19), " &
                                             " Deduction_wt NUMBER(19), Deduction_Per NUMBER(19), " &
                                             " Final_Weight_After_Deduction NUMBER(19),  " &
                                             " Supplier_Wt NUMBER(19), Supplier_Wt_Diffrent NUMBER(19), ROW_ID nVarchar2(50), " &
                                             " CoCode NUMBER(19), YearID NUMBER(19), UserID NUMBER(19), EntryDate Date, UpdateDate Date, primary key (SlipCode) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Oracle checks add the same columns as NUMBER(19) and nVarchar2, with no
                    ' defaults.
                    CheckField("Deduction_wt", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Deduction_Per", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Final_Weight_After_Deduction", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Supplier_Wt_Diffrent", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Price", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Amount", "NUMBER(19)", "tblSlip_SMS", 3)
                    CheckField("Customer_Mobile_No2", "nVarchar2(10)", "tblSlip_SMS", 3)
                    CheckField("Customer_Mobile_No3", "nVarchar2(10)", "tblSlip_SMS", 3)
                    ' ROW_ID is the last column checked on the Oracle tblSlip_SMS.
                    CheckField("ROW_ID", "nVarchar2(50)", "tblSlip_SMS", 3)

                End If
            End If
            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAutoBakup_Setting", 3) = False Then
                    ' The key is SettingName alone: one backup setting value regardless of CoCode.
                    ' A second insert with the same name fails.
                    sQry = " Create table tblAutoBakup_Setting( SettingName nVarchar(200), SettingValue nVarchar(200), " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate DateTime, Primary Key (SettingName))"
                    ' SettingValue stops at 200 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAutoBakup_Setting", 3) = False Then
                    ' The Access table has the same one-row-per-name key.
                    sQry = " Create table tblAutoBakup_Setting( SettingName Text(200), SettingValue Text(200), " &
                           " SettingType Int, CoCode Int, UserID Int, EntryDate Date, Primary Key (SettingName))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblAutoBakup_Setting", 3) = False Then
                    ' On Oracle SettingName and SettingValue are 100 characters each.
                    sQry = " Create table tblAutoBakup_Setting ( SettingName nVarchar2(100), SettingValue nVarchar2(100), " &
                           " SettingType NUMBER(19), CoCode NUMBER(19), UserID NUMBER(19), EntryDate Date, Primary Key (SettingName))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblAutoBakup_History", 3) = False Then
                    ' SrNo is numbered by the database from 1 in steps of 1, so each backup
                    ' history row gets a new number.
                    sQry = " Create table tblAutoBakup_History( SrNo Int IDENTITY(1,1) NOT NULL, Period_Type Int, " &
                           " Period_Days nVarchar(50), Period_Daily_Type Int, Last_Bak_Dt Datetime, Bak_Status bit, " &
                           "CoCode Int, UserID Int, EntryDate DateTime, Primary Key (SrNo))"
                    ' Period_Days is text of up to 50 characters. Bak_Status is a nullable Bit.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblAutoBakup_History", 3) = False Then
                    ' AUTOINCREMENT numbers SrNo on Access, as IDENTITY does on SQL Server.
                    sQry = " Create table tblAutoBakup_History(SrNo AUTOINCREMENT, Period_Type Int, " &
                           " Period_Days Text(50), Period_Daily_Type Int, Last_Bak_Dt Date, Bak_Status YesNo, " &
                           " CoCode Int, UserID Int, EntryDate Date, Primary Key (SrNo))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If CheckTableName("tblAutoBakup_History", 3) = False Then
                    ' On Oracle SrNo is a plain NUMBER(19) key, so an Oracle insert has to supply
                    ' it.
                    sQry = " Create table tblAutoBakup_History (SrNo NUMBER(19), Period_Type NUMBER(19), " &
                           " Period_Days nVarchar2(50)," &
                           "Period_Daily_Type NUMBER(19), Last_Bak_Dt Date, Bak_Status Char(1), " &
                           " CoCode NUMBER(19), UserID NUMBER(19), EntryDate Date, Primary Key (SrNo))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblDispatch_Goods", 3) = False Then
                    ' Dispatch_Code is numbered by the database. Dispatch_No is text of up to 20
                    ' characters and is what tblDispatch_Goods_Sub stores per ticket.
                    sQry = " Create table tblDispatch_Goods( Dispatch_Code  Int IDENTITY (1, 1) NOT NULL, TK_No Int, Dispatch_No nVarchar(20), " &
                           "Party_Name nVarchar(200), Vehicle_No nVarchar(50), " &
                           " Dispatch_Date DateTime, " &
                           " CoCode Int, UserID Int, EntryDate DateTime, " &
                           "Primary Key (Dispatch_Code))"
                    ' Party_Name allows 200 characters and Vehicle_No 50. TK_No is a plain Int
                    ' with no key.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblDispatch_Goods", 3) = False Then
                    ' The Access dispatch table has a YearID column that the SQL Server statement
                    ' does not create.
                    sQry = " Create table tblDispatch_Goods( Dispatch_Code AUTOINCREMENT, TK_No Int, Dispatch_No Text(20), Party_Name Text(200), Vehicle_No Text(50), " &
                           " Dispatch_Date Date, " &
                           " CoCode Int, YearID Int, UserID Int, EntryDate Date, " &
                           "Primary Key (Dispatch_Code))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblDispatch_Goods_Sub", 3) = False Then
                    ' The key is Ticket_No alone, so a ticket can belong to only one dispatch
                    ' number. Adding it to a second dispatch fails.
                    sQry = " Create table tblDispatch_Goods_Sub( Dispatch_No nVarchar(20), Ticket_No Int, " &
                           " Primary Key (Ticket_No))"
                    ' Dispatch_No is text of up to 20 characters, the same width as in
                    ' tblDispatch_Goods.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblDispatch_Goods_Sub", 3) = False Then
                    ' The Access sub table has the same one-dispatch-per-ticket key.
                    sQry = " Create table tblDispatch_Goods_Sub(Dispatch_No Text(20), Ticket_No Int, " &
                           " Primary Key (Ticket_No))"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUser_Query_Report_Right", 3) = False Then
                    sQry = " Create Table tblUser_Query_Report_Right(User_Query_Report_Right_Code Int, " &
                          " User_Code Int, Reports_Name nVarChar(100), Parent_Reports nVarChar(50), " &
                          " CoCode Int, YearID Int, EntryDate DateTime, UserID Int)"
                    ' The table has no key, so the same user and report can appear in several
                    ' rows. Reports_Name allows 100 characters.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUser_Query_Report_Right", 3) = False Then
                    ' The Access table has the same columns and widths.
                    sQry = " Create Table tblUser_Query_Report_Right(User_Query_Report_Right_Code Int, " &
                              " User_Code Int, Reports_Name Text(100), Parent_Reports Text(50), " &
                              " CoCode Int, YearID Int, EntryDate Date, UserID Int)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUDF_Active_Filter_Field", 3) = False Then
                    ' RepCode is NOT NULL and IsActive defaults to 0, so a filter field stays
                    ' inactive until switched on.
                    sQry = " CREATE TABLE tblUDF_Active_Filter_Field(RepCode Int Not NULL, " &
                           " SrNo Int, Column_ID Int, " &
                           " Column_Name nVarchar(100) Default(''), " &
                           " IsActive Bit NOT NULL Default(0)) "
                    ' Column_Name defaults to empty text. SrNo and Column_ID are plain Int with no
                    ' uniqueness rule.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUDF_Active_Filter_Field", 3) = False Then
                    ' On Access IsActive also gets DEFAULT 0 NOT NULL, but RepCode is not NOT
                    ' NULL.
                    sQry = " CREATE TABLE tblUDF_Active_Filter_Field(RepCode Int, " &
                           " SrNo Int, Column_ID Int, " &
                           "Column_Name Text(100), " &
                           " IsActive YesNo Default 0 NOT NULL) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUDF_Master", 3) = False Then
                    ' The key is UDF_ID_With_Prefix, so the prefixed id text must be unique.
                    ' UDF_Code and UDF_ID carry no unique rule of their own.
                    sQry = " Create Table tblUDF_Master (UDF_Code Int, UDF_Name nVarchar(50), UDF_DataType nVarchar(50), " &
                       " Field_Length Int, Default_Value nVarchar(30), Decimal_Value Numeric(18, 2) Not Null Default(0), " &
                       " IsAuto_Increment Bit Not Null Default(0), IsAllow_Blank Bit Not Null Default(0), IsWith_HelpList Bit Not Null Default(0), " &
                       " IsVisible Bit Not Null Default(0), IsMendetory Bit Not Null Default(0), IsRead_Only Bit Not Null Default(0), " &
                       " UDF_ID_With_Prefix nVarchar(50), Seq_No Int, UDF_ID_Prefix nVarchar(30), UDF_ID Int, " &
                       " UDF_Formula nVarchar(150) Not Null Default(''), IsFocus_Require Bit Not Null Default(0), " &
                       " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, " &
                       " EntryDate DateTime, UpdateDate DateTime, Primary Key (UDF_ID_With_Prefix))"
                    ' Most flags are NOT NULL with default 0, and UDF_Formula defaults to empty
                    ' text. UDF_ID_With_Prefix is the key, so SQL Server refuses a NULL prefixed
                    ' id.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' UDF_ID_Prefix and UDF_ID are added as plain nullable columns with no
                    ' backfill.
                    CheckField("UDF_ID_Prefix", "nVarchar(30)", "tblUDF_Master", 3)
                    CheckField("UDF_ID", "Int", "tblUDF_Master", 3)
                    ' The joined text reads "Numeric(18, 2) Not Null Default(0)". As elsewhere,
                    ' the DEFAULT is what lets a NOT NULL column be added to a populated table.
                    CheckField("Decimal_Value", "Numeric(18, 2) " & "Not Null Default(0)", "tblUDF_Master", 3)
                    CheckField("IsWith_HelpList", "Bit " & "Not Null Default(0)", "tblUDF_Master", 3)
                    CheckField("UDF_Formula", "nVarchar(150)" & " Not Null Default('')", "tblUDF_Master", 3)
                    ' IsFocus_Require is added NOT NULL with default 0, like the other flags.
                    CheckField("IsFocus_Require", "Bit " & "Not Null Default(0)", "tblUDF_Master", 3)
                End If

            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUDF_Master", 3) = False Then
                    ' On Access no column has a default, and the key UDF_ID_With_Prefix is
                    ' Text(50).
                    sQry = " Create Table tblUDF_Master (UDF_Code Int, UDF_Name Text(50), UDF_DataType Text(50), " &
                          " Field_Length Int, Default_Value Text(30), Decimal_Value Number, IsAuto_Increment YesNo, IsAllow_Blank YesNo, " &
                          " IsVisible YesNo, IsMendetory YesNo, IsRead_Only YesNo, IsWith_HelpList YesNo, " &
                          " UDF_ID_With_Prefix Text(50), Seq_No Int, UDF_ID_Prefix Text(30), UDF_ID Int, " &
                          " UDF_Formula Text(150), IsFocus_Require YesNo, " &
                          " CoCode Int, YearID Int, UserID Int, EntryDate Date, UpdateDate Date, Primary Key (UDF_ID_With_Prefix) )"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Access checks add the same six columns with Access types and no
                    ' defaults.
                    CheckField("UDF_ID_Prefix", "Text(30)", "tblUDF_Master", 3)
                    CheckField("UDF_ID", "Int", "tblUDF_Master", 3)
                    CheckField("Decimal_Value", "Number", "tblUDF_Master", 3)
                    CheckField("IsWith_HelpList", "YesNo", "tblUDF_Master", 3)
                    CheckField("UDF_Formula", "Text(150)", "tblUDF_Master", 3)
                    CheckField("IsFocus_Require", "YesNo", "tblUDF_Master", 3)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblSlip_UDF", 3) = False Then
                    ' There is no key, so a ticket can hold several UDF rows. Is_Deleted is NOT
                    ' NULL with default 0, so rows count as not deleted unless set.
                    sQry = " Create Table tblSlip_UDF (UDF_Ticket_No Int, Is_Deleted Bit Not Null Default(0), " &
                           "UDF_ID Int, UDF_Name nVarchar(50), UDF_Value nVarchar(255)) "
                    ' UDF_Value allows 255 characters, and UDF_Name 50.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Added NOT NULL with default 0, so existing UDF rows read as not deleted.
                    CheckField("Is_Deleted", "Bit " & "Not Null Default(0)", "tblSlip_UDF", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblSlip_UDF", 3) = False Then
                    ' On Access Is_Deleted is a plain YesNo with no default.
                    sQry = " Create Table tblSlip_UDF (UDF_Ticket_No Int, Is_Deleted YesNo, " &
                           "UDF_ID Int, UDF_Name Text(50), UDF_Value Text(255)) "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Added as plain YesNo on Access.
                    CheckField("Is_Deleted", "YesNo", "tblSlip_UDF", 3)
                End If
            End If


            If clsComp.pDataBase_Type = 0 Then
                If CheckTableName("tblUDF_HelpList_Data", 3) = False Then
                    ' Is_Deactive is NOT NULL with default 0, so a new help-list entry counts as
                    ' active unless set.
                    sQry = " Create Table tblUDF_HelpList_Data (Cmb_Code Int, UDF_ID Int, Cmb_Name nVarchar(50), " &
                           "  Cmb_Code_No nVarchar(20), Remarks nVarchar(50), Is_Deactive Bit Not Null Default(0), " &
                           " CoCode Int Not Null Default(0), YearID int Not Null Default(0), UserID int, " &
                           " EntryDate DateTime, UpdateDate DateTime)"
                    ' Cmb_Code_No is 20 characters. Cmb_Code has no key or unique rule.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Added NOT NULL with default 0, so existing entries stay active.
                    CheckField("Is_Deactive", "Bit " & "Not Null Default(0)", "tblUDF_HelpList_Data", 3)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If CheckTableName("tblUDF_HelpList_Data", 3) = False Then
                    ' On Access Is_Deactive also has DEFAULT 0 NOT NULL.
                    sQry = " Create Table tblUDF_HelpList_Data (Cmb_Code Int, UDF_ID Int, Cmb_Name Text(50), " &
                           " Cmb_Code_No Text(20), Remarks nVarchar(50), Is_Deactive YesNo DEFAULT 0 NOT NULL, " &
                           " CoCode Int, YearID Int, UserID Int, " &
                           "EntryDate Date, UpdateDate Date)"
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' The Access type text repeats the DEFAULT 0 NOT NULL used in the Access
                    ' CREATE.
                    CheckField("Is_Deactive", "YesNo " & "DEFAULT 0 NOT NULL", "tblUDF_HelpList_Data", 3)
                End If
            End If


            ' These two calls and the views below must come after every table and column in this
            ' method exists. View_Slip_ALL and View_Audit name columns that the CheckField calls
            ' above may only just have added. Drop_View runs on every pass, and the
            ' Check_View_Name tests below then decide which views are created again.
            Increase_tbl_Column_Size()
            ' Drop_View is called once for every dialect, before any view test below.
            Drop_View()
            ' View_Audit is built on SQL Server and Access only.
            If clsComp.pDataBase_Type = 0 Then
                ' Check_View_Name decides whether View_Audit is missing. The CREATE below runs
                ' only then.
                If Check_View_Name("View_Audit", 3) = False Then
                    ' Both joins are left joins. An audit header with no detail row, or whose
                    ' UserId matches no user, still appears, with NULL in the detail or user
                    ' columns. A header with several detail rows appears once per detail row.
                    sQry = " CREATE VIEW View_Audit  AS  Select A.Audit_Type, A.Audit_Code, A.Audit_Date, A.Audit_Time, A.Form_Name, " &
                        " A.UserId, B.Field_Name, B.Old_Value, B.New_Value, " &
                        " B.Sr_No, B.Deleted_Data_String, C.UsrName, C.UsrCode " &
                        " From tblAudit_Main As A " &
                        " Left Join tblAudit_Detail as B on (A.Audit_Code = B.Audit_Code) " &
                        " Left Join tblUser_Master as C on (A.Userid = C.UsrCode) "
                    ' C.UsrCode is NULL in rows whose UserId matches no user, which tells a
                    ' missing user apart from one with an empty name.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then

                ' On Access the statement goes through ExicuteNoneQuery_Access as CREATE
                ' PROCEDURE, which stores the select as a saved query. Jet SQL needs each join
                ' after the first wrapped in parentheses, hence the ((A LEFT JOIN B) LEFT JOIN C)
                ' shape. There is no Check_View_Name test on this path, so the statement is sent
                ' on every pass.
                sQry = " Create Procedure View_Audit  AS  Select A.Audit_Type, A.Audit_Code, A.Audit_Date, A.Audit_Time, A.Form_Name, " &
                    " A.UserId, B.Field_Name, B.Old_Value, B.New_Value, " &
                    " B.Sr_No, B.Deleted_Data_String, C.UsrName, C.UsrCode " &
                    " From ((tblAudit_Main As A " &
                    "  Left Join tblAudit_Detail as B on (A.Audit_Code = B.Audit_Code)) " &
                    " Left Join tblUser_Master as C on (A.Userid = C.UsrCode)) "
                ' On Access the join shape and column list match the SQL Server view.
                clsConnection.ExicuteNoneQuery_Access(sQry, 3, True)
            End If


            ' Holds the dialect's expression for the computed Ref_No column. It is appended after
            ' the last real column of sColumn.
            Dim sRef_No As String = ""

            ' Each branch writes Ref_No with its own text operator: & on Access, + on SQL Server
            ' and || on Oracle.
            If clsComp.pDataBase_Type = 1 Then

                ' Access joins text with &, which treats NULL as empty. Wb_Id 'WB' with Ticket_No
                ' 42 gives 'WB42', and a NULL Wb_Id gives '42'.
                sRef_No = "([Wb_Id] & '' & [Ticket_No]) AS [Ref_No]"
            ElseIf clsComp.pDataBase_Type = 0 Then

                ' Here + joins the text after CONVERT, and the same inputs give 'WB42'. Under SQL
                ' Server's default CONCAT_NULL_YIELDS_NULL setting, a NULL Wb_Id makes the whole
                ' Ref_No NULL instead of '42'. nvarchar(10) holds any non-negative Int, whose
                ' longest form is 2147483647 (10 digits). Wb_Id is at most 15 characters, which
                ' fits within nvarchar(20).
                sRef_No = "(CONVERT(nvarchar(20),[Wb_Id]) + '' + CONVERT(nvarchar(10), [Ticket_No])) AS [Ref_No]"
            ElseIf clsComp.pDataBase_Type = 2 Then

                ' Oracle joins text with ||, which treats NULL as empty, as Access does.
                sRef_No = "(Wb_Id || TO_CHAR(Ticket_No)) AS Ref_No"
            End If

            ' sColumn is built once and used for both halves of the union in every dialect.
            Dim sColumn As String

            ' One column list serves both SELECTs of the union, so the two sides match by position
            ' in count, order and meaning. Every name in it must exist in both tblSlip and
            ' tblSlip_History, or the view statement fails. A column added to tblSlip therefore
            ' needs the matching column in tblSlip_History before it is listed here. Ref_No is
            ' always the last column. The square brackets are SQL Server and Access identifier
            ' quoting.
            sColumn = " [Ticket_No],[SlipCode],[WeighType],[Vehicle_No],[Party_Code],[Item_Code],[Charges],[GrossWt],[TareWt],[NetWt],[GrossDate],[GrossTime], " &
    " [TareDate],[TareTime],[EntryType],[PaymentMode],[Party_Name],[Item_Name],[Field01_Name],[Field03_Name],[Field02_Name],[Pcs],[Field04_Name], " &
    " [Field05_Name],[Field06_Name],[Multi_Weigh_Group_No],[AutoManual],[AutoManual_Gross],[Weight_Seq],[Stable_Gross_Tare],[Reference_Ticket_No],[Wb_Id],[Wb_Id2],[Op1],[Op2], " &
    " [Is_Offline_Upload],[Net_Date],[Net_Time],[Is_Ticket_Complate],[Weighment_No],[Supplier_Name],[Supplier_Code],[GrossDate_T],[TareDate_T],[Net_Date_T],[Is_Deleted], " &
    " [PDF_File_Path1],[PDF_File_Path2],[File_Path_1],[File_Path_2],[File_Path_1_Cam2],[File_Path_2_Cam2],[File_Path_1_Cam3],[File_Path_2_Cam3],[File_Path_1_Cam4],[File_Path_2_Cam4], " &
    " [Customer_Mobile_No], [Customer_Mobile_No2], [Customer_Mobile_No3], [Deduction_wt], [Deduction_Per], [Final_Weight_After_Deduction], " &
    " [Amount], [Price], [MAC_Id], [GST_Inv_Status], " &
    " [Supplier_Wt] ,[Supplier_Wt_Diffrent], " &
    " [Batch_No], [Is_Batch_Finish], [Is_Single_Entry], [Reel_No], [Pallat_No] , [First_Wt_Type], [Bardan_Qty], [Bardan_Wt], [SFT_L], [SFT_B], [SFT_H], [SFT_LBH], [AmountOnSFT], " &
    " [Rain_Leaf], [Red_Leaf], [Long_Leaf], [Add_Charges], [Carton_Wt], " &
    " [InOutWtType], [No_Of_Copy], " &
    " [Payment_Date], [Daily_Ticket_No], [Daily_Ref_Ticket_No], " &
    " [CoCode_Web],[CoCode],[YearID],[UserID],[EntryDate],[UpdateDate],[InOut_Type_Code],[InOut_Type], [ROW_ID], [Remarks], [Tolerance_Remark], " & sRef_No & " "
            ' The SQL Server view uses the bracketed list unchanged.
            If clsComp.pDataBase_Type = 0 Then
                ' Check_View_Name decides whether View_Slip_ALL is built on SQL Server.
                If Check_View_Name("View_Slip_ALL", 3) = False Then
                    ' UNION ALL keeps every row from both tables and removes no duplicates. A
                    ' ticket present in both tblSlip and tblSlip_History appears twice in
                    ' View_Slip_ALL.
                    sQry = " CREATE VIEW View_Slip_ALL  AS  Select  " & sColumn & "  FROM tblSlip " &
                                                               " Union All " &
                                                               " Select  " & sColumn & "  FROM tblSlip_History "
                    ' tblSlip and tblSlip_History are both read through the same list, so each
                    ' must hold every listed column.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                ' Same shape as the SQL Server view, but stored through ExicuteNoneQuery_Access
                ' without a Check_View_Name test, so it is sent on every pass.
                sQry = " Create Procedure View_Slip_ALL  AS  Select  " & sColumn & "  FROM tblSlip " &
                        " Union All " &
                        " Select  " & sColumn & "  FROM tblSlip_History "
                ' On Access the union is stored as a saved query through ExicuteNoneQuery_Access,
                ' like View_Audit.
                clsConnection.ExicuteNoneQuery_Access(sQry, 3, True)
            ElseIf clsComp.pDataBase_Type = 2 Then
                ' On Oracle, too, the view is built only when Check_View_Name finds it missing.
                If Check_View_Name("View_Slip_ALL", 3) = False Then
                    ' Oracle does not accept square brackets as identifier quotes, so both bracket
                    ' characters are stripped from the shared list before it is used in this
                    ' statement.
                    sQry = " CREATE OR REPLACE VIEW View_Slip_ALL  AS  Select  " & sColumn.Replace("]", "").Replace("[", "") & "  FROM tblSlip " &
                         " Union All " &
                         " Select  " & sColumn.Replace("]", "").Replace("[", "") & "  FROM tblSlip_History "
                    ' CREATE OR REPLACE would overwrite an existing view, but the test above means
                    ' it runs only when none is found. The bracket Replace also passes over the
                    ' Oracle Ref_No text, which holds no brackets and is unchanged.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If
            End If

            ' Create_Oracle_Function is called for Oracle only.
            If clsComp.pDataBase_Type = 2 Then
                ' Runs only for Oracle, after View_Slip_ALL has been created.
                Create_Oracle_Function()
            End If

            ' Called for every dialect, after the slip views are in place.
            Create_UDF_View()

            ' Create_Print_Table runs for every dialect, after Create_UDF_View.
            Call Create_Print_Table()


            ' Reached only when every statement above returned without an exception. Writing 0
            ' here is what makes later starts stop at the gate while tblKey exists.
            Dim _ApplicationSetting As New clsApplicationSetting
            ' Written only after the print table call returns, so a pass that fails anywhere
            ' earlier leaves Application_Initialize as it was.
            _ApplicationSetting.INIWrite("", sSection_Name, "Application_Initialize", "0")
            ' The completion line goes to the event log only when the event log facility is
            ' switched on for this PC.
            If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Application_Initialize Completed.")
            ' The settings object is released after the event log line.
            _ApplicationSetting = Nothing


        Catch ex As Exception
            ' The Catch writes 0 to Auto_Modify_Database. That is a different key from the
            ' Application_Initialize key the gate reads, so Application_Initialize keeps whatever
            ' value it had when the pass began. The exception is logged and not rethrown, so the
            ' caller carries on as if the method had returned normally. Tables and columns made
            ' before the failing statement stay in place.
            Dim _ApplicationSetting As New clsApplicationSetting
            ' Written in the Catch for every kind of failure, including the failure to convert the
            ' INI text at the gate.
            _ApplicationSetting.INIWrite("", sSection_Name, "Auto_Modify_Database", "0")
            ' The settings object from the Catch is released before the error is logged.
            _ApplicationSetting = Nothing
            ' The method and type names come from reflection, so the log entry names this method
            ' even if it is renamed.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, "", BtMsgType.None, True)
        End Try
    End Sub

End Module
End Namespace
