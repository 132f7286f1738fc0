' Stand-in for the MSComm ActiveX serial control (AxMSCommLib.AxMSComm, MSCommLib constants), which
' needs COM and a serial port. COM n is a TCP connection to the address that the environment
' variable MSCOMM_COMn gives (host:port, e.g. MSCOMM_COM1=127.0.0.1:5103). A port with no setting,
' or whose address refuses, fails to open like a missing port. Only the members that e103 uses.
Option Strict On

Namespace MSCommLib

    Public Enum CommEventConstants As Short
        comEventRxOver = 1006
        comEventOverrun = 1009
    End Enum

    Public Enum OnCommConstants As Short
        comEvReceive = 2
    End Enum

End Namespace

Namespace AxMSCommLib

    Public Class AxMSComm
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly Cp1252 As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
        Private client As System.Net.Sockets.TcpClient
        Private line As System.Net.Sockets.NetworkStream
        Private received As String = ""
        Private WithEvents poll As New System.Windows.Forms.Timer With {.Interval = 10}

        Public Event OnComm As System.EventHandler

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property CommPort As Short
        Public Property Settings As String
        Public Property RTSEnable As Boolean
        Public Property DTREnable As Boolean
        Public Property RThreshold As Short
        Public Property SThreshold As Short
        Public Property InputLen As Short
        Public Property CommEvent As Short

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' True connects to the address set for CommPort and throws when there is none or it
        ''' refuses; False closes.
        ''' </summary>
        Public Property PortOpen As Boolean
            Get
                Return client IsNot Nothing
            End Get
            Set(value As Boolean)
                If value = PortOpen Then Exit Property
                If value Then
                    Dim address As String = Environment.GetEnvironmentVariable("MSCOMM_COM" & CommPort)
                    If String.IsNullOrEmpty(address) Then Throw New System.IO.IOException("COM" & CommPort & " does not exist")
                    Dim parts() As String = address.Split(":"c)
                    client = New System.Net.Sockets.TcpClient(parts(0), Integer.Parse(parts(1)))
                    line = client.GetStream()
                    received = ""
                    poll.Start()
                Else
                    poll.Stop()
                    client.Close()
                    client = Nothing
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sends the characters as bytes of code page 1252. Like a serial line, it does not fail
        ''' when nobody listens.
        ''' </summary>
        Public WriteOnly Property Output As Object
            Set(value As Object)
                Dim bytes() As Byte = Cp1252.GetBytes(CStr(value))
                Try
                    line.Write(bytes, 0, bytes.Length)
                Catch ex As System.IO.IOException
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Returns and removes InputLen waiting characters, or all of them when InputLen is 0.
        ''' </summary>
        Public ReadOnly Property Input As Object
            Get
                Dim n As Integer = received.Length
                If InputLen > 0 AndAlso InputLen < n Then n = InputLen
                Input = received.Substring(0, n)
                received = received.Substring(n)
            End Get
        End Property

        Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles poll.Tick
            If client Is Nothing Then Exit Sub
            Dim n As Integer = 0
            Try
                n = client.Available
                If n > 0 Then
                    Dim bytes(n - 1) As Byte
                    n = line.Read(bytes, 0, n)
                    received &= Cp1252.GetString(bytes, 0, n)
                End If
            Catch ex As System.Net.Sockets.SocketException
            Catch ex As System.IO.IOException
            End Try
            If n > 0 AndAlso RThreshold > 0 AndAlso received.Length >= RThreshold Then
                CommEvent = MSCommLib.OnCommConstants.comEvReceive
                RaiseEvent OnComm(Me, EventArgs.Empty)
            End If
        End Sub

    End Class

End Namespace
