' Stand-in for the ASOCKETLib socket component, a COM component that cannot be had here.
' Built on System.Net.Sockets, with only the members that TelnetGuiApp calls.

Public Class Constants
    Public ReadOnly asPROTOCOL_TELNET As Integer = 1
    Public ReadOnly asCONN_CONNECTED As Integer = 1
End Class

Public Class Socket
    Private Const IAC As Byte = 255, SB As Byte = 250, SE As Byte = 240
    Private Const WILL As Byte = 251, WONT As Byte = 252, DO_ As Byte = 253, DONT As Byte = 254
    Private Const WSAENOTCONN As Integer = 10057, WSAHOST_NOT_FOUND As Integer = 11001
    Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    Private ReadOnly m_Constants As New Constants
    Private m_Client As TcpClient
    ' The start of a telnet command that the last read cut off.
    Private m_Pending As New List(Of Byte)

    Public Property Protocol As Integer
    Public Property LastError As Integer

    Public Sub Connect(ByVal host As String, ByVal port As Integer)
        Try
            CloseClient()
            If host = "" Then Throw New SocketException(WSAHOST_NOT_FOUND)
            m_Client = New TcpClient(host, port)
            LastError = 0
        Catch ex As SocketException
            LastError = ex.ErrorCode
        End Try
    End Sub

    Public Sub SendString(ByVal text As String, ByVal flag As Integer)
        If flag = 1 Then text &= vbCrLf
        Send(Latin1.GetBytes(text))
    End Sub

    Public Function ReceiveString() As String
        ReceiveString = ""
        If m_Client Is Nothing Then LastError = WSAENOTCONN : Exit Function
        Try
            Dim data(m_Client.Available - 1) As Byte
            If data.Length > 0 Then m_Client.Client.Receive(data)
            LastError = 0
            If Protocol <> m_Constants.asPROTOCOL_TELNET Then Return Latin1.GetString(data)
            m_Pending.AddRange(data)
            Return Telnet()
        Catch ex As SocketException
            LastError = ex.ErrorCode
        End Try
    End Function

    Public Sub Disconnect()
        If m_Client Is Nothing Then LastError = WSAENOTCONN : Exit Sub
        CloseClient()
        LastError = 0
    End Sub

    Public ReadOnly Property ConnectionState As Integer
        Get
            ' Readable with nothing to read means the host has closed its side.
            If m_Client IsNot Nothing AndAlso m_Client.Client.Poll(0, SelectMode.SelectRead) AndAlso m_Client.Available = 0 Then CloseClient()
            Return If(m_Client Is Nothing, 0, m_Constants.asCONN_CONNECTED)
        End Get
    End Property

    Public Function GetErrorDescription(ByVal n As Integer) As String
        Return New SocketException(n).Message
    End Function

    Private Sub CloseClient()
        If m_Client IsNot Nothing Then m_Client.Close()
        m_Client = Nothing
        m_Pending.Clear()
    End Sub

    Private Sub Send(ByVal data As Byte())
        If m_Client Is Nothing Then LastError = WSAENOTCONN : Exit Sub
        Try
            m_Client.Client.Send(data)
            LastError = 0
        Catch ex As SocketException
            LastError = ex.ErrorCode
        End Try
    End Sub

    ' Takes the telnet commands out of m_Pending and refuses every option asked for;
    ' a command cut off at the end stays in m_Pending for the next read.
    Private Function Telnet() As String
        Dim text As New List(Of Byte), i As Integer = 0, d As List(Of Byte) = m_Pending
        Do While i < d.Count
            If d(i) <> IAC Then
                text.Add(d(i)) : i += 1
            ElseIf i + 1 >= d.Count Then
                Exit Do
            ElseIf d(i + 1) = IAC Then
                text.Add(IAC) : i += 2
            ElseIf d(i + 1) >= WILL Then
                If i + 2 >= d.Count Then Exit Do
                If d(i + 1) = DO_ Then Send(New Byte() {IAC, WONT, d(i + 2)})
                If d(i + 1) = WILL Then Send(New Byte() {IAC, DONT, d(i + 2)})
                i += 3
            ElseIf d(i + 1) = SB Then
                Dim j As Integer = i + 2
                Do While j + 1 < d.Count AndAlso Not (d(j) = IAC AndAlso d(j + 1) = SE)
                    j += If(d(j) = IAC, 2, 1)
                Loop
                If j + 1 >= d.Count Then Exit Do
                i = j + 2
            Else
                i += 2
            End If
        Loop
        m_Pending = d.GetRange(i, d.Count - i)
        Return Latin1.GetString(text.ToArray())
    End Function
End Class
