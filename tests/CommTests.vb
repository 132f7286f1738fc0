Public Class CommTests

    ''' <summary>
    ''' Chooses COM n in the port dialog, as a user does, and presses Ok.
    ''' </summary>
    Friend Shared Sub OpenCom(ByVal n As Integer)
        F1.MenuItem13.PerformClick()
        Comm.PortSearch()
        Comm.ComboBox1.SelectedItem = "COM " & n
        Comm.Button1.PerformClick()
        Assert.Equal("COM " & n, openComPort)
    End Sub

    <Fact>
    Sub SentSetComesBackWhenLoaded()
        UI.Run(Sub()
                   OpenCom(1)
                   IniPset()
                   US.TagNr = "PT-7" : US.MEnd = 5000000 : US.Tau = 300 : US.Fmin = 2500
                   US.ModeFlags = &H25 : US.OutMode = 1 : US.NIhl = 201 : US.DCounter = 70000
                   PSetEdited = True
                   Dim sent = US
                   UI.Boxes.Clear()
                   F1.MenuItem15.PerformClick()
                   Assert.True(UI.Pump(5000, Function() UI.Boxes.Contains(ds(205))))
                   IniPset()
                   F1.MenuItem14.PerformClick()
                   Assert.True(UI.Pump(5000, Function() UI.Boxes.Contains(ds(204))))
                   Assert.Equal(2, PsetOrigin)
                   Assert.Equal(sent.TagNr, US.TagNr.TrimEnd())
                   US.TagNr = sent.TagNr
                   Assert.Equal(sent, US)
               End Sub)
    End Sub

    ''' <summary>
    ''' Waits until the calibration window has sent its values, forgets them here and reads them back
    ''' from the device with EU103->PC.
    ''' </summary>
    Private Shared Function SentAndReadBack() As Short()
        Assert.True(UI.Pump(5000, Function() UI.Boxes.Contains(ds(210))))
        IniAdjustValues()
        CalA.Button1.PerformClick()
        Assert.True(UI.Pump(5000, Function() UI.Boxes.Contains(ds(238))))
        Return {PublicDeclarations.SpC, ZrC, SpV, ZrV}
    End Function

    <Fact>
    Sub CalibrationValuesGoOutAndComeBack()
        UI.Run(Sub()
                   OpenCom(1)
                   F1.MenuItem22.PerformClick()
                   PublicDeclarations.SpC = 1100 : ZrC = 120 : SpV = 1090 : ZrV = 130
                   UI.Boxes.Clear()
                   CalA.Button2.PerformClick()
                   Assert.Equal({1100S, 120S, 1090S, 130S}, SentAndReadBack())
                   Assert.Equal("4", CalA.SpCEdit.Text)
                   CalA.Button3.PerformClick()
                   Assert.True(F1.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Berechnen walks the output through 4 mA, 20 mA, 2 V and 10 V; the readings typed at each step give
    ''' span and zero, which the last Weiter sends. A first reading outside 3..5 mA ends the walk, and
    ''' so do readings that give a value the device cannot store. A walk after an ended one polls its
    ''' first steps every 5 s.
    ''' </summary>
    <Fact>
    Sub GuidedAdjustmentComputesAndSendsSpanAndZero()
        UI.Run(Sub()
                   Dim reach = Sub(label As Integer) Assert.True(UI.Pump(25000, Function() CalA.Label5.Text = ds(label) & ds(123)), "step " & label)
                   Dim read = Sub(value As String)
                                  CalA.AdjEdit.Text = value
                                  CalA.Button5.Select()
                                  CalA.Button5.PerformClick()
                              End Sub
                   OpenCom(1)
                   F1.MenuItem22.PerformClick()
                   CalA.Button4.PerformClick()
                   CalA.Button5.PerformClick()
                   CalA.Button5.PerformClick()
                   reach(223) : read("4,02")
                   reach(225) : read("20")
                   CalA.Button5.PerformClick()
                   reach(230) : read("2,01")
                   reach(232) : read("10")
                   reach(224)
                   UI.Boxes.Clear()
                   CalA.Button5.PerformClick()
                   Assert.Equal({1099S, 98S, 1099S, 95S}, SentAndReadBack())

                   CalA.Button4.PerformClick()
                   CalA.Button5.PerformClick()
                   CalA.Button5.PerformClick()
                   reach(223)
                   UI.Boxes.Clear()
                   read("5,5")
                   Assert.Equal({ds(227)}, UI.Boxes)
                   Assert.Equal(232, CalA.Height)
                   Assert.True({CalA.Button1, CalA.Button2, CalA.Button3, CalA.Button4}.All(Function(b) b.Enabled))

                   ' 4,1 mA and 20 mA pass both windows but give a zero of -150: the walk ends, keeps the
                   ' values it started from and gives the set back the output mode that the device had.
                   US.OutMode = 2 : ComSuccess = -1 : Comm.SendParams(False)
                   Assert.True(UI.Pump(5000, Function() ComSuccess = 0))
                   CalA.Button4.PerformClick()
                   CalA.Button5.PerformClick()
                   CalA.Button5.PerformClick()
                   reach(223) : read("4,1")
                   reach(225)
                   UI.Boxes.Clear()
                   read("20")
                   Assert.Equal({ds(236)}, UI.Boxes)
                   Assert.Equal({1096S, 128S}, {PublicDeclarations.SpC, ZrC})
                   Assert.Equal(2, CInt(US.OutMode))
                   CalA.Button3.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' A peer on COM 2 answers every telegram with a wrong parity byte: the telegram goes out three
    ''' times, then the error message follows and ComSuccess stays at -1.
    ''' </summary>
    <Fact>
    Sub ReplyWithWrongParityIsRetriedThenReported()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim requests As Integer = 0
        Dim peer As New Threading.Thread(Sub()
                                             Try
                                                 Do
                                                     Using c = listener.AcceptTcpClient()
                                                         Dim s = c.GetStream()
                                                         Dim buf(255) As Byte
                                                         Do While Fill(s, buf, 0, 5) AndAlso Fill(s, buf, 5, buf(4) + 1)
                                                             Threading.Interlocked.Increment(requests)
                                                             s.Write({255, &H55, 170, 255, 1, 0, 2}, 0, 7)
                                                         Loop
                                                     End Using
                                                 Loop
                                             Catch ex As Exception
                                             End Try
                                         End Sub) With {.IsBackground = True}
        peer.Start()
        Environment.SetEnvironmentVariable("MSCOMM_COM2", "127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Try
            UI.Run(Sub()
                       OpenCom(2)
                       UI.Boxes.Clear()
                       Comm.SendParams(False)
                       Assert.True(UI.Pump(8000, Function() UI.Boxes.Count > 0))
                       Assert.Equal(ds(203) & vbCrLf & ds(206), UI.Boxes.Single())
                       Assert.Equal(3, requests)
                       Assert.Equal(-1, ComSuccess)
                   End Sub)
        Finally
            Environment.SetEnvironmentVariable("MSCOMM_COM2", Nothing)
            UI.Run(Sub() OpenCom(1))
            listener.Stop()
        End Try
    End Sub

    Private Shared Function Fill(ByVal s As IO.Stream, ByVal buf() As Byte, ByVal at As Integer, ByVal n As Integer) As Boolean
        Do While n > 0
            Dim k = s.Read(buf, at, n)
            If k = 0 Then Return False
            at += k : n -= k
        Loop
        Return True
    End Function

    <Fact>
    Sub PortWithoutSettingIsNotListedAndCannotBeUsed()
        UI.Run(Sub()
                   Comm.PortSearch()
                   Assert.Equal({"COM 1"}, Comm.ComboBox1.Items.Cast(Of String)().ToArray())
                   Environment.SetEnvironmentVariable("MSCOMM_COM1", Nothing)
                   Try
                       Comm.PortSearch()
                       Assert.Equal({ds(195)}, Comm.ComboBox1.Items.Cast(Of String)().ToArray())
                   Finally
                       Environment.SetEnvironmentVariable("MSCOMM_COM1", "127.0.0.1:" & UI.DevicePort)
                       Comm.PortSearch()
                   End Try
               End Sub)
    End Sub

End Class
