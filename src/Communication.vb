Option Strict Off
Option Explicit On 

Partial Public Class Communication

    Private Sub Communication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Comm gives the rest of the program access to this instance.
        Comm = Me                       'Instanz des Schnittstellen-Forms nach public Declarations übergeben
        ComSelection = 0
    End Sub

    ''' <summary>
    ''' Describes one telegram: what to send, how long the reply must be, how long to wait, how
    ''' often to retry and what to report.
    ''' </summary>
    Private Structure TxParameterSet
        Public TxStr As String          'zu sendender String
        Public ELen As Integer          'erwartete Rückmeldungslänge
        Public Timeout As Integer       'max. Übertragungsdauer
        Public RCount As Integer        'Wert für Retry-Zähler
        Public TxType As Integer        'Typ des übertragenen Telegramms
        Public RptErrs As Boolean       'Parameter: Fehlermeldungen per MsgBox ausgeben?
        Public RptSuccess As Boolean    'Meldung bei erfolgter Übertragung?
        Public ErrStr As String         'vor variable Fehlermeldung gesetzter Zusatztext
    End Structure

    Private RcvString As String             'empfangener String
    Private ExpectedLen As Integer          'erwartete Empfangslänge
    Private RetryCount As Integer
    Private TS As TxParameterSet
    'Parameter des laufenden Telegramms 

    Private ComSelection As Integer
    'Index der zuletzt gewählten Schnittstelle (kann bei vorzeitigem Dialogabbruch wiederhergestellt werden)

    Public Sub SendParams(ByVal RptS As Boolean)
        'Sendet über den COM-Port ein Parametertelegramm aus aktuellen Parameterdaten
        TS.TxStr = PSetToTStr()             'für Sendung benötigte Felder ausfüllen
        TS.ELen = 7                         'erwartete Rückmeldungslänge 7 Bytes
        TS.Timeout = 1500                   'erwartete Sendedauer
        TS.RCount = 3                       'Wert für Retry-Zähler
        TS.TxType = 0
        TS.RptSuccess = RptS                'Meldung bei Erfolg holen
        TS.RptErrs = True                   'Fehlermeldung holen
        TS.ErrStr = ds(203) & vbCrLf & ds(206)
        TransmitTlg(TS)
    End Sub

    Public Sub RqParams(ByVal RptS As Boolean)
        'Anforderung der Parameterdaten vom eu103
        Dim TStr As String
        ' The header is 255, "U", 170, then the telegram type, which matches TS.TxType, then the
        ' payload length, here 0. GetLPar appends the parity byte over all of it.
        TStr = Chr(255) & "U" & Chr(170) & Chr(1) & Chr(0)
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 87
        'Testphase, Parameterumfang weiter unbestimmt
        TS.Timeout = 1500
        TS.RCount = 3
        TS.TxType = 1
        TS.RptSuccess = RptS
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(207)
        TransmitTlg(TS)
    End Sub

    Public Sub RqInputs()
        'Anforderung der aktuellen Energie und Frequenzdaten vom eu103 (Test)
        Dim TStr As String
        TStr = Chr(255) & "U" & Chr(170) & Chr(2) & Chr(0)
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 15
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 2
        TS.RptErrs = False
        TS.ErrStr = ""
        TransmitTlg(TS)
    End Sub

    Public Sub SetPulseOutHigh()
        'Setzt den Impulsausgang auf Eins
        Dim TStr As String
        ' Type 4 with one payload byte: 1 here, 0 in SetPulseOutLow.
        TStr = Chr(255) & "U" & Chr(170) & Chr(4) & Chr(1) & Chr(1)
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 7
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 4
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(208)
        TransmitTlg(TS)
    End Sub

    Public Sub SetPulseOutLow()
        'Setzt den Impulsausgang auf Null
        Dim TStr As String
        TStr = Chr(255) & "U" & Chr(170) & Chr(4) & Chr(1) & Chr(0)
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 7
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 4
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(208)
        TransmitTlg(TS)
    End Sub

    Public Sub SetAnalogOut(ByVal a As Integer)
        'Setzt den Analogausgang auf den Parameterwert
        Dim TStr As String
        ' Length byte 2 announces the two value bytes that follow.
        TStr = Chr(255) & "U" & Chr(170) & Chr(3) & Chr(2) & _
                Chr(b0(a)) & Chr(b1(a))
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 7
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 3
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(208)
        TransmitTlg(TS)
    End Sub

    Public Sub SendPutCal(ByVal RptS As Boolean)
        'Sendet Kalibrierdaten aus Maske in das eu103
        Dim TStr As String
        ' 6 is the payload length: SpC and SpV take two bytes each, ZrC and ZrV one. They are
        ' written in the order RStrToCalVars reads them back.
        TStr = Chr(255) & "U" & Chr(170) & Chr(5) & Chr(6)
        TStr = TStr & Chr(b1(SpC)) & Chr(b0(SpC)) & Chr(b0(ZrC))
        TStr = TStr & Chr(b1(SpV)) & Chr(b0(SpV)) & Chr(b0(ZrV))
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 7
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 5
        TS.RptSuccess = RptS
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(209)
        TransmitTlg(TS)
    End Sub

    Public Sub SendGetCal()
        'Liest Kalibrierdaten aus eu103 in Maske
        Dim TStr As String
        TStr = Chr(255) & "U" & Chr(170) & Chr(6) & Chr(0)
        TStr = TStr & GetLPar(TStr)
        TS.TxStr = TStr
        TS.ELen = 12
        TS.Timeout = 500
        TS.RCount = 3
        TS.TxType = 6
        TS.RptErrs = True
        TS.ErrStr = ds(203) & vbCrLf & ds(208)
        TransmitTlg(TS)
    End Sub

    Private Sub RStrToPSet(ByVal s As String)
        'wandelt empfangenen String in UserSet-Datenfelder
        US.TagNr = s.Substring(8, 32)
        ' Visual Basic evaluates + before <<, so this reads as ((b43 << 8 + b42) << 8 + b41) << 8
        ' + b40. The byte at the lowest offset is least significant. Example: bytes 40..43 = 01 02
        ' 00 00 give 513.
        US.MBgn = (((Asc(s.Chars(43)) << 8) + Asc(s.Chars(42)) << 8) + Asc(s.Chars(41)) << 8) + Asc(s.Chars(40))
        US.MEnd = (((Asc(s.Chars(47)) << 8) + Asc(s.Chars(46)) << 8) + Asc(s.Chars(45)) << 8) + Asc(s.Chars(44))
        US.Vt = (Asc(s.Chars(49)) << 8) + Asc(s.Chars(48))
        US.Tau = (Asc(s.Chars(51)) << 8) + Asc(s.Chars(50))
        US.Rmp = (Asc(s.Chars(53)) << 8) + Asc(s.Chars(52))
        US.Burst = Asc(s.Chars(54))
        US.BurstN = Asc(s.Chars(55))
        US.Fmin = (((Asc(s.Chars(59)) << 8) + Asc(s.Chars(58)) << 8) + Asc(s.Chars(57)) << 8) + Asc(s.Chars(56))
        US.ErrorOut = Asc(s.Chars(60))
        US.ModeFlags = Asc(s.Chars(61))
        US.DvModulo = (((Asc(s.Chars(65)) << 8) + Asc(s.Chars(64)) << 8) + Asc(s.Chars(63)) << 8) + Asc(s.Chars(62))
        US.DCounter = (((Asc(s.Chars(69)) << 8) + Asc(s.Chars(68)) << 8) + Asc(s.Chars(67)) << 8) + Asc(s.Chars(66))
        US.Ll = (Asc(s.Chars(71)) << 8) + Asc(s.Chars(70))
        US.Hl = (Asc(s.Chars(73)) << 8) + Asc(s.Chars(72))
        US.Hy = (Asc(s.Chars(75)) << 8) + Asc(s.Chars(74))
        US.NIhl = Asc(s.Chars(76))
        US.NIll = Asc(s.Chars(77))
        US.Iks = Asc(s.Chars(78))
        US.Idb = Asc(s.Chars(79))
        US.VIhl = Asc(s.Chars(80))
        US.VIll = Asc(s.Chars(81))
        US.UMG = Asc(s.Chars(82))
        US.OMG = Asc(s.Chars(83))
        US.OutMode = Asc(s.Chars(84))
        US.InMode = Asc(s.Chars(85))
        ' A freshly decoded parameter set counts as unedited. PsetOrigin is set to 2 after a
        ' parameter reply is decoded.
        PSetEdited = False              'Editier-Flag löschen
        PsetOrigin = 2                  'macht diese US-Daten zu "neuen Daten"
    End Sub

    ''' <summary>
    ''' This layout must stay the exact inverse of RStrToPSet. It has 5 header bytes, 3 device-type
    ''' bytes, 32 tag bytes from offset 8, the values from offset 40 and one parity byte. That makes
    ''' 87 bytes, which is why RqParams expects 87.
    ''' </summary>
    Private Function PSetToTStr() As String
        'Wandelt UserSet-Datenfelder in den String zur Übertragung zum eu103
        PSetToTStr = Chr(255) & "U" & Chr(170) & Chr(0) & Chr(81)         'Kopf, Telegrammart, Länge des Rests
        PSetToTStr = PSetToTStr & Chr(b0(2103)) & Chr(b1(2103)) & Chr(0)  'eu103-Geräteart
        PSetToTStr = PSetToTStr & US.TagNr                                'Geräte (Station, Meß-)Bezeichnung ...
        ' PadRight(40) pads the whole string, not just the tag, so the tag field is 40 - 8 = 32
        ' characters. A TagNr longer than 32 characters shifts every following field, and the
        ' length byte 81 no longer matches.
        PSetToTStr = PSetToTStr.PadRight(40)                              'auf Länge 32 auffüllen
        PSetToTStr = PSetToTStr & Chr(b0(US.MBgn)) & Chr(b1(US.MBgn)) & Chr(b2(US.MBgn)) & Chr(b3(US.MBgn))
        PSetToTStr = PSetToTStr & Chr(b0(US.MEnd)) & Chr(b1(US.MEnd)) & Chr(b2(US.MEnd)) & Chr(b3(US.MEnd))
        PSetToTStr = PSetToTStr & Chr(b0(US.Vt)) & Chr(b1(US.Vt))
        PSetToTStr = PSetToTStr & Chr(b0(US.Tau)) & Chr(b1(US.Tau))
        PSetToTStr = PSetToTStr & Chr(b0(US.Rmp)) & Chr(b1(US.Rmp))
        PSetToTStr = PSetToTStr & Chr(US.Burst) & Chr(US.BurstN)
        PSetToTStr = PSetToTStr & Chr(b0(US.Fmin)) & Chr(b1(US.Fmin)) & Chr(b2(US.Fmin)) & Chr(b3(US.Fmin))
        PSetToTStr = PSetToTStr & Chr(US.ErrorOut) & Chr(US.ModeFlags)
        PSetToTStr = PSetToTStr & Chr(b0(US.DvModulo)) & Chr(b1(US.DvModulo))
        PSetToTStr = PSetToTStr & Chr(b2(US.DvModulo)) & Chr(b3(US.DvModulo))
        PSetToTStr = PSetToTStr & Chr(b0(US.DCounter)) & Chr(b1(US.DCounter))
        PSetToTStr = PSetToTStr & Chr(b2(US.DCounter)) & Chr(b3(US.DCounter))
        PSetToTStr = PSetToTStr & Chr(b0(US.Ll)) & Chr(b1(US.Ll))
        PSetToTStr = PSetToTStr & Chr(b0(US.Hl)) & Chr(b1(US.Hl))
        PSetToTStr = PSetToTStr & Chr(b0(US.Hy)) & Chr(b1(US.Hy))
        PSetToTStr = PSetToTStr & Chr(US.NIhl) & Chr(US.NIll)
        PSetToTStr = PSetToTStr & Chr(US.Iks) & Chr(US.Idb)
        PSetToTStr = PSetToTStr & Chr(US.VIhl) & Chr(US.VIll)
        PSetToTStr = PSetToTStr & Chr(US.UMG) & Chr(US.OMG)
        PSetToTStr = PSetToTStr & Chr(US.OutMode) & Chr(US.InMode)
        PSetToTStr = PSetToTStr & GetLPar(PSetToTStr)
    End Function

    Private Sub RStrToCalVars(ByVal s As String)
        ' Calibration values come high byte first, unlike the parameter set. The reply has 5
        ' header bytes, data at offsets 5 to 10 and parity at 11, the 12 bytes SendGetCal expects.
        SpC = (Asc(s.Chars(5)) << 8) + Asc(s.Chars(6))
        ZrC = Asc(s.Chars(7))
        SpV = (Asc(s.Chars(8)) << 8) + Asc(s.Chars(9))
        ZrV = Asc(s.Chars(10))
        If Not CalA Is Nothing Then CalA.ShowRcvdCalibration()
    End Sub

    Private Sub SpecificEvaluation()
        'Auswertung eines angelieferten Strings in Abhängigkeit vom Telegramm-Typ wie oben in TS.TxType abgelegt

        Dim RErrorNr As Integer = 0
        'Beispiel: prüfe, ob eu103 bestätigt hat

        If RcvString.Chars(3) = Chr(255) Then                'Overhead-Telegramm?
            RErrorNr = Asc(RcvString.Chars(5))
        ElseIf (TS.TxType = 3) Or (TS.TxType = 4) Then       'Meldungslaufzeiten eu103
            RErrorNr = -6                                       'werden nicht geprüft
        End If
        If RErrorNr = 0 Then                                 '...kein Fehler festgestellt, dann springe in das
            'entspr. Programm-Segment:
            ComSuccess = TS.TxType
            Select Case TS.TxType
                Case 0 'SendParams
                    If TS.RptSuccess Then MsgBox(ds(205), MsgBoxStyle.Information, ds(1))
                Case 1 'RqParams
                    RStrToPSet(RcvString)
                    If TS.RptSuccess Then MsgBox(ds(204), MsgBoxStyle.Information, ds(1))
                Case 2 'RqInputs
                    'wird aus dieser Routine abgefangen, da baldige periodische Wiederholung.
                Case 3 'SetAnalogOut
                Case 4 'SetPulseOutLow resp High
                Case 5 'SendPutCal
                    If TS.RptSuccess Then MsgBox(ds(210), MsgBoxStyle.Information, ds(1))
                Case 6 'SendGetCal
                    'im Rahmen des Kalibrier-Monitors nur intern zur Kalibrierung benötigt
                    RStrToCalVars(RcvString)
            End Select
        Else                                                'ein Feedback-Code ungleich 0: Retrys
            PerformRetry()
        End If
    End Sub

    '***************************************************** Dialog-Aktionen

    Public Sub WrDbg(ByVal txt As String)
        'Schreibroutine zur Abfangung von übergroßen Strings im Debug-Window
        If TextBox1.Text.Length < 32000 Then TextBox1.Text = TextBox1.Text & txt
    End Sub

    ''' <summary>
    ''' The port is closed again in both branches. Only whether the open succeeded decides the
    ''' result.
    ''' </summary>
    Private Function PortTest(ByRef COMPortNummer As Short) As Boolean
        'Abspringen in entsprechenden bool. Wert auf Erfolg des Schnittstellen-Tests
        MSComm1.CommPort = COMPortNummer
        On Error Resume Next
        MSComm1.PortOpen = True

        If Err.Number = 0 Then
            'Schnittstelle ansprechbar, nimmt Befehle entgegen
            PortTest = True
            MSComm1.PortOpen = False
        Else
            'Schnittstelle nicht ansprechbar, wegen fehlender Hardware oder defekter Installation.
            PortTest = False
            MSComm1.PortOpen = False
        End If
    End Function

    Public Sub PortSearch()
        'Initialisierung und Übersicht der verfügbaren Schnittstellen
        ComboBox1.Items.Clear()
        Dim ComCount As Short = 0
        Dim ComPos As Short = 0
        'Verfügbare Ports in einer Auswahl-Combobox darstellen-Testprozedere:
        For i As Short = 1 To 4
            'erstes Herausfinden verfügbarer Ports
            If PortTest(i) Then
                ' Str puts a leading space before a positive number, giving "COM 1". OpenPort
                ' relies on this by reading the port digit at index 4, and oldComPort is compared
                ' in the same format. Only single-digit ports fit this scheme.
                ComboBox1.Items.Add("COM" & Microsoft.VisualBasic.Str(i))
                If "COM" & Microsoft.VisualBasic.Str(i) = oldComPort Then ComPos = ComCount
                ComCount = ComCount + 1
            End If
        Next i
        If ComboBox1.Items.Count = 0 Then ComboBox1.Items.Add(ds(195))
        ' Selects the previously used port if it is still in the list, otherwise the first entry.
        ComboBox1.SelectedIndex = ComPos
    End Sub

    Public Sub ClosePort()
        'Schließt den seriellen Communication-Port
        On Error Resume Next
        MSComm1.PortOpen = False
        ' If closing fails, openComPort keeps its value and TransmitTlg will not try to reopen.
        If Err.Number = 0 Then
            'Ausschalten der Port-Leitungen
            MSComm1.RTSEnable = False
            MSComm1.DTREnable = True
            WrDbg(" Com-Port " & openComPort & " closed." & vbCrLf & vbCrLf)
            openComPort = ""
        Else
            MsgBox(ds(200))
        End If
    End Sub

    Private Sub OpenPort()
        'Öffnen des seriellen Ports, vorher mit neuen Communication-Parametern
        Dim NewCommPort As Byte = Val(ComboBox1.Text.Chars(4))
        If ComboBox1.Text.Chars(0) = "-" Then MsgBox(ds(201)) : Exit Sub
        MSComm1.CommPort = NewCommPort

        ' 1200 baud, odd parity, 8 data bits, 2 stop bits. The device must use the same framing.
        MSComm1.Settings = "1200,o,8,2"
        On Error Resume Next
        MSComm1.PortOpen = True
        'mit true wird der Port geöffnet
        If Err.Number <> 0 Then
            MsgBox(ds(202))
        Else
            'mit PortOpen bereits open!!
            MSComm1.RTSEnable = True
            ' ClosePort sets these two lines the other way round.
            MSComm1.DTREnable = False
            'wir lesen sofort (bei 1 byte) (für jedes Zeichen wird der Event OnComm ausgelöst)
            MSComm1.RThreshold = 1
            'sofort nach jedem Absenden eines Bytes soll ein Event ausgelöst werden
            MSComm1.SThreshold = 1
            'InputLen=0: lies den gesamten Port-Input in einem Stück
            MSComm1.InputLen = 0
            openComPort = ComboBox1.Text
            ' This is stored only after a successful open, so Abbruch returns the list to the last
            ' port that actually opened.
            ComSelection = ComboBox1.SelectedIndex
            'wg. potent.Abbruch Dialog

            WrDbg(" Com-Port " & ComboBox1.Text & " opened." & vbCrLf & vbCrLf)

        End If
    End Sub

    Private Sub TransmitTlg(ByVal TxPar As TxParameterSet)
        'Übertragung eines Telegramms: Prüfung der notwendigen Bedingungen:
        'offene Schnittstelle, Time-Out - vorbereitungen
        If openComPort = "" Then OpenPort()
        If openComPort <> "" Then
            'Schnittstelle ist offen, Daten raus und Timeout starten:
            WrDbg("    Tx: " & StringToHex(TxPar.TxStr) & vbCrLf)
            MSComm1.Output = TxPar.TxStr

            ' -1 marks a telegram in progress. SpecificEvaluation replaces it with TxType on
            ' success, and a final failure leaves it at -1.
            ComSuccess = -1
            ExpectedLen = TxPar.ELen
            Timer1.Interval = TxPar.Timeout
            Timer1.Start()
            RcvString = ""

            'warten auf Quittung der Datenübertragung binnen der Time-Out-Spanne
        Else
            MsgBox(ds(201), MsgBoxStyle.Exclamation, ds(1))
            'Es ist keine serielle Schnittstelle geöffnet
        End If
    End Sub

    ''' <summary>
    ''' With RCount = 3 a telegram is sent at most three times: it is resent at 3 and at 2, and the
    ''' error message follows at 1. TS holds only the latest telegram, so starting another send
    ''' while a reply is pending replaces the retry state.
    ''' </summary>
    Private Sub PerformRetry()
        'Prüfe auf Wiederholung, ggf. neue Sendung ansteuern
        If TS.RCount > 1 Then
            ' TransmitTlg gets a copy of TS, so the decrement after the call still counts for the
            ' next retry check.
            TransmitTlg(TS)
            TS.RCount = TS.RCount - 1
        ElseIf TS.RptErrs Then
            MsgBox(TS.ErrStr, MsgBoxStyle.Exclamation, ds(1))
        End If
        'ansonsten: kein weiterer Retry
    End Sub

    Private Sub EvaluateComm()
        'Empfang ist fertig
        'prüfen ob String gefüllt und überhaupt empfangen etc...
        WrDbg(" -->Rx: ")
        ' Input replies skip the length check, the parity check and retries. Timer1 is not
        ' stopped, so every tick passes the current RcvString to Mon.PerformCycle again, even when
        ' it is partial or empty.
        If TS.TxType = 2 Then
            'periodisches input-Telegramm, direkter externer Aufruf der Monitor-Auswertung
            Mon.PerformCycle(RcvString, ExpectedLen)
            'hier erfolgt weder Timer-Stopp noch ein Tx-Eintrag
        Else
            Timer1.Stop()

            If RcvString <> "" Then

                'Protokollierung des Empfangsstrings
                WrDbg(StringToHex(RcvString))
                'prüfen ob ausreichend viele Zeichen empfangen
                If RcvString.Length = ExpectedLen Or RcvString.Length = 7 Then
                    'prüfen ob Prüfbyte 0
                    Dim ParByte As Integer
                    ' GetLPar is taken over the whole reply, including its own parity byte. The
                    ' reply is accepted only if the result is 0.
                    ParByte = Asc(GetLPar(RcvString))
                    WrDbg("  longitudinal parity: " & Hex(ParByte) & vbCrLf & vbCrLf)
                    If ParByte = 0 Then
                        'prüfen ob Fehlercode 0 (Extraauswertung je Telegrammtyp)
                        SpecificEvaluation()
                    Else
                        ' prüfbyte<>0 --> fehler! Retries !
                        WrDbg(vbCrLf & "  --> longitudinal parity error" & vbCrLf)
                        PerformRetry()
                    End If
                Else
                    ' kein gültiger String --> fehler! Retries !
                    WrDbg(vbCrLf & "  --> incorrect answer length" & vbCrLf & vbCrLf)
                    PerformRetry()
                End If
            Else
                'RcvString="" --> kein String--> fehler ! Retries!
                WrDbg("  --> missing answer" & vbCrLf & vbCrLf)
                PerformRetry()
            End If
        End If
    End Sub
    Private Sub MSComm1_OnComm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSComm1.OnComm
        'Empfang einer neuen Meldung:
        'weitere Komm-Fehler werden weder geprüft noch abgefangen. Daher hier nur
        '"overrun" und "rx over" als Event-Reaktion angegeben
        Select Case MSComm1.CommEvent
            Case MSCommLib.CommEventConstants.comEventOverrun
                WrDbg("  --> comm overrun" & vbCrLf & vbCrLf)
            Case MSCommLib.CommEventConstants.comEventRxOver
                WrDbg("  --> comm error" & vbCrLf & vbCrLf)
                'Zeichen erhalten, die in Com-Eingabepuffer geschoben werden
            Case MSCommLib.OnCommConstants.comEvReceive
                'schon empfangene Zeichen übernehmen
                RcvString = RcvString + MSComm1.Input
                ' Evaluation starts here only on an exact length match. A 7-byte error reply to a
                ' longer request, or a chunk that overshoots ExpectedLen, is evaluated only when
                ' Timer1 expires.
                If RcvString.Length = ExpectedLen Then
                    EvaluateComm()
                End If
                'erwartete Blocklänge empfangen, Auswertung beginnen
            Case Else
                'weitere Ereignisse bleiben ungeprüft
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Time-out Markierung, empfangenen String auswerten
        EvaluateComm()
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing first makes a changed selection and the settings in OpenPort take effect.
        If openComPort <> "" Then ClosePort()
        OpenPort()
        ' In Debug mode the dialog stays visible so the log can be followed.
        If Not Debug Then Me.Hide()
    End Sub

    Private Sub Abbruch_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ComboBox1.SelectedIndex = ComSelection
        'War bei AbbruchEingabe gültig, muß auch beim nächsten Mal als gültig wiederhergestellt werden!
        Me.Hide()
    End Sub

End Class
