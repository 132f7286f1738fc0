''' <summary>
''' Drives the dialogs inside UI.Run as a user would, by clicking menu items and buttons, and checks
''' the shared globals they write: UserIsSpc and the menus that F1.UserAdaption shows or hides,
''' InfoAtStart, US.TagNr with PSetEdited, and the outputs that the test dialogs send. UI.Form
''' fetches the dialog that a menu click opened, UI.Boxes collects message box texts, and UI.Pump
''' waits for a condition. The output test opens COM 1 first with CommTests.OpenCom, so that
''' telegrams and replies pass through Comm.
''' </summary>
Public Class DialogTests

    <Fact>
    Sub SpecialistLoginShowsCalibrationAndTestMenusAndOperatorHidesThem()
        UI.Run(Sub()
                   F1.MenuItem36.PerformClick()
                   UserLogin.SpecBtn.Checked = True
                   ' With SpecBtn checked, Button1 only enables the name and key group; the login
                   ' itself happens at Button2.
                   UserLogin.Button1.PerformClick()
                   UserLogin.NameEdit.Text = UserName
                   UserLogin.KeyEdit.Text = UserKey
                   ' Button2 compares both fields with UserName and UserKey, clears KeyEdit, calls
                   ' F1.UserAdaption and hides the form only on a match.
                   UserLogin.Button2.PerformClick()
                   Assert.True(UserIsSpc)
                   Assert.True(F1.MenuItem19.Visible And F1.MenuItem20.Visible And F1.AdjBtn.Visible And F1.SetPOutBtn.Visible)
                   Assert.False(UserLogin.Visible)
                   F1.MenuItem36.PerformClick()
                   UserLogin.OperatorBtn.Checked = True
                   ' With OperatorBtn checked, Button1 alone logs in: UserIsSpc is cleared, the
                   ' menus adapted and the form hidden.
                   UserLogin.Button1.PerformClick()
                   Assert.False(UserIsSpc)
                   Assert.False(F1.MenuItem19.Visible Or F1.MenuItem20.Visible Or F1.AdjBtn.Visible Or F1.SetAOutBtn.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub WrongKeyIsRefusedAndLeavesAnOperator()
        UI.Run(Sub()
                   F1.MenuItem36.PerformClick()
                   UserLogin.SpecBtn.Checked = True
                   UserLogin.Button1.PerformClick()
                   UserLogin.NameEdit.Text = UserName
                   ' One extra character fails the key comparison even though the name matches.
                   UserLogin.KeyEdit.Text = UserKey & "x"
                   UI.Boxes.Clear()
                   UserLogin.Button2.PerformClick()
                   ' A refusal gives exactly one box, ds(254), and leaves the form shown, so
                   ' Button3 later hides it and clears the key.
                   Assert.Equal(ds(254), UI.Boxes.Single())
                   Assert.False(UserIsSpc)
                   Assert.False(F1.MenuItem19.Visible)
                   UserLogin.Button3.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub InfoShowsNameAndVersionAndSetsInfoAtStart()
        UI.Run(Sub()
                   ' Info_Load copies InfoAtStart into the check box, so starting from True makes
                   ' the copy visible.
                   InfoAtStart = True
                   F1.MenuItem31.PerformClick()
                   Dim info = UI.Form(Of Info)()
                   Assert.Equal(ds(1), info.Label1.Text)
                   ' Label2 is ds(255) followed by My.Application.Info.Version; only the leading
                   ' "1." is checked.
                   Assert.StartsWith(ds(255) & "1.", info.Label2.Text)
                   Assert.True(info.InfoBox.Checked)
                   ' Unchecking writes InfoAtStart at once through CheckedChanged; Button1 only
                   ' closes.
                   info.InfoBox.Checked = False
                   info.Button1.PerformClick()
                   Assert.False(InfoAtStart)
               End Sub)
    End Sub

    <Fact>
    Sub NewTagMarksTheSetEditedAndIsSaved()
        UI.Run(Sub()
                   IniPset()
                   PsetOrigin = 3
                   F1.MenuItem23.PerformClick()
                   Dim tag = UI.Form(Of TagNrDialog)()
                   ' TagNrDialog_Load disables F1 and its Closed handler enables it again, so
                   ' F1.Enabled afterwards shows that Button1 closed the dialog.
                   Assert.False(F1.Enabled)
                   tag.TagEdit.Text = "TT-5"
                   tag.Button1.PerformClick()
                   Assert.True(F1.Enabled)
                   Assert.True(PSetEdited)
                   Dim path = IO.Path.Combine(UI.Dir, "tag.103")
                   SaveProjectFile(path)
                   Assert.Contains("tag=TT-5", IO.File.ReadAllLines(path))
               End Sub)
    End Sub

    <Fact>
    Sub EmptyTagIsRefused()
        UI.Run(Sub()
                   IniPset()
                   PsetOrigin = 3
                   F1.MenuItem23.PerformClick()
                   Dim tag = UI.Form(Of TagNrDialog)()
                   ' A single space trims to empty, so Button1 refuses it with ds(260), keeps the
                   ' tag and leaves PSetEdited False.
                   tag.TagEdit.Text = " "
                   UI.Boxes.Clear()
                   tag.Button1.PerformClick()
                   Assert.Equal(ds(260), UI.Boxes.Single())
                   Assert.Equal("default", US.TagNr)
                   Assert.False(PSetEdited)
                   tag.Button2.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Both test functions reach the device stand-in, and its inputs reply shows what it kept.
    ''' </summary>
    <Fact>
    Sub TestFunctionsSetTheOutputsOfTheDevice()
        UI.Run(Sub()
                   CommTests.OpenCom(1)
                   ' OutMode 0 selects milliamps: Label2 shows ds(21) and Button1 sends the value
                   ' times 500.
                   US.OutMode = 0
                   F1.MenuItem28.PerformClick()
                   Dim aot = UI.Form(Of AOutTest)()
                   Assert.Equal(ds(21), aot.Label2.Text)
                   ' 12 mA passes the 0..25.5 check and goes out as 12 × 500 = 6000.
                   aot.ValueEdit.Text = "12"
                   aot.Button1.PerformClick()
                   Assert.True(UI.Pump(3000, Function() ComSuccess = 3))
                   aot.Button2.PerformClick()
                   F1.MenuItem29.PerformClick()
                   Dim pt = UI.Form(Of PulsTest)()
                   pt.Button1.PerformClick()
                   Assert.True(UI.Pump(3000, Function() ComSuccess = 4))
                   ' The reply goes to Mon.PerformCycle, which turns 6000 back into 6000 / 500 =
                   ' 12; the expected "12,00" assumes a comma decimal separator.
                   Comm.RqInputs()
                   Assert.True(UI.Pump(3000, Function() Mon.Label9.Text <> ""))
                   Assert.Equal("12,00" & ds(21), Mon.Label9.Text)
                   ' Label8 is enabled only when the reply's pulse output byte is above 0; after
                   ' Button2 it is 0 and Label16 is enabled instead.
                   Assert.True(Mon.Label8.Enabled)
                   pt.Button2.PerformClick()
                   Assert.True(UI.Pump(3000, Function() ComSuccess = 4))
                   Comm.RqInputs()
                   Assert.True(UI.Pump(3000, Function() Mon.Label16.Enabled))
                   pt.Button3.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub AnalogTestValueOutsideTheRangeIsRefused()
        UI.Run(Sub()
                   ' Each value is just past its mode's limit: 25.6 mA over 25.5 for OutMode 0,
                   ' and 12.8 V over 12.75 for OutMode 3, which falls in Case Else.
                   For Each c In {New With {.Mode = 0, .Value = "25,6", .Msg = 267}, New With {.Mode = 3, .Value = "12,8", .Msg = 268}}
                       US.OutMode = CByte(c.Mode)
                       F1.MenuItem28.PerformClick()
                       Dim aot = UI.Form(Of AOutTest)()
                       aot.ValueEdit.Text = c.Value
                       ' An unused value: if it is still 99 afterwards, Button1 stopped at the
                       ' message box and nothing was answered.
                       ComSuccess = 99
                       UI.Boxes.Clear()
                       aot.Button1.PerformClick()
                       Assert.Equal(ds(c.Msg), UI.Boxes.Single())
                       Assert.Equal(99, ComSuccess)
                       aot.Button2.PerformClick()
                   Next
               End Sub)
    End Sub

End Class
