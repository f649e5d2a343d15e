' Sets up the network ticket print setting form and keeps its field list in step with the stored
' settings. On load, it fills the alignment, ticket type and visibility combos and wires each
' control in the report panel to pb. A fixed chain of fill and layout steps then runs, and the
' setting tabs end up disabled. Fill_Control reads field rows for the ticket type chosen in
' cmbTicket_Type, so that combo must be filled first. Update_Field_Setting_Text copies visibility
' and text from tblField_Setting into the print setting table as one batch.
Imports System.Data
Imports UsrRegister
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports rulercontrol
Imports NPOI.SS.UserModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FastReport
Imports Microsoft.Win32
Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private Sub FrmNetPrintSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The flag is True while every step below runs, and Finally resets it even when a step
            ' throws.
            blnIs_Form_Load = True
            Create_Print_Table()
            Dim DsTmp As New DataSet

            cmbText_Align.Items.Add(Text_Align.Left)
            cmbText_Align.Items.Add(Text_Align.Right)
            cmbText_Align.Items.Add(Text_Align.Center)

            cmbText_Align.SelectedIndex = 0
            cmbTicket_Type.Items.Clear()
            cmbTicket_Type.Items.Add(Net_Print_Type.Ticket_2_Column)
            cmbTicket_Type.Items.Add(Net_Print_Type.Ticket_1_Column)
            ' The saved setting is read as a number with 0 as its default; a value other than 0 or
            ' 1 makes this assignment throw, since the combo holds two items.
            cmbTicket_Type.SelectedIndex = Val(ModFunction.GetSettingValues("Net_Print_Ticket_Type", 0))

            cmbVisible_On.Items.Clear()
            cmbVisible_On.Items.Add(Visible_On.Both)
            cmbVisible_On.Items.Add(Visible_On.First)
            cmbVisible_On.Items.Add(Visible_On.Second)
            cmbVisible_On.SelectedIndex = 0

            If ModVariable.blnActive_UDF_Field Then
                arrange_Field()
            End If
            For Each itm As Control In Me.pnl_Report.Controls
                pb.WireControl(itm)
            Next
            Fill_Font_Combo()
            Fill_Printer_Name_Combo()
            ' This must follow the ticket type selection because its query filters on
            ' cmbTicket_Type.SelectedIndex.
            Fill_Control()
            Fill_DsTmp()
            Set_Field_Postion()
            Set_Report_Size()
            Fill_XML_File_List()
            btnClear_Click(sender, EventArgs.Empty)
            tabSetting.Enabled = False

        Catch ex As Exception
            ' The error is logged and not rethrown, so the form still opens with whatever steps
            ' finished.
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        Finally
            blnIs_Form_Load = False
        End Try
    End Sub

    Private Sub Fill_Control()
        Try

            ' The combo index is used directly as the stored Ticket_Type, so index 1 loads the
            ' one-column rows, ordered by Sr_No.
            DsCmb = clsConnection.FillDataSet(" Select * From tblTicket_Net_Print_Setting Where  Ticket_Type =" & Val(cmbTicket_Type.SelectedIndex) & " Order By Sr_No ")
            ' When no rows match, cmbControll keeps the items it already had.
            If DsCmb.Tables(0).Rows.Count > 0 Then
                cmbControll.Items.Clear()
                For i As Integer = 0 To DsCmb.Tables(0).Rows.Count - 1
                    cmbControll.Items.Add(DsCmb.Tables(0).Rows(i).Item("Field_Name").ToString)
                Next
            End If
            ' Clear empties the rows but keeps the table, so DsCmb holds no stale rows afterwards.
            DsCmb.Clear()
        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub
    Private Sub Update_Field_Setting_Text()
        Try
            Dim sUpateQuery As String = ""
            Dim ds As New DataSet
            ds = clsConnection.FillDataTable("select * from tblField_Setting ", "Fds", ds)
            ' Each tblField_Setting row yields one UPDATE matched on Field_Name, with single
            ' quotes doubled so values stay inside their SQL literals.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                sQry = ""
                sQry = " UPDATE  tblTicket_Net_Print_Setting SET " & _
                       " IsVisible= " & sPrefix_Word & "'" & IIf(ds.Tables(0).Rows(i).Item("IsVisible").ToString, UsrRegister.ModVariable.TrueValue, UsrRegister.ModVariable.FalseValue) & "', " & _
                       " Field_Text= " & sPrefix_Word & "'" & ds.Tables(0).Rows(i).Item("Field_Text").ToString.Replace("'", "''") & "' " & _
                       " WHERE Field_Name='" & ds.Tables(0).Rows(i).Item("Field_name").ToString.Replace("'", "''") & "' "
                ' The first statement gets no separator, so two rows give "Q1  ;  Q2".
                sUpateQuery = sUpateQuery & IIf(sUpateQuery = "", "", "  ;  ") & sQry
            Next
            ' PaymentMode is forced hidden with the text "Pay Mode" only when the source table had
            ' rows; an empty table sends nothing at all.
            If sUpateQuery <> "" Then
                sQry = " UPDATE  tblTicket_Net_Print_Setting SET " & _
                       " IsVisible= '" & UsrRegister.ModVariable.FalseValue & "', " & _
                       " Field_Text= '" & "Pay Mode" & "' " & _
                       " WHERE Field_Name='" & "PaymentMode" & "' "
                sUpateQuery = sUpateQuery & IIf(sUpateQuery = "", "", "  ;  ") & sQry
            End If

            sQry = ""
            ' The batch goes to the executor for the current database type; any other type leaves
            ' the table unchanged.
            If clsComp.pDataBase_Type = DataBase_Type.MsSQL Then
                clsConnection.ExicuteNoneQuery(sUpateQuery)
            ElseIf clsComp.pDataBase_Type = DataBase_Type.Access Then
                clsConnection.ExicuteNoneQuery_Access(sUpateQuery)
            End If

        Catch ex As Exception
            Call ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

End Class
End Namespace
