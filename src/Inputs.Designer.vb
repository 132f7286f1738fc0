Partial Class Inputs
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
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents VIhlEdit As TextBox
    Friend WithEvents VIllEdit As TextBox
    Friend WithEvents NdbEdit As TextBox
    Friend WithEvents NksEdit As TextBox
    Friend WithEvents NusEdit As TextBox
    Friend WithEvents NosEdit As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents InvCheckbox As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents HelpProvider1 As HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Inputs))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NdbEdit = New System.Windows.Forms.TextBox()
        Me.NksEdit = New System.Windows.Forms.TextBox()
        Me.NusEdit = New System.Windows.Forms.TextBox()
        Me.NosEdit = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.VIllEdit = New System.Windows.Forms.TextBox()
        Me.VIhlEdit = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.InvCheckbox = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 224)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingang 1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 72)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(264, 136)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.NdbEdit)
        Me.TabPage1.Controls.Add(Me.NksEdit)
        Me.TabPage1.Controls.Add(Me.NusEdit)
        Me.TabPage1.Controls.Add(Me.NosEdit)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(256, 110)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "NAMUR"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(216, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "mA"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(216, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 16)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "mA"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(216, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "mA"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(216, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "mA"
        '
        'NdbEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NdbEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.NdbEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.NdbEdit.Location = New System.Drawing.Point(136, 84)
        Me.NdbEdit.Name = "NdbEdit"
        Me.HelpProvider1.SetShowHelp(Me.NdbEdit, True)
        Me.NdbEdit.Size = New System.Drawing.Size(72, 20)
        Me.NdbEdit.TabIndex = 7
        Me.NdbEdit.Text = "0,0"
        '
        'NksEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NksEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.NksEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.NksEdit.Location = New System.Drawing.Point(136, 60)
        Me.NksEdit.Name = "NksEdit"
        Me.HelpProvider1.SetShowHelp(Me.NksEdit, True)
        Me.NksEdit.Size = New System.Drawing.Size(72, 20)
        Me.NksEdit.TabIndex = 6
        Me.NksEdit.Text = "0,0"
        '
        'NusEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NusEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.NusEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.NusEdit.Location = New System.Drawing.Point(136, 36)
        Me.NusEdit.Name = "NusEdit"
        Me.HelpProvider1.SetShowHelp(Me.NusEdit, True)
        Me.NusEdit.Size = New System.Drawing.Size(72, 20)
        Me.NusEdit.TabIndex = 5
        Me.NusEdit.Text = "0,0"
        '
        'NosEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NosEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.NosEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.NosEdit.Location = New System.Drawing.Point(136, 12)
        Me.NosEdit.Name = "NosEdit"
        Me.HelpProvider1.SetShowHelp(Me.NosEdit, True)
        Me.NosEdit.Size = New System.Drawing.Size(72, 20)
        Me.NosEdit.TabIndex = 4
        Me.NosEdit.Text = "0,0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Bruch-Grenze"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Kurzschluss-Grenze:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "untere Schwelle:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "obere Schwelle:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.VIllEdit)
        Me.TabPage2.Controls.Add(Me.VIhlEdit)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(256, 110)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Vortex"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(216, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "V"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(216, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "V"
        '
        'ComboBox1
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ComboBox1, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.ComboBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox1.Location = New System.Drawing.Point(40, 80)
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProvider1.SetShowHelp(Me.ComboBox1, True)
        Me.ComboBox1.Size = New System.Drawing.Size(184, 21)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Text = "Auswahl Vortex Typ:"
        '
        'VIllEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.VIllEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.VIllEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.VIllEdit.Location = New System.Drawing.Point(136, 36)
        Me.VIllEdit.Name = "VIllEdit"
        Me.HelpProvider1.SetShowHelp(Me.VIllEdit, True)
        Me.VIllEdit.Size = New System.Drawing.Size(72, 20)
        Me.VIllEdit.TabIndex = 9
        Me.VIllEdit.Text = "0,0"
        '
        'VIhlEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.VIhlEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.VIhlEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.VIhlEdit.Location = New System.Drawing.Point(136, 12)
        Me.VIhlEdit.Name = "VIhlEdit"
        Me.HelpProvider1.SetShowHelp(Me.VIhlEdit, True)
        Me.VIhlEdit.Size = New System.Drawing.Size(72, 20)
        Me.VIhlEdit.TabIndex = 8
        Me.VIhlEdit.Text = "0,0"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "untere Schwelle:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "obere Schwelle:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(264, 48)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "detektierter Modus:"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(168, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Vortex"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(32, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(88, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "NAMUR"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.InvCheckbox)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 40)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Eingang 2"
        '
        'InvCheckbox
        '
        Me.HelpProvider1.SetHelpKeyword(Me.InvCheckbox, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.InvCheckbox, System.Windows.Forms.HelpNavigator.Topic)
        Me.InvCheckbox.Location = New System.Drawing.Point(152, 16)
        Me.InvCheckbox.Name = "InvCheckbox"
        Me.HelpProvider1.SetShowHelp(Me.InvCheckbox, True)
        Me.InvCheckbox.Size = New System.Drawing.Size(120, 16)
        Me.InvCheckbox.TabIndex = 0
        Me.InvCheckbox.Text = "Invertierung"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Ok"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(208, 288)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Abbruch"
        '
        'Inputs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(294, 319)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Inputs"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Eingänge"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
