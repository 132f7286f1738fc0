' Edits one parameter set on a form. On load the form disables F1, takes TS from US and fills
' every text box from TS through the Setup routines, each of which scales a stored value into
' display units. Each box filters keystrokes on KeyPress and checks its whole text on Leave: an
' accepted value is scaled back and stored in TS, while a rejected one raises a message box and
' the matching Setup routine refills the box from TS. Some limits tie fields together (MBgn, MEnd
' and Fmin; Ll, Hl and Hy), so the order in which boxes are left decides which entries pass.
' Button1 copies the TS fields and the Lfd flag into US, sets PSetEdited and closes; Button2 only
' closes.
Option Strict Off
Option Explicit On 
Public Class FMDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Working parameter set that every Setup routine reads and every Leave handler writes. It is
    ''' assigned from US on Load, and Button1 copies its fields into US one by one.
    ''' </summary>
    Private TS As PublicDeclarations.e103ParameterSet
	
    ''' <summary>
    ''' WriteCaptions runs here before TS is assigned, and again at the end of UpdateAll once TS
    ''' holds the values from US, so the OutMode-dependent Label25 text matches the loaded set.
    ''' </summary>
    Private Sub FMDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        F1.Enabled = False
        WriteCaptions()
        TS = US
        UpdateAll()
        ' MbgnEdit gets focus first, so its Leave check is the first to run when the user tabs
        ' away.
        MbgnEdit.Select()
        ' The form is 600 pixels wide when UserIsSpc is true and 302 otherwise.
        If UserIsSpc Then
            Me.Width = 600
        Else
            Me.Width = 302
        End If
    End Sub
	
    ''' <summary>
    ''' Closed fires however the form is closed, whether by either button or by the window frame, so
    ''' F1 is enabled again in every case.
    ''' </summary>
    Private Sub FMDialog_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        F1.Enabled = True
    End Sub
	
    Private Sub WriteCaptions()
        Me.Text = ds(111)
        GroupBox1.Text = ds(118)
        GroupBox2.Text = ds(119)
        GroupBox3.Text = ds(120)
        GroupBox4.Text = ds(121)
        GroupBox5.Text = ds(122)
        GroupBox6.Text = ds(110)
        GroupBox7.Text = ds(108)
        Label1.Text = ds(2)
        Label2.Text = ds(3)
        Label3.Text = ds(4)
        Label4.Text = ds(14)
        Label5.Text = ds(15)
        Label6.Text = ds(16)
        Label7.Text = ds(17)
        Label10.Text = ds(5)
        Label9.Text = ds(6)
        Label8.Text = ds(11)
        Label11.Text = ds(7)
        Label12.Text = ds(8)
        Label15.Text = ds(9)
        Label14.Text = ds(10)
        Label13.Text = ds(18)
        Label16.Text = ds(18)
        Label17.Text = ds(18)
        Label26.Text = ds(19)
        Label24.Text = ds(20)
        ' OutMode 0 and 1 select one text and every other value selects the other. SetupBa and
        ' TextBox_Ba_Left use the same split to scale ErrorOut, so the label and the value scale
        ' stay in step.
        Select Case TS.OutMode
            Case 0, 1 ' 0 .. 25,5 mA
                Label25.Text = ds(21)
            Case Else
                Label25.Text = ds(22)
        End Select
        Lfd_CheckBox.Text = ds(128)
        Button1.Text = ds(125)
        Button2.Text = ds(124)
        With ToolTip1
            .SetToolTip(MbgnEdit, ds(320))
            .SetToolTip(MendEdit, ds(321))
            .SetToolTip(VtEdit, ds(322))
            .SetToolTip(LlEdit, ds(323))
            .SetToolTip(HlEdit, ds(324))
            .SetToolTip(HyEdit, ds(325))
            .SetToolTip(BaEdit, ds(326))
            .SetToolTip(UmgEdit, ds(327))
            .SetToolTip(OmgEdit, ds(328))
            .SetToolTip(MfEdit, ds(329))
            .SetToolTip(TauEdit, ds(330))
            .SetToolTip(RmpEdit, ds(331))
            .SetToolTip(BxEdit, ds(332))
            .SetToolTip(BnEdit, ds(333))
        End With
        ' Any language value other than these three leaves HelpNamespace as it was.
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    ''' <summary>
    ''' MBgn is stored in thousandths of the display unit. For example, MBgn 12345 shows as
    ''' "12.345". MEnd and Fmin use the same scale.
    ''' </summary>
    Private Sub SetupMBgn()
        MbgnEdit.Text = Format(TS.MBgn / 1000, "####0.000")
    End Sub
    Private Sub SetupMEnd()
        MendEdit.Text = Format(TS.MEnd / 1000, "####0.000")
    End Sub
    Private Sub SetupVt()
        ' Vt, Tau, Burst and BurstN are shown unscaled as whole numbers.
        VtEdit.Text = Format(TS.Vt, "####0")
    End Sub
    Private Sub SetupUmg()
        ' UMG is stored as positive tenths of a value shown as negative. For example, UMG 25
        ' becomes -(2.5) and shows as "-2.5". TextBox_Umg_Left applies the inverse, 10 * (-a).
        UmgEdit.Text = Format(-(TS.UMG / 10), "#0.0")
    End Sub
    Private Sub SetupOmg()
        ' OMG is stored as tenths above 100. For example, OMG 125 becomes 100 + 12.5 and shows as
        ' "112.5".
        OmgEdit.Text = Format(100 + TS.OMG / 10, "##0.0")
    End Sub
    Private Sub SetupTau()
        TauEdit.Text = Format(TS.Tau, "####0")
    End Sub
    Private Sub SetupRmp()
        ' Rmp is stored in tenths, so 55 shows as "5.5". Ll, Hl and Hy use the same tenths scale.
        RmpEdit.Text = Format(TS.Rmp / 10, "##0.0")
    End Sub
    Private Sub SetupBurst()
        BxEdit.Text = Format(TS.Burst, "##0")
    End Sub
    Private Sub SetupBurstN()
        BnEdit.Text = Format(TS.BurstN, "#0")
    End Sub
    Private Sub SetupFmin()
        MfEdit.Text = Format(TS.Fmin / 1000, "####0.000")
    End Sub
    Private Sub SetupLl()
        LlEdit.Text = Format(TS.Ll / 10, "#0.0")
    End Sub
    Private Sub SetupHl()
        HlEdit.Text = Format(TS.Hl / 10, "##0.0")
    End Sub
    Private Sub SetupHy()
        HyEdit.Text = Format(TS.Hy / 10, "#0.0")
    End Sub
    Private Sub SetupBa()
        ' With OutMode 0 or 1, ErrorOut is in tenths, so 255 shows as "25.5". Otherwise it is in
        ' twentieths, so 255 shows as "12.75". The limits in TextBox_Ba_Left make both modes top
        ' out at a stored 255.
        Select Case TS.OutMode
            Case 0, 1 ' 0 .. 25,5 mA
                BaEdit.Text = Format(TS.ErrorOut / 10, "#0.0")
            Case Else
                BaEdit.Text = Format(TS.ErrorOut / 20, "#0.00")
        End Select
    End Sub
    Private Sub SetupLfdCheckb()
        ' With Option Strict Off, the masked integer is converted to Boolean, so any nonzero
        ' result (bit &H10 set) counts as true and leaves the box unchecked.
        If (TS.ModeFlags And 16) Then
            Lfd_CheckBox.Checked = False
        Else
            Lfd_CheckBox.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Refreshes every box from TS and then rewrites the captions. WriteCaptions comes last so that
    ''' Label25 follows the current OutMode.
    ''' </summary>
    Private Sub UpdateAll()
        SetupMBgn()
        SetupMEnd()
        SetupVt()
        SetupUmg()
        SetupOmg()
        SetupTau()
        SetupRmp()
        SetupBurst()
        SetupBurstN()
        SetupFmin()
        SetupLl()
        SetupHl()
        SetupHy()
        SetupBa()
        SetupLfdCheckb()
        WriteCaptions()
    End Sub

    ''' <summary>
    ''' Keys for which IsNotNumeric returns true are discarded by setting Handled. Text that arrives
    ''' by other routes, such as a context-menu paste, skips KeyPress, so the Leave handler still
    ''' checks the whole text.
    ''' </summary>
    Private Sub TextBox_Mbgn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MbgnEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The begin value must be non-negative and at least 1000 stored units (1.000 shown) below
    ''' MEnd. For example, with MEnd 5000, entering 4.5 gives 4500 &gt; 4000 and is rejected, while
    ''' 4.0 gives 4000 and is accepted.
    ''' </summary>
    Private Sub TextBox_Mbgn_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MbgnEdit.Leave
        If IsNumeric(MbgnEdit.Text) Then
            Dim a As Single = Convert.ToSingle(MbgnEdit.Text)
            If a < 0 Then
                MsgBox(ds(130), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupMBgn()
            ElseIf (a * 1000) > (TS.MEnd - 1000) Then
                MsgBox(ds(131), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupMBgn()
            Else
                ' Under Option Strict Off, the Single product is narrowed implicitly to the
                ' field's type. The same applies to every scaled assignment below.
                TS.MBgn = a * 1000
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupMBgn()
        End If
    End Sub

    Private Sub TextBox_MEnd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MendEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The end value may not exceed 10000 shown (10,000,000 stored) and must be at least 1.000
    ''' above both MBgn and Fmin. For example, with MBgn 2000 and Fmin 3000, entering 3.5 gives
    ''' 3500. That passes the MBgn check (3500 ≥ 3000) but fails the Fmin check (3500 &lt; 4000), so
    ''' the Fmin message is shown.
    ''' </summary>
    Private Sub TextBox_MEnd_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MendEdit.Leave
        If IsNumeric(MendEdit.Text) Then
            Dim a As Single = Convert.ToSingle(MendEdit.Text)
            If a > 10000 Then
                MsgBox(ds(132), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupMEnd()
            ElseIf (a * 1000) < (TS.MBgn + 1000) Then
                MsgBox(ds(133), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupMEnd()
            ElseIf (a * 1000) < (TS.Fmin + 1000) Then
                MsgBox(ds(134), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupMEnd()
            Else
                TS.MEnd = a * 1000
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupMEnd()
        End If
    End Sub
	
    Private Sub TextBox_Vt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VtEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' TryParse fails on text with a decimal point or on an empty box, and that path shows the
    ''' general message. Accepted values lie in 0 to 65535.
    ''' </summary>
    Private Sub TextBox_Vt_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VtEdit.Leave
        Dim a As Integer
        If Integer.TryParse(VtEdit.Text, a) Then
            If a < 0 Then
                MsgBox(ds(135), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupVt()
            ElseIf a > 65535 Then
                MsgBox(ds(136), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupVt()
            Else
                TS.Vt = a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupVt()
        End If
    End Sub

    Private Sub TextBox_Umg_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UmgEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Accepted values lie in -25 to 0 and are stored as 0 to 250. For example, -2.5 is stored as
    ''' 25.
    ''' </summary>
    Private Sub TextBox_Umg_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmgEdit.Leave
        If IsNumeric(UmgEdit.Text) Then
            Dim a As Single = Convert.ToSingle(UmgEdit.Text)
            If a < -25 Then
                MsgBox(ds(137), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupUmg()
            ElseIf a > 0 Then
                MsgBox(ds(138), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupUmg()
            Else
                TS.UMG = 10 * (-a)
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupUmg()
        End If
    End Sub
	
    Private Sub TextBox_Omg_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles OmgEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Accepted values lie in 100 to 125 and are stored as 0 to 250. For example, 112.5 is stored
    ''' as 125.
    ''' </summary>
    Private Sub TextBox_Omg_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OmgEdit.Leave
        If IsNumeric(OmgEdit.Text) Then
            Dim a As Single = Convert.ToSingle(OmgEdit.Text)
            If a < 100 Then
                MsgBox(ds(139), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupOmg()
            ElseIf a > 125 Then
                MsgBox(ds(140), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupOmg()
            Else
                TS.OMG = 10 * (a - 100)
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupOmg()
        End If
    End Sub
	
    Private Sub TextBox_Tau_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TauEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' This uses the same 0 to 65535 integer range and the same checks as Vt.
    ''' </summary>
    Private Sub TextBox_Tau_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TauEdit.Leave
        Dim a As Integer
        If Integer.TryParse(TauEdit.Text, a) Then
            If a < 0 Then
                MsgBox(ds(141), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupTau()
            ElseIf a > 65535 Then
                MsgBox(ds(142), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupTau()
            Else
                TS.Tau = a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupTau()
        End If
    End Sub

    Private Sub TextBox_Rmp_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RmpEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Accepted values lie in 0 to 500 and are stored in tenths as 0 to 5000.
    ''' </summary>
    Private Sub TextBox_Rmp_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RmpEdit.Leave
        If IsNumeric(RmpEdit.Text) Then
            Dim a As Single = Convert.ToSingle(RmpEdit.Text)
            If a < 0 Then
                MsgBox(ds(143), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupRmp()
            ElseIf a > 500 Then
                MsgBox(ds(144), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupRmp()
            Else
                TS.Rmp = 10 * a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupRmp()
        End If
    End Sub

    Private Sub TextBox_Bx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BxEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Whole numbers from 0 to 100 are accepted and stored unscaled.
    ''' </summary>
    Private Sub TextBox_Bx_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BxEdit.Leave
        Dim a As Integer
        If Integer.TryParse(BxEdit.Text, a) Then
            If a < 0 Then
                MsgBox(ds(145), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupBurst()
            ElseIf a > 100 Then
                MsgBox(ds(146), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupBurst()
            Else
                TS.Burst = a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupBurst()
        End If
    End Sub

    Private Sub TextBox_Bn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BnEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Whole numbers from 0 to 30 are accepted and stored unscaled.
    ''' </summary>
    Private Sub TextBox_Bn_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BnEdit.Leave
        Dim a As Integer
        If Integer.TryParse(BnEdit.Text, a) Then
            If a < 0 Then
                MsgBox(ds(147), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupBurstN()
            ElseIf a > 30 Then
                MsgBox(ds(148), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupBurstN()
            Else
                TS.BurstN = a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupBurstN()
        End If
    End Sub

    Private Sub TextBox_Fmin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MfEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This mirrors the Fmin check in TextBox_MEnd_Left: Fmin must be non-negative and at least
    ''' 1.000 below MEnd, so a stored MEnd of 5000 allows Fmin up to 4.000.
    ''' </summary>
    Private Sub TextBox_Fmin_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MfEdit.Leave
        If IsNumeric(MfEdit.Text) Then
            Dim a As Single = Convert.ToSingle(MfEdit.Text)
            If a < 0 Then
                MsgBox(ds(149), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupFmin()
            ElseIf (a * 1000) > (TS.MEnd - 1000) Then
                MsgBox(ds(150), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupFmin()
            Else
                TS.Fmin = a * 1000
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupFmin()
        End If
    End Sub

    Private Sub TextBox_Ll_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LlEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Ll, Hl and Hy keep Ll + Hy ≤ Hl in stored tenths, and each handler checks its own field
    ''' against the other two. For example, with Hl 500 and Hy 20, Ll may be at most 480 stored
    ''' (48.0 shown), so 48.1 is rejected.
    ''' </summary>
    Private Sub TextBox_Ll_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LlEdit.Leave
        If IsNumeric(LlEdit.Text) Then
            Dim a As Single = Convert.ToSingle(LlEdit.Text)
            If a < 0 Then
                MsgBox(ds(159), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupLl()
            ElseIf (a * 10) > (TS.Hl - TS.Hy) Then
                MsgBox(ds(160), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupLl()
            Else
                TS.Ll = 10 * a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupLl()
        End If
    End Sub
	
    Private Sub TextBox_Hl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HlEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' Hl has no separate negative check. Its lower bound is Ll + Hy, which is tested before the
    ''' upper limit of 100 shown (1000 stored).
    ''' </summary>
    Private Sub TextBox_Hl_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HlEdit.Leave
        If IsNumeric(HlEdit.Text) Then
            Dim a As Single = Convert.ToSingle(HlEdit.Text)
            If (10 * a) < (TS.Ll + TS.Hy) Then
                MsgBox(ds(161), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupHl()
            ElseIf a > 100 Then
                MsgBox(ds(162), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupHl()
            Else
                TS.Hl = 10 * a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupHl()
        End If
    End Sub

    Private Sub TextBox_Hy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HyEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' With Hl 500 and Ll 300, Hy may be at most 200 stored, which is 20.0 shown.
    ''' </summary>
    Private Sub TextBox_Hy_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyEdit.Leave
        If IsNumeric(HyEdit.Text) Then
            Dim a As Single = Convert.ToSingle(HyEdit.Text)
            If a < 0 Then
                MsgBox(ds(163), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupHy()
            ElseIf (10 * a) > (TS.Hl - TS.Ll) Then
                MsgBox(ds(164), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                SetupHy()
            Else
                TS.Hy = 10 * a
            End If
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupHy()
        End If
    End Sub

    Private Sub TextBox_Ba_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BaEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub
	
    ''' <summary>
    ''' The range depends on OutMode. Mode 0 or 1 allows 0 to 25.5 in tenths, and other modes allow
    ''' 0 to 12.75 in twentieths. Both store at most 255. Changing OutMode elsewhere changes how the
    ''' same stored number is shown.
    ''' </summary>
    Private Sub TextBox_Ba_Left(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaEdit.Leave
        If IsNumeric(BaEdit.Text) Then
            Dim a As Single = Convert.ToSingle(BaEdit.Text)
            Select Case TS.OutMode
                Case 0, 1 ' 0 .. 25.5 mA
                    If a < 0 Then
                        MsgBox(ds(151), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                        SetupBa()
                    ElseIf a > 25.5 Then
                        MsgBox(ds(152), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                        SetupBa()
                    Else
                        TS.ErrorOut = 10 * a
                    End If
                Case Else
                    If a < 0 Then
                        MsgBox(ds(153), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                        SetupBa()
                    ElseIf a > 12.75 Then
                        MsgBox(ds(154), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                        SetupBa()
                    Else
                        TS.ErrorOut = 20 * a
                    End If
            End Select
        Else
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            SetupBa()
        End If
    End Sub
	
    ''' <summary>
    ''' Clicking the button takes focus from the active box, so that box's Leave handler has stored
    ''' or rejected its value in TS before these copies run.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        US.MBgn = TS.MBgn
        US.MEnd = TS.MEnd
        US.Vt = TS.Vt
        US.UMG = TS.UMG
        US.OMG = TS.OMG
        US.Tau = TS.Tau
        US.Rmp = TS.Rmp
        US.Burst = TS.Burst
        US.BurstN = TS.BurstN
        US.Fmin = TS.Fmin
        US.Ll = TS.Ll
        US.Hl = TS.Hl
        US.Hy = TS.Hy
        US.ErrorOut = TS.ErrorOut
        ' This is the inverse of SetupLfdCheckb: checked clears bit &H10 and unchecked sets it.
        ' ModeFlags goes straight into US, not through TS.
        If Lfd_CheckBox.Checked Then
            US.ModeFlags = US.ModeFlags And &HEF
        Else
            US.ModeFlags = US.ModeFlags Or &H10
        End If
        ' PSetEdited is set only on this path. Button2 and the window frame close the form without
        ' copying and leave PSetEdited as it was.
        PSetEdited = True
        Close()
    End Sub

    ''' <summary>
    ''' Closes without copying TS into US. FMDialog_Close still re-enables F1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
