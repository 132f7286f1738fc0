Partial Class AOutDialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents AInvBox As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AOutDialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.AInvBox = New System.Windows.Forms.CheckBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AInvBox)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modus Analogausgang"
        '
        'AInvBox
        '
        Me.HelpProvider1.SetHelpKeyword(Me.AInvBox, "html/eu102v5g.htm#analogout")
        Me.HelpProvider1.SetHelpNavigator(Me.AInvBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.AInvBox.Location = New System.Drawing.Point(32, 72)
        Me.AInvBox.Name = "AInvBox"
        Me.HelpProvider1.SetShowHelp(Me.AInvBox, True)
        Me.AInvBox.Size = New System.Drawing.Size(96, 16)
        Me.AInvBox.TabIndex = 4
        Me.AInvBox.Text = "Invertierung"
        '
        'RadioButton4
        '
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton4, "html/eu102v5g.htm#analogout")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton4, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton4.Location = New System.Drawing.Point(168, 40)
        Me.RadioButton4.Name = "RadioButton4"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton4, True)
        Me.RadioButton4.Size = New System.Drawing.Size(72, 16)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "0..10V"
        '
        'RadioButton3
        '
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton3, "html/eu102v5g.htm#analogout")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton3, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton3.Location = New System.Drawing.Point(168, 24)
        Me.RadioButton3.Name = "RadioButton3"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton3, True)
        Me.RadioButton3.Size = New System.Drawing.Size(72, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "2..10V"
        '
        'RadioButton2
        '
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton2, "html/eu102v5g.htm#analogout")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton2, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton2.Location = New System.Drawing.Point(32, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, True)
        Me.RadioButton2.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "0..20mA"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton1, "html/eu102v5g.htm#analogout")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton1, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton1.Location = New System.Drawing.Point(32, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, True)
        Me.RadioButton1.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "4..20mA"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Ok"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(208, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Abbruch"
        '
        'AOutDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(294, 143)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AOutDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analogausgang"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
