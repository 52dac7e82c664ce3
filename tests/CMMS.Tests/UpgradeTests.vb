''' <summary>Option ▸ Upgrade Controller, and the frames Mod_WriteBinFile sends an image in.</summary>
Public Class UpgradeTests
    ''' <summary>
    ''' The seed 7 gives the same 120 bytes on every run. 120 splits as 52 + 52 + 16 in the chunk
    ''' test.
    ''' </summary>
    Private ReadOnly Image() As Byte = MakeImage(120)

    Private Shared Function MakeImage(Length As Integer) As Byte()
        Dim Bytes(Length - 1) As Byte
        ' Call lets a statement begin with New.
        Call New Random(7).NextBytes(Bytes)
        Return Bytes
    End Function

    ''' <summary>
    ''' Has AnswerNext click OK on every box that shows until Done holds: Main_Work's message shows
    ''' once for each FrmMain that has handled its event, and StartTests makes a second FrmMain.
    ''' </summary>
    Private Shared Sub AnswerAllUntil(Done As Func(Of Boolean))
        ' Seen.Add returns False for a form it already holds, so a box that stays open across
        ' several ticks gets only one OK queued.
        Dim Seen As New HashSet(Of Form)
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                ' ToList takes a snapshot, so the Where, with its Seen.Add side effect, finishes
                ' before any box is answered.
                For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(Item) Item.Modal AndAlso Seen.Add(Item)).ToList()
                    AnswerNext(DialogResult.OK)
                Next
            End Sub
        Clock.Start()
        StandIn.RunUntil(Done)
        ' The timer is stopped once Done holds, so it queues no answers for boxes shown in later
        ' tests.
        Clock.Stop()
    End Sub

    <Fact>
    Public Sub TheUpgradePageSendsTheFileToTheModuleAndSaysItIsDone()
        Dim BinFile As String = IO.Path.GetTempFileName()
        Dim Kept As String = BinFile & ".kept"
        IO.File.WriteAllBytes(BinFile, Image)
        Dim Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain
        CMMS.Define.FirstConnect = True
        Main.Show()
        ' The language is English so that the button text checked below reads "Upgrade".
        CMMS.Define.LanguageSoft = CMMS.Define.Language.英文
        AnswerNext(DialogResult.OK)
        Main.CMM366B4GToolStripMenuItem.PerformClick()
        Main.PortToolStripComboBox.SelectedItem = "USB"
        Using Module_ As New StandIn("CMM366B-4G", "--save-image", """" & Kept & """")
            StandIn.RunUntil(Function() Not CMMS.Define.Com_Err AndAlso Not CMMS.Define.ComData_Err AndAlso Main.ReadToolStripButton.Enabled)
            Main.控制器升级ToolStripMenuItem.PerformClick()
            Dim Page As CMMS.Frm_UpdateControllor = CMMS.Define.fr
            Assert.Equal("Upgrade", Page.BtnUpgrade.Text)

            Page.TxtFile.Text = BinFile
            ' Before holds the count, so Dialogs.Shown(Before) is the first box shown after the
            ' click.
            Dim Before As Integer = Dialogs.Shown.Count
            Page.BtnUpgrade.PerformClick()
            AnswerAllUntil(Function() Page.BtnUpgrade.Enabled)
            Assert.Contains(CMMS.Common.Info(CMMS.info_Text.升级成功), Dialogs.Shown(Before))
            Assert.Equal(CMMS.Common.Info(CMMS.info_Text.升级成功), Page.LblState.Text)
            Assert.Equal(3 + 3, Page.ProgressBar1.Value)
            Assert.Equal(Image, IO.File.ReadAllBytes(Kept))
            Assert.Contains(Module_.Lines, Function(Line) Line.Contains("CRC matches"))
        End Using
        IO.File.Delete(BinFile)
        IO.File.Delete(Kept)
    End Sub

    ''' <summary>
    ''' Bytes 2 to 5 hold a big-endian address. Taking away FlashAddress gives the offset into the
    ''' image, for example 52 for the second frame.
    ''' </summary>
    Private Shared Function Address(Frame() As Byte) As Long
        Return ((CLng(Frame(2)) << 24) Or (CLng(Frame(3)) << 16) Or (CLng(Frame(4)) << 8) Or Frame(5)) - CMMS.Mod_WriteBinFile.FlashAddress
    End Function

    <Fact>
    Public Sub TheImageGoesInChunksOf52BytesEachStampedWithItsOwnAddress()
        ' FakeModule returns each frame unchanged, and ReadWriteBin accepts this echo; the next
        ' test shows that a changed echo fails.
        Using Module_ As New FakeModule(Function(Frame) Frame)
            Assert.True(CMMS.Mod_WriteBinFile.ReadWriteBin(0, &HA, CMMS.Mod_WriteBinFile.FlashAddress, Image.Length, Image))
            ' Byte 6 is the data length: 120 bytes go out as 52, 52 and 16.
            Assert.Equal({52, 52, 16}, Module_.Frames.Select(Function(Frame) CInt(Frame(6))))
            Assert.Equal({0L, 52L, 104L}, Module_.Frames.Select(AddressOf Address))
            ' The data starts at byte 7, and the pieces joined in order give back the whole image.
            Assert.Equal(Image, Module_.Frames.SelectMany(Function(Frame) Frame.Skip(7).Take(Frame(6))))
            ' Every frame has 9 bytes besides its data: 7 before it and 2 after.
            Assert.All(Module_.Frames, Sub(Frame) Assert.Equal(Frame(6) + 9, Frame.Length))
        End Using
    End Sub

    <Fact>
    Public Sub AFrameNotEchoedAsSentIsTriedThreeTimesThenTheUpgradeStops()
        ' The echo differs from the sent frame only in the lowest bit of its last byte.
        Using Module_ As New FakeModule(Function(Frame) Frame.Take(Frame.Length - 1).Concat({CByte(Frame.Last() Xor 1)}).ToArray())
            Assert.False(CMMS.Mod_WriteBinFile.ReadWriteBin(0, &HA, CMMS.Mod_WriteBinFile.FlashAddress, Image.Length, Image))
            ' The first frame is sent three times, identically, and no later frame is sent.
            ' ReadWriteBin then returns False and sets ComData_Err.
            Assert.Equal(3, Module_.Frames.Count)
            Assert.All(Module_.Frames, Sub(Frame) Assert.Equal(Module_.Frames(0), Frame))
            Assert.True(CMMS.Define.ComData_Err)
        End Using
    End Sub
End Class
