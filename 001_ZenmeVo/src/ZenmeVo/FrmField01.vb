Imports System.Reflection

Namespace ZenmeVo
''' <summary>
''' Master of tblField01 (key 209); FrmField02 (210) and FrmField03 (211) are the same screen on
''' tblField02 and tblField03, whose layout is the same (ModDataBase): FieldNN_Code is the key,
''' FieldNN_Name the name the weighment entry offers, Code_No and Remarks.
''' </summary>
Public Class FrmField01
    ''' <summary>
    ''' This one key is passed to FormKey, CloseForm, getFunctionKey, CreateClsMainObject1 and
    ''' ToolClickHandel, so they must all see the same value.
    ''' </summary>
    Private iFormKey As Short
    Private sField As String
    Private WithEvents MainTool As New clsMain

    Public Sub New()
        Me.New(209, "Field01")
    End Sub

    Protected Sub New(ByVal iKey As Short, ByVal sFieldNo As String)
        InitializeComponent()
        iFormKey = iKey
        sField = sFieldNo
        ' FormShow finds an open form by its Name: each of the three screens keeps its own.
        Me.Name = "Frm" & sFieldNo
    End Sub

    Private Sub FrmField01_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FormKey = iFormKey
        ' The user's rights on this form are what the toolbar commands check.
        clsMn.GetUserRight(iFormKey)
    End Sub

    Private Sub FrmField01_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseForm(iFormKey)
    End Sub

    Private Sub FrmField01_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12) Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, iFormKey)
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub FrmField01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim sTbl As String = "tbl" & sField
            With MainTool
                .Add(sTbl, sField & "_Name", SqlDbType.VarChar, txtField_Name, True, True, True, True, 0, "", "", "", "", True)
                .Add(sTbl, "Code_No", SqlDbType.VarChar, txtCode_No, False, True, True, False, 0, "", "", "", "", True)
                .Add(sTbl, "Remarks", SqlDbType.VarChar, txtRemarks, False, True, True, False, 0, "", "", "", "", True)
                .MainTblNm = sTbl
                .PkNm = sField & "_Code"
                .FormConectionType = 3
                .SearchQry = " Select * From " & sTbl
                .ToolBar = TL
            End With
            CreateClsMainObject1(iFormKey, MainTool)

            ' The caption the field setting (FrmFiledSetting) gives this field names the label,
            ' the heading and the window, as the menu entry does.
            Dim sTxt As String = GetCode2Name(" Select Field_Text From tblField_Setting Where Field_Name ='" & sField & "_Name'", 3, sField)
            lblField_Name.Text = sTxt & " :"
            lblHeading.Text = sTxt
            Me.Text = sTxt & "(" & sField & ")"
            MainTool_Begin_Add()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add, MainTool.End_ADD
        txtCode_No.Select()
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ToolClickHandel(e.ClickedItem.Name, iFormKey)
    End Sub
End Class

''' <summary>Master of tblField02 (key 210): the Field01 screen on its own table.</summary>
Public Class FrmField02
    Inherits FrmField01
    Public Sub New()
        MyBase.New(210, "Field02")
    End Sub
End Class

''' <summary>Master of tblField03 (key 211): the Field01 screen on its own table.</summary>
Public Class FrmField03
    Inherits FrmField01
    Public Sub New()
        MyBase.New(211, "Field03")
    End Sub
End Class
End Namespace
