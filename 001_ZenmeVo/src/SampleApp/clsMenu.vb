' Builds a WinForms menu bar and toolbar from database rows. CreateMn reads tblMenu into two
' tables: root rows, whose MnsubOf is 'None', and all other rows. It then nests the other rows
' under their parents by matching MnSubOf to the parent's MnText, down to three levels. Childless
' items are wired to WindowMenuItemClicked_Click, which acts on the clicked item's display text.
' CreateToolBar turns Tool rows into buttons the same way, and both builders report exceptions
' through ErrorLogWrite.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO

Namespace SampleApp
''' <summary>
''' Inheriting clsUser gives each menu object Fill_User_Right_Data_Set and pDsUserRight.
''' </summary>
Public Class clsMenu
    Inherits clsUser
    ''' <summary>
    ''' CreateMn and CreateToolBar share this field: each replaces it with a new DataSet and sets it
    ''' to Nothing when it finishes.
    ''' </summary>
    Dim Ds As DataSet
    Dim Dw As DataView
    Dim sQry As String

    Public Sub CreateMn(ByVal Mn As MenuStrip)
        Try
            Mn.Items.Clear()
            Dim sPath As String = String.Empty
            Ds = New DataSet
            ' Both queries skip rows whose MnShowFormInUserRight is 0. Level2 holds every non-root
            ' row, whether second or third level, so siblings at both levels are ordered by
            ' MnSubMenuNo.
            Ds = FillDataTable(" select * from tblMenu where MnsubOf = 'None' And MnShowFormInUserRight <> 0 Order By MnMainMenuNo ", "Level1", Ds, 2)
            Ds = FillDataTable(" select * from tblMenu where MnsubOf <> 'None' And MnShowFormInUserRight <> 0 Order By MnSubMenuNo ", "Level2", Ds, 2)
            ' There are two separate views over the same Level2 table. Changing dvLvl3.RowFilter
            ' inside the inner loop therefore leaves dvLvl2 and its index j unchanged while it is
            ' still being walked.
            Dim dvLvl2 As New DataView(Ds.Tables("Level2"))
            Dim dvLvl3 As New DataView(Ds.Tables("Level2"))
            Dim i As Integer, j As Integer, k As Integer, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer

            ' Tables(0) is Level1, the first table filled. With no root rows the method returns
            ' early, leaving the menu strip empty after the Clear above.
            If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
            ' The counters m1 to m3 keep growing across all parents, so each array slot holds
            ' exactly one created item. Only msub is added to the strip; the deeper items reach it
            ' through DropDownItems.
            Dim msub(0) As ToolStripMenuItem, subsub(0) As ToolStripMenuItem, subsubsub(0) As ToolStripMenuItem, menuseparator(0) As ToolStripSeparator
            m1 = 0 : m2 = 0
            m3 = 0 : m4 = 0
            For i = 0 To Ds.Tables(0).Rows.Count - 1
                ReDim Preserve msub(m1)
                msub(m1) = New ToolStripMenuItem
                msub(m1).Name = Ds.Tables(0).Rows(i).Item("MnCode")
                msub(m1).Text = Ds.Tables(0).Rows(i).Item("MnName")
                msub(m1).Tag = Ds.Tables(0).Rows(i).Item("MnKey")
                ' Children are matched on the parent's trimmed MnText, not its MnCode. For
                ' example, a root whose MnText is "File " produces the filter MnSubOf = 'File'.
                dvLvl2.RowFilter = " MnSubOf = '" & Ds.Tables(0).Rows(i).Item("MnText").ToString.Trim & "' "
                If dvLvl2.Count > 0 Then
                    For j = 0 To dvLvl2.Count - 1
                        ReDim Preserve subsub(m2)
                        subsub(m2) = New ToolStripMenuItem
                        subsub(m2).Name = dvLvl2.Item(j).Item("MnCode")
                        subsub(m2).Text = dvLvl2.Item(j).Item("MnName")
                        subsub(m2).Tag = dvLvl2.Item(j).Item("MnKey")
                        sPath = ""
                        sPath = Application.StartupPath & "\Form Icon\" & dvLvl2.Item(j).Item("MnImg")
                        If Val(Len(sPath)) > 0 Then
                            ' The icon is looked up under the "Form Icon" folder beside the
                            ' executable. If the file is missing, the item simply has no image.
                            If File.Exists(sPath) = True Then subsub(m2).Image = Image.FromFile(sPath)
                        End If
                        msub(m1).DropDownItems.AddRange(New ToolStripItem() {subsub(m2)})

                        ' Third-level rows come from the same Level2 table, matched on the
                        ' second-level item's MnText. Rows nested any deeper are never placed on
                        ' the menu.
                        dvLvl3.RowFilter = " MnSubOf = '" & dvLvl2.Item(j).Item("MnText").ToString.Trim & "' "
                        If dvLvl3.Count > 0 Then
                            For k = 0 To dvLvl3.Count - 1
                                ReDim Preserve subsubsub(m3)
                                subsubsub(m3) = New ToolStripMenuItem
                                subsubsub(m3).Name = dvLvl3.Item(k).Item("MnCode")
                                subsubsub(m3).Text = dvLvl3.Item(k).Item("MnName")
                                subsubsub(m3).Tag = dvLvl3.Item(k).Item("MnKey")
                                sPath = ""
                                sPath = Application.StartupPath & "\Form Icon\" & dvLvl3.Item(k).Item("MnImg")
                                If Val(Len(sPath)) > 0 Then
                                    If File.Exists(sPath) = True Then subsubsub(m3).Image = Image.FromFile(sPath)
                                End If
                                ' Third-level items always get the click handler, and top-level
                                ' items never do.
                                AddHandler subsubsub(m3).Click, AddressOf WindowMenuItemClicked_Click

                                subsub(m2).DropDownItems.AddRange(New ToolStripItem() {subsubsub(m3)})
                                ' A true MnSep adds a separator right after this item in its
                                ' parent's drop-down.
                                If dvLvl3.Item(k).Item("MnSep") = True Then
                                    ReDim menuseparator(m4)
                                    menuseparator(m4) = New ToolStripSeparator
                                    subsub(m2).DropDownItems.AddRange(New ToolStripItem() {menuseparator(m4)})
                                    m4 = m4 + 1
                                End If
                                m3 = m3 + 1
                            Next
                        Else
                            ' A second-level item gets the click handler only when it has no
                            ' children of its own.
                            AddHandler subsub(m2).Click, AddressOf WindowMenuItemClicked_Click

                        End If
                        If dvLvl2.Item(j).Item("MnSep") = True Then
                            ReDim menuseparator(m4)
                            menuseparator(m4) = New ToolStripSeparator
                            msub(m1).DropDownItems.AddRange(New ToolStripItem() {menuseparator(m4)})
                            m4 = m4 + 1
                        End If
                        m2 = m2 + 1
                    Next
                End If
                m1 = m1 + 1
            Next
            ' This runs only after every loop finishes. An exception earlier in the method
            ' therefore leaves Mn with no items.
            Mn.Items.AddRange(msub)
            Ds = Nothing : dvLvl2 = Nothing : dvLvl3 = Nothing
        Catch Ex As Exception
            ' The current method and type names are looked up by reflection, so the log entry
            ' names CreateMn and clsMenu.
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), Ex.Message, Ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' The handler branches on ToString, which for a ToolStripMenuItem is its Text, so the captions
    ''' must include the ampersand exactly as stored in MnName.
    ''' </summary>
    Public Sub WindowMenuItemClicked_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim clickedMenuItem As ToolStripMenuItem = sender
            If clickedMenuItem.ToString = "&Exit" Then
                ' The method returns after the prompt whatever the answer, and the application
                ' closes only on Yes.
                If MsgBox("Are You Sure To close Application", vbYesNo) = vbYes Then Application.Exit()
                Exit Sub

            ElseIf clickedMenuItem.ToString = "&Log Out" Then

            ElseIf clickedMenuItem.ToString = "&Operation Manual Help" Then
                ModFunction.Show_Help()

            Else
                Dim NewChildForm As ToolStripMenuItem = clickedMenuItem
                NewChildForm = Nothing
            End If
        Catch Ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), Ex.Message, Ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Exit, Log In, Log Out and About stay usable, and Log Out is relabelled Log In. Every other
    ''' item is disabled.
    ''' </summary>
    Private Sub Enable_False(ByVal Itm As ToolStripDropDownItem)
        Try
            If Itm.Text = "&Exit" Or Itm.Text = "&Log In" Or Itm.Text = "&Log Out" Or Itm.Text = "&About" Then
                If Itm.Text = "&Log Out" Then Itm.Text = "&Log In"
            Else
                Itm.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This reverses Enable_False. Log In becomes Log Out, and any other item is either enabled or,
    ''' when iRightView is False, hidden and disabled.
    ''' </summary>
    Private Sub Enable_True(ByVal Itm As ToolStripDropDownItem, ByVal iRightView As Boolean)
        Try
            If Itm.Text = "&Exit" Or Itm.Text = "&Log In" Or Itm.Text = "&Log Out" Or Itm.Text = "&About" Then
                If Itm.Text = "&Log In" Then Itm.Text = "&Log Out"
            Else
                If iRightView = True Then
                    Itm.Enabled = True
                Else
                    Itm.Visible = False
                    Itm.Enabled = False
                End If
            End If
            ' This check runs after the branch above, so for iUserType 1 these four items end up
            ' hidden even if iRightView just enabled them.
            If (iUserType = 1) And (Itm.Text = "&Company Master" Or Itm.Text = "&Year Master" Or Itm.Text = "&User Master" Or Itm.Text = "&Server Setting") Then
                Itm.Visible = False : Itm.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CreateToolBar(ByVal TL As ToolStrip)
        Try
            Dim Tckbtn(0) As ToolStripButton
            TL.Items.Clear()
            Ds = New DataSet
            ' Unlike the menu icons, ToolIMG is used as a complete path, not joined to the "Form
            ' Icon" folder.
            Ds = FillDataTable(" select * from Tool ", "Tool", Ds, 3)
            Dim i As Integer
            For i = 0 To (Ds.Tables("Tool").Rows.Count - 1)
                ReDim Preserve Tckbtn(i)
                Tckbtn(i) = New ToolStripButton
                Tckbtn(i).Name = Ds.Tables("Tool").Rows(i).Item("ToolNm")
                Tckbtn(i).Text = Ds.Tables("Tool").Rows(i).Item("ToolText")
                ' Appending "" turns a null ToolIMG into an empty string, so the length is 0 and
                ' no image is loaded.
                If Val(Len(Ds.Tables("Tool").Rows(i).Item("ToolIMG") & "")) > 0 Then
                    If File.Exists(Ds.Tables("Tool").Rows(i).Item("ToolIMG")) = True Then
                        Tckbtn(i).Image = Image.FromFile(Ds.Tables("Tool").Rows(i).Item("ToolIMG"))
                    End If
                End If
                ' Every toolbar button shares this one handler.
                AddHandler Tckbtn(i).Click, AddressOf WindowToolItemClicked_Click
            Next
            TL.Items.AddRange(Tckbtn)
            Ds = Nothing
        Catch Ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString(), Ex.Message, Ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Friend Sub WindowToolItemClicked_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
