Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Public Class frmMain

    Const DO_DEBUG As Boolean = False

    Private WithEvents cc As cctalk.CcctalkPM
    Private HideMe As Boolean = False
    Dim TestChannel As Integer = 1, TestPort As String = ""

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

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmMain_Load
    End Sub

    Private Sub cc_Error(ByVal ErrorCode As System.Byte)
        ListBoxLog.Items.Add("Error: ccTalk-General; Code: " & ErrorCode)
        ' Each error is appended to the log; FileMode.Append creates the file if it is missing.
        Dim FS As New System.IO.FileStream(gAppPath & "module_cc_Error.log", IO.FileMode.Append)
        Dim W As New System.IO.StreamWriter(FS)
        W.WriteLine(Format(Now, "dd.MM.yyyy HH:mm:ss") & " - Error: " & ErrorCode)
        W.Close()
        FS.Close()
    End Sub
    ''' <summary>
    ''' Applies only to currencies other than "credits". Three-digit cent codes and dot decimals
    ''' become comma decimals, e.g. "050" and "0.50" both give "0,50". Any other value is returned
    ''' unchanged.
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
        Return ComputeMD5(str, Encoding.GetEncoding("iso-8859-1"))
    End Function
    ''' <summary>
    ''' Returns the 16 raw hash bytes turned back into text with the same encoding, not a hex
    ''' string.
    ''' </summary>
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

    ''' <summary>
    ''' Resume Next lets each later cleanup step run even if an earlier one throws.
    ''' </summary>
    Private Sub frmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        'Unload ccTalk
        On Error Resume Next
        UnLoad_ccTalk()
        Unload_LPT()
        Kill(gAppPath & "*.temp")
    End Sub

    Public Sub AddCCLog(ByVal vText As String)
        ' Writes nothing unless OLDMODE is set.
        If OLDMODE Then
            Dim FS As New System.IO.FileStream(gAppPath & "module_cc_Info.txt", IO.FileMode.Append)
            Dim W As New System.IO.StreamWriter(FS)
            W.WriteLine(vText)
            W.Close()
            FS.Close()
        End If
    End Sub


    ''' <summary>
    ''' Encoding.Default is the machine's ANSI code page, so text round-trips with ToBase64 only
    ''' between machines with the same code page.
    ''' </summary>
    Public Function FromBase64(ByVal sText As String) As String
        Dim DathAnsi() As Byte
        DathAnsi = System.Convert.FromBase64String(sText)
        Return System.Text.Encoding.Default.GetString(DathAnsi)
    End Function

    Public LastccTalkChannel As String

    ''' <summary>
    ''' Only the channel set most recently before a tick is forwarded. It is then cleared so one
    ''' insertion is reported once.
    ''' </summary>
    Private Sub TimerCheckccTalk_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckccTalk.Tick
        If LastccTalkChannel <> 0 Then
            iNetCoinEvent(LastccTalkChannel, "ccTalk")
            LastccTalkChannel = 0
        End If
    End Sub

    Private TimerCheckLPT_TickKeep1 As Integer
    Private TimerCheckLPT_TickKeep2 As Integer
    Private TimerCheckLPT_TickKeep3 As Integer
    Private TimerCheckLPT_TickValue2 As Integer

    ''' <summary>
    ''' Reports a reading only when it differs from the last one kept. 120 and 127 clear the kept
    ''' value so the same coin code can fire again, and 0 is ignored without clearing it. Example:
    ''' 120, 88, 88, 127, 88 gives two events for "88".
    ''' </summary>
    Private Sub TimerCheckLPT_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckLPT.Tick
        If TimerCheckLPT_TickKeep1 = Nothing Then TimerCheckLPT_TickKeep1 = 0
        If TimerCheckLPT_TickKeep2 = Nothing Then TimerCheckLPT_TickKeep2 = 0
        If TimerCheckLPT_TickKeep3 = Nothing Then TimerCheckLPT_TickKeep3 = 0
        Dim TimerCheckLPT_TickValue As Integer = Inp(889)

        If TimerCheckLPT_TickValue2 <> TimerCheckLPT_TickValue Then
            If TimerCheckLPT_TickValue = 120 Or TimerCheckLPT_TickValue = 127 Then
                If TimerCheckLPT_TickValue2 <> TimerCheckLPT_TickValue Then
                    TimerCheckLPT_TickValue2 = 0
                End If
            ElseIf TimerCheckLPT_TickValue <> 0 Then
                TimerCheckLPT_TickValue2 = TimerCheckLPT_TickValue
                iNetCoinEvent(Trim(TimerCheckLPT_TickValue), "LPT")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The marker file is deleted before shutting down. Left in place, it would end the next start
    ''' at the first tick.
    ''' </summary>
    Private Sub TimerCheckStreamFile_Tick(sender As Object, e As System.EventArgs) Handles TimerCheckStreamFile.Tick
        On Error Resume Next
        If IO.File.Exists(gAppPath & "module_cc.unload") Then
            Kill(gAppPath & "module_cc.unload")
            UnLoad_ccTalk()
            Unload_LPT()
            Kill(gAppPath & "*.temp")
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Retries every interval (3000 ms) until Load_ccTalk succeeds.
    ''' </summary>
    Private Sub TimerReconnect_Tick(sender As Object, e As System.EventArgs) Handles TimerReconnect.Tick
        If Load_ccTalk() = True Then TimerReconnect.Enabled = False
    End Sub

    Public Function ToBase64(ByVal sText As String) As String
        Dim DathAnsi() As Byte
        DathAnsi = System.Text.Encoding.Default.GetBytes(sText)
        Return System.Convert.ToBase64String(DathAnsi)
    End Function

    ''' <summary>
    ''' Resets the display only while LPT polling is running, so calling it in ccTalk mode leaves
    ''' that view alone.
    ''' </summary>
    Private Sub Unload_LPT()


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
    ''' mode shuts the other down before loading.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        If ComboBoxCoinCheckerType.SelectedIndex = 0 Then
            MsgBox("Please select a device first!", MsgBoxStyle.Exclamation)
        End If
        If ComboBoxCoinCheckerType.SelectedIndex = 1 Then
            ' Stops ccTalk retries so the reconnect timer cannot load ccTalk again while LPT is in
            ' use.
            TimerReconnect.Enabled = False
            UnLoad_ccTalk()
            Load_LPT()
        End If

        If ComboBoxCoinCheckerType.SelectedIndex = 2 Then
            Unload_LPT()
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
        SendDataF(0, "Reset")
    End Sub

    Private Sub cc_Transfer(data As Object)

    End Sub

    Private Sub btn_Activate_Click(sender As Object, e As EventArgs) Handles btn_Activate.Click
        frm_Authorization.ShowDialog()
    End Sub

    ''' <summary>
    ''' The host is told through SendDataF before the blocking message box, so it learns of the
    ''' expiry while the dialog is still open.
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

    ''' <summary>
    ''' Writes one line "Mode|Data", e.g. Mode 0 with "Reset" gives "0|Reset". FileMode.Create
    ''' replaces an existing file, and any failure is swallowed so callers never see it.
    ''' </summary>
    Public Sub SendDataF(ByVal Mode As Long, Optional Data As String = "")
        Try
            Dim DBTempName As String = GetDBTempName("dbc")
            Dim F As New System.IO.FileStream(DBTempName, IO.FileMode.Create)
            Dim W As New System.IO.StreamWriter(F)
            W.WriteLine(Mode & "|" & Data)
            W.Close()
            F.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' HideMe applies to the first Shown only; later shows stay visible.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If HideMe = True Then Me.Hide()
        HideMe = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TestPort <> "" Then
            Try
                ' Non-numeric input fails the conversion to Integer and lands in the empty Catch,
                ' so no event is sent.
                Dim Channel As Integer = InputBox("Please enter a channel", , TestChannel)
                TestChannel = Channel
                iNetCoinEvent(Channel, TestPort)
            Catch
            End Try

        End If
    End Sub
End Class
