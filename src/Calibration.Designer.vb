Partial Class Calibration
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Calibration))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ZrVEdit = New System.Windows.Forms.TextBox
        Me.SpVEdit = New System.Windows.Forms.TextBox
        Me.ZrCEdit = New System.Windows.Forms.TextBox
        Me.SpCEdit = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AdjEdit = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ZrVEdit)
        Me.GroupBox1.Controls.Add(Me.SpVEdit)
        Me.GroupBox1.Controls.Add(Me.ZrCEdit)
        Me.GroupBox1.Controls.Add(Me.SpCEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Abgleichwerte"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(192, 128)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 24)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Berechnen"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(192, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "Abbruch"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(16, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "PC->EU103"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "EU103->PC"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Zero Spannungsausgang:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Span Spannungsausgang:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Zero Stromausgang:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Span Stromausgang:"
        '
        'ZrVEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ZrVEdit, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me.ZrVEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ZrVEdit.Location = New System.Drawing.Point(176, 96)
        Me.ZrVEdit.MaxLength = 4
        Me.ZrVEdit.Name = "ZrVEdit"
        Me.HelpProvider1.SetShowHelp(Me.ZrVEdit, True)
        Me.ZrVEdit.Size = New System.Drawing.Size(72, 20)
        Me.ZrVEdit.TabIndex = 9
        Me.ZrVEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ZrVEdit, "-128 ... 127")
        '
        'SpVEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.SpVEdit, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me.SpVEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.SpVEdit.Location = New System.Drawing.Point(176, 72)
        Me.SpVEdit.MaxLength = 5
        Me.SpVEdit.Name = "SpVEdit"
        Me.HelpProvider1.SetShowHelp(Me.SpVEdit, True)
        Me.SpVEdit.Size = New System.Drawing.Size(72, 20)
        Me.SpVEdit.TabIndex = 8
        Me.SpVEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.SpVEdit, "-1096 ... 1095")
        '
        'ZrCEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ZrCEdit, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me.ZrCEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ZrCEdit.Location = New System.Drawing.Point(176, 48)
        Me.ZrCEdit.MaxLength = 4
        Me.ZrCEdit.Name = "ZrCEdit"
        Me.HelpProvider1.SetShowHelp(Me.ZrCEdit, True)
        Me.ZrCEdit.Size = New System.Drawing.Size(72, 20)
        Me.ZrCEdit.TabIndex = 7
        Me.ZrCEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ZrCEdit, "-128 ... 127")
        '
        'SpCEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.SpCEdit, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me.SpCEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.SpCEdit.Location = New System.Drawing.Point(176, 24)
        Me.SpCEdit.MaxLength = 5
        Me.SpCEdit.Name = "SpCEdit"
        Me.HelpProvider1.SetShowHelp(Me.SpCEdit, True)
        Me.SpCEdit.Size = New System.Drawing.Size(72, 20)
        Me.SpCEdit.TabIndex = 6
        Me.SpCEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.SpCEdit, "-1096 ... 1095")
        '
        'AdjEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.AdjEdit, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me.AdjEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.AdjEdit.Location = New System.Drawing.Point(16, 56)
        Me.AdjEdit.MaxLength = 5
        Me.AdjEdit.Name = "AdjEdit"
        Me.HelpProvider1.SetShowHelp(Me.AdjEdit, True)
        Me.AdjEdit.Size = New System.Drawing.Size(72, 20)
        Me.AdjEdit.TabIndex = 7
        Me.AdjEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.AdjEdit, "-1096 ... 1095")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.AdjEdit)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 120)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Halbautomatischer Abgleich"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(104, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 19
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(192, 88)
        Me.Button6.Name = "Button6"
        Me.HelpProvider1.SetShowHelp(Me.Button6, True)
        Me.Button6.Size = New System.Drawing.Size(72, 24)
        Me.Button6.TabIndex = 18
        Me.Button6.Text = "Abbruch"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(16, 88)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(72, 24)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "Weiter"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(248, 28)
        Me.Label5.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Calibration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(294, 343)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "html/eu106v1q.htm#calibration")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Calibration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abgleich Analogausgang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SpVEdit As System.Windows.Forms.TextBox
    Friend WithEvents ZrCEdit As System.Windows.Forms.TextBox
    Friend WithEvents SpCEdit As System.Windows.Forms.TextBox
    Friend WithEvents ZrVEdit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents AdjEdit As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
