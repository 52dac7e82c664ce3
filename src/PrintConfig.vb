Imports System.Drawing.Printing
Imports QRCoder

''' <summary>Prints the connected module's label (File ▸ Print).</summary>
Module PrintConfig
    ''' <summary>
    ''' The label's pages. They go to the printer unless a test sets another PrintController here,
    ''' such as a PreviewPrintController, to get them as images.
    ''' </summary>
    Public WithEvents Document As New PrintDocument
    Private QRImage As Bitmap
    Private PageNum As Integer

    ''' <summary>
    ''' Reads the module's ID into BarCode and prints PrinterPara.打印张数 labels of it, one a page,
    ''' on the printer the settings name (the default printer when none is named). The ID is the six
    ''' registers from 模块ID低 (9917 to 9922) read with function 3, four hex digits each, which
    ''' gives the 24 characters PrinterBarCode prints. With no module answering it says 通讯失败, and
    ''' with a module of another model than the chosen one 请选择正确的模块型号 as Write does, since
    ''' the MAC would be read from the chosen model's blocks; either way it prints nothing.
    ''' </summary>
    Public Sub c()
        Dim i As Integer
        If Com_Err Or ComData_Err OrElse ReadWriteData(ModAddr, 3, Addr_ModuleInfo + ModuleInfo.模块ID低, 6) = False Then
            MsgBox(Info(info_Text.通讯失败), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            Exit Sub
        End If
        If (ContrConfig.Name <> ContrConfig.ModuleName) Then
            MsgBox(Info(info_Text.请选择正确的模块型号), MsgBoxStyle.Exclamation, Info(info_Text.警告))
            Exit Sub
        End If
        BarCode = ""
        For i = 0 To 5
            BarCode = BarCode & Right("000" & Hex(InData(i)), 4)
        Next
        ' The MAC PrinterBarCode prints is ModValue, which the cycle does not refresh, so it is read
        ' here; IndataValue keeps what the user may have edited.
        If ContrConfig.ModuleName = ContrNames(2) Or ContrConfig.ModuleName = ContrNames(4) Or ContrConfig.ModuleName = ContrNames(7) Or ContrConfig.ModuleName = ContrNames(9) Then
            With ContrConfig.BigConfigList(0)
                If ReadWriteData(ModAddr, 3, .StartAddr + 5, 6) = False Then
                    MsgBox(Info(info_Text.通讯失败), MsgBoxStyle.Exclamation, Info(info_Text.提示))
                    Exit Sub
                End If
                For i = 0 To 5
                    .ConfigList(5 + i).ModValue = InData(i)
                Next
            End With
        End If

        Try
            Dim Data As QRCodeData = New QRCodeGenerator().CreateQrCode(BarCode, [Enum].Parse(GetType(QRCodeGenerator.ECCLevel), PrinterPara.纠错率, True))
            ' As many pixels a module as fit the size; PrinterBarCode draws it 二维码大小 square.
            QRImage = New QRCode(Data).GetGraphic(Math.Max(1, CInt(PrinterPara.二维码大小) \ Data.ModuleMatrix.Count))
            If PrinterPara.打印机名称 <> "" Then Document.PrinterSettings.PrinterName = PrinterPara.打印机名称
            Document.DefaultPageSettings.PaperSize = New PaperSize("Label", PrinterPara.纸张宽度, PrinterPara.纸张高度)
            PageNum = 0
            Document.Print()
            MsgBox(Info(info_Text.打印完毕), MsgBoxStyle.Information, Info(info_Text.提示))
        Catch ex As Exception
            MsgBox(Info(info_Text.打印发生错误), MsgBoxStyle.Exclamation, Info(info_Text.提示))
        End Try
    End Sub

    Private Sub Document_PrintPage(sender As Object, e As PrintPageEventArgs) Handles Document.PrintPage
        PrinterBarCode(QRImage, BarCode, e)
        PageNum += 1
        e.HasMorePages = PageNum < PrinterPara.打印张数
    End Sub
End Module
