Option Strict Off
Option Explicit On
Partial Class ImpOutDialog
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
	Friend WithEvents RB3 As System.Windows.Forms.RadioButton
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents RB6 As System.Windows.Forms.RadioButton
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents RB2 As System.Windows.Forms.RadioButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents IInvBox As System.Windows.Forms.CheckBox
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents RB5 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents RB1 As System.Windows.Forms.RadioButton
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImpOutDialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.IInvBox = New System.Windows.Forms.CheckBox
        Me.RB6 = New System.Windows.Forms.RadioButton
        Me.RB5 = New System.Windows.Forms.RadioButton
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IInvBox)
        Me.GroupBox1.Controls.Add(Me.RB6)
        Me.GroupBox1.Controls.Add(Me.RB5)
        Me.GroupBox1.Controls.Add(Me.RB4)
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Funktion Impulsausgang"
        '
        'IInvBox
        '
        Me.IInvBox.Location = New System.Drawing.Point(16, 128)
        Me.IInvBox.Name = "IInvBox"
        Me.IInvBox.Size = New System.Drawing.Size(120, 16)
        Me.IInvBox.TabIndex = 6
        Me.IInvBox.Text = "Invertierung"
        '
        'RB6
        '
        Me.RB6.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.HelpProvider1.SetHelpKeyword(Me.RB6, "html/eu109sfo.htm#mini")
        Me.HelpProvider1.SetHelpNavigator(Me.RB6, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB6.Location = New System.Drawing.Point(16, 104)
        Me.RB6.Name = "RB6"
        Me.HelpProvider1.SetShowHelp(Me.RB6, True)
        Me.RB6.Size = New System.Drawing.Size(256, 16)
        Me.RB6.TabIndex = 5
        Me.RB6.Text = "Meldung bei Minimalwert-Abschaltung"
        '
        'RB5
        '
        Me.RB5.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.HelpProvider1.SetHelpKeyword(Me.RB5, "html/eu109sfo.htm#lfm")
        Me.HelpProvider1.SetHelpNavigator(Me.RB5, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB5.Location = New System.Drawing.Point(16, 88)
        Me.RB5.Name = "RB5"
        Me.HelpProvider1.SetShowHelp(Me.RB5, True)
        Me.RB5.Size = New System.Drawing.Size(256, 16)
        Me.RB5.TabIndex = 4
        Me.RB5.Text = "Leitungsfehler-Meldung"
        '
        'RB4
        '
        Me.RB4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.HelpProvider1.SetHelpKeyword(Me.RB4, "html/eu109sfo.htm#dir")
        Me.HelpProvider1.SetHelpNavigator(Me.RB4, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB4.Location = New System.Drawing.Point(16, 72)
        Me.RB4.Name = "RB4"
        Me.HelpProvider1.SetShowHelp(Me.RB4, True)
        Me.RB4.Size = New System.Drawing.Size(256, 16)
        Me.RB4.TabIndex = 3
        Me.RB4.Text = "Richtungserkennung bei Frequenzmessung"
        '
        'RB3
        '
        Me.RB3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.HelpProvider1.SetHelpKeyword(Me.RB3, "html/eu109sfo.htm#gw")
        Me.HelpProvider1.SetHelpNavigator(Me.RB3, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB3.Location = New System.Drawing.Point(16, 56)
        Me.RB3.Name = "RB3"
        Me.HelpProvider1.SetShowHelp(Me.RB3, True)
        Me.RB3.Size = New System.Drawing.Size(256, 16)
        Me.RB3.TabIndex = 2
        Me.RB3.Text = "Grenzwert-Funktion"
        '
        'RB2
        '
        Me.RB2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.HelpProvider1.SetHelpKeyword(Me.RB2, "html/eu109sfo.htm#cnt")
        Me.HelpProvider1.SetHelpNavigator(Me.RB2, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB2.Location = New System.Drawing.Point(16, 40)
        Me.RB2.Name = "RB2"
        Me.HelpProvider1.SetShowHelp(Me.RB2, True)
        Me.RB2.Size = New System.Drawing.Size(256, 16)
        Me.RB2.TabIndex = 1
        Me.RB2.Text = "Dosierzähler"
        '
        'RB1
        '
        Me.RB1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.RB1.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.RB1, "html/eu109sfo.htm#fmod")
        Me.HelpProvider1.SetHelpNavigator(Me.RB1, System.Windows.Forms.HelpNavigator.Topic)
        Me.RB1.Location = New System.Drawing.Point(16, 24)
        Me.RB1.Name = "RB1"
        Me.HelpProvider1.SetShowHelp(Me.RB1, True)
        Me.RB1.Size = New System.Drawing.Size(256, 16)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "Frequenzteiler"
        '
        'TextBox2
        '
        Me.HelpProvider1.SetHelpKeyword(Me.TextBox2, "html/eu109sfo.htm#cnt")
        Me.HelpProvider1.SetHelpNavigator(Me.TextBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TextBox2.Location = New System.Drawing.Point(168, 44)
        Me.TextBox2.Name = "TextBox2"
        Me.HelpProvider1.SetShowHelp(Me.TextBox2, True)
        Me.TextBox2.Size = New System.Drawing.Size(72, 20)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.Text = "1"
        '
        'TextBox1
        '
        Me.HelpProvider1.SetHelpKeyword(Me.TextBox1, "html/eu109sfo.htm#fmod")
        Me.HelpProvider1.SetHelpNavigator(Me.TextBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TextBox1.Location = New System.Drawing.Point(168, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.HelpProvider1.SetShowHelp(Me.TextBox1, True)
        Me.TextBox1.Size = New System.Drawing.Size(72, 20)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.Text = "5"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Dosierzähler:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Frequenzteilungsfaktor:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 248)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Ok"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(208, 248)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Abbruch"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 72)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parameter Impulsausgang"
        '
        'ImpOutDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(294, 279)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ImpOutDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impulsausgang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
