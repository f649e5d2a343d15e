#Region " Non - Executable File Header "

'    Project            : Weighing Management 
'    Conceptualized on  : Wed, May 12, 2010 - 4:03:02 PM
'    Classification     : To capture the data.

#End Region

#Region " Imports Statements "

Imports System.Drawing.Printing
Imports System.IO

#End Region

Namespace SampleApp
Partial Public Class FrmSlipEntry
    Inherits System.Windows.Forms.Form

#Region " Form Level Variable Declaration "

#End Region


#Region " Form KeyDown Event "

    ''' <summary>
    ''' Handles closing and keyboard shortcuts for the slip entry form. Closing drops the form's
    ''' datasets and print objects, unchecks the port checkbox, calls RunApplicationEnd and then
    ''' ends the whole process with End. KeyDown first passes Escape, the function-key range and
    ''' some Ctrl shortcuts to getFormFunctionKey, then acts itself on Enter, Escape, F12 and F8.
    ''' F12 reloads six lookup combos through Refresh_Combo, keeping each one's selection. Each
    ''' method logs errors through ErrorLogWrite instead of raising them.
    ''' </summary>
    Private Sub FrmSlipEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' This cleanup must come before End, because End halts the process at once and nothing
            ' after it in this handler runs.
            Ds = Nothing
            DsMaster = Nothing
            DwParty = Nothing
            MainTool = Nothing
            chkConnetComport.Checked = False

            Ds_Print = Nothing
            objDos_Print = Nothing

            'Send Information For logOut 

            RunApplicationEnd()


            'End the program completely
            End

        Catch ex As Exception

            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try

    End Sub

    Private Sub FrmSlipEntry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            ' And binds tighter than Or, so this reads as (Divide through F12) or Escape; the
            ' range covers numpad Divide and F1 to F12.
            If e.KeyCode >= Keys.Divide And e.KeyCode <= Keys.F12 Or e.KeyCode = Keys.Escape Then getFormFunctionKey(e)
            If e.Control And (e.KeyCode = Keys.S Or e.KeyCode = Keys.A Or e.KeyCode = Keys.E Or e.KeyCode = Keys.D _
                 Or e.KeyCode = Keys.X Or e.KeyCode = Keys.P Or e.KeyCode = Keys.N Or e.KeyCode = Keys.F Or e.KeyCode = Keys.L) Then getFormFunctionKey(e)

            If e.KeyCode = Keys.Enter Then
                ' Enter moves focus to the next control, as Tab would.
                SendKeys.Send(vbTab)
            ElseIf e.KeyCode = Keys.Escape Then
                ' Escape has already gone to getFormFunctionKey above; choosing Yes closes the
                ' form, which runs FormClosing and so ends the application.
                If MsgBox(" Do You Want To Close Slip Entry.. ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Close()

            ElseIf e.KeyCode = Keys.F12 Then
                Refresh_Combo()
            ElseIf e.KeyCode = Keys.F8 Then
                If bln_Enable_Manual_Tare_Entry Then
                    Dim strTareReply As String = InputBox(" Please Enter Manual Tare Weight .......", "Manual Tare Weight Entry")
                    ' Val keeps only the leading number, so "1250kg" gives 1250 and "abc" gives 0;
                    ' an empty reply or Cancel leaves the tare unchanged.
                    If strTareReply <> "" Then txtTareWt.Text = Val(strTareReply)
                End If
            End If


        Catch ex As Exception

            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)

        End Try

    End Sub

    ''' <summary>
    ''' If any refill throws, the lists after it are left as they were and the error is logged.
    ''' </summary>
    Private Sub Refresh_Combo()
        ' Holds each combo's selected code across its refill; a combo with nothing selected yields
        ' 0.
        Dim pvtValue As Long

        Try

            ' Each combo is saved, refilled from its table for the current company, then restored,
            ' so reloading does not lose the user's choice.
            pvtValue = cmbParty.SelectedValue
            FillCombo(cmbParty, "tbl_Party_Master", "Party_Name", "Party_Code", "", DB.Comp, "")
            cmbParty.SelectedValue = pvtValue

            pvtValue = cmbItem.SelectedValue
            FillCombo(cmbItem, "tbl_Item_Master", "Item_Name", "Item_Code", "", DB.Comp, "")
            cmbItem.SelectedValue = pvtValue

            pvtValue = cmbVehicle.SelectedValue
            FillCombo(cmbVehicle, "tbl_Vehicle_Master", "Vehicle_No", "Vehicle_Code", "", DB.Comp, "")
            cmbVehicle.SelectedValue = pvtValue

            pvtValue = cmbField01.SelectedValue
            FillCombo(cmbField01, "tblField01", "Field01_Name", "Field01_Code", "", DB.Comp, "")
            cmbField01.SelectedValue = pvtValue

            pvtValue = cmbField02.SelectedValue
            FillCombo(cmbField02, "tblField02", "Field02_Name", "Field02_Code", "", DB.Comp, "")
            cmbField02.SelectedValue = pvtValue

            pvtValue = cmbField03.SelectedValue
            FillCombo(cmbField03, "tblField03", "Field03_Name", "Field03_Code", "", DB.Comp, "")
            cmbField03.SelectedValue = pvtValue

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name, ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
#End Region
End Class
End Namespace
