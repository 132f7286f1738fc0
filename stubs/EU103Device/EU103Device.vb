' Stand-in for the EU103 transmitter at the other end of the serial line. It listens on the
' loopback address given on its command line and answers the telegrams FF 55 AA type len payload
' parity, one connection after another:
'   EU103Device host:port [frequency in Hz [input 1 level 0..255 [input 2 state 0/1]]]
' It keeps the parameter set (0 stores, 1 sends back), the calibration values (5, 6), the analog
' output value (3) and the pulse output state (4), and reports its inputs (2).
Option Strict On

Module EU103Device

    Private pset() As Byte
    Private cal() As Byte = {4, 72, 128, 4, 72, 128}   ' SpC 1096, ZrC 128, SpV 1096, ZrV 128
    Private aout() As Byte = {0, 0}
    Private pout As Byte
    Private freq As Integer = 50000                    ' thousandths of Hz
    Private level1 As Byte = 188
    Private state2 As Byte

    Sub Main(ByVal args() As String)
        Dim parts() As String = args(0).Split(":"c)
        If args.Length > 1 Then freq = CInt(Double.Parse(args(1), Globalization.CultureInfo.InvariantCulture) * 1000)
        If args.Length > 2 Then level1 = Byte.Parse(args(2))
        If args.Length > 3 Then state2 = Byte.Parse(args(3))
        pset = FactorySet()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Parse(parts(0)), Integer.Parse(parts(1)))
        listener.Start()
        Console.WriteLine("EU103 stand-in listening on " & args(0))
        Do
            Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                Serve(client.GetStream())
            End Using
        Loop
    End Sub

    ' The set that IniPset and IniAdjustValues give, in the layout of PSetToTStr after the header.
    Private Function FactorySet() As Byte()
        Dim s As New IO.MemoryStream()
        Dim w As New IO.BinaryWriter(s)
        w.Write(New Byte() {&H37, &H8, 0})
        w.Write(Text.Encoding.ASCII.GetBytes("default".PadRight(32)))
        w.Write(0) : w.Write(10000000)                          ' MBgn, MEnd
        w.Write(0S) : w.Write(0S) : w.Write(0S)                 ' Vt, Tau, Rmp
        w.Write(New Byte() {0, 0}) : w.Write(0)                 ' Burst, BurstN, Fmin
        w.Write(New Byte() {0, 4}) : w.Write(500) : w.Write(1)  ' ErrorOut, ModeFlags, DvModulo, DCounter
        w.Write(300S) : w.Write(700S) : w.Write(10S)            ' Ll, Hl, Hy
        w.Write(New Byte() {208, 195, 100, 240, 30, 15, 12, 31, 0, 255})
        Return s.ToArray()
    End Function

    Private Sub Serve(ByVal line As IO.Stream)
        Try
            Do
                Dim head() As Byte = ReadBytes(line, 5)
                ' Out of step: drop one byte until FF 55 AA leads again.
                Do Until head(0) = 255 And head(1) = &H55 And head(2) = 170
                    Array.Copy(head, 1, head, 0, 4)
                    head(4) = ReadBytes(line, 1)(0)
                Loop
                Dim rest() As Byte = ReadBytes(line, head(4) + 1)
                Dim par As Integer = 0
                For i As Integer = 1 To 4 : par = par Xor head(i) : Next
                For Each b As Byte In rest : par = par Xor b : Next
                Dim payload(head(4) - 1) As Byte
                Array.Copy(rest, payload, payload.Length)
                Dim reply() As Byte = Answer(head(3), payload, par = 0)
                line.Write(reply, 0, reply.Length)
            Loop
        Catch ex As IO.IOException
        End Try
    End Sub

    Private Function Answer(ByVal type As Byte, ByVal payload() As Byte, ByVal parityOk As Boolean) As Byte()
        If Not parityOk Then Return Telegram(255, {1})
        Select Case type
            Case 0 : If payload.Length <> 81 Then Return Telegram(255, {2})
                pset = payload
            Case 1 : Return Telegram(1, pset)
            Case 2
                Return Telegram(2, {CByte(freq And 255), CByte(freq >> 8 And 255), CByte(freq >> 16 And 255), CByte(freq >> 24 And 255),
                                    level1, state2, aout(0), aout(1), pout})
            Case 3 : aout = payload
            Case 4 : pout = payload(0)
            Case 5 : cal = payload
            Case 6 : Return Telegram(6, cal)
            Case Else : Return Telegram(255, {3})
        End Select
        Return Telegram(255, {0})
    End Function

    Private Function Telegram(ByVal type As Byte, ByVal payload() As Byte) As Byte()
        Dim t(payload.Length + 5) As Byte
        t(0) = 255 : t(1) = &H55 : t(2) = 170 : t(3) = type : t(4) = CByte(payload.Length)
        payload.CopyTo(t, 5)
        For i As Integer = 1 To t.Length - 2 : t(t.Length - 1) = t(t.Length - 1) Xor t(i) : Next
        Return t
    End Function

    Private Function ReadBytes(ByVal line As IO.Stream, ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got As Integer = 0
        Do While got < n
            Dim k As Integer = line.Read(b, got, n - got)
            If k = 0 Then Throw New IO.IOException("line closed")
            got += k
        Loop
        Return b
    End Function

End Module
