''' <summary>
''' Starts the module stand-in (stubs/ModuleStandIn) on a free loopback port and points the
''' program's USB link at it, as the README's start command does; Dispose stops it.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port As Integer
    ''' <summary>What the stand-in printed, one line a frame it answered.</summary>
    Public ReadOnly Lines As New Concurrent.ConcurrentQueue(Of String)
    Private ReadOnly Module_ As Process

    Public Sub New(Model As String, ParamArray Options() As String)
        Dim Probe As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        Probe.Start()
        Port = CType(Probe.LocalEndpoint, System.Net.IPEndPoint).Port
        Probe.Stop()
        Dim Exe As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory,
            "..", "..", "..", "..", "..", "stubs", "ModuleStandIn", "bin", "Debug", "net48", "ModuleStandIn.exe"))
        Dim Start As New ProcessStartInfo("mono", """" & Exe & """ --model " & Model & " --port " & Port & " " & String.Join(" ", Options)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Module_ = Process.Start(Start)
        Do Until Module_.StandardOutput.ReadLine().Contains("listening")
        Loop
        Dim Reader As New Threading.Thread(
            Sub()
                Dim Line As String = Module_.StandardOutput.ReadLine()
                Do While Line IsNot Nothing
                    Lines.Enqueue(Line)
                    Line = Module_.StandardOutput.ReadLine()
                Loop
            End Sub) With {.IsBackground = True}
        Reader.Start()
        Environment.SetEnvironmentVariable("CMMS_MODULE", "127.0.0.1:" & Port)
        CMMS.Define.USB_Com = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Module_.Kill()
        Module_.WaitForExit()
        Environment.SetEnvironmentVariable("CMMS_MODULE", Nothing)
    End Sub

    ''' <summary>File ▸ New of the model Item names, confirmed, then the USB port, where a stand-in answers.</summary>
    Public Shared Sub ChooseModelOnUsb(Item As ToolStripMenuItem)
        Dim Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain
        Main.Show()
        AnswerNext(DialogResult.OK)
        Item.PerformClick()
        CMMS.Define.FirstConnect = True
        Main.PortToolStripComboBox.SelectedItem = "USB"
    End Sub

    ''' <summary>Lets the program run, as its message loop does, until Done holds (or 20 s pass).</summary>
    Public Shared Sub RunUntil(Done As Func(Of Boolean))
        Dim Limit As Date = Now.AddSeconds(20)
        Do Until Done() OrElse Now > Limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(Done(), "the program did not get there in time")
    End Sub
End Class
