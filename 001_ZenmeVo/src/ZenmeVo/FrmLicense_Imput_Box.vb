Namespace ZenmeVo
Public Class FrmLicense_Imput_Box

    Public sMac_ID As String
    Public sCPU_ID As String
    Public sMother_ID As String
    Public sHDD_No As String
    Public sSerial_No As String
    Public sLicense_Key As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        ' Disposes as well, so callers must not use this form or its controls afterwards.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The caller sets the IDs of this PC (and any key already held) before showing the box; the
    ''' IDs are shown read-only for the vendor.
    ''' </summary>
    Private Sub FrmLicense_Imput_Box_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtMac_Add.Text = sMac_ID
        txtCPU_Id.Text = sCPU_ID
        txtMotherbord_Id.Text = sMother_ID
        txtHDD_No.Text = sHDD_No
        txtSerial_Key.Text = sSerial_No
        txtLicense_Key.Text = sLicense_Key
    End Sub

    ''' <summary>
    ''' The program's way of asking for the main licence key (ModLicense.Ask_License_Key): this PC's
    ''' IDs as the program reads them (Main_Usr_Sett; under Mono, without WMI, the MAC address only)
    ''' and the serial no. the key is made for. Gives the key typed, "" when closed without one.
    ''' </summary>
    Public Shared Function Ask_License_Key() As String
        Using frm As New FrmLicense_Imput_Box With {.sSerial_No = Get_License_Serial_No(), .sMac_ID = PC_Mac_ID, .sCPU_ID = PC_ProcessorId, .sMother_ID = PC_MotherboardSerialNumber, .sHDD_No = New Register().GetHDDPhysicalID()}
            frm.ShowDialog()
            Return frm.sLicense_Key & ""
        End Using
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The caller reads the key typed here and checks it; the box itself accepts nothing.
        sLicense_Key = txtLicense_Key.Text.Trim
        Me.Close()
    End Sub
End Class
End Namespace
