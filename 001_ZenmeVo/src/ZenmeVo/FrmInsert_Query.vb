' Lets the user edit, save and try out the five SQL statements (drop, create, insert, update and
' delete) that the program runs against the ERP database. On load it builds the shared ERP
' connection string from stored settings, choosing the method by iWeight_Transfer_In. It then
' fills each query box from the INI section, falling back to a built-in default when the stored
' text is empty. Saving writes the boxes back to the INI file and copies them into
' ModConnection_ERP's shared query fields. Each test button runs its statement through
' ExicuteNoneQuery_ERP; insert, update and delete are first passed through
' Replace_parameter_in_Query.
Imports UsrRegister.ModVariable
Imports UsrRegister

Namespace ZenmeVo
Public Class FrmInsert_Query

    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it. Values 2, 3 and 6 build a
    ''' connection string, and 4 and 5 use the DSN name itself. Any other value leaves
    ''' ConStrComp_ERP as it was and gets no default create query.
    ''' </summary>
    Public iWeight_Transfer_In As Short

    ''' <summary>
    ''' Reads and writes the query texts in the INI section named by sSection_Name.
    ''' </summary>
    Dim clsApp_Loc As New clsApplicationSetting

    Private Sub FrmInsert_Query_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Drops the settings object when the form closes, so it is only used while the form is
            ' open.
            clsApp_Loc = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FrmInsert_Query_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Each setting falls back to its second argument when nothing is stored, so the
            ' connection string below can always be built from some value.
            ModConnection_ERP.sODBC_Name = GetSettingValues("DSN_Name", "ODBC")
            ModConnection_ERP.sUserName = GetSettingValues("UserName", "Test")
            ModConnection_ERP.sPassword = GetSettingValues("Password", "")

            If iWeight_Transfer_In = 2 Or iWeight_Transfer_In = 3 Or iWeight_Transfer_In = 6 Then
                ModConnection_ERP.ConStrComp_ERP = GetConnectionString_ERP_MsSQL_Oracle_Access(ModConnection_ERP.sODBC_Name.Trim, ModConnection_ERP.sUserName.Trim, ModConnection_ERP.sPassword.Trim)
            ElseIf iWeight_Transfer_In = 5 Then
                ModConnection_ERP.ConStrComp_ERP = ModConnection_ERP.sODBC_Name.Trim
            ElseIf iWeight_Transfer_In = 4 Then
                ModConnection_ERP.ConStrComp_ERP = ModConnection_ERP.sODBC_Name.Trim
            End If
            ' The stored queries are read before the defaults are applied, so any saved text wins
            ' and a box is defaulted only when its stored text is empty.
            txtDrop_Table_Query.Text = clsApp_Loc.INIRead("", UsrRegister.ModVariable.sSection_Name, "Drop_Table_Query", "")
            txtCreate_Query.Text = clsApp_Loc.INIRead("", UsrRegister.ModVariable.sSection_Name, "Create_Query", "")
            txtInsert_Query.Text = clsApp_Loc.INIRead("", UsrRegister.ModVariable.sSection_Name, "Insert_Query", "")
            txtUpdate_Query.Text = clsApp_Loc.INIRead("", UsrRegister.ModVariable.sSection_Name, "Update_Query", "")
            txtDelete_Query.Text = clsApp_Loc.INIRead("", UsrRegister.ModVariable.sSection_Name, "Delete_Query", "")
            'Insert Default Query
            If txtCreate_Query.Text = "" Then
                ' The column type syntax of the default table differs per target value; value 3
                ' shares its default with 5.
                If iWeight_Transfer_In = 2 Then
                    txtCreate_Query.Text = "CREATE TABLE WSCALES(W_IPADDR Text(50), W_DATE Date, W_KG Number, W_FLAG YesNo);"
                ElseIf iWeight_Transfer_In = 3 Or iWeight_Transfer_In = 5 Then
                    txtCreate_Query.Text = "CREATE TABLE WSCALES(W_IPADDR nVarchar(50), W_DATE DateTime, W_KG Numeric(18, 2), W_FLAG Bit);"
                ElseIf iWeight_Transfer_In = 4 Then
                    txtCreate_Query.Text = "CREATE TABLE WSCALES(W_IPADDR VARCHAR(50), W_DATE DATE, W_KG NUMERIC, W_FLAG CHAR(1));"
                ElseIf iWeight_Transfer_In = 6 Then
                    txtCreate_Query.Text = "CREATE TABLE WSCALES(W_IPADDR VARCHAR2(30), W_DATE TIMESTAMP, W_KG NUMBER, W_FLAG CHAR(1));"
                End If
            End If
            If txtDrop_Table_Query.Text = "" Then
                txtDrop_Table_Query.Text = "Drop Table WSCALES;"
            End If
            If txtInsert_Query.Text = "" Then
                ' The [#?NOW_DATE#] and [#?WT#] markers stay in the text for
                ' Replace_parameter_in_Query to fill at run time. TrueValue is joined in once,
                ' when the default is built.
                txtInsert_Query.Text = "INSERT INTO WSCALES(W_IPADDR,W_DATE,W_KG,W_FLAG) VALUES ('192.168.1.53', [#?NOW_DATE#], [#?WT#], " & TrueValue & ");"
            End If
            If txtUpdate_Query.Text = "" Then
                txtUpdate_Query.Text = "Update WSCALES Set W_DATE =  [#?NOW_DATE#], W_KG = [#?WT#], W_FLAG =1 Where W_IPADDR = '192.168.1.53' ;"
            End If
            If txtDelete_Query.Text = "" Then
                txtDelete_Query.Text = "Delete From WSCALES  Where W_IPADDR = '192.168.1.53' ;"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Setting_Click(sender As Object, e As EventArgs) Handles btnSave_Setting.Click
        Try
            ' Disabling the button blocks a second click during the writes, and the Finally block
            ' turns it back on even when a write throws.
            btnSave_Setting.Enabled = False
            clsApp_Loc.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Drop_Table_Query", txtDrop_Table_Query.Text)
            clsApp_Loc.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Create_Query", txtCreate_Query.Text)
            clsApp_Loc.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Insert_Query", txtInsert_Query.Text)
            clsApp_Loc.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Update_Query", txtUpdate_Query.Text)
            clsApp_Loc.INIWrite("", UsrRegister.ModVariable.sSection_Name, "Delete_Query", txtDelete_Query.Text)
            ' The shared fields are updated only after all five INI writes succeed. If a write
            ' throws, the running code keeps its old queries.
            ModConnection_ERP.sDrop_Table_Query = txtDrop_Table_Query.Text
            ModConnection_ERP.sCreate_Query = txtCreate_Query.Text
            ModConnection_ERP.sInsert_Query = txtInsert_Query.Text
            ModConnection_ERP.sUpdate_Query = txtUpdate_Query.Text
            ModConnection_ERP.sDelete_Query = txtDelete_Query.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            btnSave_Setting.Enabled = True
        End Try
    End Sub

    Private Sub btnClose_Setting_Click(sender As Object, e As EventArgs) Handles btnClose_Setting.Click
        Me.Close()
    End Sub

    Private Sub btnTest_Insert_Query_Click(sender As Object, e As EventArgs) Handles btnTest_Insert_Query.Click
        Try
            If txtInsert_Query.Text = "" Then
                Exit Sub
            End If
            ' The substituted text is shown in txtResult, and that text, not the template, is what
            ' gets executed. The user therefore sees exactly what ran.
            txtResult.Text = ModConnection_ERP.Replace_parameter_in_Query(txtInsert_Query.Text, 100, 0, iWeight_Transfer_In, True) '100 Give Static 100 at Create Time of This Query for Peroper Result.
            ' A success message appears only on a True result. A False result shows nothing here,
            ' and any exception is reported by the Catch block.
            If ExicuteNoneQuery_ERP(txtResult.Text, -1, False) Then
                MsgBox("Data Insert Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTest_Update_Query_Click(sender As Object, e As EventArgs) Handles btnTest_Update_Query.Click
        Try
            If txtUpdate_Query.Text = "" Then
                Exit Sub
            End If
            ' Same path as the insert test: the placeholders are filled with the test weight,
            ' shown, then executed.
            txtResult.Text = ModConnection_ERP.Replace_parameter_in_Query(txtUpdate_Query.Text, 100, 0, iWeight_Transfer_In, True) '100 Give Static 100 at Create Time of This Query for Peroper Result.
            If ExicuteNoneQuery_ERP(txtResult.Text, -1, False) Then
                MsgBox("Data Updated Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTest_Delete_Query_Click(sender As Object, e As EventArgs) Handles btnTest_Delete_Query.Click
        Try
            If txtDelete_Query.Text = "" Then
                Exit Sub
            End If
            ' Same substitution, so a delete template may also use the markers.
            txtResult.Text = ModConnection_ERP.Replace_parameter_in_Query(txtDelete_Query.Text, 100, 0, iWeight_Transfer_In, True) '100 Give Static 100 at Create Time of This Query for Peroper Result.
            If ExicuteNoneQuery_ERP(txtResult.Text, -1, False) Then
                MsgBox("Data Deleted Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTest_Create_Query_Click(sender As Object, e As EventArgs) Handles btnTest_Create_Query.Click
        Try
            If txtCreate_Query.Text = "" Then
                Exit Sub
            End If
            ' The create statement runs as typed, with no parameter substitution, so any marker
            ' left in it reaches the database unchanged.
            If ExicuteNoneQuery_ERP(txtCreate_Query.Text, -1, False) Then
                MsgBox("Table Created Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTest_Drop_Table_Query_Click(sender As Object, e As EventArgs) Handles btnTest_Drop_Table_Query.Click
        Try
            If txtDrop_Table_Query.Text = "" Then
                Exit Sub
            End If
            ' Like create, the drop statement skips substitution. Running it removes the table
            ' that the insert, update and delete tests need.
            If ExicuteNoneQuery_ERP(txtDrop_Table_Query.Text, -1, False) Then
                MsgBox("Drop Table Successfully.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
