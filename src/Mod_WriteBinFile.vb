''' <summary>
''' Sends a firmware image to a device over USB HID as a fixed sequence of framed commands, and
''' reports progress through module events. UpdateControllor runs the sequence: three &amp;H9
''' control frames and one &amp;HA data transfer through ReadWriteBin, with one-second pauses, then
''' a ReadWriteData query whose result decides success. ReadWriteBin builds each frame with a CRC
''' from Calc_CRC, which works on the shared Define.CRCH and Define.CRCL. It sends the frame and
''' expects the device to echo it byte for byte. It holds Com_Hold while it runs and leaves
''' ComData_Err matching its result.
''' </summary>
Module Mod_WriteBinFile

    Public Const FlashAddress As Long = 134250496   '固件写入地址
    Public Event Ev_SetBarValue(value As Integer)   '升级进度条
    Public Event Ev_UpdateOK()                      '升级OK
    ''' <summary>
    ''' Value sent with Ev_SetBarValue after each acknowledged chunk; this module only reads it.
    ''' </summary>
    Public AvrBarValue As Integer                   '升级的进度值
    ''' <summary>
    ''' Largest payload per &amp;HA frame. Longer data is split into chunks of this size, and the
    ''' frame stores the length in one byte, so it must stay below 256.
    ''' </summary>
    Public MAXWriteDataSize As UShort = 52

    Public Sub Raise_Ev_SetBarValue(value As Integer)
        RaiseEvent Ev_SetBarValue(value)
    End Sub

    Public Sub Raise_Ev_UpdateOK()
        RaiseEvent Ev_UpdateOK()
    End Sub

    ''' <summary>
    ''' 开始更新固件
    ''' </summary>
    Public Function UpdateControllor() As Boolean
        '1
        If Not ReadWriteBin(0, &H9, FlashAddress, 0) Then Return False 'byte Addr, byte FunNum, ulong StartAddr, int  DataLeng
        '2
        If Not ReadWriteBin(0, &H9, FlashAddress, 1) Then Return False
        '3
        If Not ReadWriteBin(0, &HA, FlashAddress, Define.BinFileBytesArr.Length, Define.BinFileBytesArr) Then Return False
        '4
        Threading.Thread.Sleep(1000)
        '5
        If Not ReadWriteBin(0, &H9, FlashAddress, 2) Then Return False
        '6

        Threading.Thread.Sleep(1000)
        '7 查询软件版本，检测升级成败
        If Not ReadWriteData(ModAddr, 6, 9008, 0, 0) Then Return False

        ' Reached only when every step above returned True; the first failure returns False and
        ' skips the later steps.
        Return True
    End Function

    ''' <summary>
    ''' 更新固件
    ''' </summary>
    Public Function ReadWriteBin(Addr As Byte, FunNum As Byte, StartAddr As ULong, DataLeng As Integer, Optional ByteArr As Byte() = Nothing) As Boolean
        ' The return value also serves as the success flag of each attempt, and Err1 reads it.
        ReadWriteBin = False

        Dim WriteBuff(0) As Byte        '串行发送数的缓冲区
        Dim TempReadBuff() As Byte      '串行读取数的缓冲区
        Dim TempLen As UShort = 0       '一次读取的数据长度
        Dim k As Integer
        Dim StartForT As Long
        Dim Re_Try_Num As Byte = 3      '重试
        Dim Re_Try As Byte = 3          '重试
        Dim bufOffAddr As UInteger = 0

        ' Without the USB link, returns False before Com_Hold or ComData_Err are touched.
        If Not Define.USB_Com Then Exit Function

        ' Any runtime error jumps to Err1, which sets ComData_Err from the result at that moment
        ' and clears Com_Hold.
        On Error GoTo Err1
        Com_Hold = True

        ' Outer loop makes one pass per chunk.
        Do '重试
            Re_Try = Re_Try_Num

            ' The sequence number runs from 1 to 255 and wraps back to 1, never 0. It replaces the
            ' Addr argument as the first frame byte and stays the same across retries of one
            ' chunk.
            If Define.YzCode = &HFF Then Define.YzCode = 0
            Define.YzCode = Define.YzCode + 1
            Addr = Define.YzCode

            ' Example: DataLeng 120 gives chunks of 52, 52 and 16 at offsets 0, 52 and 104.
            If DataLeng > MAXWriteDataSize Then
                TempLen = MAXWriteDataSize
            Else
                TempLen = DataLeng
            End If
            ' Inner loop makes up to Re_Try_Num attempts for the current chunk.
            Do '重试
                ReadWriteBin = False
                If Com_Err Then GoTo Err1

                ' Builds a 14-byte control frame: sequence, function, big-endian address, a
                ' two-byte value taken from DataLeng, four payload bytes, then the CRC low byte
                ' first.
                If FunNum = &H9 Then
                    ReDim WriteBuff(13)
                    WriteBuff(0) = Addr
                    WriteBuff(1) = FunNum
                    WriteBuff(2) = StartAddr >> 24
                    WriteBuff(3) = (StartAddr >> 16) And &HFF
                    WriteBuff(4) = (StartAddr >> 8) And &HFF
                    WriteBuff(5) = (StartAddr) And &HFF
                    WriteBuff(6) = (TempLen >> 8)
                    WriteBuff(7) = TempLen And &HFF
                    ' With value 1, the four bytes carry the CRC of the whole image plus two
                    ' zeros; with any other value, they carry the image length, big-endian.
                    If TempLen = 1 Then
                        CRCH = &HFF
                        CRCL = &HFF
                        For k = 0 To BinFileBytesArr.Length - 1
                            Calc_CRC(BinFileBytesArr(k))
                        Next
                        WriteBuff(8) = CRCL
                        WriteBuff(9) = CRCH
                        WriteBuff(10) = 0
                        WriteBuff(11) = 0
                    Else
                        WriteBuff(8) = BinFileBytesArr.Length >> 24
                        WriteBuff(9) = (BinFileBytesArr.Length >> 16) And &HFF
                        WriteBuff(10) = (BinFileBytesArr.Length >> 8) And &HFF
                        WriteBuff(11) = (BinFileBytesArr.Length) And &HFF
                    End If
                    CRCH = &HFF
                    CRCL = &HFF
                    For k = 0 To 11
                        Calc_CRC(WriteBuff(k))
                    Next
                    WriteBuff(12) = CRCL
                    WriteBuff(13) = CRCH

                ElseIf FunNum = &HA Then

                    ' Builds a data frame of TempLen+9 bytes: a 7-byte header, the payload and the
                    ' CRC. Example: TempLen 52 gives 61 bytes, with the CRC at indexes 59 and 60.
                    ReDim WriteBuff(7 + TempLen + 1)
                    WriteBuff(0) = Addr
                    WriteBuff(1) = FunNum
                    ' Adds bufOffAddr so each chunk is addressed at its offset within the image.
                    WriteBuff(2) = (StartAddr + bufOffAddr) >> 24
                    WriteBuff(3) = ((StartAddr + bufOffAddr) >> 16) And &HFF
                    WriteBuff(4) = ((StartAddr + bufOffAddr) >> 8) And &HFF
                    WriteBuff(5) = (StartAddr + bufOffAddr) And &HFF
                    WriteBuff(6) = TempLen
                    For k = 0 To TempLen - 1
                        WriteBuff(7 + k) = ByteArr(k + bufOffAddr)
                    Next
                    Define.CRCH = &HFF
                    Define.CRCL = &HFF
                    For k = 0 To 6 + TempLen
                        Calc_CRC(WriteBuff(k))
                    Next
                    WriteBuff(7 + TempLen) = CRCL
                    WriteBuff(8 + TempLen) = CRCH
                End If

                If Define.USB_Com Then
                    If USB_HID.WriteReport(WriteBuff) = 0 Then
                        ' Second try; two zero results in a row abandon the transfer through Err1.
                        If USB_HID.WriteReport(WriteBuff) = 0 Then
                            GoTo Err1
                        End If
                    End If
                Else

                End If
                Application.DoEvents()
                ' The reply buffer is sized like the request because the device must echo it.
                ReDim TempReadBuff(13)
                If FunNum = &HA Then
                    ReDim TempReadBuff(7 + TempLen + 1)
                ElseIf FunNum = &H9 Then
                    ReDim TempReadBuff(13)
                End If
                ' Ticks are 100 ns, so TimeOut*10000 ticks equals TimeOut milliseconds: 4 s for
                ' &H9, 2 s for &HA.
                StartForT = Now.Ticks
                ReadWriteBin = True
                Dim TimeOut As Integer
                If FunNum = &H9 Then
                    TimeOut = 4000
                Else
                    TimeOut = 2000
                End If
                Do While True
                    If USB_HID.ReadReport(TempReadBuff) Then
                        Exit Do
                    End If
                    ' On timeout the buffer keeps its earlier contents, and the comparison below
                    ' decides the attempt.
                    If Now.Ticks - StartForT > TimeOut * 10000 Then
                        Debug.Print("没收到数据" & WriteBuff(7))
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop

                ' Any reply byte that differs from the sent frame marks the attempt as failed.
                For k = 0 To TempReadBuff.Length - 1
                    If WriteBuff(k) <> TempReadBuff(k) Then
                        ReadWriteBin = False
                        Exit For
                    End If
                Next
                If ReadWriteBin Then
                    GoTo yyy
                End If

                ' After three failed attempts the inner loop ends, and the Exit Do below leaves
                ' the outer loop with the result False.
                Re_Try = Re_Try - 1
                If Re_Try <= 0 Then
                    Exit Do
                Else
                    Debug.Print("重试  " & (Re_Try_Num - Re_Try))
                End If
            Loop

            Exit Do
' Reached once per acknowledged chunk; stops after the last chunk, otherwise moves the offset and
' remaining length on by one chunk.
yyy:
            RaiseEvent Ev_SetBarValue(AvrBarValue)
            If DataLeng <= MAXWriteDataSize Then Exit Do
            bufOffAddr += MAXWriteDataSize
            DataLeng -= MAXWriteDataSize
        Loop

Err1:
        ' ComData_Err mirrors this call's result for the rest of the program.
        If ReadWriteBin = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return ReadWriteBin
    End Function

End Module
