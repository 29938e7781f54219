' A Windows form that acts as a simple telnet client over a COM socket object. The Load handler
' creates the socket and constants objects and sets the telnet protocol; the connect, send,
' disconnect and timer handlers all use m_Socket, so Load must run first. Each button action shows
' LastError and its description in the result box. A timer polls the connection state, appending
' received text while connected and otherwise clearing it and disabling input.
Imports ASOCKETLib        ' ActiveSocket COM object

Partial Public Class TelnetGuiApp
    Inherits System.Windows.Forms.Form

    ' COM Objects
    Public m_Socket As Socket
    ''' <summary>
    ''' Both COM fields stay Nothing until the Load handler assigns them.
    ''' </summary>
    Public m_Constants As Constants

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub TelnetGuiApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_Socket = New Socket
        m_Constants = New Constants
        ' The protocol is set once here, before any Connect call can happen.
        m_Socket.Protocol = m_Constants.asPROTOCOL_TELNET

    End Sub

    Private Sub BTN_CONNECT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CONNECT.Click

        ' The port is fixed at 23, the standard telnet port; only the host comes from the form.
        m_Socket.Connect(TXT_HOST.Text, 23)

        ' The result shows the numeric error code, then its description in parentheses; the send
        ' and disconnect handlers use the same format.
        TXT_RESULT.Text = m_Socket.LastError.ToString & " (" & m_Socket.GetErrorDescription(m_Socket.LastError) & ")"

    End Sub

    Private Sub BTN_SEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SEND.Click

        ' Send a string
        m_Socket.SendString(TXT_COMMAND.Text, 1)

        ' Show the result code
        TXT_RESULT.Text = m_Socket.LastError.ToString & " (" & m_Socket.GetErrorDescription(m_Socket.LastError) & ")"

    End Sub

    Private Sub BTN_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CLOSE.Click

        ' Close the application
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick polls the state, so received text keeps adding to TXT_RECEIVED on every tick
        ' while connected.
        If m_Socket.ConnectionState = m_Constants.asCONN_CONNECTED Then

            ' Check received string
            TXT_RECEIVED.Text &= m_Socket.ReceiveString()
            BTN_DISCONNECT.Enabled = True
            BTN_SEND.Enabled = True
            TXT_RECEIVED.Enabled = True
            TXT_COMMAND.Enabled = True
        Else

            ' Clear the received string
            TXT_RECEIVED.Text = ""
            ' The disconnect button stays enabled in both branches, unlike the send and command
            ' controls.
            BTN_DISCONNECT.Enabled = True
            BTN_SEND.Enabled = False
            TXT_RECEIVED.Enabled = False
            TXT_COMMAND.Enabled = False
        End If

    End Sub

    Private Sub BTN_DISCONNECT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DISCONNECT.Click

        ' Disconnect from the remote host
        m_Socket.Disconnect()

        ' Show the result code
        TXT_RESULT.Text = m_Socket.LastError.ToString & " (" & m_Socket.GetErrorDescription(m_Socket.LastError) & ")"

    End Sub

    Private Sub TXT_URLCOMP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TXT_URLCOMP.LinkClicked
        ' Process.Start with a web address opens it in the system's default handler.
        System.Diagnostics.Process.Start("http://www.bradenor.com/files/activsocket/asocket.dll")

    End Sub

    Private Sub TXT_URLMANUAL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TXT_URLMANUAL.LinkClicked
        System.Diagnostics.Process.Start("http://www.bradenor.com/files/activsocket/manual.htm")

    End Sub

End Class
