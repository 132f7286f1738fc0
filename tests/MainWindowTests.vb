''' <summary>
''' Drives the main window itself. A second Form1 reads a start file the test writes, then on close
''' with an edited set asks and writes the file again. Help contents launches the viewer named in
''' MONO_HELP_VIEWER with the help file of the current language, and the toolbar buttons open their
''' windows while the status bar follows PsetOrigin, PSetEdited and the port. The tests share F1,
''' the language and UI's answer to message boxes, so the first two click MenuItem33 and put back
''' what they changed before leaving.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' A second main window starts from the start file that the test writes, and its exit asks to
    ''' save the edited set and writes the start file again.
    ''' </summary>
    <Fact>
    Sub StartReadsTheStartFileAndExitAsksAndWritesIt()
        UI.Run(Sub()
                   Dim main = F1
                   ' Info windows already open are counted so that showinfo=False can be shown to
                   ' keep a new one from appearing.
                   Dim infos = Application.OpenForms.OfType(Of Info)().Count()
                   IO.File.WriteAllLines(IO.Path.Combine(UI.Dir, StartFileName), {"language=english", "showinfo=False", "toolbar=Hidden", "mrufile=x.103", "end"})
                   Dim f As New Form1
                   Try
                       f.Show()
                       UI.Pump(200)
                       ' The new window makes itself F1, so the program's code reaches it through
                       ' F1 from here on.
                       Assert.Same(f, F1)
                       Assert.Equal("&File", f.MenuItem1.Text)
                       Assert.False(f.ToolBar1.Visible)
                       Assert.Equal(infos, Application.OpenForms.OfType(Of Info)().Count())
                       PSetEdited = True
                       UI.Boxes.Clear()
                       ' With PSetEdited set, closing must raise ds(186), and the answer No lets
                       ' the close go on.
                       UI.Answer = DialogResult.No
                       f.Close()
                       Assert.Equal(ds(186), UI.Boxes.Single())
                       Dim ini = IO.File.ReadAllLines(IO.Path.Combine(UI.Dir, StartFileName))
                       ' The written file adds statusbar=Visible in its fixed place; lines
                       ' starting with port= are left out, so only the other keys and their order
                       ' are compared.
                       Assert.Equal({"language=english", "showinfo=False", "toolbar=Hidden", "statusbar=Visible", "mrufile=x.103", "end"}, ini.Where(Function(l) Not l.StartsWith("port=")).ToArray())
                   Finally
                       UI.Answer = DialogResult.OK
                       ' F1 points back to the window UI started, the start file is removed so
                       ' later windows start without it, and MenuItem33 resets the language.
                       F1 = main
                       IO.File.Delete(IO.Path.Combine(UI.Dir, StartFileName))
                       main.MenuItem33.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub HelpContentsHandsTheLanguagesFileToTheViewer()
        UI.Run(Sub()
                   Dim viewer = IO.Path.Combine(UI.Dir, "viewer.sh")
                   Dim seen = IO.Path.Combine(UI.Dir, "viewer.txt")
                   ' The script writes the arguments it gets into viewer.txt, which the test then
                   ' polls for.
                   IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & seen & """" & vbLf)
                   Process.Start("chmod", "+x " & viewer).WaitForExit()
                   Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
                   ' MenuItem34 switches to language 1, whose help file is expected to be
                   ' Eu103e.chm.
                   F1.MenuItem34.PerformClick()
                   F1.MenuItem30.PerformClick()
                   Assert.True(UI.Pump(5000, Function() IO.File.Exists(seen)))
                   ' A further 200 ms after the file appears gives the echo time to finish writing
                   ' it.
                   UI.Pump(200)
                   Assert.Contains("Eu103e.chm", IO.File.ReadAllText(seen))
                   F1.MenuItem33.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub ToolbarButtonsAndStatusBarFollowTheProgram()
        UI.Run(Sub()
                   ' ToolBarButton has no PerformClick, so the toolbar's protected OnButtonClick
                   ' is invoked by reflection with the button.
                   Dim click = Sub(b As ToolBarButton) GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F1.ToolBar1, {New ToolBarButtonClickEventArgs(b)})
                   IniPset()
                   PsetOrigin = 3
                   click(F1.TagBtn)
                   UI.Form(Of TagNrDialog)().Button2.PerformClick()
                   click(F1.MoniBtn)
                   Assert.True(Mon.Visible)
                   Mon.Button1.PerformClick()
                   PsetOrigin = 2 : PSetEdited = True
                   ' The status texts follow the flags on a later tick, so the test pumps for up
                   ' to 3 s until the first panel matches.
                   Assert.True(UI.Pump(3000, Function() F1.StatusBarPanel1.Text = ds(52) & ds(55) & ds(58)))
                   Assert.Equal(ds(59) & openComPort, F1.StatusBarPanel4.Text)
                   Assert.Equal(ds(47) & ds(49), F1.StatusBarPanel2.Text)
               End Sub)
    End Sub

End Class
