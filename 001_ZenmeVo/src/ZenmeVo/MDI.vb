Imports UsrRegister

Namespace ZenmeVo
''' <summary>
''' The program's main window, opened after the login. Child forms open inside it through
''' FormShow; the menu comes from tblMenu (clsMenu.CreateMn), the toolbar from the Tool table
''' (clsMenu.CreateToolBar, whose clicks go to ToolClickHandel), and ModMain, clsMain and the forms
''' read and write the status bar items KeyNm, PkVal, RecordMode, ToolStripProgressBar and MSG.
''' </summary>
Public Class MDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents MN As New MenuStrip
    Friend WithEvents TL As New ToolStrip
    Friend WithEvents StatusBar As New StatusStrip
    Private oSMS_Email_Worker As clsSMS_Email_Background_Worker

    Public Sub New()
        Me.Name = "MDI"
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.WindowState = FormWindowState.Maximized
        Me.Size = New Size(1024, 700)
        MN.Name = "MN"
        TL.Name = "TL"
        StatusBar.Name = "StatusBar"
        TL.ImageScalingSize = New Size(32, 32)
        StatusBar.Items.Add(New ToolStripStatusLabel("Pk Nm :") With {.Name = "KeyNm"})
        StatusBar.Items.Add(New ToolStripStatusLabel("0") With {.Name = "PkVal"})
        StatusBar.Items.Add(New ToolStripStatusLabel("Record Mode") With {.Name = "RecordMode", .BorderSides = ToolStripStatusLabelBorderSides.Left})
        StatusBar.Items.Add(New ToolStripProgressBar With {.Name = "ToolStripProgressBar", .Style = ProgressBarStyle.Marquee, .Visible = False})
        StatusBar.Items.Add(New ToolStripStatusLabel("") With {.Name = "MSG", .Spring = True, .TextAlign = ContentAlignment.MiddleLeft})
        StatusBar.Items.Add(New ToolStripStatusLabel("") With {.Name = "UserName_St", .BorderSides = ToolStripStatusLabelBorderSides.Left})
        StatusBar.Items.Add(New ToolStripStatusLabel("") With {.Name = "DbType", .BorderSides = ToolStripStatusLabelBorderSides.Left})
        ' The last control added docks first, so the menu sits above the toolbar.
        Me.Controls.Add(TL)
        Me.Controls.Add(MN)
        Me.Controls.Add(StatusBar)
        Me.MainMenuStrip = MN
    End Sub

    Private Sub MDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This PC's details and the licence (its type and key asked for while none passes).
            FrmLicense_Type.Check_Start_License()
            Dim objAppSetting As New clsApplicationSetting
            ' The settings were read by the start (ModLoad.Load_Starter: FillDsGlobalMaster, with
            ' CoCode set at the application's Startup); here the keyboard language.
            Get_Language()
            iMDI_ToolStrip = TL
            iMDI_Statusbar = StatusBar
            StartMainFillForm(1)
            clsMn.CreateMn(MN)
            clsMn.CreateToolBar(TL)
            clsMn.Fill_User_Right_Data_Set()
            clsMn.Menu_Enable()
            Set_MDI_Title()
            StatusBar.Items("UserName_St").Text = "User : " & UserName
            Load_MDI_BG_Image(objAppSetting.INIRead("", sSection_Name, "Main_Background_Image_Path", ""))
            objAppSetting = Nothing
            ' This PC sends the queued SMS and e-mails in the background when its setting says so.
            Get_SMS_Email_Setting()
            If blnSend_Email_In_This_PC Then oSMS_Email_Worker = New clsSMS_Email_Background_Worker(AddressOf Show_SMS_Email_Status, 60000UI, False)
            ' The camera settings (and the camera login), as the CCTV setting's Save loads them.
            Get_CCTV_Loading_Setting()
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub MDI_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If MsgBox("Are You Sure To close Application", vbYesNo) = vbNo Then e.Cancel = True
        End If
        ' Application.Exit (a licence refusal): under Mono a dialog that the rest of the calling
        ' handler opens takes the quit message, and the process would stay with no window; the
        ' program ends when it is next idle (that handler done, or a dialog of it waiting).
        If e.CloseReason = CloseReason.ApplicationExitCall Then AddHandler Application.Idle, Sub() End
    End Sub

    Private Sub MDI_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If oSMS_Email_Worker IsNot Nothing Then oSMS_Email_Worker.Stop_Worker()
        ' The login form that started the program is only hidden, so closing the main window has
        ' to end the program itself.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The background sender's messages go to the status bar's MSG item (on the window's thread).
    ''' </summary>
    Private Sub Show_SMS_Email_Status(ByVal sRec_Msg As String, ByVal pIP As String)
        If InvokeRequired Then
            BeginInvoke(New FrmSMS_Email_Setting._cUpdate(AddressOf Show_SMS_Email_Status), sRec_Msg, pIP)
        Else
            StatusBar.Items("MSG").Text = sRec_Msg
        End If
    End Sub

    ''' <summary>
    ''' Shows the picture at sPath as the background of the MDI client area; an empty or missing
    ''' path clears it.
    ''' </summary>
    Public Sub Load_MDI_BG_Image(ByVal sPath As String)
        Try
            If sPath <> "" AndAlso System.IO.File.Exists(sPath) Then
                Me.BackgroundImage = Image.FromFile(sPath)
                Me.BackgroundImageLayout = ImageLayout.Stretch
            Else
                Me.BackgroundImage = Nothing
            End If
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try
    End Sub

    ''' <summary>
    ''' Weight transfer by API (ModExp_File): sends the ticket's row from View_Slip_ALL as JSON to
    ''' the address in the API_URL setting. Nothing is sent while the setting is empty. With
    ''' blnShow_Msg the answer or the error is shown, after sMsg.
    ''' </summary>
    Public Sub Post_API(ByVal iTicket_No As Integer, ByVal blnShow_Msg As Boolean, ByVal sMsg As String)
        Try
            Dim sURL As String = GetSettingValues("API_URL", "")
            If sURL = "" Then Exit Sub
            Dim Ds As New DataSet
            Ds = clsConnection.FillDataTable(" Select * From View_Slip_ALL Where Ticket_No = " & iTicket_No, "tbl", Ds, 3, True)
            If Ds Is Nothing OrElse Ds.Tables("tbl").Rows.Count = 0 Then Exit Sub
            Dim sb As New System.Text.StringBuilder("{")
            For Each col As DataColumn In Ds.Tables("tbl").Columns
                If sb.Length > 1 Then sb.Append(",")
                Dim v As String = Ds.Tables("tbl").Rows(0)(col).ToString.Replace("\", "\\").Replace("""", "\""")
                sb.Append("""" & col.ColumnName & """:""" & v & """")
            Next
            sb.Append("}")
            Using wc As New System.Net.WebClient
                wc.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json"
                Dim sAnswer As String = wc.UploadString(sURL, "POST", sb.ToString)
                If blnShow_Msg Then MsgBox(sMsg & sAnswer)
            End Using
        Catch ex As Exception
            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, blnShow_Msg)
        End Try
    End Sub

End Class
End Namespace
