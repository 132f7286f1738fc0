''' <summary>
''' Test function: drives the analog output to a value in the unit of the current output mode.
''' </summary>
Public Class AOutTest

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub AOutTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteCaptions()
    End Sub

    Private Sub WriteCaptions()
        Text = ds(264)
        Label1.Text = ds(265)
        ' The unit follows the same OutMode split as FMDialog.
        Select Case US.OutMode
            Case 0, 1
                Label2.Text = ds(21)
            Case Else
                Label2.Text = ds(22)
        End Select
        Button1.Text = ds(266)
        Button2.Text = ds(124)
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Private Sub ValueEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ValueEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The limits are FMDialog's for the error output. SetAnalogOut takes Calibration's scale,
    ''' where 2000 is 4 mA or 2 V and 10000 is 20 mA or 10 V.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNumeric(ValueEdit.Text) Then
            MsgBox(ds(129), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
            Exit Sub
        End If
        Dim a As Single = Convert.ToSingle(ValueEdit.Text)
        Select Case US.OutMode
            Case 0, 1 ' 0 .. 25.5 mA
                If a < 0 Or a > 25.5 Then
                    MsgBox(ds(267), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                Else
                    Comm.SetAnalogOut(CInt(a * 500))
                End If
            Case Else ' 0 .. 12.75 V
                If a < 0 Or a > 12.75 Then
                    MsgBox(ds(268), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, ds(1))
                Else
                    Comm.SetAnalogOut(CInt(a * 1000))
                End If
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
