''' <summary>
''' Test function: sets the pulse output of the transmitter high or low.
''' </summary>
Public Class PulsTest

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PulsTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteCaptions()
    End Sub

    Private Sub WriteCaptions()
        Text = ds(261)
        Button1.Text = ds(262)
        Button2.Text = ds(263)
        Button3.Text = ds(124)
        ' Only German, UK and US select a help file; for any other language HelpNamespace is left
        ' as it was.
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Comm sends the telegram; this form neither waits for nor checks a reply, and the new
        ' state shows in the monitor's next inputs reply.
        Comm.SetPulseOutHigh()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Comm.SetPulseOutLow()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closing leaves the pulse output as it was last set.
        Close()
    End Sub

End Class
