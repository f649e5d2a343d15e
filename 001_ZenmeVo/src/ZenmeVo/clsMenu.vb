' Builds the main window's menu strip and toolbar from database rows, routes their clicks, and
' switches menu items on or off around login. CreateMn reads top-level rows (MnsubOf = 'None') and
' sub rows from tblMenu into the shared Ds. It nests items up to three levels deep by matching
' each child's MnSubOf to its parent's MnText. Leaf items and the Log Out top item are wired to
' WindowMenuItemClicked_Click, which dispatches on caption or Tag. Menu_Disable and Menu_Enable
' walk the dropdowns of MDI.MN through Enable_False and Enable_True, using clsMn.pDsUserRight to
' grant items by Tag. CreateToolBar builds buttons whose names go to ToolClickHandel.
Imports System.Windows.Forms
Imports System.IO
Imports UsrRegister

Namespace ZenmeVo
Public Class clsMenu

     Inherits clsUser

     ''' <summary>
     ''' Shared by CreateMn and CreateToolBar: each assigns a new DataSet here and sets it to
     ''' Nothing when done, so it holds data only during one build.
     ''' </summary>
     Private Ds As DataSet
     Private Dw As DataView

     Private sQry As String

     ''' <summary>
     ''' Clears Mn first, so calling it again rebuilds the menu rather than appending to it. Nothing
     ''' is added to Mn until the whole tree is built, so an exception leaves the strip empty.
     ''' </summary>
     Public Sub CreateMn(ByVal Mn As MenuStrip)
          Try
               Mn.Items.Clear()
               Dim i As Integer
               Dim j As Integer
               Dim k As Integer
               Dim l As Integer
               Dim n As Integer
               Dim O As Integer
               Dim P As Integer
               Dim FileName As String = String.Empty
               Ds = New DataSet
               ' The code below reads these tables as Tables(0) and Tables(1), which relies on
               ' Level1 being filled before Level2.
               Ds = clsConnection.FillDataTable(" select * from tblMenu where MnsubOf = 'None' And MnShowFormInUserRight <> 0 Order By MnMainMenuNo ", "Level1", Ds, 2, True)
               Ds = clsConnection.FillDataTable(" select * from tblMenu where MnsubOf <> 'None' And MnShowFormInUserRight <> 0 Order By MnSubMenuNo ", "Level2", Ds, 2, True)
               ' Two separate views over the same Level2 table: dv is filtered for a top item's
               ' children while dvill is refiltered for each child's own children, so the inner
               ' filter never disturbs the outer loop.
               Dim dv As New DataView(Ds.Tables("Level2"))
               Dim dvill As New DataView(Ds.Tables("Level2"))

               Dim Level1() As ToolStripMenuItem
               Dim Level2() As ToolStripMenuItem
               Dim Level2Ill() As ToolStripMenuItem
               Dim Mn1() As ToolStripSeparator

               ' Only MnName, the caption, is replaced by a non-empty translation. MnText is left
               ' unchanged, so the parent-child matching below still works after translation. The
               ' strip's font is set to sLanguage_Font_Size whenever any caption is translated.
               If iLanguage_Type <> 0 Then
                    For i = 0 To Ds.Tables(0).Rows.Count - 1
                         Dim Mt As String = ResourceString(Ds.Tables(0).Rows(i)("MnName"), True)
                         If Mt <> "" Then
                              Ds.Tables(0).Rows(i)("MnName") = Mt
                              Mn.Font = New Drawing.Font("", sLanguage_Font_Size)
                         End If
                    Next
                    For i = 0 To Ds.Tables(1).Rows.Count - 1
                         Dim Mt As String = ResourceString(Ds.Tables(1).Rows(i)("MnName"), True)
                         If Mt <> "" Then
                              Ds.Tables(1).Rows(i)("MnName") = Mt
                              Mn.Font = New Drawing.Font("", sLanguage_Font_Size)
                         End If
                    Next
               End If

               ' With no top-level rows the strip stays empty, since it was already cleared.
               If Ds.Tables(0).Rows.Count = 0 Then Exit Sub

               ' The arrays grow one slot at a time with ReDim Preserve; j, k and l index the
               ' first, second and third levels and only ever increase.
               ReDim Level1(0)
               ReDim Level2(0)
               ReDim Level2Ill(0)
               ReDim Mn1(0)
               j = 0
               k = 0
               l = 0
               P = 0

               For i = 0 To Ds.Tables(0).Rows.Count - 1
                    ReDim Preserve Level1(j)
                    Level1(j) = New ToolStripMenuItem
                    Level1(j).Name = Ds.Tables(0).Rows(i)("MnCode")
                    Level1(j).Text = Ds.Tables(0).Rows(i)("MnName")
                    Level1(j).Tag = Ds.Tables(0).Rows(i)("MnKey")

                    ' Picks this top item's children. For example, a top row with MnText "Master"
                    ' matches the sub rows whose MnSubOf is 'Master'. The value is trimmed here,
                    ' so the stored MnSubOf has to equal the trimmed parent text.
                    dv.RowFilter = " MnSubOf = '" & Ds.Tables(0).Rows(i)("MnText").ToString.Trim & "' "
                    If dv.Count > 0 Then
                         For n = 0 To dv.Count - 1
                              ReDim Preserve Level2(k)
                              Level2(k) = New ToolStripMenuItem
                              Level2(k).Name = dv(n)("MnCode")
                              Level2(k).Text = dv(n)("MnName")
                              Level2(k).Tag = dv(n)("MnKey")
                              FileName = ""
                              ' If Acc.ico exists in the Form Icon folder, that one icon is used
                              ' for every item; only when it is missing is the row's own MnImg
                              ' file tried.
                              FileName = Application.StartupPath & "\Form Icon\Acc.ico"
                              If Not File.Exists(FileName) Then FileName = Application.StartupPath & "\Form Icon\" & dv(n)("MnImg")
                              ' The path always starts with StartupPath, so its length is never
                              ' zero; File.Exists is the check that decides whether an image is
                              ' loaded.
                              If Val(Len(FileName)) > 0 Then
                                   If File.Exists(FileName) Then
                                        Level2(k).Image = Image.FromFile(FileName)
                                   End If
                              End If
                              Level1(j).DropDownItems.AddRange(New ToolStripItem() {Level2(k)})

                              ' Third level: rows whose MnSubOf equals this second-level item's
                              ' MnText.
                              dvill.RowFilter = " MnSubOf = '" & dv(n)("MnText").ToString.Trim & "' "
                              If dvill.Count > 0 Then
                                   For O = 0 To dvill.Count - 1
                                        ReDim Preserve Level2Ill(l)
                                        Level2Ill(l) = New ToolStripMenuItem
                                        Level2Ill(l).Name = dvill(O)("MnCode")
                                        Level2Ill(l).Text = dvill(O)("MnName")
                                        Level2Ill(l).Tag = dvill(O)("MnKey")
                                        FileName = ""
                                        FileName = Application.StartupPath & "\Form Icon\Acc.ico"
                                        If Not File.Exists(FileName) Then FileName = Application.StartupPath & "\Form Icon\" & dvill(O)("MnImg")
                                        If Val(Len(FileName)) > 0 Then
                                             If File.Exists(FileName) Then
                                                  Level2Ill(l).Image = Image.FromFile(FileName)
                                             End If
                                        End If
                                        ' Third-level items always get the click handler. A
                                        ' second-level item gets it only when it has no children
                                        ' (see the Else branch), so items that open a submenu do
                                        ' not also route a click.
                                        AddHandler Level2Ill(l).Click, AddressOf WindowMenuItemClicked_Click
                                        Level2(k).DropDownItems.AddRange(New ToolStripItem() {Level2Ill(l)})
                                        ' MnSep may be stored as a Boolean or as "1"; either adds
                                        ' a separator after the item in the same dropdown. Mn1
                                        ' only keeps the newest separator, because each one is
                                        ' already added to its dropdown when created.
                                        If dvill(O)("MnSep") = True Or dvill(O)("MnSep").ToString = "1" Then
                                             ReDim Mn1(P)
                                             Mn1(P) = New ToolStripSeparator
                                             Level2(k).DropDownItems.AddRange(New ToolStripItem() {Mn1(P)})
                                             P = P + 1
                                        End If
                                        l = l + 1
                                   Next
                              Else
                                   AddHandler Level2(k).Click, AddressOf WindowMenuItemClicked_Click
                              End If

                              ' Same separator rule one level up: the separator follows the
                              ' second-level item in its parent's dropdown.
                              If dv(n)("MnSep") = True Or dv(n)("MnSep").ToString = "1" Then
                                   ReDim Mn1(P)
                                   Mn1(P) = New ToolStripSeparator
                                   Level1(j).DropDownItems.AddRange(New ToolStripItem() {Mn1(P)})
                                   P = P + 1
                              End If

                              k = k + 1
                         Next
                    End If

                    ' Matched on MnText, so it still works after MnName is translated. Of all
                    ' top-level items, only Log Out is clickable itself; the others only open
                    ' their dropdowns.
                    If Ds.Tables(0).Rows(i)("MnText").ToString.Trim = "Log Out" Then
                         Level1(j).ForeColor = System.Drawing.Color.Maroon
                         Level1(j).Font = New Drawing.Font("", 10, FontStyle.Bold)
                         AddHandler Level1(j).Click, AddressOf WindowMenuItemClicked_Click
                    End If
                    j = j + 1
               Next
               Mn.Items.AddRange(Level1)

               Ds = Nothing
               dv = Nothing
               dvill = Nothing
          Catch ex As Exception
               ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
          End Try
     End Sub

     ''' <summary>
     ''' rawr.ToString returns the item's Text, which is why the comparisons include the ampersand.
     ''' </summary>
     Sub WindowMenuItemClicked_Click(ByVal sender As Object, ByVal e As System.EventArgs)
          Try
               Dim rawr = CType(sender, ToolStripMenuItem)
               ' Routing goes by the caption, ampersand included, or by the item's key (Tag), which a
               ' translated caption keeps: 108 Exit, and 8 and 107, the Log Out / Log In items, by the
               ' login state. Any other item falls through to FormShow with the item's Tag.
               If rawr.ToString = "&Exit" Or Val(rawr.Tag) = 108 Then
                    ' Answering No leaves the application running and ends the handler.
                    If MsgBox("Are You Sure To close Application", vbYesNo) = vbYes Then Application.Exit()
                    Exit Sub
               ElseIf rawr.ToString = "&Log Out" Or ((Val(rawr.Tag) = 8 Or Val(rawr.Tag) = 107) And LoginStatus = LoginStatusType.LogIn) Then
                    LogInOut()
                    If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Logout User : " & UserName & ".")
               ElseIf rawr.ToString = "&Log In" Or Val(rawr.Tag) = 8 Or Val(rawr.Tag) = 107 Then
                    ' Re-login goes through the modal splash screen. It is disposed after it
                    ' closes, and the event log entry then records the resulting UserName.
                    Dim fShow As New FrmSplashScreen
                    fShow.ShowDialog()
                    fShow.Dispose()
                    If blnActive_Event_Log_Facility_For_This_PC = True Then Event_Log_Write("Re-login User : " & UserName & ".")
               ElseIf rawr.ToString = "&Operation Manual Help" Or Val(rawr.Tag) = 701 Then
                    Show_Help()
               Else
                    ' Any other leaf is treated as a form to open: its Tag, the row's MnKey, is
                    ' passed to FormShow.
                    FormShow(rawr.Tag)
                    Exit Sub
               End If
          Catch ex As Exception
               ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
          End Try
     End Sub

     ''' <summary>
     ''' Top-level items are never disabled; only their dropdown items and the items one level below
     ''' are. A top-level "&amp;Log Out" caption is switched to "&amp;Log In".
     ''' </summary>
     Public Sub Menu_Disable()
          Try
               Dim i As Integer
               Dim j As Integer

               Dim Itm As ToolStripDropDownItem
               Dim Itm1 As ToolStripDropDownItem

               With MDI.MN
                    For i = 0 To .Items.Count - 1
                         Itm = CType(.Items(i), ToolStripDropDownItem)
                         If Itm.HasDropDownItems Then
                              For j = 0 To Itm.DropDownItems.Count - 1
                                   ' Separators are created without a Name, so skipping unnamed
                                   ' items keeps them out of the cast to ToolStripDropDownItem.
                                   If Itm.DropDownItems(j).Name = "" Then
                                        Continue For
                                   End If

                                   Enable_False(CType(Itm.DropDownItems(j), ToolStripDropDownItem))

                                   Itm1 = CType(Itm.DropDownItems(j), ToolStripDropDownItem)
                                   If Itm1.HasDropDownItems Then
                                        For k As Integer = 0 To Itm1.DropDownItems.Count - 1
                                             Enable_False(CType(Itm1.DropDownItems(k), ToolStripDropDownItem))
                                        Next
                                   End If
                                   Itm1 = Nothing
                              Next
                         End If
                         Itm = Nothing
                         If .Items(i).Text = "&Log Out" Then
                              If .Items(i).Text = "&Log Out" Then .Items(i).Text = "&Log In"
                         End If
                    Next
               End With
          Catch ex As Exception
               ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
          End Try
     End Sub

     ''' <summary>
     ''' Every user right is read from clsMn.pDsUserRight, with items matched on their Tag. Unlike
     ''' Menu_Disable, this method leaves top-level captions unchanged. Errors go to a message box
     ''' here, not to the error log.
     ''' </summary>
     Public Sub Menu_Enable()
          Try
               Dim i As Integer
               Dim j As Integer
               Dim iRightView As Boolean
               Dim DvUserRight As DataView = clsMn.pDsUserRight
               Dim Itm As ToolStripDropDownItem
               Dim Itm1 As ToolStripDropDownItem

               With MDI.MN
                    For i = 0 To .Items.Count - 1
                         Itm = CType(.Items(i), ToolStripDropDownItem)
                         If Itm.HasDropDownItems Then
                              For j = 0 To Itm.DropDownItems.Count - 1
                                   ' Separators have no Text, so this skip keeps them out of the
                                   ' cast and the rights lookup.
                                   If Itm.DropDownItems(j).Text = "" Then Continue For
                                   iRightView = False

                                   ' A user with iUserType 0 sees every item. For any other user,
                                   ' an item without a matching FormKey row keeps iRightView False
                                   ' and is hidden. For example, Tag 205 with RightView False is
                                   ' hidden and disabled.
                                   If iUserType = 0 Then

                                        iRightView = True

                                   Else

                                        ' This sets the RowFilter on the shared view returned by
                                        ' clsMn.pDsUserRight. The last filter applied stays on
                                        ' that view after this method returns.
                                        DvUserRight.RowFilter = " FormKey = " & CType(Itm.DropDownItems(j), ToolStripDropDownItem).Tag
                                        If DvUserRight.Count > 0 Then

                                             iRightView = CType(DvUserRight(0)("RightView"), Boolean)

                                        End If

                                   End If

                                   Enable_True(CType(Itm.DropDownItems(j), ToolStripDropDownItem), iRightView)


                                   Itm1 = CType(Itm.DropDownItems(j), ToolStripDropDownItem)
                                   If Itm1.HasDropDownItems Then
                                        For k As Integer = 0 To Itm1.DropDownItems.Count - 1
                                             If Itm1.DropDownItems(k).Text = "" Then Continue For
                                             If iUserType = 0 Then

                                                  iRightView = True

                                             Else

                                                  DvUserRight.RowFilter = " FormKey = " & CType(Itm1.DropDownItems(k), ToolStripDropDownItem).Tag
                                                  ' Reset for each third-level item, so a grant found
                                                  ' for one item never carries over to the next.
                                                  iRightView = False
                                                  If DvUserRight.Count > 0 Then iRightView = CType(DvUserRight(0)("RightView"), Boolean)

                                             End If

                                             Enable_True(CType(Itm1.DropDownItems(k), ToolStripDropDownItem), iRightView)
                                        Next


                                   End If
                                   Itm1 = Nothing

                              Next
                         End If
                         Itm = Nothing
                    Next
               End With
          Catch ex As Exception
               MsgBox(ex.Message)
          End Try
     End Sub

     ''' <summary>
     ''' Exit, Log In, Log Out, About and keys 107 and 108 stay enabled, so the user can still log
     ''' in or quit after logout. A "&amp;Log Out" caption becomes "&amp;Log In", which the click
     ''' router then treats as a login. Any exception is ignored, and the item is left as it was.
     ''' </summary>
     Private Sub Enable_False(ByVal Itm As ToolStripDropDownItem)
          Try
               If Itm.Text = "&Exit" Or Itm.Text = "&Log In" Or Itm.Text = "&Log Out" Or Itm.Text = "&About" Or Val(Itm.Tag) = 107 Or Val(Itm.Tag) = 108 Then
                    If Itm.Text = "&Log Out" Then Itm.Text = "&Log In"
               Else
                    Itm.Enabled = False
               End If
          Catch ex As Exception

          End Try
     End Sub

     ''' <summary>
     ''' Mirror of Enable_False: the protected items stay usable and "&amp;Log In" becomes "&amp;Log
     ''' Out". Every other item is both shown and enabled, or both hidden and disabled, by
     ''' iRightView.
     ''' </summary>
     Private Sub Enable_True(ByVal Itm As ToolStripDropDownItem, ByVal iRightView As Boolean)
          Try

               If Itm.Text = "&Exit" Or Itm.Text = "&Log In" Or Itm.Text = "&Log Out" Or Itm.Text = "&About" Or Val(Itm.Tag) = 107 Or Val(Itm.Tag) = 108 Then
                    If Itm.Text = "&Log In" Then Itm.Text = "&Log Out"
               Else
                    If iRightView = True Then
                         ' Shown again after a login of a user without this right had hidden it.
                         Itm.Enabled = True
                         Itm.Visible = True
                    Else
                         Itm.Visible = False
                         Itm.Enabled = False
                    End If
               End If

          Catch ex As Exception

          End Try
     End Sub

     ''' <summary>
     ''' Rebuilds the toolbar from every row of the Tool table, in the order the rows come back.
     ''' ToolNm becomes the button name, which is the command sent on click, and ToolText becomes
     ''' the caption.
     ''' </summary>
     Sub CreateToolBar(ByVal TL As ToolStrip)
          Try
               Dim i As Integer
               Dim Tl1() As ToolStripButton

               ReDim Tl1(0)

               TL.Items.Clear()

               Ds = New DataSet
               Ds = clsConnection.FillDataTable(" select * from Tool ", "Tool", Ds, 3, True)

               For i = 0 To Ds.Tables("Tool").Rows.Count - 1

                    ReDim Preserve Tl1(i)
                    Tl1(i) = New ToolStripButton
                    Tl1(i).Name = Ds.Tables("Tool").Rows(i)("ToolNm")
                    Tl1(i).Text = Ds.Tables("Tool").Rows(i)("ToolText")

                    ' Appending "" turns a DBNull ToolIMG into an empty string, so rows without an
                    ' image skip the file check. ToolIMG is used as a path exactly as stored, not
                    ' joined to StartupPath.
                    If Val(Len(Ds.Tables("Tool").Rows(i)("ToolIMG") & "")) > 0 Then

                         If File.Exists(Ds.Tables("Tool").Rows(i)("ToolIMG")) Then
                              Tl1(i).Image = Image.FromFile(Ds.Tables("Tool").Rows(i)("ToolIMG"))
                         End If

                    End If
                    ' All buttons share one handler, which tells them apart only by Name.
                    AddHandler Tl1(i).Click, AddressOf WindowToolItemClicked_Click

               Next

               TL.Items.AddRange(Tl1)
               Ds = Nothing

          Catch ex As Exception
               ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
          End Try
     End Sub

     Friend Sub WindowToolItemClicked_Click(ByVal sender As Object, ByVal e As System.EventArgs)
          Try
               ' The button's name (TLAdd, TLSave ...) is the command ToolClickHandel runs on the
               ' active form.
               ToolClickHandel(CType(sender, ToolStripItem).Name)
          Catch ex As Exception
               ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod().Name, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
          End Try
     End Sub

End Class

End Namespace
