Partial Public Class TelnetGuiApp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BTN_DISCONNECT = New System.Windows.Forms.Button
        Me.BTN_CONNECT = New System.Windows.Forms.Button
        Me.TXT_HOST = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TXT_COMMAND = New System.Windows.Forms.TextBox
        Me.BTN_SEND = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TXT_RESULT = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TXT_RECEIVED = New System.Windows.Forms.TextBox
        Me.BTN_CLOSE = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.label14 = New System.Windows.Forms.Label
        Me.TXT_URLCOMP = New System.Windows.Forms.LinkLabel
        Me.pictureBox1 = New System.Windows.Forms.PictureBox
        Me.TXT_URLMANUAL = New System.Windows.Forms.LinkLabel
        Me.label13 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.BTN_DISCONNECT, Me.BTN_CONNECT, Me.TXT_HOST})
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(332, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Host"
        '
        'BTN_DISCONNECT
        '
        Me.BTN_DISCONNECT.Location = New System.Drawing.Point(249, 22)
        Me.BTN_DISCONNECT.Name = "BTN_DISCONNECT"
        Me.BTN_DISCONNECT.Size = New System.Drawing.Size(70, 22)
        Me.BTN_DISCONNECT.TabIndex = 2
        Me.BTN_DISCONNECT.Text = "Disconnect"
        '
        'BTN_CONNECT
        '
        Me.BTN_CONNECT.Location = New System.Drawing.Point(176, 22)
        Me.BTN_CONNECT.Name = "BTN_CONNECT"
        Me.BTN_CONNECT.Size = New System.Drawing.Size(68, 22)
        Me.BTN_CONNECT.TabIndex = 1
        Me.BTN_CONNECT.Text = "Connect"
        '
        'TXT_HOST
        '
        Me.TXT_HOST.Location = New System.Drawing.Point(12, 20)
        Me.TXT_HOST.Name = "TXT_HOST"
        Me.TXT_HOST.Size = New System.Drawing.Size(152, 20)
        Me.TXT_HOST.TabIndex = 0
        Me.TXT_HOST.Text = "library.uah.edu"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.TXT_COMMAND, Me.BTN_SEND})
        Me.GroupBox2.Location = New System.Drawing.Point(6, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 56)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Command"
        '
        'TXT_COMMAND
        '
        Me.TXT_COMMAND.Location = New System.Drawing.Point(10, 22)
        Me.TXT_COMMAND.Name = "TXT_COMMAND"
        Me.TXT_COMMAND.Size = New System.Drawing.Size(178, 20)
        Me.TXT_COMMAND.TabIndex = 0
        Me.TXT_COMMAND.Text = "guest"
        '
        'BTN_SEND
        '
        Me.BTN_SEND.Location = New System.Drawing.Point(198, 22)
        Me.BTN_SEND.Name = "BTN_SEND"
        Me.BTN_SEND.Size = New System.Drawing.Size(68, 22)
        Me.BTN_SEND.TabIndex = 3
        Me.BTN_SEND.Text = "Send"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TXT_RESULT, Me.Label1})
        Me.GroupBox3.Location = New System.Drawing.Point(8, 116)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 43)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Result"
        '
        'TXT_RESULT
        '
        Me.TXT_RESULT.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.TXT_RESULT.Location = New System.Drawing.Point(60, 19)
        Me.TXT_RESULT.Name = "TXT_RESULT"
        Me.TXT_RESULT.Size = New System.Drawing.Size(261, 16)
        Me.TXT_RESULT.TabIndex = 1
        Me.TXT_RESULT.Text = "(none)"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Result:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.TXT_RECEIVED})
        Me.GroupBox4.Location = New System.Drawing.Point(8, 161)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 118)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Received"
        '
        'TXT_RECEIVED
        '
        Me.TXT_RECEIVED.Location = New System.Drawing.Point(9, 21)
        Me.TXT_RECEIVED.Multiline = True
        Me.TXT_RECEIVED.Name = "TXT_RECEIVED"
        Me.TXT_RECEIVED.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_RECEIVED.Size = New System.Drawing.Size(313, 91)
        Me.TXT_RECEIVED.TabIndex = 0
        Me.TXT_RECEIVED.Text = ""
        '
        'BTN_CLOSE
        '
        Me.BTN_CLOSE.Location = New System.Drawing.Point(10, 285)
        Me.BTN_CLOSE.Name = "BTN_CLOSE"
        Me.BTN_CLOSE.Size = New System.Drawing.Size(62, 22)
        Me.BTN_CLOSE.TabIndex = 4
        Me.BTN_CLOSE.Text = "Close"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 364)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 14)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "in VB.NET."
        '
        'label14
        '
        Me.label14.Location = New System.Drawing.Point(263, 337)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(14, 16)
        Me.label14.TabIndex = 60
        Me.label14.Text = "it."
        '
        'TXT_URLCOMP
        '
        Me.TXT_URLCOMP.Location = New System.Drawing.Point(212, 337)
        Me.TXT_URLCOMP.Name = "TXT_URLCOMP"
        Me.TXT_URLCOMP.Size = New System.Drawing.Size(53, 14)
        Me.TXT_URLCOMP.TabIndex = 59
        Me.TXT_URLCOMP.TabStop = True
        Me.TXT_URLCOMP.Text = "download"
        '
        'pictureBox1
        '
        Me.pictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox1.Location = New System.Drawing.Point(10, 318)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(294, 3)
        Me.pictureBox1.TabIndex = 58
        Me.pictureBox1.TabStop = False
        '
        'TXT_URLMANUAL
        '
        Me.TXT_URLMANUAL.Location = New System.Drawing.Point(97, 351)
        Me.TXT_URLMANUAL.Name = "TXT_URLMANUAL"
        Me.TXT_URLMANUAL.Size = New System.Drawing.Size(41, 14)
        Me.TXT_URLMANUAL.TabIndex = 57
        Me.TXT_URLMANUAL.TabStop = True
        Me.TXT_URLMANUAL.Text = "manual"
        '
        'label13
        '
        Me.label13.Location = New System.Drawing.Point(132, 351)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(188, 14)
        Me.label13.TabIndex = 56
        Me.label13.Text = " about how to use a COM object"
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(10, 351)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(92, 14)
        Me.label12.TabIndex = 55
        Me.label12.Text = "Please check our"
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(10, 324)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(308, 28)
        Me.label11.TabIndex = 54
        Me.label11.Text = "This application requires the ActiveSocket COM component (ASocket.dll) to be inst" & _
        "alled. If not, please"
        '
        'TelnetGuiApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 385)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.label14, Me.TXT_URLCOMP, Me.pictureBox1, Me.TXT_URLMANUAL, Me.label13, Me.label12, Me.label11, Me.BTN_CLOSE, Me.GroupBox4, Me.GroupBox3, Me.GroupBox2, Me.GroupBox1})
        Me.Name = "TelnetGuiApp"
        Me.Text = "ActiveSocket Demo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_CONNECT As System.Windows.Forms.Button
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents BTN_DISCONNECT As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_URLMANUAL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_HOST As System.Windows.Forms.TextBox
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TXT_COMMAND As System.Windows.Forms.TextBox
    Friend WithEvents BTN_SEND As System.Windows.Forms.Button
    Friend WithEvents TXT_RESULT As System.Windows.Forms.Label
    Friend WithEvents BTN_CLOSE As System.Windows.Forms.Button
    Friend WithEvents TXT_URLCOMP As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TXT_RECEIVED As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label

End Class
