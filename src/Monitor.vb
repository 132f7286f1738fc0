''' <summary>
''' The transmitter monitor, Mon for the program's life: while shown it asks for the inputs with
''' Comm.RqInputs, and Comm hands every reply to PerformCycle. Form1.WriteCaptions sets its texts.
''' </summary>
Public Class Monitor

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Monitor_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then
            PerformCycle("", 15)
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped while asking, so that an error box of Comm does not pile up with every tick.
        Timer1.Stop()
        Comm.RqInputs()
        If Visible Then Timer1.Start()
    End Sub

    ''' <summary>
    ''' The inputs reply: FF 55 AA 02 len, nine data bytes, parity.
    ''' 5..8   input frequency in thousandths of Hz, as MBgn stores it, low byte first
    ''' 9      input 1 (NAMUR) level on the scale of NIhl and NIll
    ''' 10     input 2 state, 0 low, else high
    ''' 11..12 analog output on SetAnalogOut's scale (2000 = 4 mA or 2 V), low byte first
    ''' 13     pulse output state, 0 low, else high
    ''' Only a reply of exactly ExpectedLen bytes with parity 0 that is no overhead telegram shows
    ''' values; anything else clears them and says that no valid answer came.
    ''' </summary>
    Public Sub PerformCycle(ByVal s As String, ByVal ExpectedLen As Integer)
        If s.Length <> ExpectedLen OrElse s.Length < 15 OrElse Asc(GetLPar(s)) <> 0 OrElse Asc(s.Chars(3)) = 255 Then
            Label1.Text = ""
            Label2.Text = ""
            Label9.Text = ""
            ShowState(Label5, Label6, -1)
            ShowState(Label8, Label16, -1)
            Label10.Text = ds(112)
            Exit Sub
        End If
        Dim f As Integer = (((Asc(s.Chars(8)) << 8) + Asc(s.Chars(7)) << 8) + Asc(s.Chars(6)) << 8) + Asc(s.Chars(5))
        Dim a As Integer = (Asc(s.Chars(12)) << 8) + Asc(s.Chars(11))
        Label1.Text = Format(f / 1000, "####0.000") & ds(18)
        ' The same conversion as the printed NAMUR levels.
        Label2.Text = Format((255 - Asc(s.Chars(9))) / 33.6, "#0.0") & ds(21)
        ShowState(Label5, Label6, Asc(s.Chars(10)))
        Select Case US.OutMode
            Case 0, 1
                Label9.Text = Format(a / 500, "#0.00") & ds(21)
            Case Else
                Label9.Text = Format(a / 1000, "#0.00") & ds(22)
        End Select
        ShowState(Label8, Label16, Asc(s.Chars(13)))
        Label10.Text = ""
    End Sub

    ' The label of the present state is enabled, the other greyed; -1 greys both.
    Private Sub ShowState(ByVal high As Label, ByVal low As Label, ByVal b As Integer)
        high.Enabled = b > 0
        low.Enabled = b = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer1.Stop()
        Hide()
    End Sub

End Class
