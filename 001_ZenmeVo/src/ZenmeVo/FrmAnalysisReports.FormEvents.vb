' Drives the analysis report form's lifecycle: load-time setup, refreshing user rights on
' activation, keyboard shortcuts and confirmed closing. Activation calls Tool_True_False(False)
' and a confirmed close calls it with True, so these two handlers work as a pair. Load reads
' report settings and fills the tree, combos and field settings before it starts the background
' worker. Escape goes through the close handler, so it asks for the same confirmation. Each
' handler logs its exception through ErrorLogWrite instead of letting it propagate.
Imports System.Reflection
Imports UsrRegister.ModErrorHand
Imports System.Data.SqlClient
Imports UsrRegister.clsConnection
Imports UserControlLibrery

Namespace ZenmeVo
Partial Public Class FrmAnalysisReports
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Only a Yes answer restores the tool state, releases Ds and Dw and closes the form;
            ' No leaves everything unchanged.
            If MsgBox("Do You Want To Close.. ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ClsMn.Tool_True_False(True)
                Ds = Nothing
                Dw = Nothing
                Me.Close()
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAnalisysReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            FormKey = iFormKey
            ClsMn.GetUserRight(iFormKey)
            ClsMn.Tool_True_False(False)
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAnalisysReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is turned into a Tab keystroke, so it moves focus to the next control.
                SendKeys.Send(vbTab)
            ElseIf e.KeyCode = Keys.Escape Then
                ' The sender is passed as 0 because the close handler never reads it.
                btnClose_Click(0, e)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub FrmAnalisysReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.LinkLabel1.Links.Add(0, 30, "https://help.example/reports/analysis-guide")
            ' If the date check fails, Load exits here, and no settings, combos or filters below
            ' are set up.
            If iLicense_Type = 2 Then Check_Dongle_Connected()
            If Check_License_On_Today_Date() = False Then
                Exit Sub
            End If
            ' Each flag is True only when the stored value equals 1; with the default "1", this
            ' filter is active unless a setting says otherwise.
            blnActive_Malty_Filter_In_Reports = IIf(GetSettingValues("Active_Malty_Filter_In_Reports", "1") = 1, True, False)
            blnActive_Report_Filter_Fill_From_Slip_Entry = IIf(GetSettingValues("Active_Report_Filter_Fill_From_Slip_Entry", "0") = 1, True, False)
            blnActive_Time_Filter = IIf(GetSettingValues("Active_Time_Filter", "0") = 1, True, False)
            blnActive_Manual_Entry_Indication_In_Reports = IIf(GetSettingValues("Active_Manual_Entry_Indication_In_Reports", "0") = 1, True, False)
            iData_Export_Format_Type = GetSettingValues("Export_Format", "0")
            blnActive_Supplier_Wt_Facility = IIf(GetSettingValues("Active_Supp_Wt_Deduction_Facility", 0) = 1, True, False)
            Set_Lable_Text()
            Create_TreeView()
            Call FillComboBox()
            Get_Report_Field_Setting_Value()
            ' The worker starts only after the combos and field settings above are filled.
            Call BackgroundWorker1.RunWorkerAsync()
            ' Report rights are applied only when reports require rights and the user is not an
            ' Administrator.
            If bln_Is_Reports_Require And iUserType <> UserType.Administrator Then Call Set_Reports_Right()
            FillCombo_New(cmbWB_Type, "tblWB", "WB_Name", "WB_Code", "", DB.Comp, False, True, "")
            cmbWB_Type.Text = "ALL"
            Get_Weight_Format()
            Visible_Is_Filter()
            If iLanguage_Type <> Language_Type.English Then Call get_Literals(Me, True, "0")
            ' Licence verification runs only when the highest ticket number is a multiple of 50;
            ' for example, 100 triggers it and 101 does not.
            If Val(GetMaxCode("Ticket_No", "View_Slip_ALL", "", DB.Comp, "0")) Mod 50 = 0 Then
                Dim objValidity As New clsVerify_Lic
                objValidity.Verify_Lic_Main()
                objValidity = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.BtError, True)
        End Try
    End Sub

End Class
End Namespace
