Partial Class Monitor
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider1 As HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox1.TabStop = False
        Me.Label1.Location = New System.Drawing.Point(112, 20)
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox2.TabStop = False
        Me.Label3.Location = New System.Drawing.Point(16, 20)
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label2.Location = New System.Drawing.Point(112, 20)
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox3.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox3.TabStop = False
        Me.Label4.Location = New System.Drawing.Point(16, 20)
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label5.Location = New System.Drawing.Point(112, 20)
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label6.Location = New System.Drawing.Point(184, 20)
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox4.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox4.TabStop = False
        Me.Label7.Location = New System.Drawing.Point(16, 20)
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label9.Location = New System.Drawing.Point(112, 20)
        Me.Label9.Size = New System.Drawing.Size(160, 16)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox5.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox5.TabStop = False
        Me.Label8.Location = New System.Drawing.Point(112, 20)
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label16.Location = New System.Drawing.Point(184, 20)
        Me.Label16.Size = New System.Drawing.Size(64, 16)
        '
        Me.Label10.Location = New System.Drawing.Point(16, 296)
        Me.Label10.Size = New System.Drawing.Size(176, 16)
        Me.Button1.Location = New System.Drawing.Point(208, 292)
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Monitor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.Text = "Messumformer Monitor"
        Me.ControlBox = False
        Me.ClientSize = New System.Drawing.Size(294, 323)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Monitor"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
