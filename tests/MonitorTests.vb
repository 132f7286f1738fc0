''' <summary>
''' Checks the monitor window in two ways: through MenuItem16 against a running EU103Device process
''' reached over a mapped COM port, and by feeding Mon.PerformCycle a built reply directly. Reply
''' builds a fixed 14-character frame and appends GetLPar of it. The good-reply test reads that
''' frame's values in the de-DE format UI sets, and the bad-reply test cuts or alters the same
''' frame.
''' </summary>
Public Class MonitorTests

    Private Shared Function Reply() As String
        Reply = Chr(255) & "U" & Chr(170) & Chr(2) & Chr(9) & Chr(&H39) & Chr(&H30) & Chr(0) & Chr(0) &
                Chr(188) & Chr(1) & Chr(&H70) & Chr(&H17) & Chr(1)
        Reply &= GetLPar(Reply)
    End Function

    <Fact>
    Sub MonitorShowsTheFrequencyOfTheDevice()
        UI.Run(Sub()
                   CommTests.OpenCom(1)
                   F1.MenuItem16.PerformClick()
                   ' The value comes from the device that UI started on COM 1 with argument 50,
                   ' and the comma is the de-DE decimal separator.
                   Assert.True(UI.Pump(5000, Function() Mon.Label1.Text = "50,000" & ds(18)))
                   Mon.Button1.PerformClick()
                   Assert.False(Mon.Visible Or Mon.Timer1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub MonitorSaysNoAnswerWhenTheDeviceStops()
        ' A second device on its own port is mapped to COM 2, so it can be killed without touching
        ' the shared one on COM 1.
        Dim port = UI.FreePort()
        Dim dev = UI.StartDevice(port, "50")
        Environment.SetEnvironmentVariable("MSCOMM_COM2", "127.0.0.1:" & port)
        Try
            UI.Run(Sub()
                       CommTests.OpenCom(2)
                       F1.MenuItem16.PerformClick()
                       ' Any shown value proves the link is live before the device is killed.
                       Assert.True(UI.Pump(5000, Function() Mon.Label1.Text <> ""))
                       dev.Kill()
                       Assert.True(UI.Pump(5000, Function() Mon.Label10.Text = ds(112)))
                       Assert.Equal("", Mon.Label1.Text)
                       Mon.Button1.PerformClick()
                   End Sub)
        Finally
            Environment.SetEnvironmentVariable("MSCOMM_COM2", Nothing)
            ' Runs even when the test fails, so later tests find COM 1 open again.
            UI.Run(Sub() CommTests.OpenCom(1))
        End Try
    End Sub

    <Fact>
    Sub GoodReplyShowsItsValues()
        UI.Run(Sub()
                   US.OutMode = 0
                   Mon.PerformCycle(Reply(), 15)
                   Assert.Equal("12,345" & ds(18), Mon.Label1.Text)
                   Assert.Equal("2,0" & ds(21), Mon.Label2.Text)
                   Assert.Equal("12,00" & ds(21), Mon.Label9.Text)
                   Assert.True(Mon.Label5.Enabled And Mon.Label8.Enabled)
                   Assert.False(Mon.Label6.Enabled Or Mon.Label16.Enabled)
                   Assert.Equal("", Mon.Label10.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ShortReplyOrWrongParityShowsNoValues()
        UI.Run(Sub()
                   Dim good = Reply()
                   ' The first frame lacks everything from the 15th character on; the second keeps
                   ' 15 characters but flips the lowest bit of the 15th.
                   For Each bad In {good.Substring(0, 14), good.Substring(0, 14) & Chr(Asc(good.Chars(14)) Xor 1)}
                       ' A good cycle fills the labels first, so the asserts show that the bad one
                       ' clears them and not merely that they were never filled.
                       Mon.PerformCycle(good, 15)
                       Mon.PerformCycle(bad, 15)
                       Assert.Equal("", Mon.Label1.Text & Mon.Label2.Text & Mon.Label9.Text)
                       Assert.False(Mon.Label5.Enabled Or Mon.Label8.Enabled)
                       Assert.Equal(ds(112), Mon.Label10.Text)
                   Next
               End Sub)
    End Sub

End Class
