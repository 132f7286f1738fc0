' Edits four calibration values and runs a guided adjustment that computes them from readings the
' user takes at two output points. The edit boxes show each shared value minus a fixed offset:
' 1096 for SpC and SpV, and 128 for ZrC and ZrV. A box writes its value back only when the typed
' number fits the range. The guided run is a state machine held in AutoAdjState. Button5 (Weiter)
' advances the steps that need the user, and Timer1 polls ComSuccess for the steps that wait on
' Comm. Timeouts, rejected readings and the final step all end through Button6, which unlocks the
' form and restores the saved output mode.
Option Strict On

Public Class Calibration

    ''' <summary>
    ''' Step of the guided run. States 2 to 5, 7, 10, 11, 13 and 15 wait on Timer1, and states 6, 8,
    ''' 12 and 14 wait for a reading typed into AdjEdit. States 0, 1, 9 and 16 wait for Weiter. From
    ''' state 3 on, OldOutMode holds a valid mode to restore.
    ''' </summary>
    Private AutoAdjState As Integer
    ''' <summary>
    ''' Ticks left before a waiting state gives up. It is reset to 8 after each command, so a reply
    ''' must arrive within eight Timer1 ticks.
    ''' </summary>
    Private Retry As Integer
    ''' <summary>
    ''' Last reading parsed from AdjEdit when the box loses focus. Weiter checks it against the
    ''' range of the current step.
    ''' </summary>
    Private AdjValue As Single
    ''' <summary>
    ''' Reading taken at the low point in state 6 or 12, kept for the span and zero computation at
    ''' the high point.
    ''' </summary>
    Private FirstAdjValue As Single
    ''' <summary>
    ''' US.OutMode as found when state 2 succeeds. It is put back by Button6, by closing the window,
    ''' and after the voltage values are computed.
    ''' </summary>
    Private OldOutMode As Byte

    Private Sub Calibration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' F1 stays disabled while this window is open and is enabled again in Calibration_Closed.
        F1.Enabled = False
        ' 232 is the collapsed height that hides the guided-run area; Button4 enlarges the form to
        ' 368 and Button6 shrinks it again.
        Me.Height = 232
        WriteCaptions()
        UpdateAll()
    End Sub

    Private Sub Calibration_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        F1.Enabled = True
        ' Closing the window during the adjustment cancels it as Abbruch does.
        If AutoAdjState >= 3 Then US.OutMode = OldOutMode
        CalA = Nothing
    End Sub

    Private Sub WriteCaptions()
        Me.Text = ds(239)
        GroupBox1.Text = ds(240)
        GroupBox2.Text = ds(220)
        Label1.Text = ds(176)
        Label2.Text = ds(177)
        Label3.Text = ds(178)
        Label4.Text = ds(179)
        Button1.Text = ds(93)
        Button2.Text = ds(94)
        Button3.Text = ds(124)
        Button4.Text = ds(241)
        Button5.Text = ds(123)
        Button6.Text = ds(124)
        With ToolTip1
            .SetToolTip(SpCEdit, ds(350))
            .SetToolTip(ZrCEdit, ds(351))
            .SetToolTip(SpVEdit, ds(352))
            .SetToolTip(ZrVEdit, ds(353))
        End With
        ' A language value other than the three listed leaves HelpNamespace unchanged.
        Select Case language
            Case Language.GE : HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US : HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Public Sub ShowRcvdCalibration()
        ' Public so code outside the form can refresh the four boxes from the shared values and
        ' show the confirmation.
        UpdateAll()
        MsgBox(ds(238), MsgBoxStyle.OKOnly Or MsgBoxStyle.Information, ds(1))
    End Sub

    Private Sub SetupSpC()
        ' Each Setup method shows a stored value minus its offset: SpC 1096 shows 0, and SpC 0
        ' shows -1096.
        SpCEdit.Text = Format$(SpC - 1096S, "###0")
    End Sub
    Private Sub SetupZrC()
        ZrCEdit.Text = Format$(ZrC - 128S, "##0")
    End Sub
    Private Sub SetupSpV()
        SpVEdit.Text = Format$(SpV - 1096S, "###0")
    End Sub
    Private Sub SetupZrV()
        ZrVEdit.Text = Format$(ZrV - 128S, "##0")
    End Sub
    Private Sub UpdateAll()
        SetupSpC()
        SetupZrC()
        SetupSpV()
        SetupZrV()
    End Sub

    Private Sub TextBox_SpC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SpCEdit.KeyPress
        ' Swallowed keys never reach the box. The Leave handler still checks the whole text.
        If IsNotInteger(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Unparsable text silently restores the box. Values outside -1096..1095 show a message and
    ''' restore the box. Any other value is stored with the offset added, so typing -20 stores SpC
    ''' 1076.
    ''' </summary>
    Private Sub TextBox_SpC_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpCEdit.Leave
        Dim i As Integer
        If Not Integer.TryParse(SpCEdit.Text, i) Then
            SetupSpC()
            Exit Sub
        End If
        If i < -1096 Then
            MsgBox(ds(234), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupSpC()
        ElseIf i > 1095 Then
            MsgBox(ds(235), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupSpC()
        Else
            SpC = CShort(i + 1096)
        End If
    End Sub

    Private Sub TextBox_ZrC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ZrCEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as SpC with the range -128..127 and offset 128, so typing 5 stores ZrC 133.
    ''' </summary>
    Private Sub TextBox_ZrC_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZrCEdit.Leave
        Dim i As Integer
        If Not Integer.TryParse(ZrCEdit.Text, i) Then
            SetupZrC()
            Exit Sub
        End If
        If i < -128 Then
            MsgBox(ds(236), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupZrC()
        ElseIf i > 127 Then
            MsgBox(ds(237), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupZrC()
        Else
            ZrC = CShort(i + 128)
        End If
    End Sub

    Private Sub TextBox_SpV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SpVEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same checks, messages and offset as the SpC box, applied to SpV.
    ''' </summary>
    Private Sub TextBox_SpV_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpVEdit.Leave
        Dim i As Integer
        If Not Integer.TryParse(SpVEdit.Text, i) Then
            SetupSpV()
            Exit Sub
        End If
        If i < -1096 Then
            MsgBox(ds(234), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupSpV()
        ElseIf i > 1095 Then
            MsgBox(ds(235), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupSpV()
        Else
            SpV = CShort(i + 1096)
        End If
    End Sub

    Private Sub TextBox_ZrV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ZrVEdit.KeyPress
        If IsNotInteger(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same checks, messages and offset as the ZrC box, applied to ZrV.
    ''' </summary>
    Private Sub TextBox_ZrV_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZrVEdit.Leave
        Dim i As Integer
        If Not Integer.TryParse(ZrVEdit.Text, i) Then
            SetupZrV()
            Exit Sub
        End If
        If i < -128 Then
            MsgBox(ds(236), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupZrV()
        ElseIf i > 127 Then
            MsgBox(ds(237), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            SetupZrV()
        Else
            ZrV = CShort(i + 128)
        End If
    End Sub

    Private Sub TextBox_Adj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AdjEdit.KeyPress
        ' IsNotNumeric, unlike IsNotInteger, is used here because readings may have decimals.
        If IsNotNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox_Adj_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdjEdit.Leave
        ' IsNumeric and Convert.ToSingle both follow the current culture's decimal separator. Bad
        ' text resets AdjValue to 0, which lies outside every range Weiter accepts, so the step
        ' will be cancelled.
        If IsNumeric(AdjEdit.Text) Then
            AdjValue = Convert.ToSingle(AdjEdit.Text)
        Else
            AdjValue = 0
            MsgBox(ds(129), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
            AdjEdit.Text = "0"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click ' EU103->PC
        Comm.SendGetCal()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click ' PC->EU103
        ' Passes True, unlike the SendPutCal(False) issued early in the guided run.
        Comm.SendPutCal(True)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click ' Abbruch
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click ' Berechnen
        ' Locks the manual buttons and boxes so the shared values can't be edited while the run
        ' computes them. AdjEdit stays disabled until a reading is awaited.
        Me.Height = 368
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = True
        SpCEdit.Enabled = False
        ZrCEdit.Enabled = False
        SpVEdit.Enabled = False
        ZrVEdit.Enabled = False
        Label5.Text = ds(221) & ds(123)
        AutoAdjState = 0
        Label6.Text = ""
        AdjEdit.Text = "0"
        AdjEdit.Enabled = False
    End Sub                 ' Berechnen

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click  ' Abbruch
        ' Re-enables what Button4 locked. AutoAdjState is left as it is; Button4 resets it to 0
        ' before the next run.
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        SpCEdit.Enabled = True
        ZrCEdit.Enabled = True
        SpVEdit.Enabled = True
        ZrVEdit.Enabled = True
        Me.Height = 232
        ' This handler is the single cancel path, for both the user and the timer. It stops
        ' polling, unlocks the manual controls and gives the set back the output mode that state
        ' 2 replaced, but it leaves the device settings as they are.
        Timer1.Stop()
        If AutoAdjState >= 3 Then US.OutMode = OldOutMode
    End Sub

    ''' <summary>
    ''' A computed span or zero that the edit boxes would refuse gets their message and cancels the
    ''' adjustment.
    ''' </summary>
    Private Function OutOfRange(ByVal dtdZ As Single, ByVal c As Single) As Boolean
        ' The zero is checked first, so when both values are out of range only the zero message
        ' appears. The limits match the edit boxes. Because CInt rounds, c = 127.4 passes but c =
        ' 127.6 becomes 128 and fails.
        If CInt(c) < -128 Or CInt(c) > 127 Then
            MsgBox(ds(If(c < 0, 236, 237)), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
        ElseIf CInt(dtdZ) < -1096 Or CInt(dtdZ) > 1095 Then
            MsgBox(ds(If(dtdZ < 0, 234, 235)), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
        Else
            Return False
        End If
        ' The cancel runs before returning True, so the caller only needs to exit.
        Button6.PerformClick()
        Return True
    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click 'Weiter
        Dim t0, t1, t, dtdZ, c As Single
        ' States not listed here do nothing. In waiting states Button5 is disabled anyway.
        Select Case AutoAdjState
            Case 0 : ' Start Button4_Click
                Label5.Text = ds(222) & ds(123)
                AutoAdjState = 1

            Case 1 : ' Start Adjustment
                ' IniAdjustValues runs before UpdateAll so the boxes show what it set. RqParams
                ' starts the exchange that state 2 polls for.
                IniAdjustValues()
                UpdateAll()
                Comm.RqParams(False)
                Retry = 8
                Timer1.Start()
                AutoAdjState = 2
                ' Weiter stays off until state 5 sees the reply, so the user can't skip the setup
                ' exchange.
                Button5.Enabled = False

            Case 6 : ' current 4 mA
                Timer1.Stop()
                AdjEdit.Enabled = False
                ' The low current reading must lie between 3 and 5. Anything else cancels the run.
                If AdjValue < 3 Or AdjValue > 5 Then
                    MsgBox(ds(227), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
                    Button6.PerformClick()
                Else
                    FirstAdjValue = AdjValue
                    AutoAdjState = 7
                    ' Switches to the high output, and the 500 ms interval makes state 7 poll
                    ' quickly for the reply.
                    Comm.SetAnalogOut(10000)
                    Retry = 8
                    Timer1.Interval = 500
                    Timer1.Start()

                End If

            Case 8 : ' current 20 mA
                Timer1.Stop()
                AdjEdit.Enabled = False
                If AdjValue < 15 Or AdjValue > 21.5 Then
                    MsgBox(ds(228), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
                    Button6.PerformClick()
                Else
                    ' With readings of 4.1 and 20.2: t0 = 0.005, t1 = 0.01, t = 1.00625, dtdZ ≈
                    ' -15.90 and c ≈ -90.14. These are stored as SpC 1080 and ZrC 38. Exact
                    ' readings of 4 and 20 give t = 1 and store 1096 and 128.
                    t0 = (FirstAdjValue - 4!) / 20!
                    t1 = (AdjValue - 20!) / 20!
                    t = CSng(1.0# + (t1 - t0) / 0.8)
                    dtdZ = CSng((1 / t - 1) / 0.0003906)
                    c = CSng((0.2 * (t - 1) - t0) / 0.0000416)
                    ' CInt rounds half to even before the stored offsets of 1096 and 128 are added
                    ' back.
                    If OutOfRange(dtdZ, c) Then Exit Sub
                    SpC = CShort(CInt(dtdZ) + 1096)
                    ZrC = CShort(CInt(c) + 128)
                    UpdateAll()
                    ' The run pauses at state 9 so the user sees the new current values before the
                    ' voltage half begins.
                    Label5.Text = ds(229) & ds(123)
                    AutoAdjState = 9
                End If

            Case 9 : ' Continue Adjustment Current
                US.OutMode = 3
                Timer1.Interval = 500
                Timer1.Start()
                Comm.SendParams(False)
                Retry = 8
                AutoAdjState = 10

            Case 12 : ' Spannungsausgang
                Timer1.Stop()
                AdjEdit.Enabled = False
                ' The low voltage reading must lie between 1 and 3. Anything else cancels.
                If AdjValue < 1 Or AdjValue > 3 Then
                    MsgBox(ds(231), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
                    Button6.PerformClick()
                Else
                    FirstAdjValue = AdjValue

                    AutoAdjState = 13
                    Comm.SetAnalogOut(10000)
                    Retry = 8
                    Timer1.Interval = 500
                    Timer1.Start()

                End If

            Case 14
                Timer1.Stop()
                AdjEdit.Enabled = False
                If AdjValue < 7 Or AdjValue > 11.5 Then
                    MsgBox(ds(233), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, ds(1))
                    Button6.PerformClick()
                Else
                    ' Same computation as the current half, with 2 and 10 in place of 4 and 20 and
                    ' with divisor 0.0000377. Readings of 2 and 10 store SpV 1096 and ZrV 128.
                    t0 = (FirstAdjValue - 2!) / 10!
                    t1 = (AdjValue - 10!) / 10!
                    t = CSng(1.0# + (t1 - t0) / 0.8)
                    dtdZ = CSng((1 / t - 1) / 0.0003906)
                    c = CSng((0.2 * (t - 1) - t0) / 0.0000377)

                    If OutOfRange(dtdZ, c) Then Exit Sub
                    SpV = CShort(CInt(dtdZ) + 1096)
                    ZrV = CShort(CInt(c) + 128)

                    UpdateAll()
                    ' The original mode is restored before SendParams, so that send carries it.
                    ' State 15 then waits for the acknowledgement.
                    US.OutMode = OldOutMode
                    Timer1.Interval = 500
                    Timer1.Start()
                    Comm.SendParams(False)
                    Retry = 8
                    AutoAdjState = 15
                End If

            Case 16 :
                Comm.SendPutCal(True)
                Button6.PerformClick()

        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each waiting state checks ComSuccess once per tick. The expected code advances the run;
        ' any other code counts Retry down and cancels at zero. States 6, 8, 12 and 14 instead
        ' repeat the current output command every 5 s while the user measures.
        Select Case AutoAdjState
            Case 2
                If ComSuccess = 1 Then
                    AutoAdjState = 3
                    ' The mode is saved only here, after the reply succeeds. That is why both
                    ' cancel paths restore it only from state 3 on.
                    OldOutMode = US.OutMode
                    US.OutMode = 1
                    Comm.SendParams(False)
                    Retry = 8
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 3
                If ComSuccess = 0 Then
                    AutoAdjState = 4
                    Comm.SendPutCal(False)
                    Retry = 8
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 4
                If ComSuccess = 5 Then 'ComSucessULong And GETSTATUS
                    AutoAdjState = 5
                    ' Drives the low output point. State 5 waits for the reply before asking the
                    ' user for a reading.
                    Comm.SetAnalogOut(2000)
                    Retry = 8
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 5
                If ComSuccess = 3 Then ' ALIVE
                    Label6.Text = ds(21)
                    AdjEdit.Enabled = True
                    AdjEdit.Select()
                    Label5.Text = ds(223) & ds(123)
                    AutoAdjState = 6
                    Button5.Enabled = True
                    ' The slower interval only paces the output repeats in state 6, which need no
                    ' reply.
                    Timer1.Interval = 5000
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 6
                Comm.SetAnalogOut(2000)

            Case 7
                If ComSuccess = 3 Then ' ALIVE
                    AdjEdit.Enabled = True
                    AdjEdit.Text = "0"
                    AdjEdit.Select()
                    Label5.Text = ds(225) & ds(123)
                    AutoAdjState = 8
                    Button5.Enabled = True
                    Timer1.Interval = 5000
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 8
                Comm.SetAnalogOut(10000)

            Case 10
                If ComSuccess = 0 Then
                    AutoAdjState = 11
                    ' Back at the low point for the voltage readings, after the mode change was
                    ' acknowledged in state 10.
                    Comm.SetAnalogOut(2000)
                    Retry = 8
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 11
                If ComSuccess = 3 Then
                    Label6.Text = ds(22)
                    AdjEdit.Enabled = True
                    AdjEdit.Text = "0"
                    AdjEdit.Select()
                    Label5.Text = ds(230) & ds(123)
                    AutoAdjState = 12
                    Button5.Enabled = True
                    Timer1.Interval = 5000
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 12
                Comm.SetAnalogOut(2000)

            Case 13
                If ComSuccess = 3 Then
                    AdjEdit.Enabled = True
                    AdjEdit.Text = "0"
                    AdjEdit.Select()
                    Label5.Text = ds(232) & ds(123)
                    AutoAdjState = 14
                    Button5.Enabled = True
                    Timer1.Interval = 5000
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

            Case 14
                Comm.SetAnalogOut(10000)

            Case 15
                If ComSuccess = 0 Then
                    AutoAdjState = 16
                    ' Polling ends here. State 16 waits for the user to press Weiter for the final
                    ' write.
                    Timer1.Stop()
                    Label5.Text = ds(224) & ds(123)
                Else
                    Retry -= 1
                    If Retry = 0 Then Button6.PerformClick()
                End If

        End Select
    End Sub
End Class
