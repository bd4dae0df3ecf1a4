' Runs as a plug-in listener that counts coins from either a parallel-port coin checker or a
' ccTalk acceptor and reports each coin's value to a host program through small message files. At
' load it reads slot mappings and currency from CoinListener.ini, checks the stored licence and
' connects the configured device. For LPT a timer polls the port; for ccTalk the component's
' CoinEvent stores the channel and a timer forwards it. Both paths end in iNetCoinEvent, which
' maps the channel to one of eight slots, bumps that slot's counter and, only while activated,
' writes a message through SendDataF. The host stops the listener by creating module_cc.unload.
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Public Class frmMain

    Const DO_DEBUG As Boolean = False

    ''' <summary>
    ''' WithEvents ties the Handles clauses below to whichever component is assigned here; setting
    ''' it to Nothing detaches them.
    ''' </summary>
    Private WithEvents cc As cctalk.CcctalkPM
    Private HideMe As Boolean = False
    ''' <summary>
    ''' TestChannel remembers the last channel typed in Button1_Click as the next default; TestPort
    ''' stays empty until a device connects, which keeps the test button inert.
    ''' </summary>
    Dim TestChannel As Integer = 1, TestPort As String = ""

    ''' <summary>
    ''' Eight PortID/value pairs, filled once at load; slot N's PortID is the channel text that
    ''' device events must match exactly.
    ''' </summary>
    Private inetdesktop_coinchecker_channel1_portid As String
    Private inetdesktop_coinchecker_channel1_value As String
    Private inetdesktop_coinchecker_channel2_portid As String
    Private inetdesktop_coinchecker_channel2_value As String
    Private inetdesktop_coinchecker_channel3_portid As String
    Private inetdesktop_coinchecker_channel3_value As String
    Private inetdesktop_coinchecker_channel4_portid As String
    Private inetdesktop_coinchecker_channel4_value As String
    Private inetdesktop_coinchecker_channel5_portid As String
    Private inetdesktop_coinchecker_channel5_value As String
    Private inetdesktop_coinchecker_channel6_portid As String
    Private inetdesktop_coinchecker_channel6_value As String
    Private inetdesktop_coinchecker_channel7_portid As String
    Private inetdesktop_coinchecker_channel7_value As String
    Private inetdesktop_coinchecker_channel8_portid As String
    Private inetdesktop_coinchecker_channel8_value As String
    Private iNetDesktop_CoinChecker_Serial As String
    Private iNetDesktop_CoinChecker_Type As String
    Private NumOfSlots As Long
    Private Session_Credit_Currency As String
    Private startInfo As String

    <DllImport("kernel32.dll", EntryPoint:="GetPrivateProfileString", SetLastError:=True)>
    Private Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function

    ' Reads the parallel port; the coin checker's status register is at 889.
    Private Declare Function Inp Lib "inpout32.dll" Alias "Inp32" (ByVal PortAddress As Short) As Short

    ''' <summary>
    ''' frmMain_Load has no Handles clause, so it is wired here; without this line no settings would
    ''' be read and nothing would connect.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmMain_Load
    End Sub

    ''' <summary>
    ''' The host starts the listener with /hide. Reads the settings, shows the licence state and
    ''' connects the device named in the settings.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs)
        ' The /hide check is case-insensitive and matches anywhere in the command line; the actual
        ' hiding waits for frmMain_Shown.
        startInfo = Command()
        If InStr(LCase(startInfo), "/hide") > 0 Then HideMe = True

        iNetDesktop_CoinChecker_Type = ReadSetting("CoinChecker", "Type")
        iNetDesktop_CoinChecker_Serial = ReadSetting("CoinChecker", "Serial")
        inetdesktop_coinchecker_channel1_portid = ReadSetting("CoinChecker", "Channel1_PortID")
        inetdesktop_coinchecker_channel1_value = ReadSetting("CoinChecker", "Channel1_Value")
        inetdesktop_coinchecker_channel2_portid = ReadSetting("CoinChecker", "Channel2_PortID")
        inetdesktop_coinchecker_channel2_value = ReadSetting("CoinChecker", "Channel2_Value")
        inetdesktop_coinchecker_channel3_portid = ReadSetting("CoinChecker", "Channel3_PortID")
        inetdesktop_coinchecker_channel3_value = ReadSetting("CoinChecker", "Channel3_Value")
        inetdesktop_coinchecker_channel4_portid = ReadSetting("CoinChecker", "Channel4_PortID")
        inetdesktop_coinchecker_channel4_value = ReadSetting("CoinChecker", "Channel4_Value")
        inetdesktop_coinchecker_channel5_portid = ReadSetting("CoinChecker", "Channel5_PortID")
        inetdesktop_coinchecker_channel5_value = ReadSetting("CoinChecker", "Channel5_Value")
        inetdesktop_coinchecker_channel6_portid = ReadSetting("CoinChecker", "Channel6_PortID")
        inetdesktop_coinchecker_channel6_value = ReadSetting("CoinChecker", "Channel6_Value")
        inetdesktop_coinchecker_channel7_portid = ReadSetting("CoinChecker", "Channel7_PortID")
        inetdesktop_coinchecker_channel7_value = ReadSetting("CoinChecker", "Channel7_Value")
        inetdesktop_coinchecker_channel8_portid = ReadSetting("CoinChecker", "Channel8_PortID")
        inetdesktop_coinchecker_channel8_value = ReadSetting("CoinChecker", "Channel8_Value")
        Session_Credit_Currency = ReadSetting("Session", "Credit_Currency")

        ' Licence: a stored key counts only while its signature verifies and its date lies ahead.
        gResponseKey = ReadLicenceValue("ResponseKey")
        ' An empty date from GetValidDate means no usable key, so activation stays off and the
        ' expiry timer is never started.
        Dim ValidDate As String = GetValidDate(gResponseKey)
        If ValidDate <> "" Then
            SetExpirationDate(ValidDate)
            If Not HasExpired() Then
                gActivationOK = True
                gValidDate = ConvertDate(ValidDate)
                lbl_State.Text = "PlugIn expiration date: " & gValidDate
                lbl_Stats.Text = "Running..."
                tmrExpiration.Enabled = True
            End If
        End If
        ' Without activation coins are still counted and logged, but iNetCoinEvent sends nothing
        ' to the host.
        If Not gActivationOK Then lbl_State.Text = "PlugIn expiration date: Expired!"

        ' The unload watch runs whatever the licence or device state, so the host can always stop
        ' the listener.
        TimerCheckStreamFile.Enabled = True

        ' UCase makes the setting case-insensitive ("lpt" selects index 1); any other text,
        ' including a missing key, leaves the placeholder and no device is connected.
        Select Case UCase(iNetDesktop_CoinChecker_Type)
            Case "LPT" : ComboBoxCoinCheckerType.SelectedIndex = 1
            Case "CCTALK" : ComboBoxCoinCheckerType.SelectedIndex = 2
            Case Else : ComboBoxCoinCheckerType.SelectedIndex = 0
        End Select
        If ComboBoxCoinCheckerType.SelectedIndex > 0 Then btnConnect_Click(btnConnect, EventArgs.Empty)
    End Sub

    Private Function ReadSetting(ByVal Section As String, ByVal Key As String) As String
        ' GetPrivateProfileString copies at most Capacity characters including the terminator, so
        ' longer values are cut off; a missing key or file yields "" through the default argument.
        Dim Value As New StringBuilder(255)
        GetPrivateProfileString(Section, Key, "", Value, Value.Capacity, gAppPath & "CoinListener.ini")
        Return Value.ToString()
    End Function

    ''' <summary>
    ''' Counts a coin for the slot whose PortID is Channel and, while the plug-in is activated,
    ''' tells the host its value. A channel that no slot has is logged and not counted.
    ''' </summary>
    Private Sub iNetCoinEvent(ByVal Channel As String, ByVal Source As String)
        ' Index i in all three arrays is slot i+1, so the lookup result picks the matching value
        ' and counter.
        Dim PortIDs() As String = {inetdesktop_coinchecker_channel1_portid, inetdesktop_coinchecker_channel2_portid, inetdesktop_coinchecker_channel3_portid, inetdesktop_coinchecker_channel4_portid, inetdesktop_coinchecker_channel5_portid, inetdesktop_coinchecker_channel6_portid, inetdesktop_coinchecker_channel7_portid, inetdesktop_coinchecker_channel8_portid}
        Dim Values() As String = {inetdesktop_coinchecker_channel1_value, inetdesktop_coinchecker_channel2_value, inetdesktop_coinchecker_channel3_value, inetdesktop_coinchecker_channel4_value, inetdesktop_coinchecker_channel5_value, inetdesktop_coinchecker_channel6_value, inetdesktop_coinchecker_channel7_value, inetdesktop_coinchecker_channel8_value}
        Dim Counters() As TextBox = {txtCounter1, txtCounter2, txtCounter3, txtCounter4, txtCounter5, txtCounter6, txtCounter7, txtCounter8}

        ' IndexOf returns the first match, so if two slots share a PortID only the lower slot ever
        ' counts.
        Dim Slot As Integer = Array.IndexOf(PortIDs, Channel)
        ' Unconfigured slots hold "" from ReadSetting, so an empty channel would otherwise match
        ' the first unset slot.
        If Channel = "" Or Slot < 0 Then
            ListBoxLog.Items.Add(Source & ": unknown channel " & Channel)
            Exit Sub
        End If

        ' Val turns non-numeric counter text into 0, so a counter with "abc" becomes 1 rather than
        ' throwing.
        Counters(Slot).Text = Val(Counters(Slot).Text) + 1
        Dim Value As String = ChangeValue(Values(Slot))
        LPortID.Text = Channel
        LValue.Text = Value
        LCurrency.Text = Session_Credit_Currency

        Dim Line As String = Source & ": Channel " & Channel & ", Value " & Value & " " & Session_Credit_Currency
        ListBoxLog.Items.Add(Line)
        AddCCLog(Line)
        ' Mode 1 marks a coin; a 0,50 coin writes the line "1|0,50".
        If gActivationOK Then SendDataF(1, Value)
    End Sub

    ''' <summary>
    ''' One message file for the host: Prefix, a new GUID and ".temp" in the program's folder.
    ''' </summary>
    Private Function GetDBTempName(ByVal Prefix As String) As String
        ' A new GUID per call keeps every message in its own file, so two coins in quick
        ' succession never overwrite each other.
        Return gAppPath & Prefix & CreateGUID() & ".temp"
    End Function

    Private Sub ShowChannelTable()
        txtPortID1.Text = inetdesktop_coinchecker_channel1_portid
        txtPortID2.Text = inetdesktop_coinchecker_channel2_portid
        txtPortID3.Text = inetdesktop_coinchecker_channel3_portid
        txtPortID4.Text = inetdesktop_coinchecker_channel4_portid
        txtPortID5.Text = inetdesktop_coinchecker_channel5_portid
        txtPortID6.Text = inetdesktop_coinchecker_channel6_portid
        txtPortID7.Text = inetdesktop_coinchecker_channel7_portid
        txtPortID8.Text = inetdesktop_coinchecker_channel8_portid
        txtValue1.Text = inetdesktop_coinchecker_channel1_value
        txtValue2.Text = inetdesktop_coinchecker_channel2_value
        txtValue3.Text = inetdesktop_coinchecker_channel3_value
        txtValue4.Text = inetdesktop_coinchecker_channel4_value
        txtValue5.Text = inetdesktop_coinchecker_channel5_value
        txtValue6.Text = inetdesktop_coinchecker_channel6_value
        txtValue7.Text = inetdesktop_coinchecker_channel7_value
        txtValue8.Text = inetdesktop_coinchecker_channel8_value
    End Sub

    Private Sub Load_LPT()
        ShowChannelTable()
        LType.Text = "LPT"
        TestPort = "LPT"
        ListBoxLog.Items.Add("LPT coin checker connected")
        TimerCheckLPT.Enabled = True
    End Sub

    ''' <summary>
    ''' Connects the ccTalk acceptor on the COM port from the setting Serial. On failure the
    ''' component is released and TimerReconnect retries.
    ''' </summary>
    Private Function Load_ccTalk() As Boolean
        ' CreateObject binds the component late by ProgID; Connect gets the Serial setting as
        ' given, which the log messages show with "COM" prefixed.
        Try
            cc = CreateObject("cctalk.cctalkPM")
            cc.Connect(iNetDesktop_CoinChecker_Serial)
        Catch ex As Exception
            ListBoxLog.Items.Add("ccTalk: no connection on COM" & iNetDesktop_CoinChecker_Serial & ": " & ex.Message)
            cc = Nothing
            ' The retry timer calls this function again each tick until it returns True.
            TimerReconnect.Enabled = True
            Return False
        End Try
        LType.Text = "ccTalk"
        ShowChannelTable()
        TestPort = "ccTalk"
        ' Polling for stored channels starts only after a successful Connect.
        TimerCheckccTalk.Enabled = True
        ListBoxLog.Items.Add("ccTalk coin acceptor connected on COM" & iNetDesktop_CoinChecker_Serial)
        Return True
    End Function

    Private Sub UnLoad_ccTalk()
        ' The forwarding timer stops before disconnecting so no tick reaches iNetCoinEvent after
        ' the device is released.
        TimerCheckccTalk.Enabled = False
        If cc IsNot Nothing Then
            cc.Disconnect()
            cc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The channel number is only stored here; forwarding to iNetCoinEvent happens on the next
    ''' TimerCheckccTalk tick.
    ''' </summary>
    Private Sub cc_CoinEvent(ByVal Channel As System.Byte) Handles cc.CoinEvent
        ' A coin that the timer has not forwarded yet is forwarded first, so none is lost.
        If LastccTalkChannel <> 0 Then TimerCheckccTalk_Tick(Me, EventArgs.Empty)
        LastccTalkChannel = Channel
    End Sub

    Private Sub cc_Error(ByVal ErrorCode As System.Byte) Handles cc.Error
        ListBoxLog.Items.Add("Error: ccTalk-General; Code: " & ErrorCode)
        ' FileMode.Append creates the log if missing and adds one timestamped line per error.
        Dim FS As New System.IO.FileStream(gAppPath & "module_cc_Error.log", IO.FileMode.Append)
        Dim W As New System.IO.StreamWriter(FS)
        W.WriteLine(Format(Now, "dd.MM.yyyy HH:mm:ss") & " - Error: " & ErrorCode)
        W.Close()
        FS.Close()
    End Sub
    ''' <summary>
    ''' Only when the currency setting is not exactly "credits" (case-sensitive) are coin codes
    ''' turned into comma decimals, e.g. "200" becomes "2,00" and "0.50" becomes "0,50"; unlisted
    ''' values, and every value under credits, pass through unchanged.
    ''' </summary>
    Private Function ChangeValue(ByVal Value As String) As String
        If Session_Credit_Currency <> "credits" Then
            If Value = "050" Then Value = "0,50"
            If Value = "100" Then Value = "1,00"
            If Value = "200" Then Value = "2,00"

            If Value = "0.50" Then Value = "0,50"
            If Value = "1.00" Then Value = "1,00"
            If Value = "2.00" Then Value = "2,00"

            If Value = "005" Then Value = "0,05"
            If Value = "010" Then Value = "0,10"
            If Value = "020" Then Value = "0,20"
            If Value = "050" Then Value = "0,50"
            If Value = "100" Then Value = "1,00"
            If Value = "200" Then Value = "2,00"
            If Value = "500" Then Value = "5,00"

        End If
        Return Value
    End Function

    Private Function ComputeMD5(ByVal str As String) As String
        ' ISO-8859-1 maps each byte to one character, so the 16 hash bytes come back as a
        ' 16-character string.
        Return ComputeMD5(str, Encoding.GetEncoding("iso-8859-1"))
    End Function
    Private Function ComputeMD5(ByVal str As String, ByVal encoding As Encoding) As String
        Dim bytes() As Byte = encoding.GetBytes(str)
        Dim sum() As Byte
        Dim sec As New MD5CryptoServiceProvider
        sum = sec.ComputeHash(bytes)
        Return encoding.GetString(sum)
    End Function
    Private Function CreateGUID() As String
        Return Guid.NewGuid.ToString()
    End Function

    Private Sub frmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        'Unload ccTalk
        On Error Resume Next
        UnLoad_ccTalk()
        Unload_LPT()
        ' This deletes every .temp file in the program folder, including messages the host has not
        ' read yet.
        Kill(gAppPath & "*.temp")
    End Sub

    Public Sub AddCCLog(ByVal vText As String)
        ' Info logging happens only while OLDMODE is set; otherwise the line reaches only the
        ' on-screen list.
        If OLDMODE Then
            Dim FS As New System.IO.FileStream(gAppPath & "module_cc_Info.txt", IO.FileMode.Append)
            Dim W As New System.IO.StreamWriter(FS)
            W.WriteLine(vText)
            W.Close()
            FS.Close()
        End If
    End Sub


    Public Function FromBase64(ByVal sText As String) As String
        ' Encoding.Default is the system ANSI code page, so ToBase64 and FromBase64 round-trip
        ' only text that page can represent.
        Return System.Text.Encoding.Default.GetString(System.Convert.FromBase64String(sText))
    End Function

    ''' <summary>
    ''' Shared by cc_CoinEvent, which sets it, and TimerCheckccTalk_Tick, which forwards and clears
    ''' it; 0 means nothing pending.
    ''' </summary>
    Public LastccTalkChannel As String

    ''' <summary>
    ''' Forwards the channel that cc_CoinEvent kept, then clears it so one insertion is reported
    ''' once.
    ''' </summary>
    Private Sub TimerCheckccTalk_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckccTalk.Tick
        If LastccTalkChannel <> 0 Then
            iNetCoinEvent(LastccTalkChannel, "ccTalk")
            LastccTalkChannel = 0
        End If
    End Sub

    ''' <summary>
    ''' Holds the last counted port reading so a level that stays on the port is counted only once.
    ''' </summary>
    Private LastLPTValue As Integer

    Private Sub TimerCheckLPT_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckLPT.Tick
        ' Readings of 120 and 127 are never counted and reset LastLPTValue, 0 is ignored, and any
        ' other new value counts. Example: 5 counts, a repeated 5 does not, 127 resets, then 5
        ' counts again; but 5, 0, 5 counts only once because 0 leaves LastLPTValue at 5.
        Dim Value As Integer = Inp(889)

        If LastLPTValue <> Value Then
            If Value = 120 Or Value = 127 Then
                If LastLPTValue <> Value Then
                    LastLPTValue = 0
                End If
            ElseIf Value <> 0 Then
                LastLPTValue = Value
                ' Trim converts the integer to text such as "5", which must equal a slot's PortID
                ' setting.
                iNetCoinEvent(Trim(Value), "LPT")
            End If
        End If
    End Sub

    Private Sub TimerCheckStreamFile_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckStreamFile.Tick
        On Error Resume Next
        ' The flag file is deleted first so the next start is not stopped at once by the same
        ' file.
        If IO.File.Exists(gAppPath & "module_cc.unload") Then
            Kill(gAppPath & "module_cc.unload")
            UnLoad_ccTalk()
            Unload_LPT()
            Kill(gAppPath & "*.temp")
            Application.Exit()
        End If
    End Sub

    Private Sub TimerReconnect_Tick(sender As Object, e As System.EventArgs) Handles TimerReconnect.Tick
        ' Each failed attempt makes a new component and logs one line, so retries continue at the
        ' timer's interval until Connect succeeds or a connect click stops them.
        If Load_ccTalk() = True Then TimerReconnect.Enabled = False
    End Sub

    Public Function ToBase64(ByVal sText As String) As String
        Return System.Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(sText))
    End Function

    Private Sub Unload_LPT()


        ' The reset runs only while LPT polling is active, so calling it when LPT was never loaded
        ' changes nothing on screen.
        If TimerCheckLPT.Enabled Then
            TimerCheckLPT.Enabled = False
            LType.Text = "?"
            LBuildcode.Text = "?"
            LID.Text = "?"
            LProductcode.Text = "?"
            LSerial.Text = "?"
            LSoftwarerevision.Text = "?"
            LPortID.Text = "?"
            LValue.Text = "?"
            LCurrency.Text = "?"
            txtPortID1.Text = ""
            txtPortID2.Text = ""
            txtPortID3.Text = ""
            txtPortID4.Text = ""
            txtPortID5.Text = ""
            txtPortID6.Text = ""
            txtPortID7.Text = ""
            txtPortID8.Text = ""
            txtValue1.Text = ""
            txtValue2.Text = ""
            txtValue3.Text = ""
            txtValue4.Text = ""
            txtValue5.Text = ""
            txtValue6.Text = ""
            txtValue7.Text = ""
            txtValue8.Text = ""
            txtCounter1.Text = "0"
            txtCounter2.Text = "0"
            txtCounter3.Text = "0"
            txtCounter4.Text = "0"
            txtCounter5.Text = "0"
            txtCounter6.Text = "0"
            txtCounter7.Text = "0"
            txtCounter8.Text = "0"

        End If
    End Sub

    ''' <summary>
    ''' Indexes follow the combo items: 0 is the placeholder, 1 is LPT and 2 is USB ccTalk. Each
    ''' mode shuts the other down, and ccTalk its own earlier connection, before loading.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        ' Index 0 only warns; the later checks do not match it, so nothing is loaded or unloaded.
        If ComboBoxCoinCheckerType.SelectedIndex = 0 Then
            MsgBox("Please select a device first!", MsgBoxStyle.Exclamation)
        End If
        If ComboBoxCoinCheckerType.SelectedIndex = 1 Then
            ' Switching to LPT also stops pending ccTalk retries, which would otherwise reconnect
            ' the acceptor behind the LPT mode.
            TimerReconnect.Enabled = False
            UnLoad_ccTalk()
            Load_LPT()
        End If

        If ComboBoxCoinCheckerType.SelectedIndex = 2 Then
            Unload_LPT()
            ' The component connected before, or its retries, would keep the COM port.
            TimerReconnect.Enabled = False
            UnLoad_ccTalk()
            Load_ccTalk()
        End If
    End Sub

    Private Sub btnResetCounter_Click(sender As Object, e As EventArgs) Handles btnResetCounter.Click
        On Error Resume Next
        txtCounter1.Text = "0"
        txtCounter2.Text = "0"
        txtCounter3.Text = "0"
        txtCounter4.Text = "0"
        txtCounter5.Text = "0"
        txtCounter6.Text = "0"
        txtCounter7.Text = "0"
        txtCounter8.Text = "0"
        ListBoxLog.Items.Clear()
        ' Mode 0 carries control words; here the host receives "0|Reset" after the local counters
        ' and log are cleared.
        SendDataF(0, "Reset")
    End Sub

    Private Sub cc_Transfer(data As Object) Handles cc.Transfer

    End Sub

    Private Sub btn_Activate_Click(sender As Object, e As EventArgs) Handles btn_Activate.Click
        ' ShowDialog blocks until the authorization form closes; activation state here is not
        ' re-read afterwards.
        frm_Authorization.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only when load found a valid key. On expiry the host gets "0|PIE", the user is told,
    ''' the stored key is removed and the program exits.
    ''' </summary>
    Private Sub tmrExpiration_Tick(sender As Object, e As EventArgs) Handles tmrExpiration.Tick
        If HasExpired() = True Then
            SendDataF(0, "PIE")
            MsgBox("The CoinListener PlugIn has been expired!" & vbCrLf & vbCrLf & "Please contact QuavoVel Multimedia to get a renewed licence.", MsgBoxStyle.Exclamation, "PlugIn expiration")
            gActivationOK = False
            KillResponseKey()
            Application.Exit()
        End If
    End Sub

    Public Sub SendDataF(ByVal Mode As Long, Optional Data As String = "")
        ' Any failure to write is ignored, so that coin or control word simply never reaches the
        ' host.
        Try
            Dim DBTempName As String = GetDBTempName("dbc")
            Dim F As New System.IO.FileStream(DBTempName, IO.FileMode.Create)
            Dim W As New System.IO.StreamWriter(F)
            ' Each file holds one line "Mode|Data", e.g. "0|Reset" or "1|2,00".
            W.WriteLine(Mode & "|" & Data)
            W.Close()
            F.Close()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Hides only on the first Shown; clearing the flag lets the window appear normally when
        ' shown again.
        If HideMe = True Then Me.Hide()
        HideMe = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TestPort <> "" Then
            Try
                ' Conversion of the typed text to Integer throws on empty, cancelled or
                ' non-numeric input, and the Catch drops that attempt without counting anything.
                Dim Channel As Integer = InputBox("Please enter a channel", , TestChannel)
                TestChannel = Channel
                ' The number goes through iNetCoinEvent as text, so it must equal a slot's PortID
                ' exactly, just as a real device event would.
                iNetCoinEvent(Channel, TestPort)
            Catch
            End Try

        End If
    End Sub
End Class
