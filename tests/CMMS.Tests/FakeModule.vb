''' <summary>
''' A module on the USB link that answers each frame with Answer(frame) and keeps the frames;
''' FrmMain's poll loop, if it runs, is held meanwhile so that only the test's frames go out.
''' </summary>
Public Class FakeModule
    Implements IDisposable
    ''' <summary>
    ''' Frames is filled from the background task below, so it is only touched under SyncLock
    ''' Frames.
    ''' </summary>
    Public ReadOnly Frames As New List(Of Byte())
    ''' <summary>
    ''' Port 0 lets the system pick a free port, which is then put into CMMS_MODULE so that USB_HID
    ''' connects here.
    ''' </summary>
    Private ReadOnly Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    Private Client As Net.Sockets.TcpClient
    Private ReadOnly Poll As Timer = CMMS.My.MyProject.Forms.FrmMain.TmrWork
    ''' <summary>
    ''' Records whether the poll timer was running, so that Dispose starts it again only in that
    ''' case.
    ''' </summary>
    Private ReadOnly Polling As Boolean = Poll.Enabled

    Public Sub New(Answer As Func(Of Byte(), Byte()))
        Poll.Stop()
        Listener.Start()
        Environment.SetEnvironmentVariable("CMMS_MODULE", "127.0.0.1:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port)
        CMMS.Define.USB_Com = True
        CMMS.Define.Com_Err = False
        Threading.Tasks.Task.Run(
            Sub()
                ' When Dispose closes the link, ReadBytes returns a short array, indexing Head
                ' throws, and the empty Catch ends the task.
                Try
                    Client = Listener.AcceptTcpClient()
                    Dim Link As New IO.BinaryReader(Client.GetStream())
                    Do
                        Dim Head() As Byte = Link.ReadBytes(2)
                        ' The length comes high byte first, as USB_HID sends it; for example, a
                        ' head of 0 and 8 gives an 8-byte frame.
                        Dim Frame() As Byte = Link.ReadBytes(Head(0) * 256 + Head(1))
                        SyncLock Frames
                            Frames.Add(Frame)
                        End SyncLock
                        Dim Reply() As Byte = Answer(Frame)
                        ' The reply goes back with its own 2-byte length; an empty reply sends
                        ' length 0, which USB_HID treats as no answer, so ReadReport keeps
                        ' returning False.
                        Client.GetStream().Write({CByte(Reply.Length >> 8), CByte(Reply.Length And 255)}.Concat(Reply).ToArray(), 0, Reply.Length + 2)
                    Loop
                Catch ex As Exception
                End Try
            End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Stop()
        If Client IsNot Nothing Then Client.Close()
        ' With the variable cleared, USB_HID's next Connect finds no target and acts as if no
        ' module is plugged in.
        Environment.SetEnvironmentVariable("CMMS_MODULE", Nothing)
        If Polling Then Poll.Start()
    End Sub
End Class
