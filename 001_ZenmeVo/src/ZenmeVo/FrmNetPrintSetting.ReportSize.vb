' Resizes the report panel and its rulers to the width and height typed into the text boxes,
' logging any failure instead of throwing it.
Namespace ZenmeVo
Partial Public Class FrmNetPrintSetting
    Inherits System.Windows.Forms.Form

    Private WithEvents hrulerControl As Lyquidity.UtilityLibrary.Controls.RulerControl
    Private WithEvents vrulerControl As Lyquidity.UtilityLibrary.Controls.RulerControl

    Private Sub Set_Report_Size()
        Try
            ' Val reads only the leading number, so "210mm" gives 210 and empty text gives 0; CInt
            ' then rounds fractions.
            pnl_Report.Width = CInt(Val(txtWidth.Text))
            pnl_Report.Height = CInt(Val(txtHeight.Text))
            hrulerControl.Width = CInt(Val(txtWidth.Text))
            vrulerControl.Height = CInt(Val(txtHeight.Text))
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name, ex.Message, ex.Source, UsrRegister.BtMsgType.BtError, True)
        End Try
    End Sub

End Class
End Namespace
