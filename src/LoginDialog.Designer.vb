Partial Class LoginDialog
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
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents OperatorBtn As RadioButton
    Friend WithEvents SpecBtn As RadioButton
    Friend WithEvents NameEdit As TextBox
    Friend WithEvents KeyEdit As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents HelpProvider1 As HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OperatorBtn = New System.Windows.Forms.RadioButton()
        Me.SpecBtn = New System.Windows.Forms.RadioButton()
        Me.NameEdit = New System.Windows.Forms.TextBox()
        Me.KeyEdit = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.OperatorBtn)
        Me.GroupBox1.Controls.Add(Me.SpecBtn)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(280, 104)
        Me.GroupBox1.TabStop = False
        '
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Size = New System.Drawing.Size(256, 16)
        Me.OperatorBtn.Checked = True
        Me.OperatorBtn.Location = New System.Drawing.Point(32, 40)
        Me.OperatorBtn.Size = New System.Drawing.Size(120, 16)
        Me.OperatorBtn.TabIndex = 0
        Me.SpecBtn.Location = New System.Drawing.Point(32, 60)
        Me.SpecBtn.Size = New System.Drawing.Size(120, 16)
        Me.SpecBtn.TabIndex = 1
        Me.Button1.Location = New System.Drawing.Point(192, 72)
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.NameEdit)
        Me.GroupBox2.Controls.Add(Me.KeyEdit)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Size = New System.Drawing.Size(280, 128)
        Me.GroupBox2.TabStop = False
        '
        Me.Label2.Location = New System.Drawing.Point(16, 20)
        Me.Label2.Size = New System.Drawing.Size(256, 16)
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.NameEdit.Location = New System.Drawing.Point(120, 40)
        Me.NameEdit.Size = New System.Drawing.Size(144, 20)
        Me.NameEdit.TabIndex = 3
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.KeyEdit.Location = New System.Drawing.Point(120, 68)
        Me.KeyEdit.PasswordChar = "*"c
        Me.KeyEdit.Size = New System.Drawing.Size(144, 20)
        Me.KeyEdit.TabIndex = 4
        Me.Label5.Location = New System.Drawing.Point(16, 100)
        Me.Label5.Size = New System.Drawing.Size(256, 16)
        '
        Me.Button2.Location = New System.Drawing.Point(16, 256)
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 5
        Me.Button3.Location = New System.Drawing.Point(208, 256)
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 6
        '
        'LoginDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.Text = "Benutzeranmeldung"
        Me.ControlBox = False
        Me.ClientSize = New System.Drawing.Size(294, 287)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "LoginDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
