<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the listener as the host does, in the program's folder, and cleans up after each test.
''' </summary>
Public MustInherit Class ListenerTest
    Implements IDisposable

    Private Started As frmMain

    Protected Sub New()
        ' The program runs its form on a message loop; the ccTalk component posts its events there.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Environment.CurrentDirectory = gAppPath
        For Each Name As String In Directory.GetFiles(gAppPath, "*.temp").Concat(Directory.GetFiles(gAppPath, "COM*")).Concat({"port889", "module_cc.unload", "module_cc_Error.log"})
            File.Delete(Path.Combine(gAppPath, Name))
        Next
        KillResponseKey()
        gActivationOK = False
        gSecuritySleep = 0
    End Sub

    ''' <summary>
    ''' Writes CoinListener.ini with the device type, the COM port and pairs of PortID and value for
    ''' the first slots, then shows the listener.
    ''' </summary>
    Protected Function Start(ByVal Type As String, ByVal Serial As String, ByVal Currency As String, ByVal ParamArray Slots() As String) As frmMain
        Dim Ini As String = "[CoinChecker]" & vbLf & "Type=" & Type & vbLf & "Serial=" & Serial & vbLf
        For Slot As Integer = 0 To Slots.Length \ 2 - 1
            Ini &= "Channel" & (Slot + 1) & "_PortID=" & Slots(2 * Slot) & vbLf & "Channel" & (Slot + 1) & "_Value=" & Slots(2 * Slot + 1) & vbLf
        Next
        File.WriteAllText(gAppPath & "CoinListener.ini", Ini & "[Session]" & vbLf & "Credit_Currency=" & Currency & vbLf)
        Dim Listener As frmMain = Global.CoinListener.My.MyProject.Forms.frmMain
        Listener.Show()
        Started = Listener
        Return Listener
    End Function

    ''' <summary>
    ''' Runs the message loop until Condition holds, for five seconds at most.
    ''' </summary>
    Protected Shared Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Deadline As Date = Now.AddSeconds(5)
        Do
            Application.DoEvents()
            If Condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < Deadline
        Return False
    End Function

    Protected Shared Sub Pump(ByVal Milliseconds As Integer)
        Dim Deadline As Date = Now.AddMilliseconds(Milliseconds)
        WaitFor(Function() Now >= Deadline)
    End Sub

    Protected Shared Sub SetPort(ByVal Status As Integer)
        ' One write over the old status, so that the port never reads as an empty file.
        Using Port As New FileStream(gAppPath & "port889", FileMode.OpenOrCreate)
            Dim Bytes() As Byte = Text.Encoding.ASCII.GetBytes(CStr(Status).PadRight(4))
            Port.Write(Bytes, 0, Bytes.Length)
        End Using
    End Sub

    ''' <summary>
    ''' A coin on the LPT coin checker: its code on the port, then the idle status.
    ''' </summary>
    Protected Shared Sub InsertCoin(ByVal Code As Integer)
        SetPort(Code)
        Pump(300)
        SetPort(127)
        Pump(300)
    End Sub

    Protected Shared Function HostFiles() As String()
        Return Directory.GetFiles(gAppPath, "*.temp").Select(Function(Name) File.ReadAllText(Name).Trim()).ToArray()
    End Function

    ''' <summary>
    ''' Closes each message box that the program shows and keeps its text; OnShown runs while the
    ''' box is still open.
    ''' </summary>
    Protected Class MessageBoxes
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Public OnShown As Action = Sub()
                                   End Sub
        Private WithEvents Watch As New Timer With {.Interval = 50, .Enabled = True}

        Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
            For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.GetType().Name = "MessageBoxForm" AndAlso F.Visible).ToList()
                Texts.Add(CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                OnShown()
                Box.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Watch.Dispose()
        End Sub
    End Class

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing, as the user does, releases the COM port for the next test.
        If Started IsNot Nothing AndAlso Not Started.IsDisposed Then Started.Close()
        Global.CoinListener.My.MyProject.Forms.frmMain = Nothing
        KillResponseKey()
        gActivationOK = False
    End Sub

End Class
