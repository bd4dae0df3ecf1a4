''' <summary>
''' Tests connecting the LPT device from the form. With the idle status 127 on port889 and index 1
''' selected, Connect should load the slots and start polling. Index 0 is the placeholder, which
''' only asks for a device.
''' </summary>
Public Class LptTests
    Inherits ListenerTest

    <Fact>
    Public Sub ConnectedTimerCountsEachNewCoinCode()
        Dim Listener As frmMain = Start("", "", "EUR", "88", "050")
        SetPort(127)
        Listener.ComboBoxCoinCheckerType.SelectedIndex = 1
        Listener.btnConnect.PerformClick()
        Assert.Equal("LPT", Listener.LType.Text)
        Assert.Equal("88", Listener.txtPortID1.Text)

        ' Each status is held 300 ms for the timer to read. The repeated 88 should count once and
        ' the 88 after idle again, giving 2. Code 120 is on no slot.
        For Each Status As Integer In {120, 88, 88, 127, 88}
            SetPort(Status)
            Pump(300)
        Next
        Assert.Equal("2", Listener.txtCounter1.Text)
    End Sub

    <Fact>
    Public Sub ConnectWithThePlaceholderAsksForADevice()
        Dim Listener As frmMain = Start("", "", "EUR", "88", "050")
        Using Boxes As New MessageBoxes()
            Listener.ComboBoxCoinCheckerType.SelectedIndex = 0
            Listener.btnConnect.PerformClick()
            Assert.Equal({"Please select a device first!"}, Boxes.Texts)
        End Using
        Assert.False(Listener.TimerCheckLPT.Enabled)
        Assert.False(Listener.TimerCheckccTalk.Enabled)
        ' The slots stay empty because Connect stopped at the placeholder before loading them.
        Assert.Equal("", Listener.txtPortID1.Text)
    End Sub

End Class
