Imports UsrRegister

Namespace ZenmeVo
Partial Module ModDataBase

    ''' <summary>
    ''' Adds to the default menu the setting screens of the parts the facility file switches on:
    ''' CCTV Setting (106) and SMS / E-Mail Setting (105), both under File.
    ''' </summary>
    Private Sub Active_X_Facility_Functionality()
        Try
            Dim oFacility As New clsxFacility
            If oFacility.iniFileRead(sIni_xFacility) = False Then Exit Sub
            If Val(oFacility.CCTV) = 1 Then
                InsertMenuData(106, "File", "CCTV Setting", 106, "CC&TV Setting", 0, "Setting.ico", "", 0, 4, 1)
            End If
            If Val(oFacility.SMS_Email) = 1 Then
                InsertMenuData(105, "File", "SMS Email Setting", 105, "SMS / &E-Mail Setting", 0, "Setting.ico", "", 0, 5, 1)
            End If
            oFacility = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The Tool table the main window's toolbar is built from (clsMenu.CreateToolBar): one row per
    ''' button, its name being the command ToolClickHandel runs. Created with its rows when missing.
    ''' </summary>
    Public Sub Create_Tool_Table()
        Try
            If CheckTableName("Tool", 3) Then Exit Sub
            clsConnection.ExicuteNoneQuery(" Create Table Tool (ToolNm nVarchar(50), ToolText nVarchar(50), ToolIMG nVarchar(500)) ", 3, True)
            Dim Arr(,) As String = {{"TLAdd", "Add"}, {"TLSave", "Save"}, {"TLSearch", "Search"}, {"TLDelete", "Delete"},
                                    {"TLFirst", "First"}, {"TLPrivious", "Previous"}, {"TLNext", "Next"}, {"TLLast", "Last"}, {"TLExit", "Exit"}}
            For i As Integer = 0 To Arr.GetUpperBound(0)
                Dim Cmd As New SqlClient.SqlCommand(" Insert Into Tool (ToolNm, ToolText, ToolIMG) Values (@ToolNm, @ToolText, '') ")
                Cmd.Parameters.AddWithValue("@ToolNm", Arr(i, 0))
                Cmd.Parameters.AddWithValue("@ToolText", Arr(i, 1))
                clsConnection.Excute_SP(Cmd, 3, True)
            Next
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The party types the Party Master's type list is filled from (Type_Name shown,
    ''' Party_Type_Code stored in tblParty_Master.Party_Type); created empty when missing.
    ''' </summary>
    Public Sub Create_Party_Type_Table()
        Try
            If CheckTableName("tblParty_Type_Master", 3) Then Exit Sub
            clsConnection.ExicuteNoneQuery(" Create Table tblParty_Type_Master (Party_Type_Code int Not Null Default(0), Type_Name nVarchar(50) Default(''), " &
                                           " CoCode int Not Null Default(0), YearID int Not Null Default(0), UserID int, EntryDate DateTime, UpdateDate DateTime, Primary Key (Party_Type_Code)) ", 3, True)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Brings the Transaction menu in step with the entry facilities of the system setting: the rows of
    ''' the entry screens (302 to 308) are removed and those whose facility is on are inserted again.
    ''' </summary>
    Public Sub Update_Other_Facility_Menu()
        Try
            clsConnection.ExicuteNoneQuery("Delete From tblMenu Where MnCode Between 302 And 308", 2)
            If blnActive_Multi_WB_Facility Then InsertMenuData(302, "Transaction", "Slip Entry Multi WB", 302, "Slip Entry &Multi WB", 0, "Slip Entry.ico", "", 0, 2, 1)
            If blnActive_InOut_Entry_Facility Then InsertMenuData(303, "Transaction", "In Out Entry", 303, "&In Out Entry", 0, "Slip Entry.ico", "", 0, 3, 1)
            If blnActive_Axle_WB_Faiclity Then InsertMenuData(304, "Transaction", "Axle Entry", 304, "&Axle Entry", 0, "Slip Entry.ico", "", 0, 4, 1)
            If blnActive_Batch_Entry_Facility Then InsertMenuData(305, "Transaction", "Batch Weighment", 305, "&Batch Weighment", 0, "Slip Entry.ico", "", 0, 5, 1)
            If blnActive_Multi_Product_Wt_Entry_Facility Then InsertMenuData(306, "Transaction", "Multi Product Entry", 306, "Multi &Product Entry", 0, "Slip Entry.ico", "", 0, 6, 1)
            If blnActive_VPS_Facility Then InsertMenuData(307, "Transaction", "VPS Entry", 307, "&VPS Entry", 0, "Slip Entry.ico", "", 0, 7, 1)
            If blnActive_Metal_Entry_Facility Then InsertMenuData(308, "Transaction", "Metal Entry", 308, "M&etal Entry", 0, "Slip Entry.ico", "", 0, 8, 1)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Sub

End Module
End Namespace
