' Rebuilds the menu table from a fixed default set and then renames selected menu entries with the
' captions configured in the field setting table. InsertDefaultMenu is the entry point. It counts
' the stored default rows, and only when the count differs does it delete all menu rows, write
' each default through InsertMenuData, and finally call Update_Menu_Field_Setting. That last step
' must follow the inserts, because its updates address rows by MnKey and change nothing until
' those rows exist. The methods share the query string, DataSet and DataView rather than passing
' them along.
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports UsrRegister.ModGeneral
Imports UsrRegister.ModVariable
Imports UsrRegister.ModErrorHand
Imports UsrRegister.clsConnection

Imports UserControlLibrery.UsrCtrlPagenation
Imports Microsoft.VisualBasic
Namespace ZenmeVo
Partial Module ModDataBase

    ''' <summary>
    ''' Reads every field setting row in SrNo order and copies each Field_Text into the caption
    ''' variable matching its Field_Name; names that match no test are ignored. When two rows map to
    ''' the same caption, such as Field01 and Field01_Name, the row later in SrNo order wins. With
    ''' no rows at all, the captions keep whatever values they held before.
    ''' </summary>
    Private Sub Update_Menu_Field_Setting()
        Dim sFldName As String = ""
        Dim sFldText As String = ""

        sQry = " select *  From tblField_Setting Order By SrNo"
        ' Clears every table from the shared DataSet before filling tblFld, which also discards
        ' the tblMenu table InsertDefaultMenu loaded; that caller no longer reads it after this
        ' point.
        Ds.Tables.Clear()
        Ds = FillDataTable(sQry, "tblFld", Ds, 3)
        If Ds.Tables("tblFld").Rows.Count > 0 Then
            For i As Int16 = 0 To Ds.Tables("tblFld").Rows.Count - 1
                sFldName = Ds.Tables("tblFld").Rows(i)("Field_Name")
                sFldText = Ds.Tables("tblFld").Rows(i)("Field_Text")
                If sFldName = "Party_Name" Then
                    sParty_Text = sFldText
                End If
                If sFldName = "Supplier_Name" Then
                    sSupplier_Text = sFldText
                End If
                If sFldName = "Item_Name" Then
                    sItem_Text = sFldText
                End If
                If sFldName = "Vehicle_No" Then
                    sVehicle_Text = sFldText
                End If
                If sFldName = "Field01" Or sFldName = "Field01_Name" Then
                    sField01_Text = sFldText
                End If
                If sFldName = "Field02" Or sFldName = "Field02_Name" Then
                    sField02_Text = sFldText
                End If
                If sFldName = "Field03" Or sFldName = "Field03_Name" Then
                    sField03_Text = sFldText
                End If
                If sFldName = "Field04" Or sFldName = "Field04_Name" Then
                    sField04_Text = sFldText
                End If
                If sFldName = "Field05" Or sFldName = "Field05_Name" Then
                    sField05_Text = sFldText
                End If

            Next

        End If

        ' Builds one batch of nine statements, each renaming the menu row with a given MnKey to
        ' its caption. Doubling single quotes keeps a caption from ending the literal early:
        ' Field01 text Driver's Grade becomes 'Driver''s Grade' for key 209. sPrefix_Word is
        ' placed directly before the opening quote of each literal.
        sQry = " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sField01_Text, "'", "''") & "' Where  MnKey = 209  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sField02_Text, "'", "''") & "' Where  MnKey = 210  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sField03_Text, "'", "''") & "' Where  MnKey = 211  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sField04_Text, "'", "''") & "' Where  MnKey = 214  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sField05_Text, "'", "''") & "' Where  MnKey = 215  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sParty_Text, "'", "''") & "' Where  MnKey = 202  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sSupplier_Text, "'", "''") & "' Where  MnKey = 212  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sItem_Text, "'", "''") & "' Where  MnKey = 201  ;  "
        sQry = sQry & " Update tblMenu Set MnName = " & sPrefix_Word & "'" & Replace(sVehicle_Text, "'", "''") & "' Where  MnKey = 205  ;  "

        ' The whole batch runs in a single call. Type 1 goes through the Access routine while
        ' types 0 and 2 share ExicuteNoneQuery, and any other type value leaves the menu names
        ' unchanged.
        If clsComp.pDataBase_Type = 0 Then
            ExicuteNoneQuery(sQry, 2)
        ElseIf clsComp.pDataBase_Type = 1 Then
            Call ExicuteNoneQuery_Access(sQry, 2)
        ElseIf clsComp.pDataBase_Type = 2 Then
            ExicuteNoneQuery(sQry, 2)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds tblMenu only when the count check below fails, so on a normal start it just reads
    ''' the table and exits. Exceptions are logged and not rethrown; because the delete runs first,
    ''' a failure partway leaves the table with only the rows written so far.
    ''' </summary>
    Sub InsertDefaultMenu()
        Try
            Ds = New DataSet
            Ds = FillDataTable(" Select * From tblMenu", "tblMenu", Ds)
            Dw = New DataView(Ds.Tables("tblMenu"))
            ' The default set below inserts exactly 37 rows (7 top-level, 6 File, 10 Master, 1
            ' Transaction, 2 Reports, 10 Utility, 1 Help), so this number must stay in step with
            ' it. Only the count is compared, so a table holding 37 different rows is left alone.
            ' The facility menus (105, 106, 302-308) are not of the default set: counted, they made
            ' each start rebuild the table and drop what screens store in it (photo viewer's flag).
            Dw.RowFilter = " MnKey Not In (105, 106) And (MnKey < 302 Or MnKey > 308) "
            If Not Dw.Count = 37 Then
                Dim menusettingpath As String = Application.StartupPath & "\Form Icon\"
                ' Every menu row is removed, not only the defaults, so the facility menus excluded
                ' from the count are deleted as well; anything that must survive has to be written
                ' again after this point.
                ExicuteNoneQuery("Delete From tblMenu")
                ' main menu table name =  (MnCode,MnSubOf,MnText,MnKey,MnName,MnSep,MnImg,MnShortCut) 
                'and Sub Menu Table Name = (MnCode,MnSubOf,MnText,MnKey,MnName,MnSep,MnImg,MnShortCut) 
                InsertMenuData(1, "None", "File", 1, "&File", 0, "None", "Alt + F", 1, 0, 0)
                InsertMenuData(2, "None", "Master", 2, "&Master", 0, "None", "Alt + M", 2, 0, 0)
                InsertMenuData(3, "None", "Transaction", 3, "&Transaction", 0, "None", "Alt + T", 3, 0, 0)
                InsertMenuData(5, "None", "Reports", 5, "&Reports", 0, "None", "Alt + R", 5, 0, 0)
                InsertMenuData(6, "None", "Utility", 6, "&Utility", 0, "None", "Alt + U", 6, 0, 0)
                InsertMenuData(7, "None", "Help", 7, "&Help", 0, "None", "Alt + H", 8, 0, 0)
                InsertMenuData(8, "None", "Log Out", 8, "&Log Out", 0, "None", "Alt + L", 9, 0, 0)

                ' main menu table name =  (MnCode,MnSubOf,MnText,MnKey,MnName,MnSep,MnImg,MnShortCut) 
                'and Sub Menu Table Name = (MnCode,MnSubOf,MnText,MnKey,MnName,MnSep,MnImg,MnShortCut) 
                InsertMenuData(101, "File", "Server Setting", 101, "&Server Setting", 0, "Server Setting.ico", "Alt + S", 0, 1, 1)
                InsertMenuData(102, "File", "Company Master", 102, "&Company Master", 0, "Company.ico", "", 0, 2, 1)
                InsertMenuData(103, "File", "System Setting", 103, "System Se&tting", 0, "Setting.ico", "", 0, 3, 1)
                ' The sixth value 1 turns on MnSep for this entry, and the explicit twelfth
                ' argument equals the default of 1.
                InsertMenuData(104, "File", "User Master", 104, "&User Master", 1, "User Master.ico", "", 0, 6, 1, 1)
                InsertMenuData(107, "File", "Log In", 107, "&Log In", 0, "User Login.ico", "", 0, 7, 1)
                InsertMenuData(108, "File", "Exit", 108, "&Exit", 0, "Close.ico", "", 0, 8, 1)

                InsertMenuData(202, "Master", "Party Master", 202, "&Party Master", 0, "Party.ico", "", 0, 1, 1)
                InsertMenuData(212, "Master", "Suppler Master", 212, "&Suppler Master", 0, "Supplier.ico", "", 0, 3, 1)
                InsertMenuData(201, "Master", "Item Master", 201, "&Item Master", 0, "Item Master.ico", "", 0, 4, 1)
                InsertMenuData(205, "Master", "Vehicle Master", 205, "&Vehicle Master", 0, "Vehicle master.ico", "", 0, 5, 1)
                ' The Field&1 to Field&3 names, together with those of the party, supplier, item
                ' and vehicle entries, are placeholders: Update_Menu_Field_Setting later
                ' overwrites MnName for these keys with the configured captions.
                InsertMenuData(209, "Master", "Field01", 209, "Field&1", 0, "Field01_Name.ico", "", 0, 6, 1)
                InsertMenuData(210, "Master", "Field02", 210, "Field&2", 0, "Field02_Name.ico", "", 0, 7, 1)
                InsertMenuData(211, "Master", "Field03", 211, "Field&3", TrueValue, "Field03_Name.ico", "", 0, 8, 1)
                InsertMenuData(213, "Master", "WB Location", 213, "WB Location", TrueValue, "Company.ico", "", 0, 9, 1)
                InsertMenuData(206, "Master", "Com Port Setup", 206, "&Com Port Setup", 0, "Comport Setup.ico", "", 0, 10, 1)
                InsertMenuData(208, "Master", "Field Setting", 208, "&Field Setting", 0, "Setting.ico", "", 0, 11, 1)


                InsertMenuData(301, "Transaction", "Slip Entry", 301, "&Slip Entry", 0, "Slip Entry.ico", "", 0, 1, 1)


                InsertMenuData(504, "Reports", "Analysis Report", 504, "&Analysis Report", 0, "Report.ico", "", 0, 4, 1)
                InsertMenuData(505, "Reports", "Query Report", 505, "&Query Report", 0, "Report.ico", "", 0, 5, 1)


                InsertMenuData(604, "Utility", "SAP File Export", 604, "&SAP File Export", 0, "SAP Export.ico", "", 0, 1, 1)
                InsertMenuData(607, "Utility", "Delete Slip Data", 607, "&Delete Slip Data", 0, "Delete_SLip_Data.ico", "", 0, 2, 1)
                InsertMenuData(608, "Utility", "Change User Password", 608, "&Change User Password", 0, "User Login.ico", "", 0, 3, 1)
                ' The trailing 0 sets MnShowFormInUserRight to 0 for Photo Viewer, the only
                ' default row that does so; all others keep 1.
                InsertMenuData(609, "Utility", "Photo Viewer", 609, "&Photo Viewer", 0, "Ptoto_Viewer.ico", "", 0, 4, 1, 0)
                InsertMenuData(610, "Utility", "Ticket Search", 610, "&Ticket Search", 0, "Search.ico", "", 0, 10, 1)


                InsertMenuData(611, "Utility", "Data Export", 611, "&Data Export", 0, "Data Export.ico", "", 0, 11, 1)
                InsertMenuData(612, "Utility", "Event Log", 612, "&Event Log", 0, "Event Log.ico", "", 0, 12, 1)
                InsertMenuData(615, "Utility", "Ticket Edit", 615, "&Ticket Edit", 0, "Ticket_Edit.ico", "", 0, 15, 1)
                InsertMenuData(616, "Utility", "Help Code", 616, "&Help Code", 0, "Help_Code.ico", "", 0, 16, 1)
                InsertMenuData(617, "Utility", "Database Backup Config", 617, "&Database Backup Config", 0, "Field03_Name.ico", "", 0, 17, 1)

                InsertMenuData(701, "Help", "Operation Manual Help", 701, "&Operation Manual Help", 0, "About.ico", "", 0, 1, 1)

                ' Runs after the defaults are written and before the captions are applied. The
                ' event log line is written only when logging is enabled for this PC.
                Active_X_Facility_Functionality()
                If blnActive_Event_Log_Facility_For_This_PC = True Then
                    Event_Log_Write("Menu Re-Write Successfully.")
                End If
                Update_Menu_Field_Setting()
            End If

            ' Releases the shared DataSet and DataView so no later code reads this menu snapshot.
            ' On an exception these lines are skipped and both stay set.
            Ds = Nothing
            Dw = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one menu row by building the statement text directly from the arguments. Every
    ''' value, numbers included, is wrapped in single quotes and left to the database to convert,
    ''' and strings are not quote-doubled, so no argument may contain a single quote. The two
    ''' optional parameters arrive as IsSubMenu then ShowFormInUserRight but are written in the
    ''' opposite column order, matched by position in the values list. CoCode and YearID are always
    ''' 0.
    ''' </summary>
    Private Sub InsertMenuData(ByVal iMenuCode As Integer, ByVal iMnSubOf As String, ByVal iMnText As String, ByVal iMnKey As Integer, ByVal iMnName As String, ByVal iMnSep As Integer, ByVal iMnImg As String, ByVal iMnShortCut As String, ByVal iMnMainMenuNo As Integer, ByVal iMnSubMenuNo As Integer, Optional ByVal iMnIsSubMenu As Integer = 1, Optional ByVal iMnShowFormInUserRight As Integer = 1)
        Try
            sQry = " Insert Into tblMenu ( MnCode ,MnSubOf ,MnText, MnKey , MnName ,MnSep ,MnImg ,MnShortCut ,MnMainMenuNo ,MnSubMenuNo, MnShowFormInUserRight, MnIsSubMenu, CoCode, YearID) values  ( '" & iMenuCode & "' ,'" & iMnSubOf & "' , '" & iMnText & "' , '" & iMnKey & "' , '" & iMnName & "' , '" & iMnSep & "',  '" & iMnImg & "', '" & iMnShortCut & "' , '" & iMnMainMenuNo & "' , '" & iMnSubMenuNo & "' ,'" & iMnShowFormInUserRight & "', '" & iMnIsSubMenu & "',0,0) "
            ExicuteNoneQuery(sQry)
        Catch ex As Exception
            ' A failed insert is logged and swallowed, so the remaining defaults still go in. The
            ' table then holds fewer than 37 counted rows, and the next InsertDefaultMenu call
            ' rebuilds it again.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

End Module
End Namespace
