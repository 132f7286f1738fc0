''' <summary>
''' Main window of an editor for one parameter set. It loads, saves and prints the set, and it
''' requests and sends the set through Comm; its visible texts come from ds by index. Load fixes the
''' start sequence: start file, language file and captions, initial values, MRU menu, login window,
''' port search, then the default project. The shared flags PsetOrigin and PSetEdited record where
''' the current set came from and whether it was changed. The file and language handlers write these
''' flags, and the timer, the save prompt in RqParamSv, ForceEditInfo and the send controls read
''' them. Menu clicks and toolbar clicks run the same handlers, so both paths behave alike.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Main runs the message loop on a new Form1; Windows Forms and its common dialogs require the
    ''' single-threaded apartment set here.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' F1 is set before any other step, so it already refers to this form while the calls below
        ' run.
        F1 = Me
        ' The placeholder name must be set before WriteCaptions builds the title from it; Save
        ' treats this exact name as a set that has never been saved to a file.
        ActFileName = "unbenannt"
        ' The start file is read before the language file, and ReadLanguageFile then receives
        ' whatever value language holds at that point.
        ReadStartFile(StartFileName)
        ' If the language file cannot be read, the captions keep their designer texts and a
        ' message names the missing file from LgFileNames.
        If ReadLanguageFile(language) Then
            WriteCaptions()
        Else
            MsgBox("missing file " & LgFileNames(language), _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, _
                        ds(1))
        End If

        ' IniPset, IniAdjustValues and IniVortexArray run before default.103 is tried, so their
        ' values remain if that read fails; PsetOrigin is then left unchanged.
        IniPset()
        IniAdjustValues()
        IniVortexArray()
        ShowMRUF()
        ' Show does not wait, so loading goes on to the port search while the login window is
        ' open.
        UserLogin.Show()
        Comm.PortSearch()
        ' PsetOrigin 1 marks a set read from default.103; with this value ForceEditInfo warns
        ' before editing and the send controls stay off until an edit.
        If ReadProjectFile("default.103") Then
            PsetOrigin = 1 'default file geladen
        End If
        If InfoAtStart Then
            ShowInfo()
        End If
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles MyBase.Closing

        ' CancelEventArgs derives from EventArgs, so it can be passed on. Choosing Cancel in the
        ' save prompt sets e.Cancel, which keeps the form open, and the Closed handler below does
        ' not run.
        If Not RqParamSv(sender, e) Then
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' The start file is written on every exit. The port is closed only when openComPort is not
    ''' empty, which means a port is open.
    ''' </summary>
    Private Sub MainForm_Close(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Closed

        SaveStartFile(StartFileName)
        If openComPort <> "" Then
            Comm.ClosePort()
        End If
    End Sub

    ''' <summary>
    ''' Every tick rewrites all four status panels, so changes to the user, the port or the set
    ''' flags show up within one timer interval without other code touching the status bar.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        StatusBarPanel3.Text = Now.ToLongTimeString
        ' The same ds(49) and ds(50) entries label the operator and special buttons in UserLogin,
        ' so the status text matches the choice made there.
        If UserIsSpc Then
            StatusBarPanel2.Text = ds(47) & ds(50)
        Else
            StatusBarPanel2.Text = ds(47) & ds(49)
        End If
        StatusBarPanel4.Text = ds(59) & openComPort
        Dim t As String
        ' The origin text is chosen by offset, for example PsetOrigin 1 gives ds(54) and
        ' PsetOrigin 3 gives ds(56); ds(58) or ds(57) is then appended depending on PSetEdited.
        t = ds(52) & ds(53 + PsetOrigin)
        If PSetEdited Then
            t = t & ds(58)
        Else
            t = t & ds(57)
        End If
        StatusBarPanel1.Text = t

        'Enable and Protect Download when Paramatersatz Flash is working
        'and Protect Upload when Parametersatz Editorspeicher is working
        MenuItem15.Enabled = ((PsetOrigin = 3) Or PSetEdited)
        UploadBtn.Visible = ((PsetOrigin = 3) Or PSetEdited)
    End Sub

    ''' <summary>
    ''' Draws a one-page report of the values in US. Labels go at fx and values at fxr, 230 units
    ''' further right. y advances by vstep per line and by two vsteps before each section heading.
    ''' HasMorePages is never set, so the output is always a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim lm As Single = e.MarginBounds.Left
        Dim tm As Single = e.MarginBounds.Top
        Dim rm As Single = e.MarginBounds.Right
        Dim bm As Single = e.MarginBounds.Bottom

        Dim fB As New Font("arial", 12)
        Dim f As New Font("arial", 10)

        Dim vstep As Single = 20
        Dim fx As Single = lm + 20
        Dim fxr As Single = lm + 250

        Dim y As Single
        g.DrawString(ds(360), fB, Brushes.Black, lm, tm)
        g.DrawString(ds(361) & ActFileName, f, Brushes.Black, lm, tm + 20)
        ' DrawImage takes the upper-left, upper-right and lower-left corners of the target, so the
        ' first image is scaled into a 50 by 50 square in the top-right corner of the margins.
        Dim p1, p2, p3 As Point
        p1 = New Point(CInt(rm - 50), CInt(tm))
        p2 = New Point(CInt(rm), CInt(tm))
        p3 = New Point(CInt(rm - 50), CInt(tm + 50))
        Dim p As Point() = {p1, p2, p3}
        g.DrawImage(ImageList2.Images.Item(0), p)

        ' A rule at tm + 50 closes the header, and the body starts 20 units below it.
        g.DrawLine(Pens.Black, lm, tm + 50, rm, tm + 50)
        y = tm + 70
        g.DrawString(ds(362) & "  " & US.TagNr, fB, Brushes.Black, lm, y)
        y = y + vstep + vstep
        g.DrawString(ds(363), fB, Brushes.Black, lm, y)
        y = y + vstep

        g.DrawString(ds(364), f, Brushes.Black, fx, y)
        ' The "####0.###" format drops trailing zeros, for example MBgn 1500 prints "1.5" followed
        ' by ds(18).
        g.DrawString(Format(US.MBgn / 1000, "####0.###") & ds(18), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(365), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.MEnd / 1000, "####0.###") & ds(18), f, Brushes.Black, fxr, y)
        y = y + vstep

        g.DrawString(ds(366), f, Brushes.Black, fx, y)
        ' A Vt of zero prints the text ds(379) instead of a number.
        If US.Vt = 0 Then
            g.DrawString(ds(379), f, Brushes.Black, fxr, y)
        Else
            g.DrawString(Format(US.Vt, "####0"), f, Brushes.Black, fxr, y)
        End If
        y = y + vstep
        g.DrawString(ds(367), f, Brushes.Black, fx, y)
        ' UMG is printed negated and OMG as an offset above 100, for example UMG 25 gives "-2.5%"
        ' and OMG 50 gives "105.0%".
        g.DrawString(Format(-US.UMG / 10, "#0.0") & "%", f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(368), f, Brushes.Black, fx, y)
        g.DrawString(Format(100 + US.OMG / 10, "##0.0") & "%", f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(369), f, Brushes.Black, fx, y)
        ' Unlike the begin and end values above, Fmin always prints three decimals, so 2500 gives
        ' "2.500".
        g.DrawString(Format(US.Fmin / 1000, "####0.000") & ds(18), f, Brushes.Black, fxr, y)

        y = y + vstep
        g.DrawString(ds(370), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Tau, "####0") & ds(19), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(371), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Rmp / 10, "##0.0") & ds(20), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(372), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Burst, "##0") & "%", f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(373), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.BurstN, "#0"), f, Brushes.Black, fxr, y)

        y = y + vstep
        g.DrawString(ds(374), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Ll / 10, "#0.0") & "%", f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(375), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Hl / 10, "##0.0") & "%", f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(376), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.Hy / 10, "#0.0") & "%", f, Brushes.Black, fxr, y)

        y = y + vstep
        g.DrawString(ds(377), f, Brushes.Black, fx, y)
        ' Bit 16 set prints ds(38); the flag bits 64, 32 and 128 further down use the opposite
        ' mapping, where a set bit prints ds(128).
        If (US.ModeFlags And 16) <> 0 Then
            g.DrawString(ds(38), f, Brushes.Black, fxr, y)
        Else
            g.DrawString(ds(128), f, Brushes.Black, fxr, y)
        End If
        y = y + vstep
        g.DrawString(ds(378), f, Brushes.Black, fx, y)
        ' OutMode 0 or 1 scales by 10 with unit ds(21); any other mode scales by 20 with two
        ' decimals and unit ds(22), so 45 prints "2.25".
        Select Case US.OutMode
            Case 0, 1
                g.DrawString(Format(US.ErrorOut / 10, "#0.0") & ds(21), f, Brushes.Black, fxr, y)
            Case Else
                g.DrawString(Format(US.ErrorOut / 20, "#0.00") & ds(22), f, Brushes.Black, fxr, y)
        End Select

        y = y + vstep + vstep
        g.DrawString(ds(380), fB, Brushes.Black, lm, y)
        y = y + vstep
        g.DrawString(ds(381), f, Brushes.Black, fx, y)
        ' These raw values are counted down from 255 before scaling, for example NIll 87 gives 168
        ' / 33.6 = "5.0".
        g.DrawString(Format((255 - US.NIll) / 33.6, "#0.0") & ds(21), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(382), f, Brushes.Black, fx, y)
        g.DrawString(Format((255 - US.NIhl) / 33.6, "#0.0") & ds(21), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(383), f, Brushes.Black, fx, y)
        ' Iks also gets an offset after scaling: Iks 126 gives 129 / 64.6 ≈ 2.0, plus 3.8, printed
        ' as "5.8".
        g.DrawString(Format((255 - US.Iks) / 64.6 + 3.8, "#0.0") & ds(21), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(384), f, Brushes.Black, fx, y)
        g.DrawString(Format((255 - US.Idb) / 150, "#0.0") & ds(21), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(385), f, Brushes.Black, fx, y)
        ' VIhl and VIll are not inverted from 255, so VIhl 129 gives 129 / 12.9 = "10.0".
        g.DrawString(Format(US.VIhl / 12.9, "#0.0") & ds(22), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(386), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.VIll / 12.9, "#0.0") & ds(22), f, Brushes.Black, fxr, y)

        y = y + vstep + vstep
        g.DrawString(ds(387), fB, Brushes.Black, lm, y)
        y = y + vstep
        g.DrawString(ds(388), f, Brushes.Black, fx, y)
        If (US.ModeFlags And 64) = 64 Then
            g.DrawString(ds(128), f, Brushes.Black, fxr, y)
        Else
            g.DrawString(ds(38), f, Brushes.Black, fxr, y)
        End If

        y = y + vstep + vstep
        g.DrawString(ds(389), fB, Brushes.Black, lm, y)
        y = y + vstep
        g.DrawString(ds(390), f, Brushes.Black, fx, y)
        ' An OutMode outside 0 to 3 leaves the value column of this line empty.
        Select Case US.OutMode
            Case 0
                g.DrawString(ds(30), f, Brushes.Black, fxr, y)
            Case 1
                g.DrawString(ds(31), f, Brushes.Black, fxr, y)
            Case 2
                g.DrawString(ds(32), f, Brushes.Black, fxr, y)
            Case 3
                g.DrawString(ds(33), f, Brushes.Black, fxr, y)
        End Select

        y = y + vstep
        g.DrawString(ds(388), f, Brushes.Black, fx, y)
        If (US.ModeFlags And 32) = 32 Then
            g.DrawString(ds(128), f, Brushes.Black, fxr, y)
        Else
            g.DrawString(ds(38), f, Brushes.Black, fxr, y)
        End If

        y = y + vstep + vstep
        g.DrawString(ds(392), fB, Brushes.Black, lm, y)
        y = y + vstep
        g.DrawString(ds(393), f, Brushes.Black, fx, y)
        ' Only the low three bits select the text; the values 0 and 7 print no value.
        Select Case US.ModeFlags And 7
            Case 1
                g.DrawString(ds(23), f, Brushes.Black, fxr, y)
            Case 2
                g.DrawString(ds(24), f, Brushes.Black, fxr, y)
            Case 3
                g.DrawString(ds(25), f, Brushes.Black, fxr, y)
            Case 4
                g.DrawString(ds(26), f, Brushes.Black, fxr, y)
            Case 5
                g.DrawString(ds(27), f, Brushes.Black, fxr, y)
            Case 6
                g.DrawString(ds(28), f, Brushes.Black, fxr, y)
        End Select

        y = y + vstep
        g.DrawString(ds(388), f, Brushes.Black, fx, y)
        If (US.ModeFlags And 128) = 128 Then
            g.DrawString(ds(128), f, Brushes.Black, fxr, y)
        Else
            g.DrawString(ds(38), f, Brushes.Black, fxr, y)
        End If
        y = y + vstep
        g.DrawString(ds(394), f, Brushes.Black, fx, y)
        ' DvModulo is stored in hundredths, so 250 prints "2.5".
        g.DrawString(Format(US.DvModulo / 100, "####0.##"), f, Brushes.Black, fxr, y)
        y = y + vstep
        g.DrawString(ds(395), f, Brushes.Black, fx, y)
        g.DrawString(Format(US.DCounter, "#########0"), f, Brushes.Black, fxr, y)

        ' The footer rule sits 50 units above the bottom margin. Both fonts are created anew for
        ' each page and are disposed once drawing ends.
        g.DrawLine(Pens.Black, lm, bm - 50, rm, bm - 50)
        f.Dispose()
        fB.Dispose()

    End Sub

    Private Sub ForceEditInfo()
        ' And &HFE clears bit 0, so the test passes only for PsetOrigin 0 or 1 (3 And &HFE gives
        ' 2). The message only warns; the caller opens its dialog after it is dismissed.
        If (PsetOrigin And &HFE) = 0 And Not PSetEdited Then
            MsgBox(ds(188) & vbCrLf & vbCrLf & _
                   ds(189) & vbCrLf & _
                   ds(190) & vbCrLf & _
                   ds(191), _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, _
                        ds(1))
        End If
    End Sub

    ''' <summary>
    ''' True means the caller may go on. The prompt appears only for PsetOrigin 2 or an edited set.
    ''' No goes on without saving, and Cancel returns False. After Yes the result stays True
    ''' whatever the save handler does, including when its file dialog is closed without saving.
    ''' </summary>
    Function RqParamSv(ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim rst As MsgBoxResult
        RqParamSv = True
        If PsetOrigin = 2 Or PSetEdited Then
            rst = MsgBox(ds(186), MsgBoxStyle.YesNoCancel, ds(1))
            If rst = MsgBoxResult.Yes Then
                MenuItem_Save_Click(sender, e)
            ElseIf rst = MsgBoxResult.Cancel Then
                RqParamSv = False
            End If
        End If
    End Function
    Private Sub ShowInfo()
        ' Each call creates a new non-modal Info window, so repeated calls can open several
        ' windows.
        Dim InfoD As New Info
        InfoD.Show()
    End Sub

    ''' <summary>
    ''' Also rewrites texts on the UserLogin, Comm and Mon windows, so it runs again after each
    ''' language switch, open or save. A language value other than GE, UK or US leaves every help
    ''' namespace as it was.
    ''' </summary>
    Private Sub WriteCaptions()

        ' The title uses only the file-name part of ActFileName, for example "unbenannt" right
        ' after start.
        Text = System.IO.Path.GetFileName(ActFileName) & " - " & ds(1)
        MenuItem1.Text = ds(60)
        MenuItem17.Text = ds(61)
        MenuItem2.Text = ds(62)
        MenuItem3.Text = ds(63)
        MenuItem4.Text = ds(64)
        MenuItem5.Text = ds(65)
        MenuItem6.Text = ds(66)
        MenuItem7.Text = ds(67)
        MenuItem_Beenden.Text = ds(68)

        MenuItem10.Text = ds(69)
        MenuItem_Symbolleiste.Text = ds(70)
        MenuItem_Statusleiste.Text = ds(71)
        MenuItem32.Text = ds(91)
        MenuItem36.Text = ds(92)

        MenuItem8.Text = ds(72)
        MenuItem13.Text = ds(73)
        MenuItem14.Text = ds(74)
        MenuItem15.Text = ds(75)
        MenuItem16.Text = ds(76)
        MenuItem18.Text = ds(78)

        ' MenuItem22 and MenuItem26 both take ds(82).
        MenuItem22.Text = ds(82)

        MenuItem23.Text = ds(79)
        MenuItem24.Text = ds(80)
        MenuItem25.Text = ds(81)
        MenuItem26.Text = ds(82)
        MenuItem27.Text = ds(83)
        MenuItem19.Text = ds(84)
        MenuItem20.Text = ds(85)
        MenuItem28.Text = ds(86)
        MenuItem29.Text = ds(87)
        MenuItem21.Text = ds(88)
        MenuItem30.Text = ds(89)
        MenuItem31.Text = ds(90)

        'toolbar
        Neu.ToolTipText = ds(300)
        Öffnen.ToolTipText = ds(301)
        Speichern.ToolTipText = ds(302)
        Drucken.ToolTipText = ds(303)
        CommBtn.ToolTipText = ds(304)
        DownloadBtn.ToolTipText = ds(305)
        UploadBtn.ToolTipText = ds(306)
        MoniBtn.ToolTipText = ds(307)
        TagBtn.ToolTipText = ds(308)
        FmBtn.ToolTipText = ds(309)
        InputsBtn.ToolTipText = ds(310)
        AOutBtn.ToolTipText = ds(311)
        POutBtn.ToolTipText = ds(312)
        AdjBtn.ToolTipText = ds(313)
        SetAOutBtn.ToolTipText = ds(314)
        SetPOutBtn.ToolTipText = ds(315)

        'change help file
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select

        'Form UserLogin ---------------------------------------------
        UserLogin.Text = ds(196)

        UserLogin.Label1.Text = ds(197)
        UserLogin.Label2.Text = ds(198)
        UserLogin.Label3.Text = ds(250)
        UserLogin.Label4.Text = ds(251)
        UserLogin.Label5.Text = ds(252)


        UserLogin.GroupBox1.Text = ds(199)
        UserLogin.GroupBox2.Text = ds(253)

        ' The same entries appear in the status bar, so the operator and special labels match
        ' there.
        UserLogin.OperatorBtn.Text = ds(49)
        UserLogin.SpecBtn.Text = ds(50)

        UserLogin.Button1.Text = ds(123)
        UserLogin.Button2.Text = ds(125)
        UserLogin.Button3.Text = ds(124)

        Select Case language
            Case Language.GE
                UserLogin.HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                UserLogin.HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select

        'Form Communication ---------------------------------------------

        Comm.Text = ds(192)
        Comm.GroupBox1.Text = ds(193)
        Comm.Label1.Text = ds(194)
        Comm.Button1.Text = ds(125)
        Comm.Button2.Text = ds(124)

        Select Case language
            Case Language.GE
                Comm.HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                Comm.HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select


        'form Monitor ----------------------------------------------------------

        Mon.Text = ds(96)
        Mon.GroupBox1.Text = ds(97)
        Mon.GroupBox2.Text = ds(98)
        Mon.GroupBox3.Text = ds(99)
        Mon.GroupBox4.Text = ds(101)
        Mon.GroupBox5.Text = ds(109)

        Mon.Label3.Text = ds(102)
        Mon.Label4.Text = ds(103)
        Mon.Label5.Text = ds(106)
        Mon.Label6.Text = ds(107)

        Mon.Label7.Text = ds(100)
        Mon.Label8.Text = ds(106)
        Mon.Label16.Text = ds(107)

        Mon.Button1.Text = ds(124)

        Select Case language
            Case Language.GE
                Mon.HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                Mon.HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select

    End Sub
    Sub UserAdaption()
        ' Both branches set all five items, so their visibility always follows the current
        ' UserIsSpc value.
        If UserIsSpc Then
            MenuItem19.Visible = True
            MenuItem20.Visible = True
            AdjBtn.Visible = True
            SetAOutBtn.Visible = True
            SetPOutBtn.Visible = True
        Else
            MenuItem19.Visible = False
            MenuItem20.Visible = False
            AdjBtn.Visible = False
            SetAOutBtn.Visible = False
            SetPOutBtn.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The check mark of MenuItem_Symbolleiste holds the state. A value other than -1, 0 or 1
    ''' leaves it unchanged and only brings the toolbar's visibility in line with it.
    ''' </summary>
    Public Sub SetupToolBar(ByVal s As Integer)
        'Legende 
        'Mode   -1 Toggle SetupToolBar
        'Mode   0  hide Toolbar
        'Mode   1  show Toolbar
        Select Case s
            Case -1
                MenuItem_Symbolleiste.Checked = Not MenuItem_Symbolleiste.Checked
            Case 0
                MenuItem_Symbolleiste.Checked = False
            Case 1
                MenuItem_Symbolleiste.Checked = True
        End Select
        If MenuItem_Symbolleiste.Checked Then
            ToolBar1.Visible = True
        Else
            ToolBar1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as SetupToolBar, with the MenuItem_Statusleiste check mark as the state of the
    ''' status bar.
    ''' </summary>
    Public Sub SetupStatusBar(ByVal s As Integer)
        'Legende 
        'Mode   -1 Toggle SetupStatusBar
        'Mode   0  hide Statusbar
        'Mode   1  show Statusbar
        Select Case s
            Case -1
                MenuItem_Statusleiste.Checked = Not MenuItem_Statusleiste.Checked
            Case 0
                MenuItem_Statusleiste.Checked = False
            Case 1
                MenuItem_Statusleiste.Checked = True
        End Select
        If MenuItem_Statusleiste.Checked Then
            StatusBar1.Visible = True
        Else
            StatusBar1.Visible = False
        End If
    End Sub


    Public Sub ShowMRUF()
        ' All entries are hidden first, so a slot that is now empty does not keep an old name.
        ' MenuItem38 becomes visible once any slot is filled.
        MenuItem38.Visible = False
        MenuItem39.Visible = False
        MenuItem40.Visible = False
        MenuItem41.Visible = False
        MenuItem42.Visible = False
        MenuItem43.Visible = False

        ' Only the file name is shown while the full path stays in mru for opening. The slots are
        ' tested one by one, so an empty mru(1) followed by a filled mru(2) leaves a gap.
        If mru(0) <> "" Then
            MenuItem39.Text = System.IO.Path.GetFileName(mru(0))
            MenuItem39.Visible = True
            MenuItem38.Visible = True
        End If

        If mru(1) <> "" Then
            MenuItem40.Text = System.IO.Path.GetFileName(mru(1))
            MenuItem40.Visible = True
            MenuItem38.Visible = True
        End If

        If mru(2) <> "" Then
            MenuItem41.Text = System.IO.Path.GetFileName(mru(2))
            MenuItem41.Visible = True
            MenuItem38.Visible = True
        End If
        If mru(3) <> "" Then
            MenuItem42.Text = System.IO.Path.GetFileName(mru(3))
            MenuItem42.Visible = True
            MenuItem38.Visible = True
        End If
        If mru(4) <> "" Then
            MenuItem43.Text = System.IO.Path.GetFileName(mru(4))
            MenuItem43.Visible = True
            MenuItem38.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' No save prompt runs here. If the read fails, ActFileName, the flags and the title stay as
    ''' they were.
    ''' </summary>
    Private Sub OpenMRUFile(ByVal fname As String)
        If ReadProjectFile(fname) Then
            ActFileName = fname
            PsetOrigin = 3 'bestehender Parametersatz geladen
            PSetEdited = False
            WriteCaptions()
        End If

    End Sub
    Private Sub MenuItem_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MenuItem17.Click
        If RqParamSv(sender, e) Then
            ' When default.103 cannot be read, IniPset supplies the values and PsetOrigin keeps
            ' its old value; the name is reset to the placeholder in both cases.
            If ReadProjectFile("default.103") Then
                PsetOrigin = 1 'default file geladen
            Else
                IniPset()
            End If
            ActFileName = "unbenannt"
            WriteCaptions()
        End If
    End Sub
    Private Sub MenuItem_Oeffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MenuItem2.Click
        If RqParamSv(sender, e) Then
            With OpenFileDialog1
                ' The dialog starts in the folder of the most recent file when one is known.
                If mru(0) <> "" Then
                    .InitialDirectory = System.IO.Path.GetDirectoryName(mru(0))
                End If
                .Filter = "EU103 Project File (*.103)|*.103"
                If .ShowDialog() = DialogResult.OK Then
                    ' The name, origin and edit flag change only after a successful read, so a
                    ' failed open leaves the current set's state untouched.
                    If ReadProjectFile(.FileName) Then
                        ActFileName = .FileName
                        PsetOrigin = 3 'bestehender Parametersatz geladen
                        PSetEdited = False
                        WriteCaptions()
                    End If
                End If
                .Dispose()
            End With
        End If
    End Sub
    Private Sub MenuItem_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles MenuItem3.Click
        ' An edited or unnamed set always goes through the Save As dialog; only an unedited named
        ' set is written back directly to ActFileName.
        If ActFileName = "unbenannt" Or PSetEdited Then
            MenuItem_SaveAs_Click(sender, e)
        Else
            If SaveProjectFile(ActFileName) Then
                PsetOrigin = 3
                PSetEdited = False
                WriteCaptions()
            End If
        End If
    End Sub

    Private Sub MenuItem_SaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        With SaveFileDialog1
            .Filter = "EU103 Project File (*.103)|*.103"
            If .ShowDialog() = DialogResult.OK Then
                ' A cancelled dialog or a failed write leaves the name and flags unchanged.
                If SaveProjectFile(.FileName) Then
                    ActFileName = .FileName
                    PsetOrigin = 3
                    PSetEdited = False
                    WriteCaptions()
                End If
            End If
            .Dispose()
        End With

    End Sub

    Private Sub MenuItem_Drucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' The dialog is bound to PrintDocument1 so the chosen printer applies, and Print then
        ' raises PrintPage once.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub MenuItem_PrntPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub MenuItem_DruckerEinr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Both refer to the same PageSettings object, so the changes made in the dialog apply to
        ' the next preview and print.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        PageSetupDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Slots 0 to 4 map to MenuItem39 through MenuItem43, the same items ShowMRUF fills.
    ''' </summary>
    Private Sub MenuItem_MRU0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        OpenMRUFile(mru(0))
    End Sub

    Private Sub MenuItem_MRU1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        OpenMRUFile(mru(1))
    End Sub

    Private Sub MenuItem_MRU2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        OpenMRUFile(mru(2))
    End Sub
    Private Sub MenuItem_MRU3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        OpenMRUFile(mru(3))
    End Sub
    Private Sub MenuItem_MRU4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        OpenMRUFile(mru(4))
    End Sub
    Private Sub MenuItem_Beenden_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Beenden.Click
        ' Close raises Closing first, so the save prompt still applies when exiting through the
        ' menu.
        Me.Close()
    End Sub

    Private Sub MenuItem_Symbolleiste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Symbolleiste.Click
        SetupToolBar(-1) 'toggle
    End Sub
    Private Sub MenuItem_Statusleiste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Statusleiste.Click
        SetupStatusBar(-1) 'toggle
    End Sub

    Private Sub MenuItem_deutsch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        ' language changes only after the file is read, so a failed switch keeps the previous
        ' language and captions; the two handlers below follow the same rule.
        If ReadLanguageFile(Language.GE) Then
            language = Language.GE
            WriteCaptions()
        Else
            MsgBox("missing file " & LgFileNames(Language.GE), _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, _
                        ds(1))
        End If
    End Sub

    Private Sub MenuItem_english_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        If ReadLanguageFile(Language.UK) Then
            language = Language.UK
            WriteCaptions()
        Else
            MsgBox("missing file " & LgFileNames(Language.UK), _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, _
                        ds(1))
        End If
    End Sub
    Private Sub MenuItem_lguser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        If ReadLanguageFile(Language.US) Then
            language = Language.US
            WriteCaptions()
        Else
            MsgBox("missing file " & LgFileNames(Language.US), _
                        MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, _
                        ds(1))
        End If
    End Sub

    Private Sub MenuItem_Benutzer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        UserLogin.Show()
    End Sub

    Private Sub MenuItem_Einstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        ' The Debug flag selects the larger window size. BringToFront raises the window when it is
        ' already open behind others.
        If Debug Then
            Comm.Width = 498
            Comm.Height = 398
        Else
            Comm.Width = 300
            Comm.Height = 144
        End If

        Comm.Show()
        Comm.BringToFront()
    End Sub

    Private Sub MenuItem_RqPrm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Cancel in the save prompt skips the request entirely.
        If RqParamSv(sender, e) Then
            Comm.RqParams(True) 'construct dialog
        End If
    End Sub

    Private Sub MenuItem_SndPrm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        ' No save prompt runs here; the tick handler enables this item and shows UploadBtn only
        ' when PsetOrigin is 3 or the set is edited.
        Comm.SendParams(True)
    End Sub

    Private Sub MenuItem_Monitor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Mon.Show()
    End Sub
    Private Sub MenuItem_TagNr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        ' Each click creates a new dialog. The modal warning in ForceEditInfo comes first, and the
        ' dialog appears after it is dismissed; the dialog handlers below follow the same pattern.
        Dim TagD As New TagNrDialog
        ForceEditInfo()
        TagD.Show()
    End Sub
    Private Sub MenuItem_FM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Dim FmD As New FMDialog

        ForceEditInfo()
        FmD.Show()
    End Sub
    Private Sub MenuItem_Inputs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim InputsD As New Inputs
        ForceEditInfo()
        InputsD.Show()
    End Sub
    Private Sub MenuItem_AOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        Dim AoutD As New AOutDialog
        ForceEditInfo()
        AoutD.Show()
    End Sub
    Private Sub MenuItem_IOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Dim IoutD As New ImpOutDialog
        ForceEditInfo()
        IoutD.Show()
    End Sub
    Private Sub MenuItem_CalAOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        ' The window is kept in CalA rather than in a local variable; each click replaces it with
        ' a new one.
        CalA = New Calibration
        CalA.Show()
    End Sub
    Private Sub MenuItem_PulsTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim PT As New PulsTest
        PT.Show()
    End Sub
    Private Sub MenuItem_AOutTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Dim aot As New AOutTest
        aot.Show()
    End Sub

    Private Sub MenuItem_Inhalt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        ' GE opens the German help file, and UK and US share the other one; any other language
        ' opens nothing.
        Select Case language
            Case Language.GE
                Help.ShowHelp(Me, "Eu103g.chm")
            Case Language.UK, Language.US
                Help.ShowHelp(Me, "Eu103e.chm")
        End Select
    End Sub

    Private Sub MenuItem_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        ShowInfo()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' The handler is chosen by the button's position in ToolBar1.Buttons. Positions 0, 5, 10,
        ' 16 and 18 have no case and do nothing. Reordering the buttons changes which handler
        ' runs. Positions 19 and 20 open the output test and the pulse test, in the reverse order
        ' of their menu items.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 1
                MenuItem_Neu_Click(sender, e)
            Case 2
                MenuItem_Oeffnen_Click(sender, e)
            Case 3
                MenuItem_Save_Click(sender, e)
            Case 4
                MenuItem_Drucken_Click(sender, e)
            Case 6
                MenuItem_Einstellen_Click(sender, e)
            Case 7
                MenuItem_RqPrm_Click(sender, e)
            Case 8
                MenuItem_SndPrm_Click(sender, e)
            Case 9
                MenuItem_Monitor_Click(sender, e)
            Case 11
                MenuItem_TagNr_Click(sender, e)
            Case 12
                MenuItem_FM_Click(sender, e)
            Case 13
                MenuItem_Inputs_Click(sender, e)
            Case 14
                MenuItem_AOut_Click(sender, e)
            Case 15
                MenuItem_IOut_Click(sender, e)
            Case 17
                MenuItem_CalAOut_Click(sender, e)
            Case 19
                MenuItem_AOutTest_Click(sender, e)
            Case 20
                MenuItem_PulsTest_Click(sender, e)
        End Select
    End Sub
End Class
