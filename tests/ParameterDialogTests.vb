''' <summary>
''' Each parameter dialog, opened from the Parameter menu, keeps Form1 disabled while open and
''' writes its choice into US with Ok.
''' </summary>
Public Class ParameterDialogTests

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
                   Assert.Equal(&H14, CInt(US.ModeFlags))
               End Sub)
    End Sub

    <Fact>
    Sub InputsInvertInput2()
        UI.Run(Sub()
                   Edit(Of Inputs)(F1.MenuItem25, Sub(d)
                                                      d.InvCheckbox.Checked = True
                                                      d.Button1.PerformClick()
                                                  End Sub)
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
                   Assert.Equal(&H82, CInt(US.ModeFlags))
               End Sub)
    End Sub

End Class
