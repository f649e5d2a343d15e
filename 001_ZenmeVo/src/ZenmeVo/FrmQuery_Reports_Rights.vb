' Lets an operator choose which query reports a user may open, shown as a checkbox tree with one
' "Reports List" root whose children come from tblQuery_Report. Load first applies literals, then
' builds the tree and ticks the nodes that have matching rows in tblUser_Query_Report_Right for
' the current company and iRep_User_Code. Save deletes that user's rows and reinserts one row for
' each checked node as a single batch of statements. Clicking the root copies its check state to
' every child. The caller must set iRep_User_Code before the form loads, because a zero value
' leaves the tree empty and makes save do nothing.
Imports UsrRegister

Namespace ZenmeVo
Public Class FrmQuery_Reports_Rights
    ''' <summary>
    ''' Code of the user whose rights are being edited; zero makes both load and save exit early.
    ''' </summary>
    Public iRep_User_Code As Integer

    Private Sub FrmQuery_Reports_Rights_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If iLanguage_Type Then
                Call Get_Literals(CType(Me, Object), True, "0")
            End If
            If Not bln_Is_Reports_Require Then
                Exit Sub
            End If
            ' Returning here skips Fill_Reports_Right, so the tree stays empty as well as
            ' unticked.
            If iRep_User_Code = 0 Then
                Exit Sub
            End If
            Dim SSQL As String = String.Empty
            ' The tree has to be built before the ticking loop, because rights are matched against
            ' node text rather than against RepCode keys.
            Fill_Reports_Right()

            Dim ds As New DataSet()
            ds = clsConnection.FillDataTable("Select * From tblUser_Query_Report_Right Where CoCode = " & CoCode & " And USer_Code = " & iRep_User_Code & " ", "tbl", ds, 3, True)
            Dim dv As New DataView(ds.Tables(0))
            If dv.Count > 0 Then
                Dim i As Integer
                For i = 0 To TrvRight.Nodes.Count - 1
                    ' Quotes are doubled for the DataView filter syntax, so "Buyer's" becomes
                    ' 'Buyer''s'. Save stores the root's text in Parent_Reports on every row it
                    ' writes, so the root matches whenever any right exists.
                    dv.RowFilter = "Parent_Reports = '" & TrvRight.Nodes(i).Text.Replace("'", "''") & "'"
                    If dv.Count > 0 Then
                        TrvRight.Nodes(i).Checked = True
                        Dim j As Integer
                        For j = 0 To TrvRight.Nodes(i).Nodes.Count - 1
                            ' A child matches only by its displayed text, which is the relabelled
                            ' caption. Rows saved while a different caption was set therefore
                            ' leave that child unticked.
                            dv.RowFilter = "Reports_Name = '" & TrvRight.Nodes(i).Nodes(j).Text.Replace("'", "''") & "' And Parent_Reports = '" & TrvRight.Nodes(i).Text.Replace("'", "''") & "' "
                            If dv.Count > 0 Then
                                TrvRight.Nodes(i).Nodes(j).Checked = True
                            Else
                                TrvRight.Nodes(i).Nodes(j).Checked = False
                            End If
                            dv.RowFilter = ""
                        Next
                    Else
                        ' New nodes start unchecked, so the children of an unmatched root stay
                        ' unticked too.
                        TrvRight.Nodes(i).Checked = False
                    End If
                Next
            End If
            ds = Nothing
            dv = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message)
        End Try
    End Sub

    Friend Sub Fill_Reports_Right()
        Try
            With TrvRight
                .Nodes.Clear()
                .Nodes.Add("Reports List", "Reports List", 8, 8)
                Dim ds As New DataSet
                ' Both database types run the same query text, ordered by Rep_SrNo so the tree
                ' follows that sequence.
                If clsComp.pDataBase_Type = 1 Then
                    ds = clsConnection.FillDataTable(" Select * From tblQuery_Report Order By Rep_SrNo", "tbl", ds, 3, True)
                Else
                    ds = clsConnection.FillDataTable(" Select * From tblQuery_Report Order By Rep_SrNo", "tbl", ds, 3, True)
                End If
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        Dim sName As String = ds.Tables(0).Rows(i)("Report_Name").ToString
                        ' Because of the ElseIf chain, only the first keyword found is replaced
                        ' and only that one's visibility flag is checked. For example, "Item Party
                        ' Ledger" becomes sItem_Text + " Party Ledger" and is hidden only when
                        ' bln_Item_IsVisible is false. Contains and Replace are case-sensitive, so
                        ' "item" is left alone.
                        If sName.Contains("Item") Then
                            sName = sName.Replace("Item", sItem_Text)
                            If Not bln_Item_IsVisible Then
                                ' Jumping past the Add means a hidden report gets no node, so it
                                ' can never be ticked or saved.
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Party") Then
                            sName = sName.Replace("Party", sParty_Text)
                            If Not bln_Party_IsVisible Then
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Supplier") Then
                            sName = sName.Replace("Supplier", sSupplier_Text)
                            If Not bln_Supplier_IsVisible Then
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Vehicle No") Then
                            sName = sName.Replace("Vehicle No", sVehicle_Text)
                            If Not bln_Vehicle_IsVisible Then
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Field01") Then
                            sName = sName.Replace("Field01", sField01_Text)
                            If Not bln_Field01_IsVisible Then
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Field02") Then
                            sName = sName.Replace("Field02", sField02_Text)
                            If Not bln_Field02_IsVisible Then
                                GoTo exitInner
                            End If
                        ElseIf sName.Contains("Field03") Then
                            sName = sName.Replace("Field03", sField03_Text)
                            If Not bln_Field03_IsVisible Then
                                GoTo exitInner
                            End If
                        End If
                        ' The node key is RepCode and the text is the relabelled name. Image 5 is
                        ' shown normally and image 6 when the node is selected.
                        .Nodes(0).Nodes.Add(ds.Tables(0).Rows(i)("RepCode").ToString, sName, 5, 6)
exitInner:
                    Next
                End If
                ds = Nothing
                .ExpandAll()
            End With
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Save rewrites every right this user has from the current tree state.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Not bln_Is_Reports_Require Then
                Exit Sub
            End If
            Dim SSQL As String = String.Empty
            Dim snodeValue As String = String.Empty
            Dim sChildNodeText As String = String.Empty
            If iRep_User_Code = 0 Then
                Exit Sub
            End If
            Dim l_GL_Rights_Code As Long
            Dim i As Integer
            For i = 0 To TrvRight.Nodes.Count - 1
                ' Children are only examined under a checked root, so a ticked child under an
                ' unticked root is not saved.
                If TrvRight.Nodes(i).Checked Then
                    snodeValue = TrvRight.Nodes(i).Text.Replace("'", "''")
                    ' A fresh key is fetched for each row before that row is appended.
                    l_GL_Rights_Code = clsConnection.GetKey("GetKey", 3, True)
                    ' The root row stores its own text as both Reports_Name and Parent_Reports,
                    ' which is what the root filter on load relies on.
                    SSQL = SSQL & " Insert Into tblUser_Query_Report_Right " & _
                          " (User_Query_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, " & _
                          " UserID, YearID, CoCode, EntryDate) Values  ( " & l_GL_Rights_Code & "," & _
                          iRep_User_Code & ", '" & snodeValue & "', '" & _
                          snodeValue & "', " & UserID & ",  " & YearID & "," & CoCode & ", " & _
                          DFStart & Format(Now, DateFormatStore) & DFEnd & ")  ;  "
                    Dim j As Integer
                    For j = 0 To TrvRight.Nodes(i).Nodes.Count - 1
                        If TrvRight.Nodes(i).Nodes(j).Checked Then
                            sChildNodeText = TrvRight.Nodes(i).Nodes(j).Text.Replace("'", "''")
                            l_GL_Rights_Code = clsConnection.GetKey("GetKey", 3, True)
                            ' Child rows keep the root text as Parent_Reports so the two-column
                            ' filter on load can find them again.
                            SSQL = SSQL & " Insert Into tblUser_Query_Report_Right " & _
                              " (User_Query_Report_Right_Code, User_Code, Reports_Name, Parent_Reports, " & _
                              " UserID, YearID, CoCode, EntryDate) Values  ( " & l_GL_Rights_Code & "," & _
                              iRep_User_Code & ", '" & sChildNodeText & "', '" & _
                              snodeValue & "', " & UserID & ",  " & YearID & "," & CoCode & ", " & _
                              DFStart & Format(Now, DateFormatStore) & DFEnd & ")  ;  "
                        End If
                    Next
                End If
            Next
            ' The delete runs even when nothing is checked, so unchecking every report and saving
            ' takes all of the user's rights away.
            clsConnection.ExicuteNoneQuery(" Delete From tblUser_Query_Report_Right Where CoCode = " & CoCode & " And USer_Code = " & iRep_User_Code & " ", 3, True)
            ' All inserts go out in one call as semicolon-separated statements. Type 1 uses the
            ' Access-specific execute method. The success message appears only when the call
            ' returns True.
            If SSQL <> "" Then

                If clsComp.pDataBase_Type = 1 Then
                    If clsConnection.ExicuteNoneQuery_Access(SSQL, 3, True) Then
                        MsgBox("Reports Rights Save SuccessFully...")
                    End If
                Else
                    If clsConnection.ExicuteNoneQuery(SSQL, 3, True) Then
                        MsgBox("Reports Rights Save SuccessFully...")
                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only a root click is handled; clicking a child never changes the root.
    ''' </summary>
    Private Sub TrvRight_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TrvRight.NodeMouseClick
        Try
            If e.Node.Parent Is Nothing Then
                Dim i As Integer
                ' For a root node, e.Node.Index is its position in TrvRight.Nodes, so this walks
                ' that root's own children and copies its Checked value to each one.
                For i = 0 To TrvRight.Nodes(e.Node.Index).Nodes.Count - 1
                    TrvRight.Nodes(e.Node.Index).Nodes(i).Checked = TrvRight.Nodes(e.Node.Index).Checked
                Next i
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
