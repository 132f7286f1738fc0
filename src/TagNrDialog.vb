''' <summary>
''' Edits US.TagNr, at most the 32 characters that PSetToTStr gives the tag field.
''' </summary>
Public Class TagNrDialog

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub TagNrDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' F1 stays disabled until the Closed handler enables it again.
        F1.Enabled = False
        WriteCaptions()
        TagEdit.Text = US.TagNr
    End Sub

    Private Sub TagNrDialog_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        F1.Enabled = True
    End Sub

    Private Sub WriteCaptions()
        Text = ds(258)
        Label1.Text = ds(259)
        Button1.Text = ds(125)
        Button2.Text = ds(124)
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ReadProjectFile accepts only a file with a non-empty tag line.
        If TagEdit.Text.Trim() = "" Then
            MsgBox(ds(260), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            Exit Sub
        End If
        US.TagNr = TagEdit.Text
        PSetEdited = True
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
