Partial Class FMDialog
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MbgnEdit As System.Windows.Forms.TextBox
    Friend WithEvents MendEdit As System.Windows.Forms.TextBox
    Friend WithEvents VtEdit As System.Windows.Forms.TextBox
    Friend WithEvents MfEdit As System.Windows.Forms.TextBox
    Friend WithEvents OmgEdit As System.Windows.Forms.TextBox
    Friend WithEvents UmgEdit As System.Windows.Forms.TextBox
    Friend WithEvents TauEdit As System.Windows.Forms.TextBox
    Friend WithEvents RmpEdit As System.Windows.Forms.TextBox
    Friend WithEvents BnEdit As System.Windows.Forms.TextBox
    Friend WithEvents BxEdit As System.Windows.Forms.TextBox
    Friend WithEvents HyEdit As System.Windows.Forms.TextBox
    Friend WithEvents HlEdit As System.Windows.Forms.TextBox
    Friend WithEvents LlEdit As System.Windows.Forms.TextBox
    Friend WithEvents BaEdit As System.Windows.Forms.TextBox
    Friend WithEvents Lfd_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FMDialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VtEdit = New System.Windows.Forms.TextBox()
        Me.MendEdit = New System.Windows.Forms.TextBox()
        Me.MbgnEdit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.HyEdit = New System.Windows.Forms.TextBox()
        Me.HlEdit = New System.Windows.Forms.TextBox()
        Me.LlEdit = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BaEdit = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lfd_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MfEdit = New System.Windows.Forms.TextBox()
        Me.OmgEdit = New System.Windows.Forms.TextBox()
        Me.UmgEdit = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TauEdit = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.RmpEdit = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BnEdit = New System.Windows.Forms.TextBox()
        Me.BxEdit = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.VtEdit)
        Me.GroupBox1.Controls.Add(Me.MendEdit)
        Me.GroupBox1.Controls.Add(Me.MbgnEdit)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 104)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Messbereich"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(232, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Hz"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(232, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Hz"
        '
        'VtEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.VtEdit, "html/eu108isl.htm#range")
        Me.HelpProvider1.SetHelpNavigator(Me.VtEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.VtEdit.Location = New System.Drawing.Point(144, 76)
        Me.VtEdit.MaxLength = 5
        Me.VtEdit.Name = "VtEdit"
        Me.HelpProvider1.SetShowHelp(Me.VtEdit, True)
        Me.VtEdit.Size = New System.Drawing.Size(72, 20)
        Me.VtEdit.TabIndex = 5
        Me.VtEdit.Text = "0"
        Me.ToolTip1.SetToolTip(Me.VtEdit, "0 ... 65535")
        '
        'MendEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MendEdit, "html/eu108isl.htm#range")
        Me.HelpProvider1.SetHelpNavigator(Me.MendEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.MendEdit.Location = New System.Drawing.Point(144, 52)
        Me.MendEdit.Name = "MendEdit"
        Me.HelpProvider1.SetShowHelp(Me.MendEdit, True)
        Me.MendEdit.Size = New System.Drawing.Size(72, 20)
        Me.MendEdit.TabIndex = 4
        Me.MendEdit.Text = "10000,000"
        Me.ToolTip1.SetToolTip(Me.MendEdit, "Messbereich Anfang +1 ... 10000,000")
        '
        'MbgnEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MbgnEdit, "html/eu108isl.htm#range")
        Me.HelpProvider1.SetHelpNavigator(Me.MbgnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.MbgnEdit.Location = New System.Drawing.Point(144, 28)
        Me.MbgnEdit.Name = "MbgnEdit"
        Me.HelpProvider1.SetShowHelp(Me.MbgnEdit, True)
        Me.MbgnEdit.Size = New System.Drawing.Size(72, 20)
        Me.MbgnEdit.TabIndex = 3
        Me.MbgnEdit.Text = "0,000"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Vorteiler (0 = auto):"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ende:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anfang:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.HyEdit)
        Me.GroupBox2.Controls.Add(Me.HlEdit)
        Me.GroupBox2.Controls.Add(Me.LlEdit)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 104)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Grenzwertüberwachung"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(232, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 16)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "%"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(232, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 16)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "%"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(232, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "%"
        '
        'HyEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.HyEdit, "html/eu109sfo.htm#gw")
        Me.HelpProvider1.SetHelpNavigator(Me.HyEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.HyEdit.Location = New System.Drawing.Point(144, 76)
        Me.HyEdit.Name = "HyEdit"
        Me.HelpProvider1.SetShowHelp(Me.HyEdit, True)
        Me.HyEdit.Size = New System.Drawing.Size(72, 20)
        Me.HyEdit.TabIndex = 6
        Me.HyEdit.Text = "1"
        '
        'HlEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.HlEdit, "html/eu109sfo.htm#gw")
        Me.HelpProvider1.SetHelpNavigator(Me.HlEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.HlEdit.Location = New System.Drawing.Point(144, 52)
        Me.HlEdit.Name = "HlEdit"
        Me.HelpProvider1.SetShowHelp(Me.HlEdit, True)
        Me.HlEdit.Size = New System.Drawing.Size(72, 20)
        Me.HlEdit.TabIndex = 5
        Me.HlEdit.Text = "70,0"
        '
        'LlEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.LlEdit, "html/eu109sfo.htm#gw")
        Me.HelpProvider1.SetHelpNavigator(Me.LlEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.LlEdit.Location = New System.Drawing.Point(144, 28)
        Me.LlEdit.Name = "LlEdit"
        Me.HelpProvider1.SetShowHelp(Me.LlEdit, True)
        Me.LlEdit.Size = New System.Drawing.Size(72, 20)
        Me.LlEdit.TabIndex = 4
        Me.LlEdit.Text = "30,0"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Hysterese:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "oberer Grenzwert:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "unterer Grenzwert:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.BaEdit)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Lfd_CheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 72)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Leitungsüberwachung"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(232, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 16)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "mA"
        '
        'BaEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.BaEdit, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.BaEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BaEdit.Location = New System.Drawing.Point(144, 44)
        Me.BaEdit.Name = "BaEdit"
        Me.HelpProvider1.SetShowHelp(Me.BaEdit, True)
        Me.BaEdit.Size = New System.Drawing.Size(72, 20)
        Me.BaEdit.TabIndex = 4
        Me.BaEdit.Text = "0,0"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Bruchaussteuerung:"
        '
        'Lfd_CheckBox
        '
        Me.HelpProvider1.SetHelpKeyword(Me.Lfd_CheckBox, "html/eu106hyr.htm#inputs")
        Me.HelpProvider1.SetHelpNavigator(Me.Lfd_CheckBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.Lfd_CheckBox.Location = New System.Drawing.Point(24, 24)
        Me.Lfd_CheckBox.Name = "Lfd_CheckBox"
        Me.HelpProvider1.SetShowHelp(Me.Lfd_CheckBox, True)
        Me.Lfd_CheckBox.Size = New System.Drawing.Size(40, 16)
        Me.Lfd_CheckBox.TabIndex = 0
        Me.Lfd_CheckBox.Text = "ein"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 312)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Ok"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(208, 312)
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, True)
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Abbruch"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.MfEdit)
        Me.GroupBox4.Controls.Add(Me.OmgEdit)
        Me.GroupBox4.Controls.Add(Me.UmgEdit)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(304, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(280, 104)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Messgrenzen"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(232, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 16)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "%"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(232, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 16)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "%"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(232, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Hz"
        '
        'MfEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MfEdit, "html/eu108isl.htm#untergr")
        Me.HelpProvider1.SetHelpNavigator(Me.MfEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.MfEdit.Location = New System.Drawing.Point(144, 76)
        Me.MfEdit.Name = "MfEdit"
        Me.HelpProvider1.SetShowHelp(Me.MfEdit, True)
        Me.MfEdit.Size = New System.Drawing.Size(72, 20)
        Me.MfEdit.TabIndex = 5
        Me.MfEdit.Text = "0"
        '
        'OmgEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.OmgEdit, "html/eu108isl.htm#untergr")
        Me.HelpProvider1.SetHelpNavigator(Me.OmgEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.OmgEdit.Location = New System.Drawing.Point(144, 52)
        Me.OmgEdit.Name = "OmgEdit"
        Me.HelpProvider1.SetShowHelp(Me.OmgEdit, True)
        Me.OmgEdit.Size = New System.Drawing.Size(72, 20)
        Me.OmgEdit.TabIndex = 4
        Me.OmgEdit.Text = "103,1"
        '
        'UmgEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.UmgEdit, "html/eu108isl.htm#untergr")
        Me.HelpProvider1.SetHelpNavigator(Me.UmgEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.UmgEdit.Location = New System.Drawing.Point(144, 28)
        Me.UmgEdit.Name = "UmgEdit"
        Me.HelpProvider1.SetShowHelp(Me.UmgEdit, True)
        Me.UmgEdit.Size = New System.Drawing.Size(72, 20)
        Me.UmgEdit.TabIndex = 3
        Me.UmgEdit.Text = "-1,2"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Mindestfrequenz:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "obere Messgrenze:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "untere Messgrenze:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.TauEdit)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Location = New System.Drawing.Point(304, 120)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(280, 56)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "PT1-Filter"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(232, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 16)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "ms"
        '
        'TauEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.TauEdit, "html/eu103wky.htm#pt1")
        Me.HelpProvider1.SetHelpNavigator(Me.TauEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.TauEdit.Location = New System.Drawing.Point(144, 28)
        Me.TauEdit.MaxLength = 5
        Me.TauEdit.Name = "TauEdit"
        Me.HelpProvider1.SetShowHelp(Me.TauEdit, True)
        Me.TauEdit.Size = New System.Drawing.Size(72, 20)
        Me.TauEdit.TabIndex = 4
        Me.TauEdit.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Tau:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.RmpEdit)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Location = New System.Drawing.Point(304, 184)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(280, 56)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Rampenfunktion"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(232, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 16)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "% / s"
        '
        'RmpEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.RmpEdit, "html/eu103wky.htm#ramp")
        Me.HelpProvider1.SetHelpNavigator(Me.RmpEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.RmpEdit.Location = New System.Drawing.Point(144, 28)
        Me.RmpEdit.Name = "RmpEdit"
        Me.HelpProvider1.SetShowHelp(Me.RmpEdit, True)
        Me.RmpEdit.Size = New System.Drawing.Size(72, 20)
        Me.RmpEdit.TabIndex = 4
        Me.RmpEdit.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Rampe (0 = aus):"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.BnEdit)
        Me.GroupBox7.Controls.Add(Me.BxEdit)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Location = New System.Drawing.Point(304, 248)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(280, 88)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Burst-Funktion"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(232, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 16)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "%"
        '
        'BnEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.BnEdit, "html/eu103wky.htm#burst")
        Me.HelpProvider1.SetHelpNavigator(Me.BnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BnEdit.Location = New System.Drawing.Point(144, 52)
        Me.BnEdit.MaxLength = 2
        Me.BnEdit.Name = "BnEdit"
        Me.HelpProvider1.SetShowHelp(Me.BnEdit, True)
        Me.BnEdit.Size = New System.Drawing.Size(72, 20)
        Me.BnEdit.TabIndex = 4
        Me.BnEdit.Text = "0"
        '
        'BxEdit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.BxEdit, "html/eu103wky.htm#burst")
        Me.HelpProvider1.SetHelpNavigator(Me.BxEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BxEdit.Location = New System.Drawing.Point(144, 28)
        Me.BxEdit.MaxLength = 3
        Me.BxEdit.Name = "BxEdit"
        Me.HelpProvider1.SetShowHelp(Me.BxEdit, True)
        Me.BxEdit.Size = New System.Drawing.Size(72, 20)
        Me.BxEdit.TabIndex = 3
        Me.BxEdit.Text = "0"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Burst n:"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Burst x (0 = aus):"
        '
        'FMDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 341)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FMDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frequenzmessung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
