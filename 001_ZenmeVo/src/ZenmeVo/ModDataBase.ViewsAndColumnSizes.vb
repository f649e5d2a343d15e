Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports UsrRegister

Namespace ZenmeVo
Partial Module ModDataBase

    ''' <summary>
    ''' Rebuilds three views in a fixed order: View_UDF, then View_Slip_ALL_UDF, which joins it,
    ''' then View_Slip_ALL_UDF_SMS, which reads that one. Each is dropped before it is created so
    ''' the create does not meet an old definition. Database type 0 writes SQL Server views, type 1
    ''' writes Access saved queries with Create Procedure, and any other type builds nothing.
    ''' View_Slip_ALL has to exist already, because View_Slip_ALL_UDF selects from it.
    ''' </summary>
    Public Sub Create_UDF_View()
        ' Any error that escapes the inner Try blocks ends the method. Views created so far stay,
        ' and the remaining ones are skipped.
        Try
            ' A PIVOT's column list has to be fixed when the view is created, so on this backend
            ' the UDF names are read first and pasted into the SQL text.
            If clsComp.pDataBase_Type = 0 Then

                ' The drop sits in its own Try so a missing view does not stop the rebuild.
                Try
                    sQry = " Drop VIEW View_UDF "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try
                sQry = ""
                ' FOR XML PATH('') joins the names into one string in which each name becomes ",
                ' [name]", and STUFF(...,1,1,'') cuts only the first character, the leading comma.
                ' For names Grade and Lot Size the result is " [Grade], [Lot Size]". REPLACE
                ' doubles any closing bracket inside a name, so x]y becomes [x]]y] and still ends
                ' where intended. TOP 10 caps the list at ten names.
                sQry = _
                    " Select UDF_Name = STUFF ((SELECT TOP 10 ', [' + REPLACE(CAST(g.UDF_Name AS VARCHAR(MAX)), ']', ']]') + ']'  FROM tblUDF_Master g   FOR XMl PATH('')),1,1,'') "
                ' The single joined string is the whole result, and it is spliced as it is into
                ' both the select list and the PIVOT IN list, so the two always name the same
                ' columns.
                Dim sUDF_Name As String = clsConnection.GetCode2Name(sQry, 3, "", True)

                sQry = ""

                ' An empty PIVOT IN list would not parse, so with no names the view exposes only
                ' UDF_Ticket_No. The later join on UDF_Ticket_No still works.
                If sUDF_Name = "" Then
                    sQry = _
                            " Create View View_UDF As Select UDF_Ticket_No From tblSlip_UDF "
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                Else
                    ' Each name goes bracketed into both the select list and the PIVOT IN list, so
                    ' a name with a space or a reserved word is still a valid column identifier.
                    sQry = _
                    " Create View View_UDF As( select UDF_Ticket_No " _
                    & IIf(sUDF_Name = "", "", " , ") & sUDF_Name & " " _
                    & " from " _
                    & " ( " _
                    & " select UDF_Ticket_No, UDF_Value, UDF_Name  " _
                    & " from tblSlip_UDF " _
                    & " ) d " _
                    & " pivot " _
                    & " ( " _
                    & " max(UDF_Value) " _
                    & " for UDF_Name in (" & sUDF_Name & ") " _
                    & " ) piv) "
                    ' The view gives one row per UDF_Ticket_No and one column per listed name.
                    ' With names Grade and Lot Size, a ticket that has rows (Grade, A) and (Lot
                    ' Size, 12) comes out as UDF_Ticket_No, Grade = A, Lot Size = 12, and a name
                    ' the ticket has no row for is Null. PIVOT needs an aggregate, so Max picks
                    ' one value when a ticket has several rows under the same name.
                    clsConnection.ExicuteNoneQuery(sQry, 3, True)
                End If

                ' View_Slip_ALL_UDF is rebuilt after View_UDF because SQL Server expands Y.* to
                ' View_UDF's columns when the view is created, so a changed UDF list only shows up
                ' through a fresh create.
                Try
                    sQry = " Drop VIEW View_Slip_ALL_UDF "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try

                sQry = ""

                ' View_UDF has to exist before this view, which joins it. The left joins keep
                ' slips that have no UDF values or no matching user, with those columns Null.
                sQry = _
                " Create View View_Slip_ALL_UDF As " _
                & " Select X.*, U1.UsrName As [User_Name], Y.* " _
                & " From View_Slip_ALL As X " _
                & " Left Join View_UDF As Y On (X.Ticket_No = Y.UDF_Ticket_No) " _
                & " Left Join tblUser_Master As U1 On (U1.UsrCode = X.Op1) "

                ' Y.* adds UDF_Ticket_No and one column per UDF name after the slip columns and
                ' User_Name, so the column set of this view follows the UDF names each time it is
                ' rebuilt.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)

                Try
                    sQry = " Drop VIEW View_Slip_ALL_UDF_SMS "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try

                sQry = ""

                ' This is built after View_Slip_ALL_UDF because it reads that view. Only rows
                ' whose Sending_Status_SMS equals FalseValue are listed. The left join keeps such
                ' rows even when no slip matches their Ticket_No. SlipCode and Weighment_No are
                ' aliased so they stay distinct from any same-named columns that come through Y.*.
                sQry = _
                " Create View View_Slip_ALL_UDF_SMS As " _
                & " Select X.Sending_Status, X.Sending_Status_SMS, X.SlipCode as [SMS_Slipcode], " _
                & " X.Weighment_No As [Weighment_No_SMS],  " _
                & "  Y.* " _
                & " From " _
                & " tblSlip_SMS  As X " _
                & " Left Join View_Slip_ALL_UDF As Y On (X.Ticket_No = Y.Ticket_No) " _
                & " Where X.Sending_Status_SMS = " & FalseValue & "  "

                ' FalseValue is pasted into the SQL text rather than passed as a parameter, so it
                ' has to be a literal this backend accepts in a comparison.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)

            ElseIf clsComp.pDataBase_Type = 1 Then

                ' The Access branch builds the same three object names in the same order, so each
                ' later object finds the one it reads under the same name on either backend.
                Try
                    sQry = " Drop VIEW View_UDF "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try

                ' An Access saved query made with Create Procedure can hold a TRANSFORM crosstab,
                ' which Create View cannot. The crosstab makes a column for every distinct
                ' UDF_Name, with no limit of ten as in the other branch.
                sQry = _
                  " Create Procedure View_UDF " _
                  & " AS " _
                  & " TRANSFORM Max(k.UDF_Value) " _
                  & " SELECT k.UDF_Ticket_No " _
                  & " FROM tblSlip_UDF As k " _
                  & " GROUP BY k.UDF_Ticket_No " _
                  & " PIVOT k.UDF_Name "

                ' TRANSFORM Max with GROUP BY UDF_Ticket_No gives one row per ticket, and PIVOT
                ' k.UDF_Name turns each distinct name into a column headed by that name. A ticket
                ' with a Grade row holding A gets A in the Grade column, and tickets without that
                ' name get Null there.
                clsConnection.ExicuteNoneQuery_Access(sQry, 3, True)

                Try
                    sQry = " Drop VIEW View_Slip_ALL_UDF "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try

                sQry = ""

                ' Access needs each extra join nested in its own parentheses.
                sQry = _
                " Create Procedure View_Slip_ALL_UDF As " _
                & " Select X.*, U1.UsrName as [User_Name], Y.* " _
                & " From ((View_Slip_ALL As X" _
                & " Left Join View_UDF As Y On (X.Ticket_No = Y.UDF_Ticket_No)) " _
                & " Left Join tblUser_Master As U1 On (U1.UsrCode = X.Op1)) "

                ' The select list matches the SQL Server view: the slip columns, then the user's
                ' name looked up from tblUser_Master by Op1, then the crosstab's columns.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)

                Try
                    sQry = " Drop VIEW View_Slip_ALL_UDF_SMS "
                    clsConnection.ExicuteNoneQuery(sQry, 3, False)
                Catch ex As Exception

                End Try

                sQry = ""

                ' Order By is allowed here because this is an Access saved query. A SQL Server
                ' view rejects Order By without TOP, so the other branch leaves it out.
                sQry = _
                " Create Procedure View_Slip_ALL_UDF_SMS As " _
                & " Select X.Sending_Status, X.Sending_Status_SMS, X.SlipCode as [SMS_Slipcode], " _
                & " X.Weighment_No As [Weighment_No_SMS], Y.* " _
                & " From (tblSlip_SMS As X" _
                & " Left Join View_Slip_ALL_UDF As Y On (X.Ticket_No = Y.Ticket_No)) " _
                & " Where X.Sending_Status_SMS = " & FalseValue & " Order By X.SlipCode "

                ' Because of the Order By on X.SlipCode, rows come out in slip-code order when the
                ' saved query is opened without a sort of its own.
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Drops View_Slip_ALL and View_Audit. Types 0 and 2 first ask Check_View_Name, so a view that
    ''' is not there is skipped. Type 1 drops both directly and passes False as the last argument.
    ''' No Try wraps this method, so any exception these calls let out reaches the caller.
    ''' Create_UDF_View selects from View_Slip_ALL, so that view has to be recreated before
    ''' Create_UDF_View runs again.
    ''' </summary>
    Public Sub Drop_View()
        If clsComp.pDataBase_Type = 0 Then
            If Check_View_Name("View_Slip_ALL", 3) Then
                sQry = " Drop VIEW View_Slip_ALL "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
            If Check_View_Name("View_Audit", 3) Then
                sQry = " Drop VIEW View_Audit "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
        ElseIf clsComp.pDataBase_Type = 1 Then
            ' Unlike the other branches, these drops run without first checking that the view
            ' exists.
            sQry = " Drop VIEW View_Slip_ALL "
            clsConnection.ExicuteNoneQuery_Access(sQry, 3, False)
            sQry = " Drop VIEW View_Audit "
            clsConnection.ExicuteNoneQuery_Access(sQry, 3, False)
        ElseIf clsComp.pDataBase_Type = 2 Then
            ' Type 2 takes the same checked path as type 0. The other methods in this file act
            ' only on types 0 and 1.
            If Check_View_Name("View_Slip_ALL", 3) Then
                sQry = " Drop VIEW View_Slip_ALL "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
            If Check_View_Name("View_Audit", 3) Then
                sQry = " Drop VIEW View_Audit "
                clsConnection.ExicuteNoneQuery(sQry, 3, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Widens one fixed set of text columns to 150 characters on each backend: ten columns in each
    ''' of tblSlip, tblSlip_History, tblSlip_SMS and tblSlip_Help_Code, the name and Remarks columns
    ''' of tblField01 to tblField03, and the name column of the party, item and supplier masters.
    ''' Type 0 uses nVarchar and type 1 uses Access Text. Any other type changes nothing.
    ''' </summary>
    Public Sub Increase_tbl_Column_Size()
        ' The first ALTER that throws ends the method, so later columns keep their old width. A
        ' rerun repeats the ones already done, which only sets the same size again.
        Try
            If clsComp.pDataBase_Type = 0 Then
                ' SQL Server refuses to bring a column down to 150 while it holds a longer value.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Party_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Item_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field01_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field02_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field03_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field04_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field05_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field06_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Pcs nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Supplier_Name nVarchar(150)", 3, True)

                ' tblSlip_History, tblSlip_SMS and tblSlip_Help_Code get the same ten columns at
                ' the same width as tblSlip, so a value that fits a tblSlip column also fits the
                ' same-named column in each of them.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Party_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Item_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field01_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field02_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field03_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field04_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field05_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field06_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Pcs nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Supplier_Name nVarchar(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Party_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Item_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field01_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field02_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field03_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field04_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field05_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field06_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Pcs nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Supplier_Name nVarchar(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Party_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Item_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field01_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field02_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field03_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field04_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field05_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field06_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Pcs nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Supplier_Name nVarchar(150)", 3, True)

                ' Each of tblField01 to tblField03 gets its name column and Remarks widened,
                ' matching Field01_Name to Field03_Name on the slip tables above at 150.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField01 ALTER COLUMN Field01_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField01 ALTER COLUMN Remarks nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField02 ALTER COLUMN Field02_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField02 ALTER COLUMN Remarks nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField03 ALTER COLUMN Field03_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField03 ALTER COLUMN Remarks nVarchar(150)", 3, True)

                ' Master name columns get the same 150 as the matching slip columns, so a name
                ' that fits the master also fits a slip.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblParty_Master ALTER COLUMN Party_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblItem_Master ALTER COLUMN Item_Name nVarchar(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSupplier_Master ALTER COLUMN Supplier_Name nVarchar(150)", 3, True)

            ElseIf clsComp.pDataBase_Type = 1 Then

                ' Access Text fields hold at most 255 characters, so 150 is within range.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Party_Name Text(150)", 3, True)
                ' The Access list repeats the SQL Server list column for column. A column added to
                ' one branch has to be added to the other if both backends are to keep the same
                ' widths.
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Item_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field01_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field02_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field03_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field04_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field05_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Field06_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Pcs Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip ALTER COLUMN Supplier_Name Text(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Party_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Item_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field01_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field02_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field03_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field04_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field05_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Field06_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Pcs Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_History ALTER COLUMN Supplier_Name Text(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Party_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Item_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field01_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field02_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field03_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field04_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field05_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Field06_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Pcs Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_SMS ALTER COLUMN Supplier_Name Text(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Party_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Item_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field01_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field02_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field03_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field04_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field05_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Field06_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Pcs Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSlip_Help_Code ALTER COLUMN Supplier_Name Text(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField01 ALTER COLUMN Field01_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField01 ALTER COLUMN Remarks Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField02 ALTER COLUMN Field02_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField02 ALTER COLUMN Remarks Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField03 ALTER COLUMN Field03_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblField03 ALTER COLUMN Remarks Text(150)", 3, True)

                clsConnection.ExicuteNoneQuery("ALTER TABLE tblParty_Master ALTER COLUMN Party_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblItem_Master ALTER COLUMN Item_Name Text(150)", 3, True)
                clsConnection.ExicuteNoneQuery("ALTER TABLE tblSupplier_Master ALTER COLUMN Supplier_Name Text(150)", 3, True)


            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds the Dtr_Enable flag to tblComPort_Setup through CheckField, passing the column name,
    ''' the backend's boolean type, the table and 3, and then sets the flag to false on rows that
    ''' have no value. CheckField runs first because the Update names that column. Any error ends
    ''' the method through the empty Catch, and types other than 0 and 1 do nothing.
    ''' </summary>
    Public Sub Create_Field_Comport()
        Try
            If clsComp.pDataBase_Type = 0 Then
                ' BIT here and YESNO on Access are each backend's boolean type.
                CheckField("Dtr_Enable", "BIT", "tblComPort_Setup", 3)
                ' Rows with no value get 0, so Dtr_Enable reads as false rather than Null. Rows
                ' already set are left alone, so a rerun changes nothing.
                clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Dtr_Enable = 0  Where Dtr_Enable Is Null ", 3, True)

            ElseIf clsComp.pDataBase_Type = 1 Then
                ' Access stores a YESNO false as 0 and true as -1, so the 0 written by the Update
                ' below reads as false here too.
                CheckField("Dtr_Enable", "YESNO", "tblComPort_Setup", 3)
                clsConnection.ExicuteNoneQuery("Update tblComPort_Setup Set Dtr_Enable = 0  Where Dtr_Enable Is Null ", 3, True)
            End If
        Catch ex As Exception
        End Try

    End Sub

End Module
End Namespace
