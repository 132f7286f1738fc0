''' <summary>
''' A dialog for viewing and editing six numeric input parameters, an input type and an invert flag,
''' all kept in the working set TS. On load TS is taken from US, captions, tooltips and the help
''' file are set for the current language, and UpdateAll turns each stored raw value into a
''' one-decimal figure in its edit box. Each edit box drops keys that IsNotNumeric flags. On Leave,
''' each box checks its range and its order against its partner box, then either writes the
''' converted value back into TS or restores the box from TS. Button1 applies the invert flag,
''' assigns TS to US, sets PSetEdited and closes, while Button2 only closes.
''' </summary>
Public Class Inputs

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' All edits go into TS; it is assigned from US at load and assigned back to US only in
    ''' Button1_Click.
    ''' </summary>
    Dim TS As e103ParameterSet ' Temp-Set

    Private Sub Inputs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' F1 stays disabled while this form is open; Inputs_Close enables it again.
        F1.Enabled = False
        ' Must run before UpdateAll, because every Setup routine reads from TS.
        TS = US
        WriteCaptions() ' Inschrift für neue Sprache 
        UpdateAll()
    End Sub

    Private Sub Inputs_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        F1.Enabled = True
    End Sub

    Private Sub WriteCaptions()
        Me.Text = ds(34)
        GroupBox1.Text = ds(41)
        GroupBox2.Text = ds(95)
        GroupBox3.Text = ds(46)
        RadioButton1.Text = ds(35)
        RadioButton2.Text = ds(36)
        TabPage1.Text = ds(35)
        TabPage2.Text = ds(36)
        Label1.Text = ds(42)
        Label2.Text = ds(43)
        Label3.Text = ds(44)
        Label4.Text = ds(45)
        Label6.Text = ds(42)
        Label5.Text = ds(43)
        Label9.Text = ds(21)
        Label10.Text = ds(21)
        Label11.Text = ds(21)
        Label12.Text = ds(21)
        Label7.Text = ds(22)
        Label8.Text = ds(22)
        InvCheckbox.Text = ds(37)
        ' Items are appended here, so their order fixes the index ComboBox1_SelectedIndexChanged
        ' uses as the column into VortexTypeParams; running WriteCaptions twice would list them
        ' twice.
        ComboBox1.Text = ds(211)
        ComboBox1.Items.Add(ds(212))
        ComboBox1.Items.Add(ds(213))
        ComboBox1.Items.Add(ds(214))
        ComboBox1.Items.Add(ds(215))
        ComboBox1.Items.Add(ds(216))
        ComboBox1.Items.Add(ds(217))
        ComboBox1.Items.Add(ds(218))
        ComboBox1.Items.Add(ds(219))
        Button1.Text = ds(125)
        Button2.Text = ds(124)
        With ToolTip1
            .SetToolTip(NosEdit, ds(340))
            .SetToolTip(NusEdit, ds(341))
            .SetToolTip(NksEdit, ds(342))
            .SetToolTip(NdbEdit, ds(343))
            .SetToolTip(VIhlEdit, ds(344))
            .SetToolTip(VIllEdit, ds(345))
        End With
        ' A language value other than GE, UK or US leaves HelpNamespace unchanged.
        Select Case language
            Case Language.GE
                HelpProvider1.HelpNamespace = "Eu103g.chm"
            Case Language.UK, Language.US
                HelpProvider1.HelpNamespace = "Eu103e.chm"
        End Select
    End Sub

    Private Sub SetupInputType()
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        ' Both buttons were cleared above, so when PsetOrigin is not 2, or InMode is neither 0 nor
        ' 1, neither input type shows as selected.
        If PsetOrigin <> 2 Then ' mode is not editable
            Exit Sub
        End If
        Select Case TS.InMode
            Case 0
                RadioButton1.Checked = True
            Case 1
                RadioButton2.Checked = True
            Case Else ' Error
                Exit Sub
        End Select
    End Sub

    Private Sub SetupNos()
        ' The stored value is inverted: a raw NIll of 87 shows as (255-87)/33.6 = 5.0, so lower
        ' raw values give larger figures; NIhl, Iks and Idb use the same inversion, each with its
        ' own scale.
        NosEdit.Text = Format((255 - TS.NIll) / 33.6, "#0.0")
    End Sub

    Private Sub SetupNus()
        NusEdit.Text = Format((255 - TS.NIhl) / 33.6, "#0.0")
    End Sub

    Private Sub SetupNks()
        ' The offset means a raw 255 shows 3.8 and a raw 16 shows 239/64.6+3.8 ≈ 7.5.
        NksEdit.Text = Format((255 - TS.Iks) / 64.6 + 3.8, "#0.0")
    End Sub

    Private Sub SetupNdb()
        NdbEdit.Text = Format((255 - TS.Idb) / 150, "#0.0")
    End Sub

    Private Sub SetupVIhl()
        ' VIhl and VIll are not inverted; the raw value is only divided by 12.9.
        VIhlEdit.Text = Format(TS.VIhl / 12.9, "#0.0")
    End Sub

    Private Sub SetupVIll()
        VIllEdit.Text = Format(TS.VIll / 12.9, "#0.0")
    End Sub

    Private Sub SetupVInvCheckb()
        ' Only bit &H40 of ModeFlags is shown here, and it is written back only in Button1_Click.
        InvCheckbox.Checked = ((TS.ModeFlags And &H40) <> 0)
    End Sub

    ''' <summary>
    ''' Called once at load; the Leave handlers call the single Setup routines to restore a rejected
    ''' box.
    ''' </summary>
    Private Sub UpdateAll() ' update complete configuration
        SetupInputType()
        SetupNos()
        SetupNus()
        SetupNks()
        SetupNdb()
        SetupVIhl()
        SetupVIll()
        SetupVInvCheckb()
    End Sub

    Private Sub NosEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NosEdit.KeyPress
        ' A suppressed key never reaches the box, but text that arrives without a KeyPress, such
        ' as pasted text, can, so the Leave handler checks IsNumeric again.
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub NosEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles NosEdit.Leave
        Dim DVal As Single
        If IsNumeric(NosEdit.Text) = True Then
            DVal = Convert.ToSingle(NosEdit.Text)
            ' The upper value must be at least 0.05 above NusEdit. With NusEdit at 1.0, entering
            ' 1.04 gives 0.99 < 1.0 and is rejected. Every rejection calls SetupNos, so the box
            ' goes back to the value still held in TS.
            If DVal - 0.05 < Convert.ToSingle(NusEdit.Text) Then
                MsgBox(ds(169), MsgBoxStyle.Exclamation, ds(1))
                SetupNos()
                Exit Sub
            End If
            If DVal > 5.0 Then
                MsgBox(ds(170), MsgBoxStyle.Exclamation, ds(1))
                SetupNos()
                Exit Sub
            End If
            ' Inverse of SetupNos: entering 5.0 stores 255 - 168 = 87.
            TS.NIll = 255 - DVal * 33.6
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupNos() ' neu einstellen
        End If
    End Sub

    Private Sub NusEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NusEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub NusEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles NusEdit.Leave
        Dim DVal As Single
        If IsNumeric(NusEdit.Text) = True Then
            DVal = Convert.ToSingle(NusEdit.Text)
            If DVal < 0.2 Then
                MsgBox(ds(174), MsgBoxStyle.Exclamation, ds(1))
                SetupNus()
                Exit Sub
            End If
            ' Mirrors the check in NosEdit_Left, so the 0.05 gap holds whichever box is edited
            ' last.
            If DVal + 0.05 > Convert.ToSingle(NosEdit.Text) Then
                MsgBox(ds(168), MsgBoxStyle.Exclamation, ds(1))
                SetupNus()
                Exit Sub
            End If
            TS.NIhl = 255 - DVal * 33.6
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupNus() ' neu einstellen
        End If
    End Sub

    Private Sub NksEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NksEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub NksEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles NksEdit.Leave
        Dim DVal As Single
        If IsNumeric(NksEdit.Text) = True Then
            DVal = Convert.ToSingle(NksEdit.Text)
            If DVal < 3.9 Then
                MsgBox(ds(171), MsgBoxStyle.Exclamation, ds(1))
                SetupNks()
                Exit Sub
            End If
            If DVal > 7.5 Then
                MsgBox(ds(172), MsgBoxStyle.Exclamation, ds(1))
                SetupNks()
                Exit Sub
            End If
            ' Entering 7.5 stores 255 - 3.7*64.6 ≈ 16, and 3.9 stores about 248.5, so the accepted
            ' range stays below 255.
            TS.Iks = 255 - (DVal - 3.8) * 64.6
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupNks() ' neu einstellen
        End If
    End Sub

    Private Sub NdbEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NdbEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub NdbEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles NdbEdit.Leave
        Dim DVal As Single
        If IsNumeric(NdbEdit.Text) = True Then
            DVal = Convert.ToSingle(NdbEdit.Text)
            If DVal < 0.1 Then
                MsgBox(ds(165), MsgBoxStyle.Exclamation, ds(1))
                SetupNdb()
                Exit Sub
            End If
            If DVal > 1.5 Then
                MsgBox(ds(166), MsgBoxStyle.Exclamation, ds(1))
                SetupNdb()
                Exit Sub
            End If
            ' The accepted range of 0.1 to 1.5 maps to stored values from 240 down to 30.
            TS.Idb = 255 - DVal * 150
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupNdb() ' neu einstellen
        End If
    End Sub

    Private Sub VIhlEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VIhlEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub VIhlEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles VIhlEdit.Leave
        Dim DVal As Single
        If IsNumeric(VIhlEdit.Text) = True Then
            DVal = Convert.ToSingle(VIhlEdit.Text)
            If DVal - 0.05 < Convert.ToSingle(VIllEdit.Text) Then
                MsgBox(ds(169), MsgBoxStyle.Exclamation, ds(1))
                SetupVIhl() ' neu einstellen
                Exit Sub
            End If
            ' 19.71 * 12.9 ≈ 254.3, so this limit keeps the stored VIhl just under 255.
            If DVal > 19.71 Then
                MsgBox(ds(173), MsgBoxStyle.Exclamation, ds(1))
                SetupVIhl()
                Exit Sub
            End If
            TS.VIhl = 12.9 * DVal
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupVIhl() ' neu einstellen
        End If
    End Sub

    Private Sub VIllEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VIllEdit.KeyPress
        If IsNotNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub VIllEdit_Left(ByVal sender As Object, ByVal e As System.EventArgs) Handles VIllEdit.Leave
        Dim DVal As Single
        If IsNumeric(VIllEdit.Text) = True Then
            DVal = Convert.ToSingle(VIllEdit.Text)
            ' The minimum of 0.19 stores about 0.19 * 12.9 ≈ 2.45.
            If DVal < 0.19 Then
                MsgBox(ds(167), MsgBoxStyle.Exclamation, ds(1))
                SetupVIll()
                Exit Sub
            End If
            If DVal + 0.05 > Convert.ToSingle(VIhlEdit.Text) Then
                MsgBox(ds(168), MsgBoxStyle.Exclamation, ds(1))
                SetupVIll()
                Exit Sub
            End If
            TS.VIll = 12.9 * DVal
        Else
            MsgBox(ds(129), MsgBoxStyle.Exclamation, ds(1))
            SetupVIll() ' neu einstellen
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Row 0 of VortexTypeParams gives VIll and row 1 gives VIhl, in the column of the selected
        ' item. A preset goes straight into TS without the range and order checks of the Leave
        ' handlers.
        TS.VIll = VortexTypeParams(0, ComboBox1.SelectedIndex)
        TS.VIhl = VortexTypeParams(1, ComboBox1.SelectedIndex)
        SetupVIll()
        SetupVIhl()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The checkbox is read only here, so toggling it changes nothing unless the dialog is
        ' closed with Button1.
        If InvCheckbox.Checked = True Then
            TS.ModeFlags = TS.ModeFlags Or &H40
        Else
            TS.ModeFlags = TS.ModeFlags And (Not &H40)
        End If
        ' PSetEdited marks that US was changed through this dialog.
        US = TS
        PSetEdited = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without assigning TS to US or setting PSetEdited.
        Me.Close()
    End Sub

End Class
