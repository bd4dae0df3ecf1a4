''' <summary>
''' Tests coin handling on the LPT device, whose status the helpers write to the file port889. The
''' tests cover start-up from the INI, per-slot counting and display, and credits shown as written.
''' They also cover the counter reset and the module_cc.unload marker that ends the program. Host
''' *.temp files should appear only while gActivationOK is True. SetPort(127) before Start puts the
''' port at the idle status, so no coin is read at start-up.
''' </summary>
Public Class CoinHandlingTests
    Inherits ListenerTest

    <Fact>
    Public Sub StartUpConnectsTheDeviceFromTheSettings()
        ' The key is saved before Start so that the listener meets it while starting.
        SaveResponseKey("20991231" & Convert.ToBase64String(New Byte(127) {}))
        ' Type LPT with eight slots; the last value "0.50" checks that a value with a decimal
        ' point is kept as written in txtValue8.
        Dim Listener As frmMain = Start("LPT", "", "EUR", "1", "005", "2", "010", "3", "020", "4", "050", "5", "100", "6", "200", "7", "500", "8", "0.50")
        Assert.Equal(1, Listener.ComboBoxCoinCheckerType.SelectedIndex)
        Assert.Equal("LPT", Listener.LType.Text)
        Assert.True(Listener.TimerCheckLPT.Enabled)
        Assert.Equal("8", Listener.txtPortID8.Text)
        Assert.Equal("0.50", Listener.txtValue8.Text)
        Assert.True(Listener.TimerCheckStreamFile.Enabled)
        ' A stored key whose signature does not verify leaves the listener unlicensed.
        Assert.Equal("PlugIn expiration date: Expired!", Listener.lbl_State.Text)
        Assert.False(gActivationOK)
        Assert.False(Listener.tmrExpiration.Enabled)
    End Sub

    <Fact>
    Public Sub CoinsCountPerSlotAndReachTheHostOnlyWhileActivated()
        SetPort(127)
        ' Slots 1 and 2 take PortIDs 88 and 90, with values written as "050" and "0.50". Both
        ' should show as 0,50 EUR.
        Dim Listener As frmMain = Start("LPT", "", "EUR", "88", "050", "90", "0.50")

        InsertCoin(88)
        Assert.Equal("1", Listener.txtCounter1.Text)
        Assert.Equal("88", Listener.LPortID.Text)
        Assert.Equal("0,50", Listener.LValue.Text)
        Assert.Equal("EUR", Listener.LCurrency.Text)
        Assert.Contains("LPT: Channel 88, Value 0,50 EUR", Listener.ListBoxLog.Items.Cast(Of String))
        ' gActivationOK is still False from the constructor, so the coin is counted and logged but
        ' no host file is written.
        Assert.Empty(HostFiles())

        gActivationOK = True
        InsertCoin(90)
        Assert.Equal("1", Listener.txtCounter2.Text)
        ' One *.temp file should follow the coin on 90, with the text "1|0,50".
        Assert.Equal({"1|0,50"}, HostFiles())

        ' Code 77 is on no slot: it should be logged, no counter should change, and the host
        ' should still have only the file from 90.
        InsertCoin(77)
        Assert.Contains("LPT: unknown channel 77", Listener.ListBoxLog.Items.Cast(Of String))
        Assert.Equal({"1", "1", ""}, {Listener.txtCounter1.Text, Listener.txtCounter2.Text, Listener.txtCounter3.Text})
        Assert.Single(HostFiles())
    End Sub

    <Fact>
    Public Sub CreditsKeepTheirValue()
        SetPort(127)
        Dim Listener As frmMain = Start("LPT", "", "credits", "88", "050")
        ' With the currency "credits" the value stays "050" and is not shown as 0,50.
        InsertCoin(88)
        Assert.Equal("050", Listener.LValue.Text)
    End Sub

    <Fact>
    Public Sub ResetClearsTheCountersAndTellsTheHost()
        Dim Listener As frmMain = Start("", "", "EUR")
        ' The counter is set directly. Reset should zero it, write "0|Reset" for the host and add
        ' nothing to the log.
        Listener.txtCounter1.Text = "5"
        Listener.btnResetCounter.PerformClick()
        Assert.Equal("0", Listener.txtCounter1.Text)
        Assert.Empty(Listener.ListBoxLog.Items)
        Assert.Equal({"0|Reset"}, HostFiles())
    End Sub

    <Fact>
    Public Sub UnloadMarkerEndsTheProgram()
        Dim Listener As frmMain = Start("", "", "EUR")
        ' A leftover host file that should be gone, with the marker, once the program ends.
        File.WriteAllText(gAppPath & "stale.temp", "1|1,00")
        File.WriteAllText(gAppPath & "module_cc.unload", "")
        Assert.True(WaitFor(Function() Listener.IsDisposed))
        Assert.False(File.Exists(gAppPath & "module_cc.unload"))
        Assert.Empty(HostFiles())
    End Sub

End Class
