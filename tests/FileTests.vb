''' <summary>
''' Checks the file side of the main window. A project file written by SaveProjectFile and read by
''' ReadProjectFile must give back every field of US, and its path must go to the head of mru and
''' into the first recent-file menu entry. A project file with a wrong first line must be refused
''' and leave US as it was. The start file must carry the language, port, info flag, bar states and
''' recent list through a save and a read, and the printed page must change with the set and follow
''' Page setup. The start-file and print tests put the language, toolbar and orientation back for
''' the tests that follow.
''' </summary>
Public Class FileTests

    <Fact>
    Sub ProjectFileRoundTripGivesEveryFieldBackAndJoinsRecentFiles()
        UI.Run(Sub()
                   IniPset()
                   ' Every field gets a value of its own, so a field that is dropped, or written
                   ' under another field's key, fails the equality below.
                   US.TagNr = "FT-101" : US.MBgn = 12500 : US.MEnd = 2500000 : US.Vt = 7 : US.Tau = 250
                   US.Rmp = 125 : US.Burst = 20 : US.BurstN = 3 : US.Fmin = 1500 : US.ErrorOut = 50
                   US.ModeFlags = &HF2 : US.DvModulo = 1234 : US.DCounter = 99 : US.Ll = 250 : US.Hl = 800
                   US.Hy = 15 : US.NIhl = 200 : US.NIll = 190 : US.Iks = 110 : US.Idb = 230 : US.VIhl = 40
                   US.VIll = 20 : US.UMG = 25 : US.OMG = 50 : US.OutMode = 2
                   Dim saved = US
                   Dim path = IO.Path.Combine(UI.Dir, "round.103")
                   Assert.True(SaveProjectFile(path))
                   ' IniPset between writing and reading resets US, so the equality can only hold
                   ' if every value comes back from the file.
                   IniPset()
                   Assert.True(ReadProjectFile(path))
                   Assert.Equal(saved, US)
                   Assert.Equal(path, mru(0))
                   ' Only the file name, without its folder, is expected in the menu entry.
                   Assert.Equal("round.103", F1.MenuItem39.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ProjectFileWithWrongFirstLineIsRefusedAndChangesNothing()
        UI.Run(Sub()
                   IniPset()
                   Dim before = US
                   Dim path = IO.Path.Combine(UI.Dir, "wrong.103")
                   ' The file carries fields after its wrong header, so the unchanged US below
                   ' also shows that none of them is applied before the header is rejected.
                   IO.File.WriteAllText(path, "EU102" & vbCrLf & "tag=other" & vbCrLf & "mend=5" & vbCrLf & "end" & vbCrLf)
                   ' Boxes is cleared so that Single sees exactly the one box this read raises.
                   UI.Boxes.Clear()
                   Assert.False(ReadProjectFile(path))
                   Assert.Equal(before, US)
                   Assert.Equal(ds(182), UI.Boxes.Single())
               End Sub)
    End Sub

    <Fact>
    Sub StartFileRoundTripKeepsTheSettings()
        UI.Run(Sub()
                   Dim path = IO.Path.Combine(UI.Dir, "round.ini")
                   ' The port is saved from openComPort but asserted below in oldComPort, which is
                   ' where ReadStartFile is expected to put it.
                   PublicDeclarations.language = 1 : openComPort = "COM 2" : InfoAtStart = False
                   F1.SetupToolBar(0) : F1.SetupStatusBar(1)
                   mru(0) = "a.103" : mru(1) = "b.103" : mru(2) = "" : mru(3) = "" : mru(4) = ""
                   SaveStartFile(path)
                   ' Every value is changed after saving, mru(0) included, so each assert below
                   ' can only pass through ReadStartFile.
                   PublicDeclarations.language = 0 : openComPort = "" : InfoAtStart = True
                   F1.SetupToolBar(1) : F1.SetupStatusBar(0)
                   mru(0) = "x.103"
                   ReadStartFile(path)
                   Assert.Equal(1, CInt(PublicDeclarations.language))
                   Assert.Equal("COM 2", oldComPort)
                   Assert.False(InfoAtStart)
                   Assert.False(F1.MenuItem_Symbolleiste.Checked)
                   Assert.True(F1.MenuItem_Statusleiste.Checked)
                   Assert.Equal({"a.103", "b.103", "", "", ""}, mru.Take(5).ToArray())
                   ' Language and toolbar are put back so later tests see the window as UI started
                   ' it.
                   PublicDeclarations.language = 0 : F1.SetupToolBar(1)
               End Sub)
    End Sub

    <Fact>
    Sub PrintedPageShowsTheSetsValues()
        UI.Run(Sub()
                   ' PreviewPrintController renders the page into memory instead of sending it to
                   ' a printer; the image of page 0 is copied into a new Bitmap before the next
                   ' print.
                   Dim page = Function() As Drawing.Bitmap
                                  Dim pc As New Drawing.Printing.PreviewPrintController
                                  F1.PrintDocument1.PrintController = pc
                                  F1.PrintDocument1.Print()
                                  Return New Drawing.Bitmap(pc.GetPreviewPageInfo()(0).Image)
                              End Function
                   IniPset()
                   Dim a = page()
                   US.MEnd = 8765432
                   Dim b = page()
                   ' Changing MEnd alone must alter some sampled pixel, so the page is shown to
                   ' draw that value.
                   Assert.True(Differs(a, b))

                   ' Landscape chosen in File > Page setup is what the document prints in.
                   Dim t As New Windows.Forms.Timer With {.Interval = 100}
                   ' PerformClick on MenuItem7 does not return while the page setup dialog runs
                   ' its modal loop; this Forms timer keeps ticking inside that loop, finds the
                   ' dialog by its radio_landscape control, picks landscape and presses OK.
                   AddHandler t.Tick, Sub()
                                          Dim dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Controls.Find("radio_landscape", True).Any())
                                          If dlg Is Nothing Then Exit Sub
                                          t.Stop()
                                          CType(dlg.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                                          CType(dlg.Controls.Find("button_ok", True)(0), Button).PerformClick()
                                      End Sub
                   t.Start()
                   F1.MenuItem7.PerformClick()
                   Dim landscape = F1.PrintDocument1.DefaultPageSettings.Landscape
                   ' The orientation is read first and reset before the assert, so later prints
                   ' are in portrait even when the assert fails.
                   F1.PrintDocument1.DefaultPageSettings.Landscape = False
                   Assert.True(landscape)
               End Sub)
    End Sub

    ''' <summary>
    ''' Samples every other pixel of every other row, a quarter of the image, over a's size, and
    ''' returns True at the first mismatch.
    ''' </summary>
    Private Function Differs(ByVal a As Drawing.Bitmap, ByVal b As Drawing.Bitmap) As Boolean
        For y = 0 To a.Height - 1 Step 2
            For x = 0 To a.Width - 1 Step 2
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return True
            Next
        Next
        Return False
    End Function

End Class
