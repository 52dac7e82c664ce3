' Holds one global set of label-printer settings loaded from application settings, and draws a
' single label onto a print page. ReadPrintConfig must run before PrinterBarCode, because it
' creates the font that every DrawString call uses. PrinterBarCode draws the supplied image as a
' square at the configured margins. It then prints the ID to the right of the image as two lines
' of two 6-character groups. Depending on ContrConfig.ModuleName, it adds a MAC row or an IMEI row
' built from RealTimeData.
Imports System.Drawing.Printing

Module Mod_Define

    Public BarCode As String

    ''' <summary>
    ''' The size and error-rate fields are strings; the size is converted to a number wherever it is
    ''' added to margins or passed to RectangleF.
    ''' </summary>
    Structure _PrinterPara
        Public 打印机名称 As String
        Public 纸张宽度 As Integer
        Public 纸张高度 As Integer

        Public 二维码上边距 As Integer
        Public 二维码左边距 As Integer
        Public 字串上边距 As Integer
        Public 字串左边距 As Integer
        Public 字串行间距 As Integer

        Public 打印张数 As Integer
        Public 二维码大小 As String
        Public 纠错率 As String
        Public fontU As Font
        Public fontName As String
        Public fontSize As Single
        Public fontBolid As Boolean
    End Structure

    Public PrinterPara As _PrinterPara

    Public Sub PrinterBarCode(ByVal image As Bitmap, ByVal ID As String, ByVal e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim bmpDS As Bitmap = image
        Dim rectDS As RectangleF = _
            New RectangleF(PrinterPara.二维码左边距, PrinterPara.二维码上边距, PrinterPara.二维码大小, PrinterPara.二维码大小)
        g.DrawImage(bmpDS, rectDS)

        ' The ID is cut or padded toward 24 characters. A 20-character ID gets four '*' added. An
        ' ID shorter than 14 characters gets only ten '*', so the later 6-character groups come
        ' out short or empty.
        Dim IDTemp As String = Trim(ID)
        Dim llen As Integer = IDTemp.Length
        If llen > 24 Then
            IDTemp = Mid(IDTemp, 1, 24)
        Else
            If llen < 24 Then
                IDTemp = Mid(IDTemp & "**********", 1, 24)
            End If
        End If

        e.Graphics.DrawString("ID:", PrinterPara.fontU, _
            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
            PrinterPara.字串上边距)
        ' The first text line holds characters 1-6 and 7-12 with a space between them. It starts
        ' fontU.Size*4 further right to leave room for the "ID:" label.
        Dim mystr = Mid(IDTemp, 1, 6) & " " & Mid(IDTemp, 7, 6)
        e.Graphics.DrawString(mystr, PrinterPara.fontU, _
                        Brushes.Black, PrinterPara.fontU.Size * 4 + PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                        PrinterPara.字串上边距)
        mystr = Mid(IDTemp, 13, 6) & " " & Mid(IDTemp, 19, 6)
        ' The second line sits one font height plus the line spacing, minus 1, below the first.
        ' Rows 3 and 4 below use multiples 2 and 3 of the same step.
        e.Graphics.DrawString(mystr, PrinterPara.fontU, _
                        Brushes.Black, PrinterPara.fontU.Size * 4 + PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                        PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1 + PrinterPara.字串上边距)

        If ContrConfig.ModuleName = ContrNames(2) Or ContrConfig.ModuleName = ContrNames(4) Or ContrConfig.ModuleName = ContrNames(7) Or ContrConfig.ModuleName = ContrNames(9) Then
            With ContrConfig.BigConfigList(0) '获取MAC
                ' Each of the six config values becomes two hex digits: 10 gives "0A". Right keeps
                ' only the last two digits, so 0x1AB gives "AB".
                IDTemp = Right("0" & Hex(.ConfigList(5).ModValue), 2) & ":" & _
                Right("0" & Hex(.ConfigList(6).ModValue), 2) & ":" & _
                Right("0" & Hex(.ConfigList(7).ModValue), 2) & ":" & _
                Right("0" & Hex(.ConfigList(8).ModValue), 2) & ":" & _
                Right("0" & Hex(.ConfigList(9).ModValue), 2) & ":" & _
                Right("0" & Hex(.ConfigList(10).ModValue), 2)
            End With
            e.Graphics.DrawString("MAC:", PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 2 + PrinterPara.字串上边距)
            e.Graphics.DrawString(" " & IDTemp, PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 3 + PrinterPara.字串上边距)
        End If
        If ContrConfig.ModuleName = ContrNames(10) Or ContrConfig.ModuleName = ContrNames(0) Or ContrConfig.ModuleName = ContrNames(13) Or ContrConfig.ModuleName = ContrNames(15) Then
            ' Four 16-bit words are weighted by 2^48, 2^32, 2^16 and 1, with index 42 the most
            ' significant. For example, words 0,0,1,2 give 65538.
            IDTemp = CStr(RealTimeData(42) * 281474976710656.0R + _
            RealTimeData(41) * 4294967296.0R + _
            RealTimeData(40) * 65536R + _
            RealTimeData(39))

            Dim len As Integer = IDTemp.Length
            ' Results of fewer than five digits, such as 0 when no data has arrived, are shown as
            ' asterisks instead.
            If len < 5 Then
                IDTemp = "**********"
            End If

            e.Graphics.DrawString("IMEI:", PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 2 + PrinterPara.字串上边距)
            ' The number is drawn 14 units further right than the label column.
            e.Graphics.DrawString(" " & IDTemp, PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距 + 14, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 3 + PrinterPara.字串上边距)
        ElseIf ContrConfig.ModuleName = ContrNames(16) Then
            ' Same composition as above, but taken from one index higher, 40 to 43.
            IDTemp = CStr(RealTimeData(43) * 281474976710656.0R + _
            RealTimeData(42) * 4294967296.0R + _
            RealTimeData(41) * 65536R + _
            RealTimeData(40))

            Dim len As Integer = IDTemp.Length
            If len < 5 Then
                IDTemp = "**********"
            End If

            e.Graphics.DrawString("IMEI:", PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 2 + PrinterPara.字串上边距)
            e.Graphics.DrawString(" " & IDTemp, PrinterPara.fontU, _
                            Brushes.Black, PrinterPara.二维码大小 + PrinterPara.字串左边距 + PrinterPara.二维码左边距 + 14, _
                            (PrinterPara.fontU.Height + PrinterPara.字串行间距 - 1) * 3 + PrinterPara.字串上边距)
        End If

    End Sub


    Public Sub ReadPrintConfig()
        With PrinterPara
            .打印机名称 = My.Settings.打印机名称
            ' Width is read from the length setting and height from the width setting.
            .纸张宽度 = My.Settings.纸张长度
            .纸张高度 = My.Settings.纸张宽度

            .二维码上边距 = My.Settings.二维码上边距
            .二维码左边距 = My.Settings.二维码左边距
            .字串上边距 = My.Settings.字串上边距
            .字串左边距 = My.Settings.字串左边距
            .字串行间距 = My.Settings.字串行间距

            .打印张数 = My.Settings.打印张数
            .二维码大小 = CStr(My.Settings.二维码大小)
            .纠错率 = CStr(My.Settings.纠错率)
            .fontName = My.Settings.fontName
            .fontSize = My.Settings.fontSize
            .fontBolid = My.Settings.fontBolid
            ' The font is rebuilt from the stored name, size and bold flag, and each setting read
            ' replaces the previous Font object.
            .fontU = New Font(.fontName, .fontSize, If(.fontBolid, FontStyle.Bold, FontStyle.Regular))
        End With
    End Sub

End Module
