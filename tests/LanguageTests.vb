Imports System.Text.RegularExpressions

Public Class LanguageTests

    <Fact>
    Sub EveryIndexTheCodeReadsHasATextInEachFile()
        Dim root = IO.Path.GetDirectoryName(GetType(LanguageTests).Assembly.Location)
        ' Walks up from the folder of the test assembly until it reaches the folder that holds
        ' src/e103.vbproj.
        Do Until IO.File.Exists(IO.Path.Combine(root, "src", "e103.vbproj"))
            root = IO.Path.GetDirectoryName(root)
        Loop
        Dim src = IO.Path.Combine(root, "src")
        ' Indices 53 to 56 are checked whatever the scan below finds, and 512 is kept out of the
        ' scan.
        Dim used As New SortedSet(Of Integer)({53, 54, 55, 56})
        For Each f In IO.Directory.GetFiles(src, "*.vb")
            ' Matches ds( followed by a decimal literal, such as ds(129); calls like ds(i) or ds(n
            ' + 1) are not matched.
            For Each m As Match In Regex.Matches(IO.File.ReadAllText(f), "\bds\((\d+)\)")
                If m.Groups(1).Value <> "512" Then used.Add(CInt(m.Groups(1).Value))
            Next
        Next
        For Each name In LgFileNames
            ' Each line with a comma maps the integer before its first comma to the rest of the
            ' line; a repeated index or a non-numeric prefix throws here.
            Dim texts = IO.File.ReadAllLines(IO.Path.Combine(src, name)).Where(Function(l) l.Contains(",")).
                ToDictionary(Function(l) CInt(l.Substring(0, l.IndexOf(","))), Function(l) l.Substring(l.IndexOf(",") + 1))
            ' Every used index whose text is missing or blank is listed as name: index, so one
            ' failure shows all of them.
            Assert.Empty(used.Where(Function(i) Not texts.ContainsKey(i) OrElse texts(i).Trim() = "").Select(Function(i) name & ": " & i))
            ' The report prints the upper NAMUR threshold (Inputs: ds(42)) beside ds(381), the lower (ds(43)) beside ds(382).
            For Each p In {({381, 42}), ({382, 43})}
                ' Assert.EndsWith takes the ending first, so the text of 381 must end with the
                ' text of 42, ignoring case.
                Assert.EndsWith(texts(p(1)).ToLower(), texts(p(0)).ToLower())
            Next
        Next
    End Sub

    <Fact>
    Sub LanguageMenuRecaptionsEveryWindow()
        UI.Run(Sub()
                   For Each c In {New With {.Item = F1.MenuItem34, .Lg = 1, .File = "&File"},
                                  New With {.Item = F1.MenuItem35, .Lg = 2, .File = "&File"},
                                  New With {.Item = F1.MenuItem33, .Lg = 0, .File = "&Datei"}}
                       ' The list ends with MenuItem33 (language 0), which leaves the program in
                       ' that language for later tests.
                       c.Item.PerformClick()
                       Assert.Equal(c.Lg, CInt(PublicDeclarations.language))
                       Assert.Equal(c.File, F1.MenuItem1.Text)
                       Assert.Equal({ds(196), ds(192), ds(96)}, {UserLogin.Text, Comm.Text, Mon.Text})
                   Next
               End Sub)
    End Sub

End Class
