''' <summary>
''' Each parameter dialog, opened from the Parameter menu, keeps Form1 disabled while open and
''' writes its choice into US with Ok.
''' </summary>
Public Class ParameterDialogTests

    ''' <summary>
    ''' Resets US with IniPset and sets PsetOrigin to 3 before opening the dialog from its menu
    ''' item. PerformClick returns with the dialog still open, and UI.Form takes the newest form of
    ''' type T. Form1 must stay disabled until change has pressed a button, then be enabled again
    ''' with PSetEdited set.
    ''' </summary>
    Private Shared Sub Edit(Of T As Form)(ByVal item As MenuItem, ByVal change As Action(Of T))
        IniPset()
        PsetOrigin = 3
        item.PerformClick()
        Dim dlg = UI.Form(Of T)()
        Assert.False(F1.Enabled)
        change(dlg)
        Assert.True(F1.Enabled)
        Assert.True(PSetEdited)
    End Sub

    <Fact>
    Sub FrequencyMeasurementSwitchesLineMonitoringOff()
        UI.Run(Sub()
                   Edit(Of FMDialog)(F1.MenuItem24, Sub(d)
                                                        d.Lfd_CheckBox.Checked = False
                                                        d.Button1.PerformClick()
                                                    End Sub)
                   ' The whole ModeFlags value is compared, so no other flag may move when the
                   ' checkbox changes.
                   Assert.Equal(&H14, CInt(US.ModeFlags))

                   ' A pasted decimal in an integer field is refused; tabbing through the line break
                   ' output keeps an odd value of a voltage mode.
                   US.OutMode = 2 : US.ErrorOut = 253
                   ' This second part runs on the US left by the first, with OutMode and ErrorOut
                   ' set just before.
                   F1.MenuItem24.PerformClick()
                   Dim fm = UI.Form(Of FMDialog)()
                   UI.Boxes.Clear()
                   fm.VtEdit.Select() : fm.VtEdit.Text = "1,5"
                   ' The text is set while VtEdit has focus, so moving focus away runs the field's
                   ' check that raises ds(129).
                   fm.BaEdit.Select()
                   fm.Button1.Select()
                   Assert.Equal({ds(129)}, UI.Boxes)
                   fm.Button1.PerformClick()
                   ' Vt ends at 0, so the refused 1,5 never reaches US.
                   Assert.Equal(0, US.Vt)
                   Assert.Equal(253, CInt(US.ErrorOut))
               End Sub)
    End Sub

    <Fact>
    Sub InputsInvertInput2()
        UI.Run(Sub()
                   Edit(Of Inputs)(F1.MenuItem25, Sub(d)
                                                      d.InvCheckbox.Checked = True
                                                      d.Button1.PerformClick()
                                                  End Sub)
                   ' Only the inversion checkbox changes, so ModeFlags must equal &H44 as a whole.
                   Assert.Equal(&H44, CInt(US.ModeFlags))
               End Sub)
    End Sub

    <Fact>
    Sub AnalogOutputChoosesItsMode()
        UI.Run(Sub()
                   Edit(Of AOutDialog)(F1.MenuItem26, Sub(d)
                                                          d.RadioButton3.Checked = True
                                                          d.Button1.PerformClick()
                                                      End Sub)
                   Assert.Equal(2, CInt(US.OutMode))
               End Sub)
    End Sub

    <Fact>
    Sub PulseOutputChoosesItsFunction()
        UI.Run(Sub()
                   Edit(Of ImpOutDialog)(F1.MenuItem27, Sub(d)
                                                            d.RB2.Checked = True
                                                            d.IInvBox.Checked = True
                                                            d.Button1.PerformClick()
                                                        End Sub)
                   ' Both choices of this dialog land in the single ModeFlags value, giving &H82
                   ' together.
                   Assert.Equal(&H82, CInt(US.ModeFlags))

                   ' Cancel drops a counter that was typed and left.
                   F1.MenuItem27.PerformClick()
                   Dim io = UI.Form(Of ImpOutDialog)()
                   io.TextBox2.Select() : io.TextBox2.Text = "77"
                   ' Leaving TextBox2 lets the dialog take the 77; Button2 must still drop it, so
                   ' DCounter keeps the 1 that US holds after Edit.
                   io.TextBox1.Select()
                   io.Button2.PerformClick()
                   Assert.Equal(1, US.DCounter)
               End Sub)
    End Sub

End Class
