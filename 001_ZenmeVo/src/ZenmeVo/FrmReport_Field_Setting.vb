Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' Chooses the fields of the customised slip register (FrmAnalysisReports, btnField_Setting) and
''' their order: one tblReport_Field_Setting row per field (iType 0), Setting_Value set for the
''' chosen ones, Sr_No the order. The register shows the first eight chosen fields.
''' </summary>
Public Class FrmReport_Field_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each item is a KeyValuePair whose Key is the field name stored in Field_Name and whose Value
    ''' is the caption; the check mark is what Setting_Value saves, and the list position becomes
    ''' Sr_No on save.
    ''' </summary>
    Friend WithEvents lstFields As New CheckedListBox
    Friend WithEvents btnUp As New Button
    Friend WithEvents btnDown As New Button
    Friend WithEvents btnSave As New Button
    Friend WithEvents btnClose As New Button

    ''' <summary>The fields Get_Customize_Slip_Field_Lable knows, with their captions.</summary>
    Private Function Get_Field_List() As String(,)
        ' Column 0 holds the stored field name and column 1 the caption, 25 rows in all; several
        ' captions come from module variables (sParty_Text and the like), so they are read again
        ' on each call.
        Return New String(,) {{"Ticket_No", "Ticket No"}, {"Party_Name", sParty_Text}, {"Supplier_Name", sSupplier_Text},
            {"Item_Name", sItem_Text}, {"Vehicle_No", sVehicle_Text}, {"Field01_Name", sField01_Text}, {"Field02_Name", sField02_Text},
            {"Field03_Name", sField03_Text}, {"Field04_Name", sField04_Text}, {"Field05_Name", sField05_Text}, {"Field06_Name", sField06_Text},
            {"Pcs", sPcsText}, {"Charges", sCharges_Text}, {"GrossDate_T", "Gross Date"}, {"TareDate_T", "Tare Date"}, {"Net_Date_T", "Net Date"},
            {"EntryDate", "Entry Date"}, {"GrossWt", "Gross Weight"}, {"TareWt", "Tare Weight"}, {"NetWt", "Net Weight"},
            {"Deduction_wt", "Deduction Weight"}, {"Final_Weight_After_Deduction", "Final Weight"}, {"Price", "Price"}, {"Amount", "Amount"},
            {"MAC_Id", "MAC Id"}}
    End Function

    Public Sub New()
        Me.Text = "Report Field Setting"
        Me.Name = "FrmReport_Field_Setting"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(360, 420)
        Me.MaximizeBox = False
        ' With KeyPreview on, Escape reaches FrmReport_Field_Setting_KeyDown even while the list
        ' has focus.
        Me.KeyPreview = True
        lstFields.SetBounds(12, 12, 240, 396)
        lstFields.CheckOnClick = True
        ' "Value" is the KeyValuePair property, so the list shows the caption and keeps the field
        ' name hidden in Key.
        lstFields.DisplayMember = "Value"
        btnUp.SetBounds(264, 12, 84, 30) : btnUp.Text = "Up"
        btnDown.SetBounds(264, 48, 84, 30) : btnDown.Text = "Down"
        btnSave.SetBounds(264, 342, 84, 30) : btnSave.Text = "Save"
        btnClose.SetBounds(264, 378, 84, 30) : btnClose.Text = "Close"
        Me.Controls.AddRange(New Control() {lstFields, btnUp, btnDown, btnSave, btnClose})
    End Sub

    ''' <summary>Saved fields first in their order (checked as saved), then the others.</summary>
    Private Sub FrmReport_Field_Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sFields(,) As String = Get_Field_List()
            ' Ordering by Sr_No restores the saved order, because the loop below adds the rows in
            ' the order they are read.
            Dim dt As DataTable = ModSlip_Sql.Get_Table(" Select Field_Name, Setting_Value From tblReport_Field_Setting Where iType = @iType Order By Sr_No ", "@iType", 0)
            For Each dr As DataRow In dt.Rows
                For i As Integer = 0 To sFields.GetUpperBound(0)
                    ' A row whose Field_Name is not in the array is dropped, and a name that
                    ' appears twice is added only once through Has_Field.
                    If sFields(i, 0) = dr("Field_Name").ToString And Not Has_Field(sFields(i, 0)) Then
                        ' Either text form of a true value counts as checked: "1" gives Val 1,
                        ' which is non-zero, and "True" gives Val 0 but matches the string test;
                        ' "0" and "False" stay unchecked.
                        lstFields.Items.Add(New KeyValuePair(Of String, String)(sFields(i, 0), sFields(i, 1)), Val(dr("Setting_Value").ToString) <> 0 Or dr("Setting_Value").ToString = "True")
                    End If
                Next
            Next
            ' Fields with no saved row are appended unchecked, in array order; with an empty table
            ' this is the whole list.
            For i As Integer = 0 To sFields.GetUpperBound(0)
                If Not Has_Field(sFields(i, 0)) Then lstFields.Items.Add(New KeyValuePair(Of String, String)(sFields(i, 0), sFields(i, 1)), False)
            Next
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan by field name over at most 25 items, used to keep each field in the list once.
    ''' </summary>
    Private Function Has_Field(ByVal sField As String) As Boolean
        For Each kv As KeyValuePair(Of String, String) In lstFields.Items
            If kv.Key = sField Then Return True
        Next
        Return False
    End Function

    Private Sub Move_Field(ByVal iStep As Integer)
        Dim i As Integer = lstFields.SelectedIndex
        ' Nothing moves when there is no selection (index -1) or the item is already at an end:
        ' for example, i = 0 with step -1 gives -1 and exits.
        If i < 0 Or i + iStep < 0 Or i + iStep >= lstFields.Items.Count Then Exit Sub
        Dim oItem As Object = lstFields.Items(i)
        ' The check state is read first because RemoveAt drops it and Insert adds the item
        ' unchecked.
        Dim blnChecked As Boolean = lstFields.GetItemChecked(i)
        lstFields.Items.RemoveAt(i)
        lstFields.Items.Insert(i + iStep, oItem)
        lstFields.SetItemChecked(i + iStep, blnChecked)
        ' Reselecting the moved item lets repeated Up or Down clicks keep moving the same field.
        lstFields.SelectedIndex = i + iStep
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Move_Field(-1)
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Move_Field(1)
    End Sub

    ''' <summary>Replaces the iType 0 rows with the list as it stands.</summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Delete and inserts go out as one batch, so the table ends up holding exactly the
            ' list as it now stands.
            Dim sSql As String = " Delete From tblReport_Field_Setting Where iType = 0 ; "
            Dim lstParam As New List(Of Object)
            For i As Integer = 0 To lstFields.Items.Count - 1
                Dim kv As KeyValuePair(Of String, String) = lstFields.Items(i)
                ' Parameter names carry the index so each insert has its own; Sr_No is the list
                ' position plus one, so the top field gets 1.
                sSql &= " Insert Into tblReport_Field_Setting (Setting_Name, Setting_Value, Field_Name, iType, Sr_No) Values (@N" & i & ", @V" & i & ", @F" & i & ", 0, " & (i + 1) & ") ; "
                ' Flat list of name and value pairs in turn: Setting_Name gets the caption,
                ' Setting_Value the Boolean check state, Field_Name the key.
                lstParam.AddRange(New Object() {"@N" & i, kv.Value, "@V" & i, lstFields.GetItemChecked(i), "@F" & i, kv.Key})
            Next
            ' The form closes only when Execute_Sql returns True; otherwise it stays open with the
            ' list unchanged.
            If ModSlip_Sql.Execute_Sql(sSql, lstParam.ToArray()) Then
                MsgBox("Setting Saved..")
                Me.Close()
            End If
        Catch ex As Exception
            ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmReport_Field_Setting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
