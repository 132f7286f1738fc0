''' <summary>
''' The one UserLogin for the program's life: Form1.WriteCaptions sets its texts. Operator needs
''' nothing; specialist needs UserName and UserKey.
''' </summary>
Public Class LoginDialog

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub LoginDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first showing is at start, before anyone has logged in.
        F1.UserAdaption()
    End Sub

    ' Weiter: an operator is logged in at once, a specialist goes on to name and key.
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OperatorBtn.Checked Then
            UserIsSpc = False
            F1.UserAdaption()
            Hide()
        Else
            GroupBox2.Enabled = True
            NameEdit.Select()
        End If
    End Sub

    ' Ok: name and key must both match, else the user stays an operator.
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If OperatorBtn.Checked Then
            Button1_Click(sender, e)
            Exit Sub
        End If
        UserIsSpc = (NameEdit.Text = UserName And KeyEdit.Text = UserKey)
        KeyEdit.Text = ""
        F1.UserAdaption()
        If UserIsSpc Then
            GroupBox2.Enabled = False
            Hide()
        Else
            MsgBox(ds(254), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        KeyEdit.Text = ""
        GroupBox2.Enabled = False
        Hide()
    End Sub

    Private Sub OperatorBtn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OperatorBtn.CheckedChanged
        If OperatorBtn.Checked Then GroupBox2.Enabled = False
    End Sub

End Class
