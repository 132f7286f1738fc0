''' <summary>
''' Program name and version. The check box is where the user sets InfoAtStart.
''' </summary>
Public Class Info

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Info_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteCaptions()
        ' Setting Checked raises CheckedChanged, which writes the same value back to InfoAtStart,
        ' so loading changes nothing.
        InfoBox.Checked = InfoAtStart
    End Sub

    Private Sub WriteCaptions()
        Text = ds(257)
        Label1.Text = ds(1)
        Label2.Text = ds(255) & My.Application.Info.Version.ToString()
        InfoBox.Text = ds(256)
        Button1.Text = ds(125)
    End Sub

    Private Sub InfoBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoBox.CheckedChanged
        ' The choice takes effect at once, with no cancel; Button1 only closes the form.
        InfoAtStart = InfoBox.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

End Class
