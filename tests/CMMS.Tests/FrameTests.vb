''' <summary>The framing that Common.ReadWriteData builds and checks.</summary>
Public Class FrameTests
    <Fact>
    Public Sub CrcIsModbusCrcLowByteFirst()
        CMMS.Define.CRCH = &HFF
        CMMS.Define.CRCL = &HFF
        For Each Item As Byte In {1, 3, 0, 0, 0, 10}
            CMMS.Common.Calc_CRC(Item)
        Next
        Assert.Equal({&HC5, &HCD}, {CInt(CMMS.Define.CRCL), CInt(CMMS.Define.CRCH)})
    End Sub

    <Fact>
    Public Sub AReplyWithABadCrcIsTriedThreeTimesThenFails()
        Dim Asked As Integer
        Using Fake As New FakeModule(Function(Frame)
                                         Asked += 1
                                         Return {Frame(0), 3, 2, 0, 7, 0, 0}
                                     End Function)
            Assert.False(CMMS.Common.ReadWriteData(1, 3, 1200, 1))
        End Using
        Assert.Equal(3, Asked)
        Assert.True(CMMS.Define.ComData_Err)
    End Sub

    <Fact>
    Public Sub AFrameWithNoReplyTimesOut()
        Dim Started As Date = Now
        Using Fake As New FakeModule(Function(Frame) New Byte() {})
            Assert.False(CMMS.Common.ReadWriteData(1, 3, 1200, 1))
        End Using
        Assert.True((Now - Started).TotalSeconds >= 2)
        Assert.True(CMMS.Define.ComData_Err)
    End Sub

    ''' <summary>A module on the stand-in's link that answers each frame with Reply(frame).</summary>
    Private Class FakeModule
        Implements IDisposable
        Private ReadOnly Listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        Private Client As System.Net.Sockets.TcpClient

        Public Sub New(Reply As Func(Of Byte(), Byte()))
            Listener.Start()
            Dim Serve As New Threading.Thread(
                Sub()
                    Try
                        Client = Listener.AcceptTcpClient()
                        Dim Link = Client.GetStream()
                        Do
                            Dim Head(1) As Byte
                            If Link.Read(Head, 0, 2) < 2 Then Exit Do
                            Dim Frame(Head(0) * 256 + Head(1) - 1) As Byte
                            Link.Read(Frame, 0, Frame.Length)
                            Dim Answer() As Byte = Reply(Frame)
                            Link.Write({CByte(Answer.Length >> 8), CByte(Answer.Length And &HFF)}.Concat(Answer).ToArray(), 0, Answer.Length + 2)
                        Loop
                    Catch
                    End Try
                End Sub) With {.IsBackground = True}
            Serve.Start()
            Environment.SetEnvironmentVariable("CMMS_MODULE", "127.0.0.1:" & CType(Listener.LocalEndpoint, System.Net.IPEndPoint).Port)
            CMMS.Define.USB_Com = True
            CMMS.Define.Com_Err = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Listener.Stop()
            Client?.Close()
            Environment.SetEnvironmentVariable("CMMS_MODULE", Nothing)
        End Sub
    End Class
End Class
