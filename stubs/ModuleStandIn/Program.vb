' ModuleStandIn: a stand-in for a real communication module, for trying and testing the CMMS program
' without hardware. It plays one module of the model named on its command line and answers the
' frames that stubs/USB_HID.vb carries to it over TCP on loopback.
'
'   mono ModuleStandIn.exe --model CMM366-4G [--addr 1] [--port 5020] [--set 1200=5 --set 0=24 ...]
'                          [--set4 10=2] [--records 3] [--save-image fw.bin]
'   then run CMMS with CMMS_MODULE=127.0.0.1:5020 and choose the port "USB".
'
' Link (one exchange per frame): request = length (2 bytes, high first) + frame; answer = length +
' reply frame, length 0 when it gives no reply (bad CRC, unknown function, no such record).
' Frames are RTU style with CRC-16/Modbus appended low byte first. Over USB the program puts a
' rolling counter in the address byte, so every address is answered and the byte is echoed.
'   3 / 4  read holding / input registers      (4 from 0: model name in ten registers, then version)
'   5 / 6  write one register, echo the frame   17  one SD-card record by 32-bit number (header at 4000)
'   9 / 10 firmware announce-CRC-finish / data chunk, echoed; the image is kept (and saved if asked)
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module Program
    Public ReadOnly Models() As String = {"CMM366B-4G", "CMM368", "CMM366-ET", "CMM366-3G", "CMM366-WIFI", "CMM365-2G",
        "CMM366-4G", "CMM366A-ET", "CMM366A-3G", "CMM366A-WIFI", "CMM366A-4G", "CMM365A-2G", "CMM366-4G-WP",
        "CMM366-4G-DORMENIA", "CMM365-4G", "CMM366-4G-DORMENIA-RF", "CMM376-4G"}
    ' The class File > New makes for each model, given its name.
    ReadOnly Classes() As Type = {GetType(CMM366B_4G), GetType(CMM368_contr), GetType(CMM366_ET), GetType(CMM366_3G),
        GetType(CMM366_WiFi), GetType(CMM365_2G), GetType(CMM366_4G), GetType(CMM366_ET), GetType(CMM366_3G), GetType(CMM366_WiFi),
        GetType(CMM366_4G), GetType(CMM365_2G), GetType(CMM366_4G), GetType(CMM366B_4G_DORMENIA), GetType(CMM365_4G),
        GetType(CMM366B_4G_DORMENIA_RF), GetType(CMM376_4G)}

    ReadOnly Holding(65535) As UShort   ' functions 3, 5, 6
    ReadOnly Inputs(65535) As UShort    ' function 4
    ReadOnly UserSet As New HashSet(Of Integer)
    Dim Model As String = "CMM366-4G"
    Dim ModAddr As Integer = 1
    Dim Port As Integer = 5020
    Dim ImagePath As String = Nothing
    ' Firmware being received
    Dim Image() As Byte, ImageBase As Long, ImageCrc As Integer = -1, ImageBytes As Long

    Function Main(args() As String) As Integer
        Dim records As Integer = 3
        Dim sets As New List(Of String), sets4 As New List(Of String)
        Try
            Dim i As Integer = 0
            While i < args.Length
                Dim key As String = args(i).ToLowerInvariant()
                If i + 1 >= args.Length Then Throw New ArgumentException("missing value after " & args(i))
                Dim v As String = args(i + 1)
                Select Case key
                    Case "--model" : Model = v
                    Case "--addr" : ModAddr = Integer.Parse(v)
                    Case "--port" : Port = Integer.Parse(v)
                    Case "--set" : sets.Add(v)
                    Case "--set4" : sets4.Add(v)
                    Case "--records" : records = Integer.Parse(v)
                    Case "--save-image" : ImagePath = v
                    Case Else : Throw New ArgumentException("unknown option " & args(i))
                End Select
                i += 2
            End While
            If Array.IndexOf(Models, Model) < 0 Then Console.WriteLine("note: " & Model & " is not one of the program's models")
            Defaults(records)
            For Each s As String In sets : Apply(s, Holding, True) : Next
            For Each s As String In sets4 : Apply(s, Inputs, False) : Next
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Console.Error.WriteLine("usage: ModuleStandIn.exe --model NAME [--addr N] [--port N] [--set ADDR=VALUE ...] [--set4 ADDR=VALUE ...] [--records N] [--save-image FILE]")
            Return 2
        End Try

        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Console.WriteLine("module stand-in: " & Model & " at address " & ModAddr & ", listening on 127.0.0.1:" & Port &
                          " (set CMMS_MODULE=127.0.0.1:" & Port & ")")
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                client.NoDelay = True
                Console.WriteLine("link up")
                Try
                    Serve(client.GetStream())
                Catch ex As Exception
                    Console.WriteLine("link error: " & ex.Message)
                End Try
                Console.WriteLine("link down")
            End Using
        Loop
    End Function

    ' The configuration File > New gives the model in the program, each block at its start address;
    ' model name (high byte first, padded with 0) and version in the input registers, a plausible
    ' live data block, WiFi scan text for WiFi models and the SD-card header.
    Sub Defaults(records As Integer)
        If Array.IndexOf(Models, Model) >= 0 Then
            ' Made without its constructor, which ticks the model's items in the program's menus.
            Dim c As Controller = Runtime.Serialization.FormatterServices.GetUninitializedObject(Classes(Array.IndexOf(Models, Model)))
            c.Name = Model : c.BigConfigList = New List(Of BigConfig) : c.CreateConfigs()
            For Each b As BigConfig In c.BigConfigList
                For k As Integer = 0 To b.ConfigList.Count - 1 : Holding(b.StartAddr + k) = b.ConfigList(k).InitValue : Next
            Next
        End If
        Dim name As String = Model
        If name.Length > 20 Then
            Console.WriteLine("note: the name has " & name.Length & " characters; ten registers carry only """ & name.Substring(0, 20) & """")
            name = name.Substring(0, 20)
        End If
        For k As Integer = 0 To name.Length - 1
            Dim c As Integer = AscW(name(k)) And &HFF
            Inputs(k \ 2) = CUShort(Inputs(k \ 2) Or If(k Mod 2 = 0, c << 8, c))
        Next
        Dim ver() As UShort = {1, 0, 2024, 1, 1}       ' main, sub, year, month, day
        Array.Copy(ver, 0, Inputs, 10, 5)

        Holding(0) = 5          ' power lamp and USB link bits
        Holding(8) = 20         ' GSM signal
        Holding(9) = 6          ' satellites
        Holding(25) = 20        ' software version; 20 or more offers the SD-card read
        Holding(26) = 1         ' hardware version
        Holding(27) = 2024 : Holding(28) = 1 : Holding(29) = 1
        If Model.ToUpperInvariant().Contains("WIFI") Then
            ' Lines "name,signal" ending in CR LF, UTF-8, low byte first in each register.
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes("StandIn-AP,-45" & vbCrLf & "Workshop,-70" & vbCrLf)
            For k As Integer = 0 To b.Length - 1
                Holding(200 + k \ 2) = CUShort(Holding(200 + k \ 2) Or If(k Mod 2 = 0, CInt(b(k)), CInt(b(k)) << 8))
            Next
        End If
        ' SD-card header: total (2 registers), newest record (2), record size in bytes.
        Holding(4000) = CUShort(records >> 16) : Holding(4001) = CUShort(records And &HFFFF)
        Holding(4002) = Holding(4000) : Holding(4003) = Holding(4001)
        Holding(4004) = 166
    End Sub

    Sub Apply(s As String, table() As UShort, holdingTable As Boolean)
        Dim p() As String = s.Split("="c)
        If p.Length <> 2 Then Throw New ArgumentException("--set wants ADDR=VALUE, not " & s)
        Dim a As Integer = ParseNum(p(0)), v As Integer = ParseNum(p(1))
        If a < 0 OrElse a > 65535 OrElse v < -32768 OrElse v > 65535 Then Throw New ArgumentException("out of range: " & s)
        table(a) = CUShort(v And &HFFFF)
        If holdingTable Then UserSet.Add(a)
    End Sub

    Function ParseNum(s As String) As Integer
        s = s.Trim()
        If s.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(s.Substring(2), 16)
        Return Integer.Parse(s)
    End Function

    Sub Serve(link As NetworkStream)
        Do
            Dim head() As Byte = ReadExact(link, 2)
            If head Is Nothing Then Return
            Dim n As Integer = (CInt(head(0)) << 8) Or head(1)
            Dim frame() As Byte = ReadExact(link, n)
            If frame Is Nothing Then Return
            Dim reply() As Byte = Nothing
            Try
                reply = Answer(frame)
            Catch ex As Exception
                Console.WriteLine("error answering: " & ex.Message)
            End Try
            If reply Is Nothing Then reply = New Byte() {}
            Dim msg(reply.Length + 1) As Byte
            msg(0) = CByte(reply.Length >> 8) : msg(1) = CByte(reply.Length And &HFF)
            Array.Copy(reply, 0, msg, 2, reply.Length)
            link.Write(msg, 0, msg.Length)
        Loop
    End Sub

    Function ReadExact(s As Stream, n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim r As Integer = s.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Function Answer(f() As Byte) As Byte()
        If f.Length < 4 Then Console.WriteLine("short frame ignored") : Return Nothing
        Dim crc As Integer = Crc16(f, f.Length - 2)
        If f(f.Length - 2) <> (crc And &HFF) OrElse f(f.Length - 1) <> (crc >> 8) Then
            Console.WriteLine("fun " & f(1) & ": bad CRC, no reply") : Return Nothing
        End If
        Dim fun As Byte = f(1)
        Dim w2 As Integer = (CInt(f(2)) << 8) Or f(3)
        Dim w4 As Integer = If(f.Length >= 8, (CInt(f(4)) << 8) Or f(5), 0)
        Dim long32 As Long = (CLng(f(2)) << 24) Or (CLng(f(3)) << 16) Or (CLng(f(4)) << 8) Or f(5)
        Select Case fun
            Case 3, 4
                If f.Length <> 8 OrElse w4 < 1 OrElse w4 > 125 OrElse w2 + w4 > 65536 Then Return Nope(f, "bad read")
                If fun = 3 Then Clock()
                Dim table() As UShort = If(fun = 3, Holding, Inputs)
                Dim data(w4 * 2 - 1) As Byte
                For k As Integer = 0 To w4 - 1
                    data(2 * k) = CByte(table(w2 + k) >> 8) : data(2 * k + 1) = CByte(table(w2 + k) And &HFF)
                Next
                Console.WriteLine("fun " & fun & " start " & w2 & " count " & w4)
                Return Reply(f(0), fun, data)
            Case 5, 6
                If f.Length <> 8 Then Return Nope(f, "bad write")
                Holding(w2) = CUShort(w4)
                UserSet.Add(w2)
                Console.WriteLine("fun " & fun & " start " & w2 & " count 1 value " & w4)
                Return f
            Case 17
                If f.Length <> 8 Then Return Nope(f, "bad record request")
                Dim total As Long = (CLng(Holding(4000)) << 16) Or Holding(4001)
                Dim size As Integer = Holding(4004)
                If long32 < 1 OrElse long32 > total OrElse size < 1 OrElse size > 255 Then Return Nope(f, "no record " & long32 & " of " & total)
                Console.WriteLine("fun 17 start " & long32 & " count " & size & " bytes")
                Return Reply(f(0), fun, Record(long32, size))
            Case 9
                If f.Length <> 14 Then Return Nope(f, "bad firmware frame")
                Dim v32 As Long = (CLng(f(8)) << 24) Or (CLng(f(9)) << 16) Or (CLng(f(10)) << 8) Or f(11)
                Dim kind As Integer = (CInt(f(6)) << 8) Or f(7)      ' 0 announce, 1 image CRC, 2 finish
                Console.WriteLine("fun 9 start 0x" & long32.ToString("X8") & " count " & kind)
                Select Case kind
                    Case 0
                        If v32 > 16 * 1024 * 1024 Then Return Nope(f, "image too big")
                        ReDim Image(CInt(v32) - 1)
                        ImageBase = long32 : ImageBytes = 0 : ImageCrc = -1
                        Console.WriteLine("  firmware announced: " & v32 & " bytes")
                    Case 1
                        ImageCrc = f(8) Or (CInt(f(9)) << 8)
                        Console.WriteLine("  firmware CRC announced: 0x" & ImageCrc.ToString("X4"))
                    Case 2
                        Dim ok As Boolean = Image IsNot Nothing AndAlso Crc16(Image, Image.Length) = ImageCrc
                        Console.WriteLine("  firmware finished: " & ImageBytes & " bytes received of " & v32 & ", CRC " & If(ok, "matches", "does not match"))
                        If ImagePath IsNot Nothing AndAlso Image IsNot Nothing Then
                            File.WriteAllBytes(ImagePath, Image) : Console.WriteLine("  image saved to " & ImagePath)
                        End If
                End Select
                Return f
            Case 10
                Dim n As Integer = If(f.Length > 6, CInt(f(6)), -1)
                If f.Length <> 9 + n Then Return Nope(f, "bad firmware data frame")
                Dim offset As Long = long32 - ImageBase
                If Image Is Nothing OrElse offset < 0 OrElse offset + n > Image.Length Then Return Nope(f, "data outside the announced image")
                Array.Copy(f, 7, Image, offset, n)
                ImageBytes += n
                Console.WriteLine("fun 10 start 0x" & long32.ToString("X8") & " count " & n & " (" & ImageBytes & " bytes so far)")
                Return f
        End Select
        Return Nope(f, "function not handled")
    End Function

    Function Nope(f() As Byte, why As String) As Byte()
        Console.WriteLine("fun " & f(1) & ": " & why & ", no reply")
        Return Nothing
    End Function

    ' addr, fun, byte count, data, CRC low, CRC high
    Function Reply(addr As Byte, fun As Byte, data() As Byte) As Byte()
        Dim r(data.Length + 4) As Byte
        r(0) = addr : r(1) = fun : r(2) = CByte(data.Length)
        Array.Copy(data, 0, r, 3, data.Length)
        Dim crc As Integer = Crc16(r, data.Length + 3)
        r(data.Length + 3) = CByte(crc And &HFF) : r(data.Length + 4) = CByte(crc >> 8)
        Return r
    End Function

    ' Module clock at 32..38 (year, month, day, weekday, hour, minute, second) unless set by hand.
    Sub Clock()
        Dim t As DateTime = DateTime.Now
        Dim v() As Integer = {t.Year, t.Month, t.Day, CInt(t.DayOfWeek), t.Hour, t.Minute, t.Second}
        For k As Integer = 0 To 6
            If Not UserSet.Contains(32 + k) Then Holding(32 + k) = CUShort(v(k))
        Next
    End Sub

    ' A made-up SD-card record n laid out as Common.SaveEventLog reads it (byte offsets).
    Function Record(n As Long, size As Integer) As Byte()
        Dim b(size - 1) As Byte
        Dim t As DateTime = New DateTime(2024, 1, 1, 8, 0, 0).AddMinutes(10 * n)
        Dim secs As Long = CLng((t.AddHours(-8) - New DateTime(1970, 1, 1)).TotalSeconds)
        Dim codes() As Byte = {1, 2, 4, 5, 27, 28, 29, 30, 31}
        Put(b, 0, secs And &HFF) : Put(b, 1, (secs >> 8) And &HFF) : Put(b, 2, (secs >> 16) And &HFF) : Put(b, 3, (secs >> 24) And &HFF)
        Put(b, 4, codes(CInt(n Mod codes.Length))) : Put(b, 5, 1)     ' action, succeeded
        Put(b, 6, 1)                                                    ' historical data
        Put16(b, 10, 100)                                               ' maintenance hours
        Put16(b, 26, CInt(n And &HFFFF)) : Put16(b, 28, CInt(n Mod 60)) ' engine hours, minutes
        Put16(b, 69, 15000) : Put16(b, 71, 245) : Put16(b, 73, 136)    ' speed, battery, D+ (tenths)
        Put16(b, 105, 400) : Put16(b, 107, 400) : Put16(b, 109, 400) : Put16(b, 111, 500)  ' U and Hz
        For k As Integer = 130 To 149 : Put(b, k, &HFF) : Next          ' no position, no altitude
        Put16(b, 150, 20)                                               ' signal
        Dim mm() As Byte = Text.Encoding.ASCII.GetBytes("46000")
        For k As Integer = 0 To mm.Length - 1 : Put(b, 152 + k, mm(k)) : Next
        Dim ymd() As Integer = {t.Year - 2000, t.Month, t.Day, CInt(t.DayOfWeek), t.Hour, t.Minute, t.Second}
        For k As Integer = 0 To 6 : Put(b, 159 + k, ymd(k)) : Next
        Return b
    End Function

    Sub Put(b() As Byte, i As Integer, v As Long)
        If i < b.Length Then b(i) = CByte(v And &HFF)
    End Sub

    Sub Put16(b() As Byte, i As Integer, v As Integer)
        Put(b, i, v >> 8) : Put(b, i + 1, v)
    End Sub

    ' CRC-16/Modbus: init FFFF, polynomial A001 (reflected), sent low byte first.
    Function Crc16(b() As Byte, n As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To n - 1
            crc = crc Xor b(i)
            For k As Integer = 0 To 7
                crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function
End Module
