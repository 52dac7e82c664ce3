''' <summary>The framing that Common.ReadWriteData builds and checks.</summary>
Public Class FrameTests
    <Fact>
    Public Sub CrcIsModbusCrcLowByteFirst()
        ' The CRC registers start at FFFF, and each Calc_CRC call folds one byte into them.
        CMMS.Define.CRCH = &HFF
        CMMS.Define.CRCL = &HFF
        For Each Item As Byte In {1, 3, 0, 0, 0, 10}
            CMMS.Common.Calc_CRC(Item)
        Next
        ' For 01 03 00 00 00 0A the Modbus CRC is CDC5, and it goes on the wire low byte first, as
        ' C5 then CD.
        Assert.Equal({&HC5, &HCD}, {CInt(CMMS.Define.CRCL), CInt(CMMS.Define.CRCH)})
    End Sub

    <Fact>
    Public Sub AReplyWithABadCrcIsTriedThreeTimesThenFails()
        ' The reply echoes the address and looks like a valid function 3 reply (2 bytes of data, 0
        ' and 7), but its CRC bytes 0 and 0 do not match.
        Using Fake As New FakeModule(Function(Frame) {Frame(0), 3, 2, 0, 7, 0, 0})
            Assert.False(CMMS.Common.ReadWriteData(1, 3, 1200, 1))
            ' Three frames were sent, so a bad CRC is retried twice before ReadWriteData gives up.
            Assert.Equal(3, Fake.Frames.Count)
        End Using
        ' The error flag is still set after the fake module is disposed.
        Assert.True(CMMS.Define.ComData_Err)
    End Sub

    <Fact>
    Public Sub AFrameWithNoReplyTimesOut()
        Dim Started As Date = Now
        ' An empty reply makes USB_HID see length 0, so no answer ever arrives.
        Using Fake As New FakeModule(Function(Frame) New Byte() {})
            Assert.False(CMMS.Common.ReadWriteData(1, 3, 1200, 1))
        End Using
        ' The call has to wait out a timeout of at least 2 s before it fails.
        Assert.True((Now - Started).TotalSeconds >= 2)
        Assert.True(CMMS.Define.ComData_Err)
    End Sub
End Class
