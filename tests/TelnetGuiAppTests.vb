' Drives the real TelnetGuiApp form as a user does, against a telnet host that the test plays
' on 127.0.0.1 port 23.
Public Class TelnetGuiAppTests
    Implements IDisposable

    Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
    Private Shared ReadOnly IAC As String = ChrW(255)
    Private ReadOnly m_Form As New TelnetGuiApp
    ''' <summary>
    ''' Connect fills in only the host box, so the accept that follows succeeds only if the form
    ''' dials this loopback port.
    ''' </summary>
    Private ReadOnly m_Host As New TcpListener(IPAddress.Loopback, 23)

    Public Sub New()
        ' ReuseAddress lets each test's listener bind port 23 again right after the previous
        ' test's listener was stopped in Dispose.
        m_Host.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        m_Host.Start()
        m_Form.Show()
        ' Runs the form's startup and first timer ticks before any test touches it.
        Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Dispose()
        m_Host.Stop()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searching all children also reaches controls inside containers, and index 0 throws when
        ' no control has that name.
        Return CType(m_Form.Controls.Find(name, True)(0), T)
    End Function

    Private Function Click(ByVal button As String) As String
        Find(Of Button)(button).PerformClick()
        ' The result label reports each button's outcome as "number (description)", where 0 means
        ' success.
        Return Find(Of Label)("TXT_RESULT").Text
    End Function

    ' Lets Timer1 tick a few times.
    Private Sub Pump()
        ' WinForms timers tick through the message loop on this thread, so the form's Timer1 runs
        ' only inside DoEvents; the Sleep keeps the loop from spinning.
        Dim stopAt As Date = Now.AddMilliseconds(600)
        Do While Now < stopAt
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Function Connect() As NetworkStream
        Find(Of TextBox)("TXT_HOST").Text = "127.0.0.1"
        ' The click's connect finishes against the listener's backlog before AcceptTcpClient is
        ' called, so the click does not block waiting for this accept.
        Assert.Matches("^0 \(.+\)$", Click("BTN_CONNECT"))
        Dim peer As NetworkStream = m_Host.AcceptTcpClient().GetStream()
        ' Makes Read throw instead of hanging when the expected bytes never arrive.
        peer.ReadTimeout = 5000
        Pump()
        Return peer
    End Function

    Private Sub Write(ByVal peer As NetworkStream, ByVal text As String)
        Dim data As Byte() = Latin1.GetBytes(text)
        peer.Write(data, 0, data.Length)
        ' The form's timer has to tick before the written bytes show up in its received box.
        Pump()
    End Sub

    Private Function Read(ByVal peer As NetworkStream, ByVal count As Integer) As String
        Dim data(count - 1) As Byte, got As Integer = 0
        Do While got < count
            Dim n As Integer = peer.Read(data, got, count - got)
            ' A zero-byte read means the form closed its side, so fewer than count characters come
            ' back; an immediate close gives "".
            If n = 0 Then Exit Do
            got += n
        Loop
        Return Latin1.GetString(data, 0, got)
    End Function

    Private Sub AssertDisconnected()
        Assert.False(Find(Of Button)("BTN_SEND").Enabled)
        Assert.False(Find(Of TextBox)("TXT_COMMAND").Enabled)
        Assert.Equal("", Find(Of TextBox)("TXT_RECEIVED").Text)
    End Sub

    <Fact>
    Public Sub WindowOpensNotConnected()
        Assert.True(m_Form.Visible)
        Assert.Equal("(none)", Find(Of Label)("TXT_RESULT").Text)
        AssertDisconnected()
    End Sub

    <Fact>
    Public Sub ConnectEnablesSendAndCommand()
        Connect()
        Assert.True(Find(Of Button)("BTN_SEND").Enabled)
        Assert.True(Find(Of TextBox)("TXT_COMMAND").Enabled)
    End Sub

    <Fact>
    Public Sub ReceivedShowsTextWithoutTelnetCommandsAndOptionsAreRefused()
        Dim peer As NetworkStream = Connect()
        ' DO 24, a subnegotiation, an escaped 255, and a WILL 1 cut between two reads.
        Write(peer, IAC & ChrW(253) & ChrW(24) & "log" & IAC & ChrW(250) & ChrW(24) & ChrW(1) & IAC & ChrW(240) & "in" & IAC & IAC & ": " & IAC)
        Write(peer, ChrW(251) & ChrW(1))
        ' The first write ends with a lone 255, which the form must hold back until the second
        ' write completes WILL 1, so only "log", "in", one 255 and ": " are shown.
        Assert.Equal("login" & IAC & ": ", Find(Of TextBox)("TXT_RECEIVED").Text)
        ' DO 24 must be answered WONT 24 and WILL 1 answered DONT 1, in that order, while the
        ' subnegotiation gets no reply.
        Assert.Equal(IAC & ChrW(252) & ChrW(24) & IAC & ChrW(254) & ChrW(1), Read(peer, 6))
    End Sub

    <Fact>
    Public Sub SendDeliversTheCommandLine()
        Dim peer As NetworkStream = Connect()
        ' The command box is never set here, so this relies on its initial text being guest; the 7
        ' bytes are guest followed by CR LF.
        Assert.Matches("^0 \(.+\)$", Click("BTN_SEND"))
        Assert.Equal("guest" & vbCrLf, Read(peer, 7))
    End Sub

    <Fact>
    Public Sub DisconnectClosesAndClearsReceived()
        Dim peer As NetworkStream = Connect()
        Write(peer, "hello")
        Assert.Equal("hello", Find(Of TextBox)("TXT_RECEIVED").Text)
        Assert.Matches("^0 \(.+\)$", Click("BTN_DISCONNECT"))
        Pump()
        AssertDisconnected()
        Assert.Equal("", Read(peer, 1))
    End Sub

    <Fact>
    Public Sub HostClosingTheConnectionDisablesSend()
        Dim peer As NetworkStream = Connect()
        Write(peer, "bye")
        peer.Close()
        ' The form learns of the close only on a later timer tick, which this pump supplies.
        Pump()
        AssertDisconnected()
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Find(Of Button)("BTN_CLOSE").PerformClick()
        Assert.True(m_Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub FailuresShowTheirNumberAndDescription()
        Find(Of TextBox)("TXT_HOST").Text = ""
        ' An empty host fails with 11001 before any connection is tried, which Pending confirms.
        Assert.Matches("^11001 \(.+\)$", Click("BTN_CONNECT"))
        Assert.False(m_Host.Pending())
        ' Disconnecting with no connection reports 10057.
        Assert.Matches("^10057 \(.+\)$", Click("BTN_DISCONNECT"))
    End Sub
End Class
