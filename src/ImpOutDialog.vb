' Dialog for editing an output mode, a divider value and a counter value. Loading disables F1,
' assigns US to the TS field, sets captions and help file, then shows the current settings in the
' controls. Each text box checks its value when focus leaves and writes it to TS. OK copies the TS
' values and the radio-button mode back to US and sets PSetEdited. Closing the form by either
' button re-enables F1.
Option Strict Off
Option Explicit On 
Public Class ImpOutDialog
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds the pending divider and counter edits; only OK copies them into US.
	''' </summary>
	Private TS As PublicDeclarations.e103ParameterSet
	
	Private Sub ImpOutDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		F1.Enabled = False
		TS = US
		WriteCaptions()
		UpdateAll()
	End Sub
	
	Private Sub ImpOutDialog_Close(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		F1.Enabled = True
	End Sub
	
	Private Sub WriteCaptions()
		Me.Text = ds(39)
		GroupBox1.Text = ds(105)
		GroupBox2.Text = ds(104)
		RB1.Text = ds(23)
		RB2.Text = ds(24)
		RB3.Text = ds(25)
		RB4.Text = ds(26)
		RB5.Text = ds(27)
		RB6.Text = ds(28)
		Label1.Text = ds(12)
		Label2.Text = ds(13)
		IInvBox.Text = ds(37)
		Button1.Text = ds(125)
		Button2.Text = ds(124)
		With ToolTip1
			.SetToolTip(TextBox1, ds(348))
			.SetToolTip(TextBox2, ds(349))
		End With
		Select Case language
			Case Language.GE
				HelpProvider1.HelpNamespace = "Eu103g.chm"
			Case Language.UK, Language.US
				HelpProvider1.HelpNamespace = "Eu103e.chm"
		End Select
	End Sub
	
	
	Private Sub SetupModulo()
		' DvModulo is kept in hundredths, so a stored 150 shows as 1.5.
		TextBox1.Text = Format(TS.DvModulo / 100, "####0.##")
	End Sub
	
	Private Sub SetupCounter()
		TextBox2.Text = Format(TS.DCounter, "#########0")
	End Sub
	
	Private Sub UpdateAll()
		' The low three bits hold the mode 1 to 6; a value of 0 or 7 checks no radio button.
		Select Case US.ModeFlags And &H7S
			Case &H1S ' Frequenzteiler
				RB1.PerformClick()
			Case &H2S ' Zaehler 
				RB2.PerformClick()
			Case &H3S ' Grenzwert
				RB3.PerformClick()
			Case &H4S ' Richtung
				RB4.PerformClick()
			Case &H5S ' Lfm
				RB5.PerformClick()
			Case &H6S ' Min
				RB6.PerformClick()
		End Select
		
		' Bit &H80 is the flag shown by IInvBox.
		If (US.ModeFlags And &H80S) Then
			IInvBox.Checked = True
		Else
			IInvBox.Checked = False
		End If
		
		SetupModulo()
		SetupCounter()
	End Sub
	
	Private Sub GetModeSettings()
		' The mask &H78 clears the mode bits 0-2 and bit 7 but keeps bits 3-6, so the ORs below
		' set a fresh mode and flag. For example &HFF becomes &H78, and with RB3 checked it
		' becomes &H7B.
		US.ModeFlags = US.ModeFlags And &H78S
		If RB1.Checked Then
			US.ModeFlags = US.ModeFlags Or &H1S
		End If
		If RB2.Checked Then
			US.ModeFlags = US.ModeFlags Or &H2S
		End If
		If RB3.Checked Then
			US.ModeFlags = US.ModeFlags Or &H3S
		End If
		If RB4.Checked Then
			US.ModeFlags = US.ModeFlags Or &H4S
		End If
		If RB5.Checked Then
			US.ModeFlags = US.ModeFlags Or &H5S
		End If
		If RB6.Checked Then
			US.ModeFlags = US.ModeFlags Or &H6S
		End If
		If IInvBox.Checked Then
			US.ModeFlags = US.ModeFlags Or &H80S
		End If
	End Sub
	
	Private Sub TextBox1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
		If IsNotNumeric(eventArgs.KeyChar) Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TextBox1_Left(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBox1.Leave
		' Accepted range is 1 to 20000000. Any rejected value brings back the last accepted text.
		If IsNumeric(TextBox1.Text) Then
			Dim d As Double
			d = Convert.ToDouble(TextBox1.Text)
			If d < 1 Then
				MsgBox(ds(155), MsgBoxStyle.Exclamation, ds(1))
				SetupModulo()
				Exit Sub
			End If
			If d > 20000000 Then
				MsgBox(ds(156), MsgBoxStyle.Exclamation, ds(1))
				SetupModulo()
				Exit Sub
			End If
			' Converts to hundredths; CInt rounds half to even, so 12.345 gives 1234.5 and is
			' stored as 1234.
			TS.DvModulo = CInt(d * 100)
		Else
			MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
			SetupModulo()
		End If
	End Sub
	
	Private Sub TextBox2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
		If IsNotInteger(eventArgs.KeyChar) Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub TextBox2_Left(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBox2.Leave
        Dim l As Integer

        ' Empty text or text that does not fit an Integer is put back without a message.
        If Not Integer.TryParse(TextBox2.Text, l) Then
			SetupCounter()
			Exit Sub
		End If
		If l < 1 Then
			MsgBox(ds(157), MsgBoxStyle.Exclamation, ds(1))
			SetupCounter()
			Exit Sub
		End If
        If l > 2000000000 Then
			MsgBox(ds(158), MsgBoxStyle.Exclamation, ds(1))
			SetupCounter()
			Exit Sub
		End If
		
		TS.DCounter = l
	End Sub
	
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		' The divider and counter values were stored in TS on Leave and are copied back here with
		' the mode flags.
		US.DvModulo = TS.DvModulo
		US.DCounter = TS.DCounter
		' The mode is read from the radio buttons only here, so Cancel leaves US.ModeFlags
		' unchanged.
		GetModeSettings()
		PSetEdited = True
		Me.Close()
	End Sub
	
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		Me.Close()
	End Sub
End Class
