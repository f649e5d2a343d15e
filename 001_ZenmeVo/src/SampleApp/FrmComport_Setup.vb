Imports System.Reflection

Namespace SampleApp
Public Class FrmComport_Setup

    ''' <summary>
    ''' The same value is passed to FormKey, CloseForm, getFunctionKey, CreateClsMainObject1 and
    ''' ToolClickHandel, so every shared helper called here receives one identifier for this form.
    ''' </summary>
    Dim iFormKey As Object = 206
    ''' <summary>
    ''' WithEvents lets the Begin_Add, End_ADD and End_Save events raised by this object reach the
    ''' handlers below.
    ''' </summary>
    Private WithEvents MainTool As New clsMain
    Dim sQry As String

    ''' <summary>
    ''' Each activation writes this form's key into FormKey, so the shared value follows whichever
    ''' form was activated last.
    ''' </summary>
    Private Sub FrmWeingSetup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        FormKey = iFormKey
    End Sub

    Private Sub FrmWeingSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' CloseForm runs first. Then btnStop_Click resets the label, closes the port and
            ' disables Timer1, so Com1 is no longer polled after the form closes. Exceptions from
            ' either call are caught and ignored, and the close proceeds.
            CloseForm(iFormKey)
            Call btnStop_Click(sender, EventArgs.Empty)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmWeingSetup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' And binds tighter than Or, so this tests for a key from Divide through F12, or Escape.
        ' Either case goes to getFunctionKey with the form key.
        If e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12 Or e.KeyCode = Keys.Escape Then
            getFunctionKey(e, iFormKey)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab, so pressing Enter moves focus to the next control.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub FrmWeingSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' blnLoad stays True while the combo is filled. This makes cmbComport_SelectedIndexChanged
        ' exit early instead of querying and showing a message for selections caused by the fill.
        blnLoad = True
        FillCombo(cmbComport, "tbl_ComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Comp, "")

        With MainTool
            ' Each Add binds a column of tbl_ComPort_Setup to a control with its SQL type. The
            ' remaining arguments are flags and numbers read by clsMain. Only ComPort_Setup_Code,
            ' the key named in PkNm below, gets False in the second through fourth flag positions.
            .Add("tbl_ComPort_Setup", "Port_Name", SqlDbType.VarChar, txtPort_Name, False, True, True, True, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Data_Bit", SqlDbType.Int, cmbData_Bit, False, True, True, False, 2, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Buad_Rate", SqlDbType.Int, CmbBuad_Rate, False, True, True, False, 2, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Char_Len", SqlDbType.Int, txtChar_Len, False, True, True, True, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Char_Start_From", SqlDbType.Int, txtStartFrom, False, True, True, True, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Total_String_Len", SqlDbType.Int, txtTotal_String_Len, False, True, True, True, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "sChar_Format", SqlDbType.VarChar, txtFormar, False, True, True, True, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Weighing_Type", SqlDbType.Int, cmbWeighing_Type, False, True, True, True, 1, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Is_Decimal_Point", SqlDbType.Bit, chkIsDecimal_Point_In_String, False, True, True, False, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Decimal_Point_In_String", SqlDbType.Int, txtDecimal_Point_In_String, False, True, True, False, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "ComPort_Setup_Code", SqlDbType.Int, txtComCode, False, False, False, False, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Comp_Description", SqlDbType.VarChar, txtDescription, False, True, True, False, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Is_Reverse_String", SqlDbType.Bit, chk_Is_Reverse_String, False, True, True, False, 0, "", "", "", "", True)
            .Add("tbl_ComPort_Setup", "Start_Char", SqlDbType.VarChar, txt_String_Starting_Value, False, True, True, False, 0, "", "", "", "", True)
            .MainTblNm = "tbl_ComPort_Setup"
            .PkNm = "ComPort_Setup_Code"
            .FormConectionType = 3
            .SearchQry = " select * from tbl_ComPort_Setup"
            .ToolBar = TL
        End With

        ' MainTool is handed over with the form key only after its columns, table, key, search
        ' query and toolbar are set.
        CreateClsMainObject1(iFormKey, MainTool)
        GetSerialPort_Names()
        ' Called directly, not only through the event, so focus lands on txtPort_Name on first
        ' load.
        Call MainTool_Begin_Add()
        blnLoad = False
    End Sub
    Private Sub MainTool_Begin_Add() Handles MainTool.Begin_Add
        Try
            txtPort_Name.Select()
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated calls from duplicating names. If the machine reports no serial
    ''' ports, the list stays empty.
    ''' </summary>
    Private Sub GetSerialPort_Names()
        ' Get a list of serial port names.
        Me.lstCompPort.Items.Clear()
        Dim s As String
        For Each s In My.Computer.Ports.SerialPortNames
            Me.lstCompPort.Items.Add(s)
        Next
    End Sub

    Private Sub MainTool_End_ADD() Handles MainTool.End_ADD
        ' After an add, the baud rate and data bit combos reset to their first item. The Count
        ' check avoids setting SelectedIndex to 0 on an empty list, which would throw.
        If CmbBuad_Rate.Items.Count > 0 Then CmbBuad_Rate.SelectedIndex = 0
        If cmbData_Bit.Items.Count > 0 Then cmbData_Bit.SelectedIndex = 0
        txtPort_Name.Select()
    End Sub

    Private Sub lstCompPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCompPort.SelectedIndexChanged
        Try
            ' If nothing is selected, SelectedItem is Nothing, and the swallowed exception leaves
            ' the box cleared.
            txtPort_Name.Clear()
            txtPort_Name.Text = lstCompPort.SelectedItem.ToString()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Com1 lives as long as the form: btnStart opens it, Timer1 reads from it and btnStop closes
    ''' it.
    ''' </summary>
    Dim Com1 As New clsComPort
    Dim blnLoad As Boolean
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            Application.DoEvents()
            Dim ds As New DataSet
            ' With LAN_Setting_Enable equal to 1, the row whose Port_Name matches Local_COM_Name
            ' from the INI is used, defaulting to COM1. Otherwise the row flagged Is_Selected by
            ' btnSelect_Com is used. Quotes in the name are doubled before it is embedded in the
            ' SQL.
            If GetSettingValues("LAN_Setting_Enable", 0) = 1 Then
                Dim iComName As String = ""
                With New UsrRegister.clsApplicationSetting
                    iComName = .INIRead("", "WB_2_11", "Local_COM_Name", "COM1")
                End With
                If iComName = "" Then
                    MsgBox("Local COM Not Found, Please Provide Local COM Name in System Setting")
                    Exit Sub
                Else
                    lbl_Note.Text = "Local COM Name is : " & iComName
                    sQry = "Select * From tbl_ComPort_Setup Where Port_Name ='" & iComName.Replace("'", "''") & "' "
                End If
            Else
                sQry = "Select * From tbl_ComPort_Setup Where Is_Selected = " & TrueValue & " "
            End If
            ds = FillDataTable(sQry, "tbl", ds, 3)
            ' When no row matches, the method stops here without opening a port or starting the
            ' timer.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox(" Selected COM Not Found, Please Select COM.")
                Exit Sub
            End If
            Com1.OpenComPort(ds)
            ds = Nothing
            ' The timer starts only after OpenComPort returns. If OpenComPort throws, the catch
            ' logs the error and the timer is left as it was.
            Me.Timer1.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The timer is disabled during the tick, so the DoEvents calls cannot let another tick
            ' re-enter. If an exception occurs before re-enabling, polling stays stopped until
            ' Start is pressed again.
            Timer1.Enabled = False
            Application.DoEvents()
            ' The label is written only when its text differs, which avoids redundant updates on
            ' every tick.
            If lblMainWeigh.Text <> Com1.iNewWeigh Then
                lblMainWeigh.Text = Com1.iNewWeigh
            End If
            Application.DoEvents()
            Timer1.Enabled = True
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Try
            ' Also reached from FormClosing, so the display resets to "0.0" whenever the port is
            ' closed here.
            Me.lblMainWeigh.Text = "0.0"
            Com1.ClosePort()
            Me.Timer1.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSelect_Com_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect_Com.Click
        Try
            ' A SelectedValue of 0 is treated as no choice.
            If cmbComport.SelectedValue = 0 Then
                MsgBox("Please Select Comport. ")
                Exit Sub
            Else
                ' The first statement clears Is_Selected on every row, then the second sets it on
                ' the chosen code. When both succeed, exactly one row is flagged for btnStart to
                ' read when the LAN setting is off.
                sQry = "Update tbl_ComPort_Setup Set Is_Selected = " & FalseValue & "  "
                ExicuteNoneQuery(sQry, 3)
                sQry = "Update tbl_ComPort_Setup Set Is_Selected = " & TrueValue & " Where ComPort_Setup_Code = " & Val(cmbComport.SelectedValue) & " "
                ExicuteNoneQuery(sQry, 3)
                MsgBox(" Select Successfully : - " & cmbComport.Text & " Com Port", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Private Sub TL_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TL.ItemClicked
        ' Toolbar clicks are forwarded by item name together with the form key.
        Call ToolClickHandel(e.ClickedItem.Name, iFormKey)
    End Sub

    Private Sub cmbComport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComport.SelectedIndexChanged
        Try
            Dim dsGetItemInfo As DataSet
            ' Skips while blnLoad is True, that is, while FillCombo repopulates the combo during
            ' load or after a save.
            If blnLoad Then Exit Sub
            If cmbComport.SelectedValue = 0 Then
                MsgBox("Please Select Comport. ")
                Exit Sub
            Else
                dsGetItemInfo = New DataSet
                sQry = "Select *  FRom tbl_ComPort_Setup Where ComPort_Setup_Code = " & Val(cmbComport.SelectedValue) & " "
                dsGetItemInfo = FillDataTable(sQry, "tbl", dsGetItemInfo, 3)
                If dsGetItemInfo.Tables(0).Rows.Count <= 0 Then Exit Sub
                ' For example, a description of "Scale A" with Port_Name COM3 shows "Scale A :-
                ' COM3".
                lblDescription1.Text = cmbComport.Text & " :- " & dsGetItemInfo.Tables(0).Rows(0)("Port_Name").ToString
                dsGetItemInfo = Nothing
            End If
            dsGetItemInfo = Nothing
        Catch ex As Exception
            ErrorLogWrite(MethodBase.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Private Sub MainTool_End_Save() Handles MainTool.End_Save
        ' After a save, the combo is refilled so that new or renamed descriptions appear. blnLoad
        ' suppresses the change handler in the meantime.
        blnLoad = True
        FillCombo(cmbComport, "tbl_ComPort_Setup", "Comp_Description", "ComPort_Setup_Code", "", DB.Comp, "")
        blnLoad = False
    End Sub
End Class
End Namespace
