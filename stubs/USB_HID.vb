' USB_HID: a stand-in for the Windows USB HID library the program talks to the module through.
' It carries each frame over TCP on loopback to a module stand-in (stubs/ModuleStandIn), found from
' the environment variable CMMS_MODULE = host:port (e.g. 127.0.0.1:5020; loopback only). Unset, not
' loopback, or nobody listening: it behaves as USB with no module plugged in (WriteReport gives 0).
'
' Transport, one exchange per frame on one kept connection:
'   request: length (2 bytes, high byte first), then the frame
'   answer:  length (2 bytes, high byte first), then the reply frame; length 0 means no reply
Imports System.Net
Imports System.Net.Sockets

Public Module USB_HID
    Public Const EnvName As String = "CMMS_MODULE"
    Private ReadOnly Gate As New Object
    Private Client As TcpClient
    Private Link As NetworkStream
    Private Pending As Byte()

    ''' <summary>
    ''' Sends one frame to the module; returns the number of bytes sent, 0 when no module is there.
    ''' The answer is waited for here (up to 2 s) and handed out by ReadReport.
    ''' </summary>
    Public Function WriteReport(ByVal frame() As Byte) As Integer
        SyncLock Gate
            Pending = Nothing
            If frame Is Nothing OrElse frame.Length = 0 OrElse frame.Length > 65535 Then Return 0
            ' A kept link may have been dropped by a restarted stand-in: then one fresh try.
            For attempt As Integer = 1 To 2
                Dim reused As Boolean = Client IsNot Nothing AndAlso Client.Connected
                Dim sent As Boolean = False
                If Not Connect() Then Return 0
                Try
                    Dim msg(frame.Length + 1) As Byte
                    msg(0) = CByte(frame.Length >> 8)
                    msg(1) = CByte(frame.Length And &HFF)
                    Array.Copy(frame, 0, msg, 2, frame.Length)
                    Link.Write(msg, 0, msg.Length)
                    sent = True
                    Dim head() As Byte = ReadExact(2)
                    Dim n As Integer = (CInt(head(0)) << 8) Or head(1)
                    If n > 0 Then Pending = ReadExact(n)
                    Exit For
                Catch ex As System.IO.IOException When reused AndAlso attempt = 1 AndAlso
                        (Not sent OrElse TypeOf ex Is System.IO.EndOfStreamException)
                    Disconnect()
                Catch ex As Exception
                    ' Sent but no answer: drop the link so a late answer cannot be taken for the next.
                    Disconnect()
                    Exit For
                End Try
            Next
            Return frame.Length
        End SyncLock
    End Function

    ''' <summary>
    ''' Fills buffer with the answer to the last frame and returns True, or False while none has come.
    ''' A longer answer is cut to the buffer; a shorter one leaves the rest of the buffer as it was.
    ''' </summary>
    Public Function ReadReport(ByVal buffer() As Byte) As Boolean
        SyncLock Gate
            If Pending Is Nothing OrElse buffer Is Nothing Then Return False
            Array.Copy(Pending, buffer, Math.Min(Pending.Length, buffer.Length))
            Pending = Nothing
            Return True
        End SyncLock
    End Function

    Private Function Connect() As Boolean
        If Client IsNot Nothing AndAlso Client.Connected Then Return True
        Disconnect()
        Dim target As String = Environment.GetEnvironmentVariable(EnvName)
        If String.IsNullOrEmpty(target) Then Return False
        Dim colon As Integer = target.LastIndexOf(":"c)
        Dim port As Integer
        If colon <= 0 OrElse Not Integer.TryParse(target.Substring(colon + 1), port) OrElse port < 1 OrElse port > 65535 Then Return False
        Dim host As String = target.Substring(0, colon).Trim("["c, "]"c)
        Dim ip As IPAddress = Nothing
        If host.Equals("localhost", StringComparison.OrdinalIgnoreCase) Then
            ip = IPAddress.Loopback
        ElseIf Not IPAddress.TryParse(host, ip) OrElse Not IPAddress.IsLoopback(ip) Then
            Return False
        End If
        Try
            Client = New TcpClient(ip.AddressFamily)
            Client.NoDelay = True
            If Not Client.ConnectAsync(ip, port).Wait(500) Then
                Disconnect()
                Return False
            End If
            Link = Client.GetStream()
            Link.ReadTimeout = 2000
            Link.WriteTimeout = 1000
            Return True
        Catch ex As Exception
            Disconnect()
            Return False
        End Try
    End Function

    Private Sub Disconnect()
        Try
            If Client IsNot Nothing Then Client.Close()
        Catch ex As Exception
        End Try
        Client = Nothing
        Link = Nothing
    End Sub

    Private Function ReadExact(ByVal n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim r As Integer = Link.Read(buf, got, n - got)
            If r <= 0 Then Throw New System.IO.EndOfStreamException("module stand-in closed the link")
            got += r
        End While
        Return buf
    End Function
End Module
