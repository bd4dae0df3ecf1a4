''' <summary>
''' Tests the ccTalk device through frmMain. Connect writes the INI with serial port 3, selects
''' ccTalk and presses Connect. The acceptor is then fed by appending lines to the file gAppPath
''' &amp; "COM3". The tests expect a coin line to count on the slot with PortID 3, an error line to
''' be logged without counting, and repeated Connects to keep every coin. A missing COM3 file should
''' keep TimerReconnect running until the file appears.
''' </summary>
Public Class CcTalkTests
    Inherits ListenerTest

    Private Function Connect() As frmMain
        ' Serial "3" selects port 3, and slot 1 maps PortID "3" to the value "100", which the form
        ' shows as 1,00.
        Dim Listener As frmMain = Start("", "3", "EUR", "3", "100")
        ' Index 2 is ccTalk; the LPT tests use 1, and 0 is the placeholder.
        Listener.ComboBoxCoinCheckerType.SelectedIndex = 2
        Listener.btnConnect.PerformClick()
        Return Listener
    End Function

    <Fact>
    Public Sub CoinAndErrorFromTheAcceptorReachTheForm()
        ' COM3 must exist before Connect, or the form falls back to TimerReconnect as in the last
        ' test.
        File.WriteAllText(gAppPath & "COM3", "")
        Dim Listener As frmMain = Connect()
        Assert.Equal("ccTalk", Listener.LType.Text)
        Assert.Equal("3", Listener.txtPortID1.Text)

        File.AppendAllText(gAppPath & "COM3", "3 1" & vbLf)
        Assert.True(WaitFor(Function() Listener.txtCounter1.Text = "1"))
        Assert.Equal("1,00", Listener.LValue.Text)

        ' A first field of 0 should be reported as a general ccTalk error, with the second field
        ' as its code.
        File.AppendAllText(gAppPath & "COM3", "0 5" & vbLf)
        Assert.True(WaitFor(Function() Listener.ListBoxLog.Items.Contains("Error: ccTalk-General; Code: 5")))
        Assert.EndsWith(" - Error: 5", File.ReadAllText(gAppPath & "module_cc_Error.log").Trim())
        ' The error line leaves the coin count unchanged.
        Assert.Equal("1", Listener.txtCounter1.Text)
    End Sub

    <Fact>
    Public Sub ConnectingAgainKeepsThePortAndEveryCoin()
        Dim Listener As frmMain = Connect()
        ' The first Connect found no COM3. Once the file exists, the next two presses should end
        ' the reconnect timer and then leave ccTalk polling running.
        File.WriteAllText(gAppPath & "COM3", "")
        Listener.btnConnect.PerformClick()
        Assert.False(Listener.TimerReconnect.Enabled)
        Listener.btnConnect.PerformClick()
        Assert.True(Listener.TimerCheckccTalk.Enabled)

        ' Two lines in one append must count as two coins.
        File.AppendAllText(gAppPath & "COM3", "3 1" & vbLf & "3 1" & vbLf)
        Assert.True(WaitFor(Function() Listener.txtCounter1.Text = "2"))
    End Sub

    <Fact>
    Public Sub ConnectRetriesUntilThePortCanBeOpened()
        Dim Listener As frmMain = Connect()
        Assert.True(Listener.TimerReconnect.Enabled)
        Assert.False(Listener.TimerCheckccTalk.Enabled)

        ' A shorter retry interval keeps the retry inside WaitFor's five seconds.
        Listener.TimerReconnect.Interval = 100
        File.WriteAllText(gAppPath & "COM3", "")
        Assert.True(WaitFor(Function() Not Listener.TimerReconnect.Enabled))
        Assert.Equal("ccTalk", Listener.LType.Text)
        Assert.True(Listener.TimerCheckccTalk.Enabled)
    End Sub

End Class
