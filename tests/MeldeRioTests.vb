''' <summary>
''' MeldeRio signs "Weighing Management.exe" with ZenmeVo.pfx, both beside the running program
''' (Application.StartupPath), through Cryptui's CryptUIWizDigitalSign (stand-in in stubs/native).
''' The test certificate is made at run time with openssl and removed afterwards.
''' </summary>
<TestFixture>
Public Class MeldeRioTests
    Private sDir As String
    Private sTmp As String
    Private sPfx As String
    Private sExe As String
    Private iMsgBoxes As Integer

    <SetUp>
    Public Sub Make_Test_Certificate()
        sDir = Windows.Forms.Application.StartupPath
        sPfx = Path.Combine(sDir, "ZenmeVo.pfx")
        sExe = Path.Combine(sDir, "Weighing Management.exe")
        sTmp = Path.Combine(Path.GetTempPath(), "melderio_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sTmp)
        Dim sKey As String = Path.Combine(sTmp, "test.key"), sCrt As String = Path.Combine(sTmp, "test.crt")
        OpenSsl("req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=ZenmeVo-Test -keyout """ & sKey & """ -out """ & sCrt & """")
        ' 3DES and a SHA-1 MAC: the PKCS#12 forms Mono's X509Certificate2 reads.
        OpenSsl("pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -inkey """ & sKey & """ -in """ & sCrt &
                """ -out """ & sPfx & """ -passout pass:PFX_PASSWORD_PLACEHOLDER")
        File.WriteAllBytes(sExe, Text.Encoding.ASCII.GetBytes("MZ test program"))
        iMsgBoxes = 0
    End Sub

    <TearDown>
    Public Sub Remove_Test_Files()
        File.Delete(sPfx)
        File.Delete(sExe)
        Directory.Delete(sTmp, True)
    End Sub

    <Test>
    Public Sub Signs_The_Program_Beside_It()
        Assert.That(Sign(), [Is].True)
        Assert.That(iMsgBoxes, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Missing_Program_Shows_The_Signing_Error()
        File.Delete(sExe)
        Assert.That(Sign(), [Is].False)
        Assert.That(iMsgBoxes, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Missing_Certificate_Shows_The_Error()
        File.Delete(sPfx)
        Assert.That(Sign(), [Is].False)
        Assert.That(iMsgBoxes, [Is].EqualTo(1))
    End Sub

    ''' <summary>
    ''' Runs the signing; a timer on this thread ticks inside MsgBox's modal loop, counts the
    ''' message box (Mono's MessageBox form) and closes it.
    ''' </summary>
    Private Function Sign() As Boolean
        Using tmr As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(x) x.GetType().DeclaringType Is GetType(Windows.Forms.MessageBox)).ToList()
                                         iMsgBoxes += 1
                                         f.Close()
                                     Next
                                 End Sub
            tmr.Start()
            Return New MeldeRio.clsAssign_Certificate().Assigning_Certificate()
        End Using
    End Function

    Private Shared Sub OpenSsl(ByVal sArgs As String)
        Dim psi As New Diagnostics.ProcessStartInfo("openssl", sArgs) With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(psi)
            Dim sErr As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.That(p.ExitCode, [Is].EqualTo(0), sErr)
        End Using
    End Sub
End Class
