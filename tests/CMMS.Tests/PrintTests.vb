Imports System.Drawing.Printing

''' <summary>
''' File ▸ Print: the module's label, printed to a PreviewPrintController in place of the printer.
''' Mono's preview still wants an installed printer (the README's PDF printer).
''' </summary>
Public Class PrintTests
    Private ReadOnly Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain

    <Fact>
    Public Sub PrintDrawsTheModulesIdQrCodeAndImeiOnEachCopy()
        StandIn.ChooseModelOnUsb(Main.CMM366B4GToolStripMenuItem)
        ' ID words 0041 003A 3235 510B 3738 3836 at 9917..9922; IMEI 861234567890123 in words 39..42.
        Using Module_ As New StandIn("CMM366B-4G", "--set 9917=0x41 --set 9918=0x3A --set 9919=0x3235 --set 9920=0x510B --set 9921=0x3738 --set 9922=0x3836",
                                     "--set 39=50379 --set 40=52348 --set 41=3913 --set 42=3")
            StandIn.RunUntil(Function() Not CMMS.Define.Com_Err AndAlso Not CMMS.Define.ComData_Err AndAlso CMMS.Define.RealTimeData(41) = 3913)
            Dim Printed As New PreviewPrintController
            CMMS.PrintConfig.Document.PrintController = Printed
            ' The default printer settings (Settings.Designer.vb) but two copies, set here because a
            ' saved user.config may hold others.
            Dim Saved = CMMS.Mod_Define.PrinterPara
            CMMS.Mod_Define.PrinterPara = New CMMS.Mod_Define._PrinterPara With {.打印机名称 = "", .纸张宽度 = 400, .纸张高度 = 200,
                .二维码上边距 = 10, .二维码左边距 = 10, .字串上边距 = 20, .字串左边距 = 10, .字串行间距 = 4, .打印张数 = 2,
                .二维码大小 = "80", .纠错率 = "M", .fontU = New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold)}
            Try
                AnswerNext(DialogResult.OK)
                CMMS.PrintConfig.c()
                Assert.Contains(CMMS.Common.Info(CMMS.info_Text.打印完毕), Dialogs.Shown.Last())
                Assert.Contains("fun 3 start 9917 count 6", String.Join(vbLf, Module_.Lines))
                Assert.Equal("0041003A3235510B37383836", CMMS.Mod_Define.BarCode)

                Dim Pages = Printed.GetPreviewPageInfo()
                Assert.Equal(2, Pages.Length)
                Dim Expected = Label("0041003A3235510B37383836", Pages(0).Image.Size)
                Assert.All(Pages, Sub(Page) Assert.Equal(Expected, Png(Page.Image)))
                ' The IMEI line is on it: without the IMEI words the label is another.
                Array.Clear(CMMS.Define.RealTimeData, 39, 4)
                Assert.NotEqual(Expected, Label("0041003A3235510B37383836", Pages(0).Image.Size))
            Finally
                CMMS.PrintConfig.Document.PrintController = Nothing
                CMMS.Mod_Define.PrinterPara = Saved
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PrintIsRefusedWhenTheModuleIsAnotherModel()
        StandIn.ChooseModelOnUsb(Main.CMM366B4GToolStripMenuItem)
        Using Module_ As New StandIn("CMM366-WIFI")
            StandIn.RunUntil(Function() Not CMMS.Define.Com_Err AndAlso CMMS.Define.ContrConfig.ModuleName = "CMM366-WIFI")
            PrintIsRefused(CMMS.info_Text.请选择正确的模块型号)
        End Using
    End Sub

    <Fact>
    Public Sub PrintWithNoModuleSaysSoAndPrintsNothing()
        Main.Show()
        CMMS.Define.Com_Err = True
        PrintIsRefused(CMMS.info_Text.通讯失败)
    End Sub

    ''' <summary>File ▸ Print, to a PreviewPrintController: it shows Message and prints no page.</summary>
    Private Shared Sub PrintIsRefused(Message As CMMS.info_Text)
        Dim Printed As New PreviewPrintController
        CMMS.PrintConfig.Document.PrintController = Printed
        Try
            AnswerNext(DialogResult.OK)
            CMMS.PrintConfig.c()
        Finally
            CMMS.PrintConfig.Document.PrintController = Nothing
        End Try
        Assert.Contains(CMMS.Common.Info(Message), Dialogs.Shown.Last())
        Assert.Empty(Printed.GetPreviewPageInfo())
    End Sub

    ''' <summary>
    ''' The label PrinterBarCode draws for this ID on a white page, as PNG bytes. The 24 hex digits
    ''' make a 33-module code (quiet zone included), two pixels a module within 二维码大小 80.
    ''' </summary>
    Private Shared Function Label(Id As String, Size As Drawing.Size) As Byte()
        Dim Code = New QRCoder.QRCode(New QRCoder.QRCodeGenerator().CreateQrCode(Id, QRCoder.QRCodeGenerator.ECCLevel.M)).GetGraphic(2)
        Dim Page As New Drawing.Bitmap(Size.Width, Size.Height)
        Using g = Drawing.Graphics.FromImage(Page)
            g.Clear(Drawing.Color.White)
            CMMS.Mod_Define.PrinterBarCode(Code, Id, New PrintPageEventArgs(g, Nothing, Nothing, Nothing))
        End Using
        Return Png(Page)
    End Function

    Private Shared Function Png(Image As Drawing.Image) As Byte()
        Using Stream As New IO.MemoryStream
            Image.Save(Stream, Drawing.Imaging.ImageFormat.Png)
            Return Stream.ToArray()
        End Using
    End Function
End Class
