' Lets the user pick one of four output modes and one flag, editing the shared US settings. On
' load it disables the main form F1, sets captions and the help file from the current language,
' and copies US.OutMode and bit &H20 of US.ModeFlags into the controls. Button1 writes the choices
' back and sets PSetEdited, while Button2 closes without writing.
Imports System.Windows.Forms
Imports System.Resources
Public Class AOutDialog

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub AOutDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' F1 stays disabled until the Closed handler re-enables it, so every way of closing
        ' restores it.
        PublicDeclarations.F1.Enabled = False
        WriteCaptions()
        UpdateAll()
    End Sub

    Private Sub WriteCaptions()
        Text = ds(40)
        GroupBox1.Text = ds(29)
        RadioButton1.Text = ds(30)
        RadioButton2.Text = ds(31)
        RadioButton3.Text = ds(32)
        RadioButton4.Text = ds(33)
        AInvBox.Text = ds(37)
        Button1.Text = ds(125)
        Button2.Text = ds(124)
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Private Sub UpdateAll()
        ' An OutMode outside 0 to 3 checks no button, and Button1 then leaves OutMode unchanged.
        Select Case US.OutMode
            Case 0
                RadioButton1.PerformClick()
            Case 1
                RadioButton2.PerformClick()
            Case 2
                RadioButton3.PerformClick()
            Case 3
                RadioButton4.PerformClick()
        End Select

        If (US.ModeFlags And &H20) Then
            AInvBox.Checked = True
        Else : AInvBox.Checked = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked Then
            US.OutMode = 0
        ElseIf RadioButton2.Checked Then
            US.OutMode = 1
        ElseIf RadioButton3.Checked Then
            US.OutMode = 2
        ElseIf RadioButton4.Checked Then
            US.OutMode = 3
        End If

        If AInvBox.Checked = True Then
            US.ModeFlags = US.ModeFlags Or &H20
        Else
            ' And Not clears only bit &H20 and keeps the other flags, so &H25 becomes &H05.
            US.ModeFlags = US.ModeFlags And Not &H20
        End If

        PSetEdited = True
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub AOutDialog_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PublicDeclarations.F1.Enabled = True
    End Sub

End Class
