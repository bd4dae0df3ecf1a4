''' <summary>
''' Checks activation against the registry values and globals of modActivation, which the
''' ListenerTest constructor clears before each test. A blank response must cancel and change
''' nothing. A bad key must clear the stored key, set the 300 ms penalty and stop the listener. The
''' expiry timer must tell the host before the program ends.
''' </summary>
Public Class ActivationTests
    Inherits ListenerTest

    <Fact>
    Public Sub BlankResponseCancelsAndKeepsTheStoredKey()
        SaveResponseKey("stored")
        Using Dialog As New frm_Authorization()
            Dialog.Show()
            Assert.Equal(GetChallengeCode(), Dialog.tbx_Challenge.Text)
            ' Only spaces: the dialog should treat this as no entry, so neither the stored key nor
            ' gSecuritySleep may change.
            Dialog.tbx_Response.Text = "  "
            Dialog.OKButton.PerformClick()
            Assert.Equal(DialogResult.Cancel, Dialog.DialogResult)
        End Using
        Assert.Equal("stored", ReadLicenceValue("ResponseKey"))
        Assert.Equal(0, gSecuritySleep)
    End Sub

    <Fact>
    Public Sub InvalidKeyIsRejected()
        Dim Listener As frmMain = Start("", "", "EUR")
        SaveResponseKey("stored")
        Using Boxes As New MessageBoxes(), Dialog As New frm_Authorization()
            Dialog.Show()
            ' The key starts with a valid yyyyMMdd date, so GetValidDate gets past ConvertDate and
            ' fails at the signature check instead.
            Dialog.tbx_Response.Text = "20991231" & Convert.ToBase64String(New Byte(127) {})
            Dialog.OKButton.PerformClick()
            Assert.Equal({"Response key is invalid!"}, Boxes.Texts)
        End Using
        Assert.Equal("", ReadLicenceValue("ResponseKey"))
        Assert.Equal(300, gSecuritySleep)
        Assert.False(gActivationOK)
        Assert.Equal("Stopped!", Listener.lbl_Stats.Text)
    End Sub

    <Fact>
    Public Sub HasExpiredFollowsTheStoredDate()
        ' KillResponseKey left no stored date, and HasExpired returns True for the empty value.
        Assert.True(HasExpired())
        SetExpirationDate(Format(Today.AddDays(1), "yyyyMMdd"))
        Assert.False(HasExpired())
        ' Today itself counts as expired because the check is Today >= date, so tomorrow was the
        ' last date that passed.
        SetExpirationDate(Format(Today, "yyyyMMdd"))
        Assert.True(HasExpired())
    End Sub

    <Fact>
    Public Sub ExpiryTimerTellsTheHostAndEndsTheProgram()
        Dim Listener As frmMain = Start("", "", "EUR")
        ' A past date makes HasExpired True at the first tick.
        SetExpirationDate("20000101")
        Dim Sent() As String = {}
        Using Boxes As New MessageBoxes()
            ' Reads the host files while the box is still open, before the form is disposed.
            Boxes.OnShown = Sub() Sent = HostFiles()
            ' A short interval lets the tick fall well inside WaitFor's five seconds.
            Listener.tmrExpiration.Interval = 100
            Listener.tmrExpiration.Enabled = True
            Assert.True(WaitFor(Function() Listener.IsDisposed))
            Assert.Single(Boxes.Texts)
        End Using
        Assert.Equal({"0|PIE"}, Sent)
        Assert.Equal("", ReadLicenceValue("ExpirationDate"))
    End Sub

End Class
