''' <summary>
''' Holds the program's shared state and the routines that load and save it: the current parameter
''' set US, the language string table ds, the recent-file list mru and the start-up settings. Both
''' ReadStartFile and ReadProjectFile pass each key=value line to one parser, EvaluateLine.
''' SaveStartFile and SaveProjectFile write the same keys with matching scale factors, so values
''' survive a save and reload. Several routines call into the main form through F1, so F1 must be
''' assigned before files are read or saved. IniPset, IniVortexArray and IniAdjustValues fill
''' defaults. Small helpers split integers into bytes, show strings as hex and XOR characters
''' together.
''' </summary>
Module PublicDeclarations

    ''' <summary>
    ''' Parameter set exchanged with project files. Most fields hold scaled integers: EvaluateLine
    ''' multiplies the file value and SaveProjectFile divides it back, so mbgn=2.5 is stored as 2500
    ''' and lolim=30 as 300. Change both sides together when a factor changes.
    ''' </summary>
    Public Structure e103ParameterSet
        Public TagNr As String
        Public MBgn As Integer
        Public MEnd As Integer
        Public Vt As Integer
        Public Tau As Integer
        Public Rmp As Short
        Public Burst As Byte
        Public BurstN As Byte
        Public Fmin As Integer
        Public ErrorOut As Byte
        ''' <summary>
        ''' Bit layout: the low three bits hold pulseoutmode plus one (1 to 6 accepted on load),
        ''' &amp;H10 set means linefault off, &amp;H20 is invanalogout, &amp;H40 invin2 and &amp;H80
        ''' invpulseout.
        ''' </summary>
        Public ModeFlags As Byte
        Public DvModulo As Integer
        Public DCounter As Integer
        Public Ll As Short
        Public Hl As Short
        Public Hy As Short
        Public NIhl As Byte
        Public NIll As Byte
        Public Iks As Byte
        Public Idb As Byte
        Public VIhl As Byte
        Public VIll As Byte
        ''' <summary>
        ''' UMG stores the negated file value in tenths (uml=-1.2 gives 12), and OMG stores the
        ''' tenths above 100 (oml=103.1 gives 31). Both must fit a byte, or the line is ignored.
        ''' </summary>
        Public UMG As Byte
        Public OMG As Byte
        ''' <summary>
        ''' OutMode 0 to 3 also selects the ErrorOut scale: tenths for modes 0 and 1, twentieths for
        ''' 2 and 3.
        ''' </summary>
        Public OutMode As Byte
        Public InMode As Byte
    End Structure

    ''' <summary>
    ''' String table indexed by the numbers in the language file. ReadLanguageFile fills only
    ''' indices 1 to 511, and entries the file lacks keep their earlier text.
    ''' </summary>
    Public ds(512) As String
    ''' <summary>
    ''' Main form. EvaluateLine, SaveStartFile and the project-file routines call into it, so it
    ''' must be set before any of them runs.
    ''' </summary>
    Public F1 As Form1

    Public CalA As Calibration
    Public Comm As New Communication
    Public Mon As New Monitor
    Public UserLogin As New LoginDialog
    Public StartFileName As String = "start.ini"
    ''' <summary>
    ''' Parallel to LgNames and indexed by the Language enum value, so the order of both arrays and
    ''' the enum must stay aligned.
    ''' </summary>
    Public LgFileNames() As String = {"Lng103g.txt", "Lng103e.txt", "Lng103u.txt"}
    Public LgNames() As String = {"german", "english", "user"}
    Public language As Language
    Public ActFileName As String
    ''' <summary>
    ''' Recent-file list, most recent first. Six slots exist, but only indices 0 to 4 are read,
    ''' written or shifted.
    ''' </summary>
    Public mru(5) As String
    ''' <summary>
    ''' Write position, used only while ReadStartFile passes mrufile lines to EvaluateLine.
    ''' </summary>
    Private mruItemCount As Integer
    Public US As e103ParameterSet

    Public PsetOrigin As Integer
    Public PSetEdited As Boolean = False
    ''' <summary>
    ''' Two rows by eight columns, filled by IniVortexArray.
    ''' </summary>
    Public VortexTypeParams(1, 7) As Byte
    Public UserName As String = "GARRENOR"
    Public UserKey As String = "Sicherheit"
    Public UserIsSpc As Boolean = False
    Public Debug As Boolean = False
    Public InfoAtStart As Boolean
    ''' <summary>
    ''' SaveStartFile writes this as port. Reading the start file sets only oldComPort.
    ''' </summary>
    Public openComPort As String = ""
    Public oldComPort As String
    Public ComSuccess As Integer
    Public SpC, ZrC, SpV, ZrV As Short

    ''' <summary>
    ''' Returns False for minus, comma, the digits and Chr(8) (backspace), and True for anything
    ''' else, so a period counts as not numeric. The 0 assigned converts to False.
    ''' </summary>
    Public Function IsNotNumeric(ByVal c As Char) As Boolean
        Select Case c
            Case "-"c, ","c, "0"c To "9"c, Chr(8)
                IsNotNumeric = 0
            Case Else
                IsNotNumeric = True
        End Select
    End Function

    ''' <summary>
    ''' Same test as IsNotNumeric, but the comma is not accepted.
    ''' </summary>
    Public Function IsNotInteger(ByVal c As Char) As Boolean
        Select Case c
            Case "-"c, "0"c To "9"c, Chr(8)
                IsNotInteger = 0
            Case Else
                IsNotInteger = True
        End Select
    End Function

    ''' <summary>
    ''' b0 to b3 return the bytes of an Integer from least to most significant: &amp;H12345678 gives
    ''' &amp;H78, &amp;H56, &amp;H34 and &amp;H12.
    ''' </summary>
    Public Function b0(ByVal i As Integer) As Byte
        b0 = CType((i And &HFF), Byte)
    End Function

    Public Function b1(ByVal i As Integer) As Byte
        b1 = CType((i And &HFF00) >> 8, Byte)
    End Function

    Public Function b2(ByVal i As Integer) As Byte
        b2 = CType((i And &HFF0000) >> 16, Byte)
    End Function

    Public Function b3(ByVal i As Integer) As Byte
        ' Shifting before masking keeps the result within 0 to 255 for negative input, where the
        ' arithmetic shift copies the sign bit. For example, -1 gives 255.
        b3 = CType((i >> 24) And &HFF, Byte)
    End Function

    ''' <summary>
    ''' Lists each character's code (Asc, system code page) in hex, each followed by a space and
    ''' without zero padding: "AB" gives "41 42 " and Chr(10) gives "A ".
    ''' </summary>
    Public Function StringToHex(ByVal src As String) As String
        Dim s As String
        Dim i As Integer
        s = ""
        If src = "" Then
            StringToHex = ""
        Else
            For i = 0 To src.Length - 1
                s = s & Hex(Asc(src.Chars(i))) & " "
            Next
            StringToHex = s
        End If
    End Function

    ''' <summary>
    ''' XORs the character codes from index 1 to the end, skipping the first character. For example,
    ''' "#AB" gives Chr(65 Xor 66), which is Chr(3).
    ''' </summary>
    Public Function GetLPar(ByVal src As String) As Char
        Dim lpar As Integer
        Dim i As Integer
        If src.Length > 2 Then
            lpar = 0
            For i = 1 To src.Length - 1
                lpar = lpar Xor Asc(src.Chars(i))
            Next
            GetLPar = Chr(lpar)
        End If
    End Function

    ''' <summary>
    ''' Resets US to defaults and marks the set as unedited. In file units the defaults are
    ''' mend=10000, lolim=30, hilim=70, hyst=1, uml=-1.2 and oml=103.1.
    ''' </summary>
    Public Sub IniPset()
        US.TagNr = "default"
        US.MBgn = 0
        US.MEnd = 10000000
        US.Vt = 0
        US.Tau = 0
        US.Rmp = 0
        US.Burst = 0
        US.BurstN = 0
        US.Fmin = 0
        US.ErrorOut = 0
        ' A value of 4 in the low three bits is saved as pulseoutmode=3. All inversion bits and
        ' &H10 are clear, so linefault=on.
        US.ModeFlags = 4
        ' Integer division gives 500, which SaveProjectFile writes as fdmodulo=5.
        US.DvModulo = 50000 \ 100
        US.DCounter = 1
        US.Ll = 300
        US.Hl = 700
        US.Hy = 10
        US.NIhl = 208
        US.NIll = 195
        US.Iks = 100
        US.Idb = 240
        US.VIhl = 30
        US.VIll = 15
        US.UMG = 12
        US.OMG = 31
        US.OutMode = 0
        US.InMode = 255

        PSetEdited = False
        PsetOrigin = 0
    End Sub

    ''' <summary>
    ''' Fills all sixteen entries. Row 0 holds the first value and row 1 the second value of each of
    ''' the eight columns.
    ''' </summary>
    Public Sub IniVortexArray()
        VortexTypeParams(0, 0) = 10
        VortexTypeParams(1, 0) = 20
        VortexTypeParams(0, 1) = 15
        VortexTypeParams(1, 1) = 25
        VortexTypeParams(0, 2) = 15
        VortexTypeParams(1, 2) = 30
        VortexTypeParams(0, 3) = 20
        VortexTypeParams(1, 3) = 35
        VortexTypeParams(0, 4) = 20
        VortexTypeParams(1, 4) = 40
        VortexTypeParams(0, 5) = 20
        VortexTypeParams(1, 5) = 50
        VortexTypeParams(0, 6) = 30
        VortexTypeParams(1, 6) = 50
        VortexTypeParams(0, 7) = 40
        VortexTypeParams(1, 7) = 70
    End Sub

    ''' <summary>
    ''' Sets SpC and SpV to one shared value, and ZrC and ZrV to another.
    ''' </summary>
    Public Sub IniAdjustValues()
        SpC = 1096
        ZrC = 128
        SpV = 1096
        ZrV = 128
    End Sub

    ''' <summary>
    ''' Moves fname to the front of the list. The loop stops at the index where fname already
    ''' appears, or at 4. Shifting entries 0 to i-1 down by one overwrites that slot, so a name is
    ''' never listed twice; a new name pushes out the entry at 4. Example: {A,B,C,D,E} with C gives
    ''' {C,A,B,D,E}, and with F gives {F,A,B,C,D}. "default.103", or a name already first, leaves
    ''' the list unchanged.
    ''' </summary>
    Private Sub AddMRU(ByVal fname As String)
        Dim i As Integer
        If fname <> mru(0) And fname <> "default.103" Then
            i = 0
            Do
                i += 1
            Loop While i < 4 And fname <> mru(i)
            For i = i To 1 Step -1
                mru(i) = mru(i - 1)
            Next
            mru(0) = fname
        End If
    End Sub

    Public Sub SaveStartFile(ByVal fname As String)
        Dim k As Integer
        ' FileMode.Create truncates any existing file.
        Dim fs As New System.IO.FileStream(fname, System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(fs)
        With sw
            ' Writes the language by name, which EvaluateLine maps back to an index. A name that
            ' matches none loads as index 0.
            .WriteLine("language=" & LgNames(PublicDeclarations.language))
            .WriteLine("port=" & openComPort)
            If InfoAtStart Then
                .WriteLine("showinfo=True")
            Else
                .WriteLine("showinfo=False")
            End If
            If F1.MenuItem_Symbolleiste.Checked Then
                .WriteLine("toolbar=Visible")
            Else
                .WriteLine("toolbar=Hidden")
            End If
            If F1.MenuItem_Statusleiste.Checked Then
                .WriteLine("statusbar=Visible")
            Else
                .WriteLine("statusbar=Hidden")
            End If
            k = 0
            Do
                ' Empty slots are skipped, so the reader refills from index 0 without gaps.
                If mru(k) <> "" Then .WriteLine("mrufile=" & mru(k))
                k += 1
            Loop While k < 5
            ' ReadStartFile stops reading at this line.
            .WriteLine("end")
        End With
        ' Closing the writer first flushes its buffer into the stream.
        sw.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Reads lines of the form number,text. The text is everything after the first comma, so any
    ''' later commas stay in it. Returns False and leaves ds untouched when the file is missing.
    ''' </summary>
    Public Function ReadLanguageFile(ByVal l As Integer) As Boolean
        Dim s As String
        Dim k As Integer
        Dim i As Integer

        If System.IO.File.Exists(LgFileNames(l)) Then
            ' Encoding.Default uses the system's ANSI code page.
            Dim sr As New System.IO.StreamReader(LgFileNames(l), System.Text.Encoding.Default)
            Do
                s = sr.ReadLine()
                If s Is Nothing Then Exit Do
                i = s.IndexOf(",")
                ' A line with no comma, or one that starts with a comma, is skipped.
                If i > 0 Then
                    Try
                        k = Convert.ToInt32(s.Substring(0, i))
                    Catch ex As Exception
                        ' A non-numeric index becomes 0, which the range check then rejects.
                        k = 0
                    End Try
                    If k > 0 And k < 512 Then
                        ds(k) = s.Substring(i + 1)
                    End If
                End If
            Loop Until s Is Nothing
            sr.Close()
            ReadLanguageFile = True
        Else
            ReadLanguageFile = False
        End If
    End Function

    ''' <summary>
    ''' Applies one key=value line to US or to the start-up settings. Both readers share it, so
    ''' either file may set any key. The key ends at the first "=", and the value keeps any later
    ''' ones. Only a non-empty tag returns True. Numbers parse with the current culture's decimal
    ''' separator, as Format uses on save. A failed or overflowing conversion is swallowed, so the
    ''' field keeps its old value.
    ''' </summary>
    Private Function EvaluateLine(ByVal s As String) As Boolean
        Dim i, k As Integer
        Dim s1, s2 As String
        Dim b As Byte

        EvaluateLine = False
        'Get the substrings left and right of the "="
        k = s.IndexOf("=")
        If k > 0 Then
            s1 = s.Substring(0, k)
            s2 = s.Substring(k + 1)
            If s1 <> "" And s2 <> "" Then
                'Evaluate s2
                Select Case s1
                    Case "tag"
                        US.TagNr = s2
                        EvaluateLine = True

                    Case "mbgn"
                        Try
                            ' After scaling, the value is rounded to an integer: mbgn=2.5 becomes
                            ' 2500.
                            US.MBgn = CType(Convert.ToSingle(s2) * 1000.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "mend"
                        Try
                            US.MEnd = CType(Convert.ToSingle(s2) * 1000.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "prescaler"
                        Try
                            US.Vt = CType(s2, Integer)
                        Catch ex As Exception
                        End Try

                    Case "uml"
                        Try
                            ' The file holds a negative value: uml=-1.2 becomes 12. A positive
                            ' value gives a negative product, which overflows the byte and is
                            ' ignored.
                            US.UMG = CType(-Convert.ToSingle(s2) * 10.0F, Byte)
                        Catch ex As Exception
                        End Try

                    Case "oml"
                        Try
                            ' oml=103.1 becomes 31. Values below 100 or above 125.5 overflow the
                            ' byte and are ignored.
                            US.OMG = CType((Convert.ToSingle(s2) - 100.0F) * 10.0F, Byte)
                        Catch ex As Exception
                        End Try

                    Case "tau"
                        Try
                            US.Tau = CType(s2, Integer)
                        Catch ex As Exception
                        End Try

                    Case "rmp"
                        Try
                            US.Rmp = CType(Convert.ToSingle(s2) * 10.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "burstx"
                        Try
                            US.Burst = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "burstn"
                        Try
                            US.BurstN = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "minf"
                        Try
                            US.Fmin = CType(Convert.ToSingle(s2) * 1000.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "lolim"
                        Try
                            US.Ll = CType(Convert.ToSingle(s2) * 10.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "hilim"
                        Try
                            US.Hl = CType(Convert.ToSingle(s2) * 10.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "hyst"
                        Try
                            US.Hy = CType(Convert.ToSingle(s2) * 10.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "errout"
                        Try
                            ' Scaling by ten fits OutMode 0 and 1. ReadProjectFile doubles the
                            ' result afterwards for modes 2 and 3.
                            US.ErrorOut = CType(Convert.ToSingle(s2) * 10.0F, Integer)
                        Catch ex As Exception
                        End Try

                    Case "fdmodulo"
                        Try
                            US.DvModulo = CType(Convert.ToDouble(s2) * 100.0, Integer)
                        Catch ex As Exception
                        End Try

                    Case "counter"
                        Try
                            US.DCounter = Convert.ToInt32(s2)
                        Catch ex As Exception
                        End Try

                    Case "pulseoutmode"
                        Try
                            ' File modes 0 to 5 become 1 to 6. b starts at 0 on each call, so an
                            ' unparsable value, or 255 (which overflows), leaves b at 0 and the
                            ' check below rejects it.
                            b = CType(s2, Byte) + 1
                        Catch ex As Exception
                        End Try
                        If b > 0 And b < 7 Then
                            ' Only the low three bits change; the &HF8 mask keeps the inversion
                            ' and linefault bits.
                            US.ModeFlags = (US.ModeFlags And &HF8) Or b
                        End If

                    Case "analogoutmode"
                        Try
                            b = CType(s2, Byte)
                        Catch ex As Exception
                        End Try
                        If b >= 0 And b < 4 Then
                            US.OutMode = b
                        End If

                    Case "invanalogout"
                        ' Values other than "on" and "off" leave the flags unchanged.
                        If s2 = "off" Then
                            US.ModeFlags = US.ModeFlags And &HDF
                        End If
                        If s2 = "on" Then
                            US.ModeFlags = US.ModeFlags Or &H20
                        End If

                    Case "invin2"
                        If s2 = "off" Then
                            US.ModeFlags = US.ModeFlags And &HBF
                        End If
                        If s2 = "on" Then
                            US.ModeFlags = US.ModeFlags Or &H40
                        End If

                    Case "invpulseout"
                        If s2 = "off" Then
                            US.ModeFlags = US.ModeFlags And &H7F
                        End If
                        If s2 = "on" Then
                            US.ModeFlags = US.ModeFlags Or &H80
                        End If

                    ' This flag works the other way round: linefault=on clears &H10 and
                    ' linefault=off sets it.
                    Case "linefault"
                        If s2 = "on" Then
                            US.ModeFlags = US.ModeFlags And &HEF
                        End If
                        If s2 = "off" Then
                            US.ModeFlags = US.ModeFlags Or &H10
                        End If

                    Case "nhilevel"
                        Try
                            US.NIhl = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "nlolevel"
                        Try
                            US.NIll = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "nkslevel"
                        Try
                            US.Iks = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "ndblevel"
                        Try
                            US.Idb = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "vhilevel"
                        Try
                            US.VIhl = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "vlolevel"
                        Try
                            US.VIll = CType(s2, Byte)
                        Catch ex As Exception
                        End Try

                    Case "language"
                        ' Searches from the last name down and stops at index 0 without comparing
                        ' it, so "german" and any unknown name both give 0.
                        i = 2
                        Do Until i = 0 Or LgNames(i) = s2
                            i -= 1
                        Loop
                        language = i

                    Case "port"
                        ' Only these four exact spellings are kept, and they go to oldComPort, not
                        ' openComPort.
                        If s2 = "COM 1" Or s2 = "COM 2" Or s2 = "COM 3" Or s2 = "COM 4" Then
                            oldComPort = s2
                        End If

                    Case "showinfo"
                        If s2 = "True" Then InfoAtStart = True
                        If s2 = "False" Then InfoAtStart = False

                    Case "toolbar"
                        ' These lines call into the form, so F1 must already be set.
                        If s2 = "Visible" Then F1.SetupToolBar(1)
                        If s2 = "Hidden" Then F1.SetupToolBar(0)

                    Case "statusbar"
                        If s2 = "Visible" Then F1.SetupStatusBar(1)
                        If s2 = "Hidden" Then F1.SetupStatusBar(0)

                    Case "mrufile"
                        ' Fills slots 0 to 4 in file order and ignores any further mrufile lines.
                        ' ReadStartFile resets the counter first.
                        If mruItemCount < 5 Then
                            mru(mruItemCount) = s2
                            mruItemCount += 1
                        End If
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Sets defaults first (German language, info shown, no old port, empty recent list), so keys
    ''' missing from the file, or a missing file, leave them in place. Reads lines until "end" or
    ''' the end of the file, skipping blank lines.
    ''' </summary>
    Public Sub ReadStartFile(ByVal fname As String)
        Dim s As String
        language = Language.GE
        oldComPort = ""
        InfoAtStart = True
        mruItemCount = 0
        Do
            mru(mruItemCount) = ""
            mruItemCount += 1
        Loop While mruItemCount <= 4
        mruItemCount = 0
        If System.IO.File.Exists(fname) Then
            Dim sr As New System.IO.StreamReader(fname, System.Text.Encoding.Default)
            Do
                s = sr.ReadLine()
                If s Is Nothing Then Exit Do
                If s <> "end" And s <> "" Then
                    EvaluateLine(s)
                End If
            Loop Until (s Is Nothing) Or (s = "end")
            sr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a non-empty tag line was read. US is not reset here, so keys missing
    ''' from the file keep whatever US held before the call. A missing file returns False and
    ''' changes nothing.
    ''' </summary>
    Public Function ReadProjectFile(ByVal fname As String) As Boolean
        Dim s As String
        ReadProjectFile = False
        If System.IO.File.Exists(fname) Then
            Dim sr As New System.IO.StreamReader(fname, System.Text.Encoding.Default)
            s = sr.ReadLine()
            ' A wrong first line shows message ds(182), and nothing further is read. The name is
            ' still added to the recent list below.
            If s <> "EU103" Then
                MsgBox(ds(182), MsgBoxStyle.Exclamation, ds(1))
            Else
                Do
                    s = sr.ReadLine()
                    If s Is Nothing Then Exit Do
                    If s <> "end" And s <> "" Then
                        If EvaluateLine(s) Then
                            ReadProjectFile = True
                        End If
                    End If
                Loop Until (s Is Nothing) Or (s = "end")
                ' ErrorOut is doubled here, after the whole file is read, because the
                ' analogoutmode line comes after errout in saved files. In analog modes 2 and 3
                ' the stored value is the file value times 20. For example, errout=2.5 becomes 25,
                ' then 50, and SaveProjectFile writes back 50 / 20 = 2.5. A file saved from 255 holds
                ' 12.8, whose double would not fit the byte; it loads as 255.
                Select Case US.OutMode
                    Case 2, 3
                        US.ErrorOut = Math.Min(US.ErrorOut * 2, 255)
                End Select
            End If
            AddMRU(fname)
            ' The menu is refreshed only when the name differs from ActFileName.
            If fname <> ActFileName Then F1.ShowMRUF()
            sr.Close()
        End If
    End Function

    ''' <summary>
    ''' Writes the keys that EvaluateLine understands, dividing each scaled field back to file
    ''' units, and returns True once the file is closed. Exceptions from opening or writing go to
    ''' the caller. Format uses the current culture, as the reader's parse does. Round-trip example:
    ''' Ll=300 writes lolim=30, which reads back as 300.
    ''' </summary>
    Public Function SaveProjectFile(ByVal fname As String) As Boolean
        Dim fs As New System.IO.FileStream(fname, System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(fs)

        SaveProjectFile = False
        With sw
            .WriteLine("EU103")
            .WriteLine("tag=" & US.TagNr)
            .WriteLine("mbgn=" & Format(US.MBgn / 1000.0, "####0.###"))
            .WriteLine("mend=" & Format(US.MEnd / 1000.0, "####0.###"))
            .WriteLine("prescaler=" & Format(US.Vt, "####0"))
            .WriteLine("uml=" & Format(-US.UMG / 10.0, "#0.#"))
            .WriteLine("oml=" & Format(100.0 + US.OMG / 10.0, "##0.#"))
            .WriteLine("tau=" & Format(US.Tau, "####0"))
            .WriteLine("rmp=" & Format(US.Rmp / 10.0, "##0.#"))
            .WriteLine("burstx=" & Format(US.Burst, "##0"))
            .WriteLine("burstn=" & Format(US.BurstN, "#0"))
            .WriteLine("minf=" & Format(US.Fmin / 1000.0, "####0.###"))
            .WriteLine("lolim=" & Format(US.Ll / 10.0, "#0.#"))
            .WriteLine("hilim=" & Format(US.Hl / 10.0, "##0.#"))
            .WriteLine("hyst=" & Format(US.Hy / 10.0, "#0.#"))
            Select Case US.OutMode
                Case 0, 1
                    ' Modes 0 and 1 store tenths, so ErrorOut=25 writes 2.5. Other modes divide by
                    ' 20.
                    .WriteLine("errout=" & Format(US.ErrorOut / 10.0, "#0.#"))
                Case Else
                    .WriteLine("errout=" & Format(US.ErrorOut / 20.0, "#0.#"))
            End Select
            .WriteLine("fdmodulo=" & Format(US.DvModulo / 100.0, "####0.##"))
            .WriteLine("counter=" & Format(US.DCounter, "#########0"))
            ' Subtracting one undoes the offset added on load: low bits of 4 write pulseoutmode=3.
            .WriteLine("pulseoutmode=" & Format((US.ModeFlags And &H7) - 1, "0"))
            .WriteLine("analogoutmode=" & Format(US.OutMode, "0"))
            If (US.ModeFlags And &H20) <> 0 Then
                .WriteLine("invanalogout=on")
            Else
                .WriteLine("invanalogout=off")
            End If
            If (US.ModeFlags And &H40) <> 0 Then
                .WriteLine("invin2=on")
            Else
                .WriteLine("invin2=off")
            End If
            If (US.ModeFlags And &H80) <> 0 Then
                .WriteLine("invpulseout=on")
            Else
                .WriteLine("invpulseout=off")
            End If
            ' A set bit means off, matching the reversed handling on load.
            If (US.ModeFlags And &H10) <> 0 Then
                .WriteLine("linefault=off")
            Else
                .WriteLine("linefault=on")
            End If
            .WriteLine("nhilevel=" & Format(US.NIhl, "##0"))
            .WriteLine("nlolevel=" & Format(US.NIll, "##0"))
            .WriteLine("nkslevel=" & Format(US.Iks, "##0"))
            .WriteLine("ndblevel=" & Format(US.Idb, "##0"))
            .WriteLine("vhilevel=" & Format(US.VIhl, "##0"))
            .WriteLine("vlolevel=" & Format(US.VIll, "##0"))
            .WriteLine("end")
        End With
        sw.Close()
        fs.Close()

        SaveProjectFile = True
        AddMRU(fname)
        F1.ShowMRUF()
    End Function


End Module

Namespace Global
    ''' <summary>
    ''' Values 0, 1 and 2 index LgNames and LgFileNames, so GE pairs with "german", UK with
    ''' "english" and US with "user".
    ''' </summary>
    Public Enum Language
        GE
        UK
        US
    End Enum
End Namespace
