' Shared state and routines for a configuration tool that talks to a controller over a serial port
' or a USB HID link. SysInit restores saved settings and builds the global ContrConfig, whose
' group and item lists SaveFile exports to an XML file and LoadConfigs imports from one.
' ReadWriteData and ReadEventLog send eight-byte frames sealed by the Modbus CRC-16 from Calc_CRC,
' wait for a reply of known length and unpack its big-endian words into the shared InData array,
' which SaveEventLog then decodes field by field. SysInit runs first, because the port name,
' device address and language it sets are read throughout the module. The remaining helpers
' convert signed and unsigned words, test bits, pack text into word lists and keep the main form's
' menus in step with the chosen controller.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Xml

Module Common

#Region "通用函数"
    '系统初始化
    Sub SysInit()
        ' Any exception in this block lands in the Catch below. There the controller type,
        ' address, port, baud rate and language are reset to fixed defaults instead of keeping the
        ' values read so far.
        Try
            ' Val returns 0 for text that is not numeric, so an empty or garbled setting fails the
            ' range check and becomes address 1. Valid addresses are 1 to 254 (&HFE).
            ModAddr = Val(My.Settings.ModAddr)
            If (ModAddr > &HFE) Or (ModAddr < 1) Then
                ModAddr = 1
            End If
            LanguageSoft = Val(My.Settings.Language)

            ComPort = My.Settings.ComPort
            OperatePW(0, 0) = My.Settings.User1
            OperatePW(0, 1) = My.Settings.User2
            OperatePW(1, 0) = My.Settings.Admin
            ' The saved baud rate is only parsed into _BaudRate here. SaveConfig writes back
            ' COM.BaudRate, so whatever the port holds at save time is what gets stored.
            _BaudRate = Val(My.Settings.波特率)

            ' The stored name picks which configuration class to build, and each branch then fills
            ' the main form's TreeView from it. Several classes are built with a ContrNames entry
            ' passed in, so one class serves more than one listed name. A name matching none of
            ' the cases falls to Case Else, which builds the same class as the ContrNames(2)
            ' branch.
            Select Case My.Settings.ModName
                Case ContrNames(1)
                    ContrConfig = New CMM368_contr
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(2)
                    ContrConfig = New CMM366_ET
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(3)
                    ContrConfig = New CMM366_3G
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(4)
                    ContrConfig = New CMM366_WiFi
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(5)
                    ContrConfig = New CMM365_2G
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(14)
                    ContrConfig = New CMM365_4G
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(6)
                    ContrConfig = New CMM366_4G
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(7)
                    ContrConfig = New CMM366_ET(ContrNames(7))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(8)
                    ContrConfig = New CMM366_3G(ContrNames(8))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(9)
                    ContrConfig = New CMM366_WiFi(ContrNames(9))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(10)
                    ContrConfig = New CMM366_4G(ContrNames(10))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(12)
                    ContrConfig = New CMM366_4G(ContrNames(12))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(11)
                    ContrConfig = New CMM365_2G(ContrNames(11))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(0)
                    ContrConfig = New CMM366B_4G(ContrNames(0))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(16)
                    ContrConfig = New CMM376_4G(ContrNames(16))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(13)
                    ContrConfig = New CMM366B_4G_DORMENIA(ContrNames(13))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case ContrNames(15)
                    ContrConfig = New CMM366B_4G_DORMENIA_RF(ContrNames(15))
                    ContrConfig.LoadTree(FrmMain.TreeView1)
                Case Else
                    ContrConfig = New CMM366_ET
                    ContrConfig.LoadTree(FrmMain.TreeView1)
            End Select
        Catch ex As Exception
            ' The fallback uses the class of the ContrNames(2) branch, address 1 and COM1 at 9600
            ' baud. OperatePW keeps whatever entries were read before the failure.
            ContrConfig = New CMM366_ET
            ContrConfig.LoadTree(FrmMain.TreeView1)
            ModAddr = 1
            ComPort = "COM1"
            _BaudRate = 9600
            ' The UI culture decides the fallback language: any culture name starting with "zh",
            ' such as zh-CN or zh-TW, selects Simplified Chinese, and every other culture selects
            ' English.
            If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.CompareInfo.Name, 1, 2) = "zh" Then
                LanguageSoft = Language.简体中文
            Else
                LanguageSoft = Language.英文
            End If
        End Try
        ' Runs on both paths and after LanguageSoft is final, because InitConTypeKeyValues chooses
        ' the text of its code-0 entry by the current language.
        InitConTypeKeyValues()
    End Sub
    '保存配置参数到配置文件
    Sub SaveConfig()
        ' The controller name stored here is what SysInit matches against ContrNames on the next
        ' start. Save() must come last, since the assignments alone change only the in-memory
        ' settings.
        My.Settings.ModName = ContrConfig.Name
        My.Settings.ModAddr = ModAddr
        My.Settings.Language = LanguageSoft
        My.Settings.ComPort = ComPort
        My.Settings.User1 = OperatePW(0, 0)
        My.Settings.User2 = OperatePW(0, 1)
        My.Settings.Admin = OperatePW(1, 0)
        My.Settings.波特率 = COM.BaudRate
        My.Settings.Save()
    End Sub
    '导出配置参数到配置文件
    Function SaveFile(ByVal FileName As String) As Boolean
        ' Exports every group of ContrConfig to XML. Returns True only when the whole document was
        ' written; a rejected file name returns the default False without touching the disk.
        Dim i As Integer = 0
        Dim Result As Boolean = False

        ' A name shorter than five characters cannot hold one base character plus ".hgm". The
        ' extension test compares the last four characters case-insensitively, so "A.HGM" passes
        ' and "A.hgx" does not.
        If Len(FileName) < 5 Then Exit Function
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function


        ' ReadWriteFlag holds 写配置 only for the duration of UI_Set_fr_From and is back to 无动作
        ' afterwards. That call runs before the file is opened, so the values written below are
        ' the ones present after it returns.
        ReadWriteFlag = _ReadWriteFlag.写配置
        UI_Set_fr_From()
        ReadWriteFlag = _ReadWriteFlag.无动作


        ' Indent only affects layout. LoadConfigs reads the file by XPath and child order, so
        ' whitespace does not change what is imported.
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True
        Dim writer As XmlWriter = XmlWriter.Create(FileName, settings)
        Try
            ' Resulting layout: Controller holds Info (Version, ConName) and Config. Config holds
            ' one element per group, named after BigConfig.Name, and each group has one child per
            ' Config item with the value in a Value attribute. Group names become element names,
            ' so a name that is not a valid XML name makes WriteStartElement throw.
            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfig.Name)
            writer.WriteEndElement()
            writer.WriteStartElement("Config")
            For Each item As BigConfig In ContrConfig.BigConfigList
                writer.WriteStartElement(item.Name)
                ' The counter restarts for each group, so child names run N0001, N0002 and so on
                ' inside every group; the 12th item is written as N0012. LoadConfigs ignores these
                ' names and matches by position.
                i = 0
                For Each CnfgItem As Config In item.ConfigList
                    i += 1
                    writer.WriteStartElement("N" & Format(i, "0000"))
                    writer.WriteAttributeString("Value", CnfgItem.IndataValue)
                    writer.WriteEndElement()
                Next
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.Flush()
            Result = True
        Finally
            If Not (writer Is Nothing) Then
                writer.Dispose()
            End If
        End Try
        Return Result
    End Function
    Private Sub WriteConfig(ByVal writer As XmlWriter, ByVal strName As String, ByVal PY As Short, ByVal Count As Integer)

    End Sub
    '导入配置文件
    Function LoadConfigs(ByVal FileName As String) As Boolean
        ' Imports a file written by SaveFile. The ConName element decides the controller class,
        ' then each group's values are copied in by position. Returns True on success; on any
        ' failure it shows a message and returns False.
        Dim i As Integer = 0
        Dim xmlDoc As XmlDocument = New XmlDocument()

        Try
            Dim Result As String
            Dim Temp As Xml.XmlNode
            ' With XmlResolver set to Nothing, XmlDocument fetches no external DTDs or entities
            ' referenced by the file, so only the document itself is read.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(FileName)

            ' "//ConName" finds the first ConName element anywhere in the document. If there is
            ' none, Temp is Nothing, reading InnerText throws, and the Catch reports a file error.
            Temp = xmlDoc.SelectSingleNode("//ConName")
            Result = Trim(Temp.InnerText)
            ' The controller is rebuilt only when the file names a different one; when the names
            ' match, the existing ContrConfig is kept and only its values are overwritten below. A
            ' name absent from ContrNames shows the file-type message and returns False before any
            ' value changes.
            If Result <> ContrConfig.Name Then
                Select Case Result
                    Case ContrNames(1)
                        ContrConfig = New CMM368_contr
                    Case ContrNames(2)
                        ContrConfig = New CMM366_ET
                    Case ContrNames(3)
                        ContrConfig = New CMM366_3G
                    Case ContrNames(5)
                        ContrConfig = New CMM365_2G
                    Case ContrNames(6)
                        ContrConfig = New CMM366_4G
                    Case ContrNames(4)
                        ContrConfig = New CMM366_WiFi
                    Case ContrNames(7)
                        ContrConfig = New CMM366_ET(ContrNames(7))
                    Case ContrNames(8)
                        ContrConfig = New CMM366_3G(ContrNames(8))
                    Case ContrNames(10)
                        ContrConfig = New CMM366_4G(ContrNames(10))
                    Case ContrNames(9)
                        ContrConfig = New CMM366_WiFi(ContrNames(9))
                    Case ContrNames(11)
                        ContrConfig = New CMM365_2G(ContrNames(11))
                    Case ContrNames(0)
                        ContrConfig = New CMM366B_4G(ContrNames(0))
                    Case ContrNames(16)
                        ContrConfig = New CMM376_4G(ContrNames(16))
                    Case ContrNames(12)
                        ContrConfig = New CMM366_4G(ContrNames(12))
                    Case ContrNames(13)
                        ContrConfig = New CMM366B_4G_DORMENIA(ContrNames(13))
                    Case ContrNames(15)
                        ContrConfig = New CMM366B_4G_DORMENIA_RF(ContrNames(15))
                    Case ContrNames(14)
                        ContrConfig = New CMM365_4G(ContrNames(14))
                    Case Else
                        MsgBox(Info(info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(info_Text.提示))
                        Return False
                End Select
                ' After a switch, the tree and the window title (product name, controller name,
                ' version) are refreshed to match the new ContrConfig.
                ContrConfig.LoadTree(FrmMain.TreeView1)
                FrmMain.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
            End If



            ' Values are matched by order, not by the N0001 names: the Nth child of a group goes
            ' to ConfigList(N-1), and the loop stops once the list is full. Extra children are
            ' ignored, and missing ones leave the remaining items unchanged. If a group is absent
            ' from the file, Temp is Nothing and the exception aborts the import, with earlier
            ' groups already updated.
            For Each Bitem As BigConfig In ContrConfig.BigConfigList
                Temp = xmlDoc.SelectSingleNode("//" & Bitem.Name)
                i = 0
                For Each item As Xml.XmlNode In Temp.ChildNodes
                    ' Val turns a non-numeric or empty Value attribute into 0. A child without the
                    ' attribute makes ItemOf return Nothing, which throws into the Catch.
                    Bitem.ConfigList(i).IndataValue = Val(item.Attributes.ItemOf("Value").Value)
                    i += 1
                    If i >= Bitem.ConfigList.Count Then Exit For
                Next
            Next
            LoadConfigs = True
        Catch ex As Exception
            MsgBox(Info(info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            LoadConfigs = False
        Finally
            xmlDoc = Nothing
        End Try
    End Function
    Private Sub RConfig(ByVal xmlDoc As XmlDocument, ByVal strName As String, ByVal PY As Short, ByVal Count As Integer)

    End Sub
    '返回相应语言的信息
    Public Function Info(ByVal inftxt As info_Text) As String

        ' Only Simplified Chinese uses the Chinese table. Every other LanguageSoft value, not just
        ' English, gets the English text, indexed by the same info_Text value.
        If LanguageSoft = Language.简体中文 Then
            Return info_Text_C(inftxt)
        Else
            Return info_Text_E(inftxt)
        End If
    End Function
    '打开通讯端口
    Function OpenCom() As Boolean
        ' Returns True when the link is usable. A ComPort of "USB" means the HID path is used, so
        ' the serial port is only closed; otherwise the port is opened or reopened as needed. Any
        ' error jumps to Err, which closes the port, shows the message and sets Com_Err.
        On Error GoTo Err

        If ComPort = "USB" Then
            If COM.IsOpen Then
                COM.Close()
            End If
            Com_Err = False
            Return True
        End If

        ' An open port with the requested name is reused as it is. An open port with another name
        ' is closed and reopened below under the new name.
        If COM.IsOpen Then
            If COM.PortName <> ComPort Then
                COM.Close()
            Else
                Com_Err = False
                Return True
            End If
        Else
            ' After a failed open, Com_Err stays set, so later calls for the same port name return
            ' False at once, with no new attempt and no message. Switching to another port name,
            ' or to "USB", lets the next call try again.
            If Com_Err And COM.PortName = ComPort Then
                Return False
            End If
        End If

        COM.PortName = ComPort
        ' Only the name and stop bits are set here; baud rate, parity and the other settings keep
        ' whatever COM already holds.
        COM.StopBits = IO.Ports.StopBits.One

        COM.Open()
        Com_Err = False
        Return True

Err:
        COM.Close()
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Com_Err = True
        Return False
    End Function
    ''' <summary>
    ''' Reads a range of event records into SDCardRecord. A header read gives the record count, the
    ''' slot number held in recordID and the record size; each record is then fetched with
    ''' ReadEventLog and decoded by SaveEventLog. Returns True when every requested record was read,
    ''' or when none exist. Returns False on a failed read, a cancelled prompt or an exception.
    ''' </summary>
    Public Function ReadSDCard_Data(Optional ByVal startID As Integer = -1, Optional ByVal endID As Integer = -1) As Boolean
        Dim SaveIndex As Integer
        ' Function code 17 is the only one ReadEventLog sizes itself, using the DataLength_Byte
        ' value set below.
        Dim FunNum As Byte = 17
        Try
            UI_ProgressBarShow(10)
            ' The header is five words read from address 4000. Words 0–1 form the 32-bit record
            ' count, words 2–3 the slot number, and word 4 the record length in bytes, which is
            ' halved into DataLength words. For example, words 0, 100, 0, 30, 84 give recordTotal
            ' 100, recordID 30 and DataLength 42.
            If ReadWriteData(ModAddr, 3, 4000, 5) = False Then
                Return 0
            End If
            recordTotal = (CUInt(InData(0)) << 16) + InData(1)
            recordID = (CUInt(InData(2)) << 16) + InData(3)
            DataLength_Byte = InData(4)
            DataLength = DataLength_Byte / 2
            ' With no records, SDCardRecord is reset to one element and the call counts as a
            ' success.
            If recordTotal = 0 Then
                ReDim SDCardRecord(0)
                Return 1
            End If

            ' Omitted bounds default to the full range: with no arguments the range is 1 to
            ' recordTotal, a missing startID becomes 1, and a missing or too-large endID becomes
            ' recordTotal. Bounds that are both given and within range are used unchanged.
            If startID = -1 And endID = -1 Then
                startID = 1
                endID = recordTotal
            ElseIf startID = -1 Then
                startID = 1
            ElseIf endID = -1 Or endID > recordTotal Then
                endID = recordTotal
            End If
            Dim disNum As Integer = endID - startID + 1

            ' SDCardRecord holds exactly disNum entries, with index 0 for startID; for example,
            ' startID 11 and endID 20 give ten entries.
            ReDim SDCardRecord(disNum - 1)

            ' For 200 or more records the user must confirm first. The estimate is disNum \ 200 +
            ' 1 minutes, so 450 records are announced as 3 minutes. Cancel returns False with
            ' SDCardRecord already resized.
            If disNum >= 200 Then
                If MsgBox(Info(info_Text.共读取数据数) & disNum & Info(info_Text.预计需要) & disNum \ 200 + 1 & Info(info_Text.分钟), vbOKCancel + MsgBoxStyle.Information, Info(info_Text.提示)) <> vbOK Then
                    Return 0
                End If
            End If


            ' ID 1 maps to slot recordID, higher IDs step backwards, and after slot 1 the count
            ' wraps to slot recordTotal. When recordTotal exceeds recordID, three cases follow:
            ' the range lies wholly before the wrap, wholly after it, or straddles it and is read
            ' in two loops. Example with recordTotal 100, recordID 30, startID 25 and endID 40:
            ' disNum is 16, SaveIndex 0 to 5 read slots 6 down to 1, and SaveIndex 6 to 15 read
            ' slots 100 down to 91.
            If recordTotal > recordID Then
                If endID <= recordID Then
                    For SaveIndex = 0 To disNum - 1
                        If ReadEventLog(ModAddr, FunNum, recordID - (startID - 1) - SaveIndex, DataLength) = False Then
                            Return 0
                        End If
                        UI_ProgressBarShow(SaveIndex / disNum * 100)

                        ' ReadEventLog leaves the record's words in InData, and SaveEventLog
                        ' decodes them at once into entry SaveIndex. The next read overwrites
                        ' InData, so the decode must follow each read.
                        SaveEventLog(SaveIndex)
                    Next
                Else
                    ' The whole range lies past the wrap, so ID maps to slot recordTotal +
                    ' recordID - (ID - 1); with recordTotal 100 and recordID 30, ID 31 reads slot
                    ' 100.
                    If startID > recordID Then
                        For SaveIndex = 0 To disNum - 1
                            If ReadEventLog(ModAddr, FunNum, recordTotal + recordID - (startID - 1) - SaveIndex, DataLength) = False Then
                                Return 0
                            End If
                            UI_ProgressBarShow(SaveIndex / disNum * 100)

                            SaveEventLog(SaveIndex)
                        Next
                    Else
                        For SaveIndex = 0 To recordID - startID + 1 - 1
                            If ReadEventLog(ModAddr, FunNum, recordID - (startID - 1) - SaveIndex, DataLength) = False Then
                                Return 0
                            End If
                            UI_ProgressBarShow(SaveIndex / (recordID - startID + 1) * 100)

                            SaveEventLog(SaveIndex)
                        Next
                        ' This loop continues SaveIndex where the first loop stopped, so
                        ' SDCardRecord stays in ID order across the wrap.
                        For SaveIndex = (recordID - startID + 1) To disNum - 1
                            If ReadEventLog(ModAddr, FunNum, recordTotal + recordID - (startID - 1) - SaveIndex, DataLength) = False Then
                                Return 0
                            End If
                            UI_ProgressBarShow(((SaveIndex - recordID - startID + 1) / (disNum - (recordID - startID + 1) + 1)) * 100)

                            SaveEventLog(SaveIndex)
                        Next
                    End If
                End If
            Else
                For SaveIndex = 0 To disNum - 1
                    If ReadEventLog(ModAddr, FunNum, recordID - (startID - 1) - SaveIndex, DataLength) = False Then
                        Return 0
                    End If
                    UI_ProgressBarShow(SaveIndex / disNum * 100)

                    SaveEventLog(SaveIndex)
                Next
            End If
            UI_ProgressBarShow(-1)

            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Decodes the record now in InData into SDCardRecord(EL_X). Many fields start at byte
    ''' positions that do not line up with words, so they join the low byte of one word with the
    ''' high byte of the next. Coded fields pick Chinese or English text by LanguageSoft.
    ''' </summary>
    Public Sub SaveEventLog(EL_X As Integer)
        Dim Temp As UInt32
        Dim DateTemp As String
        Dim TimeTemp As TimeSpan
        Dim WarnTemp As String
        ' A seconds count built from the bytes of words 0 and 1 is added to the base 1970-01-01
        ' 08:00:00. Date1 gets the yyyy-MM-dd part and Time1 the time of day; a count of 90061
        ' seconds lands 1 day, 1 h, 1 min and 1 s past the base, so Time1 is "09:01:01".
        Temp = (InData(1) Mod 256 << 24) + (InData(1) \ 256 << 16) + (InData(0) Mod 256 << 8) + (InData(0) \ 256)
        DateTemp = Format(DateAdd("s", Temp, "1970-01-01 08:00:00").Date, "yyyy-MM-dd")
        TimeTemp = DateAdd("s", Temp, "1970-01-01 08:00:00").TimeOfDay
        SDCardRecord(EL_X).Date1 = DateTemp
        SDCardRecord(EL_X).Time1 = TimeTemp.ToString

        ' The high byte of word 2 is an action code with a fixed table of texts. Code 255 shows
        ' "---", and any code outside the table shows "**".
        WarnTemp = "---"
        If LanguageSoft = Language.简体中文 Then
            Temp = InData(2) \ 256
            If Temp = 0 Then
                WarnTemp = "时间戳、命令校验不通过"
            ElseIf Temp = 1 Then
                WarnTemp = "开机键"
            ElseIf Temp = 2 Then
                WarnTemp = "停机键"
            ElseIf Temp = 4 Then
                WarnTemp = "自动键"
            ElseIf Temp = 5 Then
                WarnTemp = "手动键"
            ElseIf Temp = 27 Then
                WarnTemp = "SC键"
            ElseIf Temp = 28 Then
                WarnTemp = "读取配置"
            ElseIf Temp = 29 Then
                WarnTemp = "读取液位"
            ElseIf Temp = 30 Then
                WarnTemp = "根据液位切手动"
            ElseIf Temp = 31 Then
                WarnTemp = "根据液位切自动"
            ElseIf Temp = 255 Then
                WarnTemp = "---"
            Else
                WarnTemp = "**"
            End If
        Else
            Temp = InData(2) \ 256
            If Temp = 0 Then
                WarnTemp = "Timestamp/Command Failed"
            ElseIf Temp = 1 Then
                WarnTemp = "Power On Button"
            ElseIf Temp = 2 Then
                WarnTemp = "Power Off Button"
            ElseIf Temp = 4 Then
                WarnTemp = "Auto Mode Button"
            ElseIf Temp = 5 Then
                WarnTemp = "Manual Mode Button"
            ElseIf Temp = 27 Then
                WarnTemp = "SC Button"
            ElseIf Temp = 28 Then
                WarnTemp = "Read Configuration"
            ElseIf Temp = 29 Then
                WarnTemp = "Read Liquid Level"
            ElseIf Temp = 30 Then
                WarnTemp = "Manual on Liquid Level"
            ElseIf Temp = 31 Then
                WarnTemp = "Auto on Liquid Level"
            ElseIf Temp = 255 Then
                WarnTemp = "---"
            Else
                WarnTemp = "**"
            End If
        End If
        SDCardRecord(EL_X).Action = WarnTemp


        ' The low byte of word 2 is the result of that action: 0 failed, 1 succeeded, 255 shows
        ' "---", and anything else shows "**".
        If LanguageSoft = Language.简体中文 Then
            Temp = InData(2) Mod 256
            If Temp = 0 Then
                WarnTemp = "执行失败"
            ElseIf Temp = 1 Then
                WarnTemp = "执行成功"
            ElseIf Temp = 255 Then
                WarnTemp = "---"
            Else
                WarnTemp = "**"
            End If
        Else
            Temp = InData(2) Mod 256
            If Temp = 0 Then
                WarnTemp = "Execution Failed"
            ElseIf Temp = 1 Then
                WarnTemp = "Execution Success"
            ElseIf Temp = 255 Then
                WarnTemp = "---"
            Else
                WarnTemp = "**"
            End If
        End If

        SDCardRecord(EL_X).Respond = WarnTemp


        ' The high byte of word 3 flags the record type. Only 0 and 1 have texts; every other
        ' value shows "---".
        If LanguageSoft = Language.简体中文 Then
            Temp = InData(3) \ 256
            Select Case Temp
                Case 0
                    WarnTemp = "离线数据"
                Case 1
                    WarnTemp = "历史数据"
                Case Else
                    WarnTemp = "---"
            End Select
        Else
            Temp = InData(3) \ 256
            Select Case Temp
                Case 0
                    WarnTemp = "Offline Data"
                Case 1
                    WarnTemp = "Historical Data"
                Case Else
                    WarnTemp = "---"
            End Select
        End If

        SDCardRecord(EL_X).FlagBit = WarnTemp

        SDCardRecord(EL_X).Maintain_h = InData(5)

        ' This and many later fields read a 16-bit value starting at an odd byte offset: the low
        ' byte of one word becomes the high byte, and the high byte of the next word becomes the
        ' low byte. For example, InData(8) = &H0012 and InData(9) = &H3400 give &H1234. That value
        ' indexes the GensStatus tables, and an index past their end yields "******".
        SDCardRecord(EL_X).GenStatus = GetLanString(((InData(8) Mod 256 << 8) + (InData(9) \ 256)), GensStatus_C, GensStatus_E)
        ' Words 12 and 13 form a 32-bit hour count and word 14 supplies minutes, so 0, 125 and 30
        ' give "125h30min".
        SDCardRecord(EL_X).EngineHour = ((InData(12) * 65536) + InData(13)) & "h" & InData(14) & "min"


        ' The same odd-offset pairing, stretched to 32 bits: the bytes straddling words 17–18 form
        ' the high half and those straddling words 18–19 the low half.
        SDCardRecord(EL_X).StartTimes = ((InData(17) Mod 256 << 8) + (InData(18) \ 256)) * 65536 + ((InData(18) Mod 256 << 8) + (InData(19) \ 256))
        SDCardRecord(EL_X).PowerA = (InData(22))
        SDCardRecord(EL_X).PowerB = (InData(23))
        SDCardRecord(EL_X).PowerC = (InData(24))

        ' GetMonitorValue reads the value as signed and shows "++++" for 32767 and "####" for
        ' 32766.
        SDCardRecord(EL_X).OilPress = GetMonitorValue(((InData(27) Mod 256 << 8) + (InData(28) \ 256)))
        SDCardRecord(EL_X).Level = GetMonitorValue(InData(31))
        ' These raw values are tenths shown with one decimal, so 245 becomes "24.5".
        SDCardRecord(EL_X).Speed = Format(((InData(34) Mod 256 << 8) + (InData(35) \ 256)) / 10, "0.0")
        SDCardRecord(EL_X).BatteryVolt = Format(((InData(35) Mod 256 << 8) + (InData(36) \ 256)) / 10, "0.0")
        SDCardRecord(EL_X).DVolt = Format(((InData(36) Mod 256 << 8) + (InData(37) \ 256)) / 10, "0.0")
        SDCardRecord(EL_X).kW = ((InData(37) Mod 256 << 8) + (InData(38) \ 256))

        ' Word 41 holds hundredths, so 85 becomes "0.85".
        SDCardRecord(EL_X).Factor = Format(InData(41) / 100, "0.00")

        ' Word 44 contributes only its low byte; each byte of words 45 to 49 then fills one
        ' WarnList entry, high byte first.
        SDCardRecord(EL_X).WarnList0 = (InData(44) Mod 256)

        SDCardRecord(EL_X).WarnList1 = (InData(45) \ 256)
        SDCardRecord(EL_X).WarnList2 = (InData(45) Mod 256)
        SDCardRecord(EL_X).WarnList3 = (InData(46) \ 256)
        SDCardRecord(EL_X).WarnList4 = (InData(46) Mod 256)
        SDCardRecord(EL_X).WarnList5 = (InData(47) \ 256)
        SDCardRecord(EL_X).WarnList6 = (InData(47) Mod 256)
        SDCardRecord(EL_X).WarnList7 = (InData(48) \ 256)
        SDCardRecord(EL_X).WarnList8 = (InData(48) Mod 256)
        SDCardRecord(EL_X).WarnList9 = (InData(49) \ 256)
        SDCardRecord(EL_X).WarnList10 = (InData(49) Mod 256)
        SDCardRecord(EL_X).GEN_UAB = ((InData(52) Mod 256 << 8) + (InData(53) \ 256))
        SDCardRecord(EL_X).GEN_UBC = ((InData(53) Mod 256 << 8) + (InData(54) \ 256))
        SDCardRecord(EL_X).GEN_UCA = ((InData(54) Mod 256 << 8) + (InData(55) \ 256))
        SDCardRecord(EL_X).GEN_Freq = Format(((InData(55) Mod 256 << 8) + (InData(56) \ 256)) / 10, "0.0")

        SDCardRecord(EL_X).GEN_IA = ((InData(56) Mod 256 << 8) + (InData(57) \ 256))
        SDCardRecord(EL_X).GEN_IB = ((InData(57) Mod 256 << 8) + (InData(58) \ 256))
        SDCardRecord(EL_X).GEN_IC = ((InData(58) Mod 256 << 8) + (InData(59) \ 256))
        SDCardRecord(EL_X).WaterTemp = GetMonitorValue(((InData(59) Mod 256 << 8) + (InData(60) \ 256)))
        SDCardRecord(EL_X).CATBatteryVolt = Format(InData(63) / 10, "0.0")

        ' All four words equal to &HFFFF mean no value. Otherwise the signed result of Cint64 is
        ' divided by 10^8 and shown with eight decimals.
        If InData(65) = &HFFFF And InData(66) = &HFFFF And InData(67) = &HFFFF And InData(68) = &HFFFF Then
            SDCardRecord(EL_X).Longitude = "---"
        Else
            SDCardRecord(EL_X).Longitude = Format(Cint64(InData(65), InData(66), InData(67), InData(68)) / 100000000, "0.00000000")
        End If

        If InData(69) = &HFFFF And InData(70) = &HFFFF And InData(71) = &HFFFF And InData(72) = &HFFFF Then
            SDCardRecord(EL_X).Latitude = "---"
        Else
            SDCardRecord(EL_X).Latitude = Format(Cint64(InData(69), InData(70), InData(71), InData(72)) / 100000000, "0.00000000")
        End If

        Dim iTemp As UInt32
        Dim Temp1 As Double
        ' Altitude treats two words as a signed 32-bit count of tenths: &H0000 and &HFFF6 give
        ' 65526 and so 6552.6, while &HFFFF and &HFFF6 form 4294967286, which Cint32 turns into
        ' -10, giving -1. Only both words at &HFFFF mean no value.
        If InData(73) = &HFFFF And InData(74) = &HFFFF Then
            SDCardRecord(EL_X).Altitude = "---"
        Else
            iTemp = InData(73) * 65536.0 + InData(74)
            Temp1 = Cint32(iTemp) / 10
            SDCardRecord(EL_X).Altitude = Temp1
        End If


        SDCardRecord(EL_X).Signal = InData(75)

        ' Seven consecutive bytes starting at word 76, high byte first, become characters. getChar
        ' drops zero bytes, so a shorter code padded with zeros comes out without filler.
        SDCardRecord(EL_X).MMC_MNC = getChar(InData(76) \ 256) & getChar(InData(76) Mod 256) & getChar(InData(77) \ 256) & getChar(InData(77) Mod 256) & getChar(InData(78) \ 256) & getChar(InData(78) Mod 256) & getChar(InData(79) \ 256)

        ' Builds text shaped "20yy/MM/dd/(d) hh:mm:ss" from the bytes running from the low byte of
        ' word 79 to word 82. Each field is zero-padded to two digits except the single digit in
        ' parentheses.
        SDCardRecord(EL_X).Y_M_D = "20" & Format(InData(79) Mod 256, "00") & "/" & Format(InData(80) \ 256, "00") & "/" & Format(InData(80) Mod 256, "00") & "/(" & Format(InData(81) \ 256,
        "0") & ") " & Format(InData(81) Mod 256, "00") & ":" & Format(InData(82) \ 256, "00") & ":" & Format(InData(82) Mod 256, "00")

    End Sub
    ''' <summary>
    ''' Byte 0 maps to an empty string rather than a NUL character. Other values go through Chr,
    ''' which uses the system ANSI code page for values above 127.
    ''' </summary>
    Public Function getChar(num As UShort) As String
        Dim Str As String = ""
        If num <> 0 Then
            Str = Chr(num)
        Else
        End If
        Return Str
    End Function
    '读写数据
    Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UShort, ByVal DataLeng As UShort, Optional ByVal ByteNum As UShort = 0) As Boolean
        ' Performs one request/response exchange, or several for a long function-3 read. Returns
        ' True only if each reply arrived with the expected length and a matching CRC. Reply
        ' lengths for function codes 1, 3, 4, 5 and 6 are worked out here; any other code needs
        ' ByteNum from the caller. Read results land in the shared InData array as big-endian
        ' words.
        Dim w As UInt16 = 0
        Dim a As Byte()
        Dim WriteAllData As UInt16
        Dim Count As UInt16
        Dim P As UInt16
        Dim handle As UInt16 = 0
        Dim CntReset As Short
        Dim StartBits As Byte

        ' A fixed 110 ms pause before every transaction spaces consecutive frames apart.
        Thread.Sleep(110)

        ReadWriteData = False
        StartBits = 3
        ' CntReset allows three attempts per chunk in total. Each timeout or CRC mismatch uses
        ' one, and the third failure ends the call.
        CntReset = 3

        On Error GoTo Err
        ' Com_Hold stays True for the whole exchange and is cleared only at the Err label, which
        ' failures and normal completion both pass through.
        Com_Hold = True
        Do
            ' Over USB, the address byte is replaced by a rolling number from 1 to 255 kept in
            ' YzCode (255 wraps to 1), and a chunk is at most 90 words. Over the serial port, the
            ' caller's address is used and a chunk is at most 120 words.
            If USB_Com Then
                WriteAllData = 90
                If YzCode = 255 Then YzCode = 0
                YzCode += 1
                Addr = YzCode
            Else
                WriteAllData = 120
            End If

            ' Only function 3 is split into chunks. For other codes, Count is DataLeng in full, so
            ' for 5 and 6 the count field of the frame carries DataLeng itself.
            If DataLeng > WriteAllData And FunNum = 3 Then
                Count = WriteAllData
            Else
                Count = DataLeng
            End If

            Do
NextNum:
                ReadWriteData = False

                If Com_Err Then
                    GoTo Err
                End If
                ' With no ByteNum from the caller, the reply length comes from the function code.
                ' For 3 and 4 it is two bytes per word plus five, so Count 5 expects 15 bytes,
                ' with w = 10 data bytes starting at byte 3. For 1 it is one byte per eight bits
                ' plus five, so 25 bits expect 9 bytes. For 5 and 6 the reply is an 8-byte echo
                ' whose data starts at byte 4.
                If ByteNum = 0 Then

                    If FunNum = 1 Then
                        If Count <= 8 Then
                            ByteNum = 6
                        Else
                            If Count > 8 And Count <= 16 Then
                                ByteNum = 7
                            Else
                                ByteNum = Count \ 8 + IIf(Count Mod 8 <> 0, 1, 0) + 5
                            End If
                        End If
                        w = ByteNum - 5
                        StartBits = 3
                    Else
                        If FunNum = 3 Or FunNum = 4 Then
                            ByteNum = Count * 2 + 5
                            w = ByteNum - 5
                            StartBits = 3
                        ElseIf FunNum = 5 Then
                            ByteNum = 8
                            w = ByteNum - 6
                            StartBits = 4
                        ElseIf FunNum = 6 Then
                            ByteNum = 8
                            w = ByteNum - 6
                            StartBits = 4
                        End If
                    End If
                Else

                    ' A caller-supplied ByteNum keeps the three-byte header, except for function
                    ' 12, whose data starts at byte 2 and so is one byte longer.
                    If FunNum = 12 Then
                        w = ByteNum - 4
                        StartBits = 2
                    Else
                        w = ByteNum - 5
                        StartBits = 3
                    End If
                End If
                ' The request is always eight bytes: address, function, start address high and low
                ' (offset by handle for later chunks), Count high and low, then the CRC low byte
                ' before the high byte. CRCH and CRCL must be reset to &HFF first, or the previous
                ' frame's remainder would carry into this CRC.
                ReDim a(7)
                a(0) = Addr
                a(1) = FunNum
                a(2) = (StartAddr + handle) >> 8
                a(3) = (StartAddr + handle) And &HFF
                a(4) = Count >> 8
                a(5) = Count And &HFF
                CRCH = &HFF
                CRCL = &HFF
                Calc_CRC(a(0))
                Calc_CRC(a(1))
                Calc_CRC(a(2))
                Calc_CRC(a(3))
                Calc_CRC(a(4))
                Calc_CRC(a(5))
                a(6) = CRCL
                a(7) = CRCH

                ' A USB write is retried while WriteReport returns 0. It gets three tries 100 ms
                ' apart if the last exchange or the port had failed, otherwise eight tries 50 ms
                ' apart, and after the last try the call fails.
                If USB_Com Then
                    If ComData_Err Or Com_Err Then
                        If USB_HID.WriteReport(a) = 0 Then
                            Thread.Sleep(100)
                            If USB_HID.WriteReport(a) = 0 Then
                                Thread.Sleep(100)
                                If USB_HID.WriteReport(a) = 0 Then
                                    GoTo Err
                                End If
                            End If
                        End If
                    Else
                        If USB_HID.WriteReport(a) = 0 Then
                            Thread.Sleep(50)
                            If USB_HID.WriteReport(a) = 0 Then
                                Thread.Sleep(50)
                                If USB_HID.WriteReport(a) = 0 Then
                                    Thread.Sleep(50)
                                    If USB_HID.WriteReport(a) = 0 Then
                                        Thread.Sleep(50)
                                        If USB_HID.WriteReport(a) = 0 Then
                                            Thread.Sleep(50)
                                            If USB_HID.WriteReport(a) = 0 Then
                                                Thread.Sleep(50)
                                                If USB_HID.WriteReport(a) = 0 Then
                                                    Thread.Sleep(50)
                                                    If USB_HID.WriteReport(a) = 0 Then
                                                        GoTo Err
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else

                    ' Discarding both buffers before writing keeps leftover bytes from an earlier
                    ' reply from being counted, since the wait below compares BytesToRead with an
                    ' exact length.
                    COM.WriteTimeout = 1000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(a, 0, 8)
                End If
                ' A function with no known reply length returns right after sending, with the
                ' result still False.
                If ByteNum = 0 Then
                    Return ReadWriteData
                End If
                ReDim a(ByteNum - 1)

                ' The timeout is 200000000 \ 10 = 20,000,000 ticks of 100 ns, which is 2 seconds
                ' from this point. Application.DoEvents keeps the window responsive while waiting.
                Dim yzTime As Long = Now.Ticks

                If USB_Com = True Then
                    Do
                        If USB_HID.ReadReport(a) Then
                            Exit Do
                        End If
                        Threading.Thread.Sleep(20)
                        If Now.Ticks - yzTime > 200000000 \ 10 Then
                            Exit Do
                        End If
                        Application.DoEvents()
                    Loop
                Else
                    ' The serial wait ends only when exactly ByteNum bytes are buffered. A shorter
                    ' or longer reply runs into the timeout and goes back to NextNum, which sends
                    ' the request again.
                    Do Until COM.BytesToRead = ByteNum
                        Application.DoEvents()
                        If Now.Ticks - yzTime > (200000000 \ 10) Then Exit Do
                    Loop
                    If COM.BytesToRead = ByteNum Then
                        COM.Read(a, 0, ByteNum)
                    Else
                        CntReset -= 1
                        If CntReset > 0 Then
                            GoTo NextNum
                        Else
                            GoTo Err
                        End If
                    End If
                End If
                CRCH = &HFF
                CRCL = &HFF
                ' The CRC is recomputed over all but the last two bytes and compared with them,
                ' low byte first, matching the order used when sending.
                For P = 0 To ByteNum - 3
                    Calc_CRC(a(P))
                Next
                ' w counts the data bytes. InData grows with Preserve to hold w / 2 words after
                ' handle, so successive chunks accumulate in one array. Each byte pair is joined
                ' big-endian: bytes &H01 and &H02 become &H0102. A single data byte (w = 1) is
                ' stored alone in InData(0).
                If w > 1 Then

                    ReDim Preserve InData(w / 2 - 1 + handle)
                    If a(ByteNum - 2) = CRCL And a(ByteNum - 1) = CRCH Then
                        For P = 0 To w - 1 Step 2
                            InData(P / 2 + handle) = a(P + StartBits)
                            InData(P / 2 + handle) = (InData(P / 2 + handle) << 8) + a(P + StartBits + 1)
                        Next
                        ReadWriteData = True
                    End If
                ElseIf w = 1 Then

                    ReDim Preserve InData(0)
                    If a(ByteNum - 2) = CRCL And a(ByteNum - 1) = CRCH Then
                        InData(0) = a(StartBits)
                        ReadWriteData = True
                    End If
                End If
                If ReadWriteData = False Then
                    CntReset -= 1
                    If CntReset > 0 Then
                        GoTo NextNum
                    Else
                        GoTo Err
                    End If
                Else
                    Exit Do
                End If
            Loop
            ' After a good chunk, a long read moves on: handle advances by the chunk size,
            ' DataLeng shrinks, and ByteNum is cleared so the next reply length is recomputed.
            ' Reading 250 words over serial takes chunks of 120, 120 and 10 at offsets 0, 120 and
            ' 240, filling InData(0) to InData(249).
            If DataLeng > WriteAllData And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                handle = handle + WriteAllData
                DataLeng = DataLeng - WriteAllData
                ByteNum = 0
            Else
                Exit Do
            End If
        Loop

' Failures and the normal end both arrive here. ComData_Err records the outcome, and the next USB
' exchange uses it to choose the slower retry pattern.
Err:
        If ReadWriteData = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function
    ''' <summary>
    ''' Fetches one event record by number. Bytes 2 to 5 of the request carry the 32-bit record
    ''' number instead of an address and a count. For function 17 the reply length is
    ''' DataLength_Byte + 5, so ReadSDCard_Data must read the header first. Otherwise it works like
    ''' ReadWriteData (same CRC, timeout and unpacking into InData), but with five attempts and a
    ''' USB chunk of 93.
    ''' </summary>
    Public Function ReadEventLog(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As Integer, Optional ByVal ByteNum As String = "0", Optional ByVal startProgressBar As Integer = -1, Optional ByVal endProgressBar As Integer = -1) As Boolean
        Dim w As UInt16 = 0
        Dim a() As Byte
        Dim WriteAllData As UInt16
        Dim Count As UInt16
        Dim P As UInt16
        Dim handle As UInt16 = 0
        Dim CntReset As Short
        Dim StartBits As Byte

        Thread.Sleep(110)

        ReadEventLog = False
        CntReset = 5
        StartBits = 3

        On Error GoTo Err
        Com_Hold = True
        Do
            If USB_Com Then
                WriteAllData = 93
                If YzCode = 255 Then YzCode = 0
                YzCode += 1
                Addr = YzCode
            Else
                WriteAllData = 120
            End If
            If DataLeng > WriteAllData And FunNum = 3 Or FunNum = 16 Then
                Count = WriteAllData
            Else
                Count = DataLeng
            End If

            Do
NextNum:
                ReadEventLog = False
                If Com_Err Then
                    GoTo Err
                End If
                If ByteNum = 0 Then

                    If FunNum = 17 Then
                        ByteNum = DataLength_Byte + 5
                        w = ByteNum - 5
                        StartBits = 3
                    End If

                Else
                    If FunNum = 12 Then
                        w = ByteNum - 4
                        StartBits = 2
                    Else
                        w = ByteNum - 5
                        StartBits = 3
                    End If
                End If
                ReDim a(7)
                a(0) = Addr
                a(1) = FunNum
                ' The record number goes out most significant byte first, so record 300 (&H12C) is
                ' sent as 00 00 01 2C.
                a(2) = (StartAddr + handle) >> 24 And &HFF
                a(3) = (StartAddr + handle) >> 16 And &HFF
                a(4) = (StartAddr + handle) >> 8 And &HFF
                a(5) = (StartAddr + handle) And &HFF
                CRCH = &HFF
                CRCL = &HFF
                Calc_CRC(a(0))
                Calc_CRC(a(1))
                Calc_CRC(a(2))
                Calc_CRC(a(3))
                Calc_CRC(a(4))
                Calc_CRC(a(5))
                a(6) = CRCL
                a(7) = CRCH


                If USB_Com Then
                    ' USB writes get three tries 100 ms apart here, whatever the outcome of
                    ' earlier exchanges.
                    If USB_HID.WriteReport(a) = 0 Then
                        Thread.Sleep(100)
                        If USB_HID.WriteReport(a) = 0 Then
                            Thread.Sleep(100)
                            If USB_HID.WriteReport(a) = 0 Then
                                GoTo Err
                            End If

                        End If
                    End If
                Else
                    COM.WriteTimeout = 1000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(a, 0, 8)
                End If
                If ByteNum = 0 Then
                    Return ReadEventLog
                End If
                ReDim a(ByteNum - 1)

                Dim yzTime As Long = Now.Ticks

                If USB_Com Then
                    Do
                        If USB_HID.ReadReport(a) Then
                            Exit Do
                        End If
                        Threading.Thread.Sleep(20)
                        If Now.Ticks - yzTime > 200000000 \ 10 Then
                            Exit Do
                        End If
                        Application.DoEvents()

                    Loop
                Else
                    Do Until COM.BytesToRead = ByteNum
                        Application.DoEvents()
                        If Now.Ticks - yzTime > (200000000 \ 10) Then Exit Do
                    Loop
                    If COM.BytesToRead = ByteNum Then
                        COM.Read(a, 0, ByteNum)
                    Else
                        CntReset -= 1
                        If CntReset > 0 Then
                            GoTo NextNum
                        Else
                            GoTo Err
                        End If
                    End If
                End If


                CRCH = &HFF
                CRCL = &HFF
                For P = 0 To ByteNum - 3
                    Calc_CRC(a(P))
                Next
                If w > 1 Then

                    ReDim Preserve InData(w / 2 - 1 + handle)
                    If a(ByteNum - 2) = CRCL And a(ByteNum - 1) = CRCH Then
                        For P = 0 To w - 1 Step 2
                            InData(P / 2 + handle) = a(P + StartBits)
                            InData(P / 2 + handle) = (InData(P / 2 + handle) << 8) + a(P + StartBits + 1)
                        Next
                        ReadEventLog = True
                    End If
                ElseIf w = 1 Then
                    ReDim Preserve InData(0)
                    If a(ByteNum - 2) = CRCL And a(ByteNum - 1) = CRCH Then
                        InData(0) = a(StartBits)
                        ReadEventLog = True
                    End If
                End If

                If ReadEventLog = False Then
                    CntReset -= 1
                    If CntReset > 0 Then
                        GoTo NextNum
                    Else
                        GoTo Err
                    End If
                Else
                    Exit Do
                End If
            Loop

            If DataLeng > WriteAllData And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                handle = handle + WriteAllData
                DataLeng = DataLeng - WriteAllData
                ByteNum = 0
            Else
                Exit Do
            End If
        Loop

Err:
        If ReadEventLog = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function

    ''' <summary>
    ''' Adds one byte to the Modbus CRC-16 held in CRCH:CRCL. The byte is XORed into the low half;
    ''' then, eight times, the 16-bit value is shifted right and XORed with &amp;HA001 whenever the
    ''' bit shifted out was 1. Callers start from &amp;HFFFF and send CRCL before CRCH.
    ''' </summary>
    Public Sub Calc_CRC(ByVal Va As Byte)
        Dim i As Integer
        CRCL = CRCL Xor Va

        For i = 0 To 7
            If (CRCL And &H1) = &H1 Then
                ShiftR(CRCH, CRCL)
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Shifts the 16-bit value VH:VL right by one, moving bit 0 of VH into bit 7 of VL; VH =
    ''' &amp;H01 and VL = &amp;H00 become &amp;H00 and &amp;H80. VL must shift before VH loses its
    ''' low bit.
    ''' </summary>
    Public Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)

        VL = VL \ 2
        If (VH And &H1) = &H1 Then VL = VL Or &H80
        VH = VH \ 2
    End Sub

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause below can attach to its Elapsed event.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Timers.Timer

    ''' <summary>
    ''' Works as a one-shot: the first Elapsed sets Tmr_Rxd_Flag and disables the timer.
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless a SynchronizingObject is
    ''' set, so the flag can change while other code is running.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(sender As Object, e As System.EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub

    '无符号整数转有符号整数
    Public Function Cint32(ByVal Data As UInt32) As Int32

        ' Values at or above 2^31 wrap into the negative range: &HFFFFFFFE gives -2, while
        ' &H7FFFFFFF stays 2147483647.
        If Data >= 2 ^ 31 Then
            Cint32 = Data - 2 ^ 32
        Else
            Cint32 = Data
        End If
    End Function
    Public Function Cint64(ByVal Data1 As UInt16, ByVal Data2 As UInt16, ByVal Data3 As UInt16, ByVal Data4 As UInt16) As Int64
        Try
            ' A first word of &H8000 or more takes the negative branch, and an exception in the
            ' arithmetic yields 65535.
            If Data1 >= &H8000 Then
                Dim t1 As Int32 = &HFFFF - Data1
                Dim t2 As Int32 = &HFFFF - Data2
                Dim t3 As Int32 = &HFFFF - Data3
                Dim t4 As Int32 = &HFFFF - Data4
                Cint64 = -(t1 * 2 ^ 64 + t2 * 2 ^ 32 + t3 * 2 ^ 16 + t4 + 1)
            Else
                Cint64 = Data1 * 2 ^ 64 + Data2 * 2 ^ 32 + Data3 * 2 ^ 16 + Data4
            End If
        Catch ex As Exception
            Cint64 = &HFFFF
        End Try
    End Function
    ''' <summary>
    ''' Negative values map into the upper half: -1 gives &amp;HFFFFFFFF (4294967295). Non-negative
    ''' values pass through unchanged.
    ''' </summary>
    Public Function CUint32(ByVal Data As Integer) As UInt32

        If Data < 0 Then
            CUint32 = &H100000000 + Data
        Else
            CUint32 = Data
        End If
    End Function
    '无符号整数转有符号整数
    Public Function Cint16(ByVal Data As UInt16) As Int16

        ' &HFFFF gives -1 and &H8000 gives -32768; values below &H8000 keep their value.
        If Data >= &H8000 Then
            Cint16 = Data - &H10000
        Else
            Cint16 = Data
        End If
    End Function
    '有符号整数转无符号整数
    Public Function Cuint16(ByVal Data As Short) As UInt16

        ' -1 gives 65535 and -32768 gives 32768; non-negative values pass through unchanged.
        If Data < 0 Then
            Cuint16 = &H10000 + Data
        Else
            Cuint16 = Data
        End If
    End Function
    '设置数据中某位
    Public Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16
        ' Only the low four bits of b pick the bit, so positions wrap every 16. BitSet(True,
        ' &H0001, 17) sets bit 1 and returns &H0003, and BitSet(False, &H0003, 0) returns &H0002.
        BitSet = IIf(Checked, a Or (1 << (b And 15)), a And Not (1 << (b And 15)))
    End Function

    '计算电流值
    Public Function Calc_Current(ByVal Data As UInt16) As String
        ' Bit 15 selects the scale. Below &H8000 the value is hundredths (1234 gives "12.34");
        ' otherwise the lower 15 bits are tenths (&H8000 + 1234 gives "123.4").
        If Data < &H8000 Then
            Calc_Current = Format((Data / 100), "0.00")
        Else
            Calc_Current = Format((Data And &H7FFF) / 10, "0.0")
        End If
    End Function

    '查询某位状态
    Public Function BitState(ByVal Data As UInt16, ByVal D As UInt16) As Boolean
        ' The bit number is taken modulo 16, so D = 18 tests bit 2, and &H0004 with D = 2 gives
        ' True.
        BitState = IIf((Data >> (D Mod 16)) And &H1, True, False)
    End Function
    ''' <summary>
    ''' A set bit shows the lit LED image and makes the box visible. For a clear bit, IsShow True
    ''' swaps in the green unlit image without touching visibility, and IsShow False hides the box.
    ''' </summary>
    Public Sub SetLed(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        If BitState(N, N1) Then
            Pic.Visible = True
            Pic.Image = My.Resources.LED亮
        Else
            If IsShow Then
                Pic.Image = My.Resources.Green_Ulight
            Else
                Pic.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the closed-switch image for a set bit and the open one otherwise; the box's visibility
    ''' is never changed.
    ''' </summary>
    Public Sub SetInput(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox)
        If BitState(N, N1) Then
            Pic.Image = My.Resources.开关_合
        Else
            Pic.Image = My.Resources.开关_断
        End If
    End Sub

    '计算压力温度值
    Public Function Calc_Point(ByVal Data As UInt16) As String
        ' The value is hundredths, and precision drops as it grows: 999 gives "9.99", 1500 gives
        ' "15.0", and 12345 gives "123" by integer division.
        If Data <= 999 Then
            Calc_Point = Format((Data / 100), "0.00")
        ElseIf Data <= 9999 Then
            Calc_Point = Format((Data / 100), "0.0")
        ElseIf Data <= 99999 Then
            Calc_Point = (Data \ 100)
        Else
            Calc_Point = "--"
        End If
    End Function

    '设置下拉框宽度
    Public Sub SetCombobox_DroplistWidth(Com As ComboBox)
        Dim g As Graphics
        Dim font As Font
        Dim HorizontalWidth As Short
        Dim VerticalScrollBarWidth As Integer
        Dim MaxWidth As Short
        Dim meString As String
        ' The drop-down only ever widens. It starts from the current DropDownWidth and grows to
        ' fit the widest trimmed item text. When there are more items than MaxDropDownItems, the
        ' scrollbar width is added so the bar does not cover text.
        MaxWidth = CShort(Com.DropDownWidth)
        HorizontalWidth = 0
        font = Com.Font
        g = Com.CreateGraphics
        VerticalScrollBarWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, _
        SystemInformation.VerticalScrollBarWidth, 0)

        Try
            ' Items are iterated as String, so a non-string item throws. The Catch still applies
            ' the widest width measured up to that point.
            For Each meString In Com.Items
                If Not (meString Is Nothing) Then
                    HorizontalWidth = g.MeasureString(meString.ToString().Trim, font).Width + VerticalScrollBarWidth
                    If MaxWidth < HorizontalWidth Then
                        MaxWidth = HorizontalWidth
                    End If

                End If

            Next
            Com.DropDownWidth = CInt(MaxWidth)
        Catch
            Com.DropDownWidth = CInt(MaxWidth)
        End Try

    End Sub

    Public Function DisplayTime_min(ByVal mins As Integer) As String
        Dim Day As Integer
        Dim Hour As Integer
        Dim min As Integer
        ' Splits minutes into days, hours and minutes, omitting zero parts and following each with
        ' a space: 1500 gives "1d 1h " and 61 gives "1h 1min ". Only an input of exactly 0 returns
        ' "0min".
        If mins = 0 Then
            Return "0min"
        End If

        min = mins Mod 60
        Hour = (mins \ 60) Mod 24
        Day = (mins \ (60 * 24))
        DisplayTime_min = ""
        If Day > 0 Then
            DisplayTime_min = Day & "d "
        End If
        If Hour > 0 Then
            DisplayTime_min = DisplayTime_min & Hour & "h "
        End If
        If min > 0 Then
            DisplayTime_min = DisplayTime_min & min & "min "
        End If
    End Function
    Public Function DisplayTime_sec(ByVal secs As Integer) As String
        Dim Day As Integer
        Dim Hour As Integer
        Dim min As Integer
        Dim sec As Integer
        If secs = 0 Then
            Return "0s"
        End If

        ' Same scheme in seconds: 3661 gives "1h 1min 1s " and 90000 gives "1d 1h ".
        sec = secs Mod 60
        min = ((secs \ 60) Mod 60)
        Hour = ((secs \ (3600)) Mod 24)
        Day = (secs \ (3600 * 24))

        DisplayTime_sec = ""
        If Day > 0 Then
            DisplayTime_sec = Day & "d "
        End If
        If Hour > 0 Then
            DisplayTime_sec = DisplayTime_sec & Hour & "h "
        End If
        If min > 0 Then
            DisplayTime_sec = DisplayTime_sec & min & "min "
        End If
        If sec > 0 Then
            DisplayTime_sec = DisplayTime_sec & sec & "s "
        End If
    End Function
    Public Function GetDisplayStr(Str_C() As String, Str_E() As String, Index As Integer)
        ' Bounds are checked against the Chinese array only, so Str_E is expected to be at least
        ' as long; an index past the end gives "******".
        If Index > (Str_C.Length) - 1 Then
            Return "******"
        End If
        If LanguageSoft = Language.简体中文 Then
            Return Str_C(Index)
        Else
            Return Str_E(Index)
        End If
    End Function


    ''' <summary>
    ''' Each word holds two characters, low byte first. Count is in characters, so Count / 2 words
    ''' are read starting at StartIndex. Bytes of 0 or of 127 and above are skipped, so &amp;H4241
    ''' followed by &amp;H0043 gives "ABC".
    ''' </summary>
    Public Function AsciiToChar(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer) As String
        Dim Index As Integer
        Dim Value1, Value2 As Byte
        AsciiToChar = ""
        For Index = 0 To (Count / 2 - 1)
            Value1 = ConfigList(StartIndex + Index).IndataValue And &HFF
            Value2 = ConfigList(StartIndex + Index).IndataValue >> 8
            If (Value1 > 0) And (Value1 < 127) Then
                AsciiToChar = AsciiToChar & Chr(Value1)
            End If
            If (Value2 > 0) And (Value2 < 127) Then
                AsciiToChar = AsciiToChar & Chr(Value2)
            End If
        Next
        Return Trim(AsciiToChar)
    End Function

    Public Sub CharToAscii(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer, Str As String, Optional InitValue As UInt16 = 0)
        ' Inverse of AsciiToChar. The text is trimmed and cut to Count characters, and characters
        ' outside 0 to 127 become spaces. Unused bytes take InitValue, which must fit in a byte,
        ' and pairs are packed low byte first. For example, "AB" with Count 4 and InitValue 0
        ' writes &H4241 then &H0000.
        Str = Trim(Str)
        If Str.Length > Count Then
            Str = Left(Str, Count)
        End If
        Dim ch As Char
        Dim AsciiCode(Count - 1) As Byte
        Dim Index As Integer

        For Index = 0 To Str.Length - 1
            ch = CType(Mid(Str, Index + 1, 1), Char)
            If (Asc(ch) < 0) Or (Asc(ch) > 127) Then
                ch = " "
            End If
            AsciiCode(Index) = CByte(Asc(ch))
        Next

        If Str.Length < Count Then
            For Index = Str.Length To Count - 1
                AsciiCode(Index) = CByte(InitValue)
            Next
        End If

        For Index = 0 To (Count / 2 - 1)
            ConfigList(StartIndex + Index).IndataValue = (CUShort(AsciiCode(Index * 2 + 1)) << 8) + AsciiCode(Index * 2)
        Next
    End Sub

    Public Sub CharToAscii(ConfigList() As UInt16, Count As Integer, StartIndex As Integer, Str As String, Optional InitValue As UInt16 = 0)
        ' Uses the same trimming, padding and low-byte-first packing as the list overload above,
        ' but writes into a plain UInt16 array.
        Str = Trim(Str)
        If Str.Length > Count Then
            Str = Left(Str, Count)
        End If
        Dim ch As Char
        Dim AsciiCode(Count - 1) As Byte
        Dim Index As Integer

        For Index = 0 To Str.Length - 1
            ch = CType(Mid(Str, Index + 1, 1), Char)
            If (Asc(ch) < 0) Or (Asc(ch) > 127) Then
                ch = " "
            End If
            AsciiCode(Index) = CByte(Asc(ch))
        Next

        If Str.Length < Count Then
            For Index = Str.Length To Count - 1
                AsciiCode(Index) = CByte(InitValue)
            Next
        End If

        For Index = 0 To (Count / 2 - 1)
            ConfigList(Index + 16) = (CUShort(AsciiCode(Index * 2 + 1)) << 8) + AsciiCode(Index * 2)
        Next
    End Sub

    ''' <summary>
    ''' True when every character's Asc code lies between 0 and 127; an empty string returns True.
    ''' </summary>
    Public Function IsAllAscii(Str As String) As Boolean
        Dim i As Integer
        For i = 1 To Len(Str)
            If (Asc(Mid(Str, i, 1)) < 0) Or (Asc(Mid(Str, i, 1)) > 127) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Stores one UTF-16 code unit per item starting at StartIndex, after trimming and cutting the
    ''' text to Count characters. Items left over up to Count are set to zero.
    ''' </summary>
    Public Sub CharToUnicode(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer, Str As String)
        Str = Trim(Str)
        If Str.Length > Count Then
            Str = Left(Str, Count)
        End If
        Dim ch As Char
        Dim Index As Integer
        For Index = 0 To Str.Length - 1
            ch = CType(Mid(Str, Index + 1, 1), Char)
            ConfigList(StartIndex + Index).IndataValue = AscW(ch)
        Next
        If Str.Length < Count Then
            For Index = Str.Length To Count - 1
                ConfigList(StartIndex + Index).IndataValue = 0
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reverses CharToUnicode by turning each of the Count words into a character with ChrW. Zero
    ''' words become NUL characters, which Trim leaves in the result.
    ''' </summary>
    Public Function UnicodeToChar(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer) As String
        Dim Index As Integer
        UnicodeToChar = ""
        For Index = 0 To Count - 1
            UnicodeToChar = UnicodeToChar & ChrW(ConfigList(StartIndex + Index).IndataValue)
        Next
        Return Trim(UnicodeToChar)
    End Function

    ''' <summary>
    ''' Unpacks Count words into 2 × Count bytes, low byte first, and decodes them as UTF-8.
    ''' Trailing zero bytes likewise decode to NUL characters.
    ''' </summary>
    Public Function UTF8ToChar(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer) As String
        Dim Index As Integer
        Dim B_Byte(Count * 2 - 1) As Byte
        Dim iBase As Integer
        UTF8ToChar = ""
        For Index = 0 To Count - 1
            B_Byte(iBase) = ConfigList(StartIndex + Index).IndataValue And &HFF
            iBase += 1
            B_Byte(iBase) = ConfigList(StartIndex + Index).IndataValue >> 8
            iBase += 1
        Next
        UTF8ToChar = System.Text.Encoding.UTF8.GetString(B_Byte)
        Return Trim(UTF8ToChar)

    End Function

    ''' <summary>
    ''' The text is cut to Count characters, not bytes, then encoded as UTF-8, and the byte array is
    ''' resized to exactly 2 × Count: shorter output is zero-padded and longer output is cut. With
    ''' Count 2, "中" encodes to E4 B8 AD and is stored as &amp;HB8E4 and &amp;H00AD.
    ''' </summary>
    Public Sub CharToUTF8(ConfigList As List(Of Config), Count As Integer, StartIndex As Integer, Str As String)
        Str = Trim(Str)
        If Str.Length > Count Then
            Str = Left(Str, Count)
        End If
        Dim b() As Byte
        b = System.Text.Encoding.UTF8.GetBytes(Str)
        ReDim Preserve b(Count * 2 - 1)

        Dim Index As Integer
        For Index = 0 To Count - 1
            ConfigList(StartIndex + Index).IndataValue = b(Index * 2) + b(Index * 2 + 1) * 256
        Next
    End Sub

    ''' <summary>
    ''' Same UTF-8 encoding, resizing and packing as the list overload, writing into a plain UInt16
    ''' array from index 0.
    ''' </summary>
    Public Sub CharToUTF8(ConfigList() As UInt16, Count As Integer, StartIndex As Integer, Str As String)
        Str = Trim(Str)
        If Str.Length > Count Then
            Str = Left(Str, Count)
        End If
        Dim b() As Byte
        b = System.Text.Encoding.UTF8.GetBytes(Str)
        ReDim Preserve b(Count * 2 - 1)

        Dim Index As Integer
        For Index = 0 To Count - 1
            ConfigList(Index) = b(Index * 2) + b(Index * 2 + 1) * 256
        Next
    End Sub


    ''' <summary>
    ''' Keeps the menu and toolbar drop-downs marking the active controller. Every entry in both is
    ''' unchecked and the upgrade items are hidden, then the matching pair is checked. The upgrade
    ''' items are shown again only for ContrNames(0), (15) and (16), and an unknown name checks the
    ''' same pair as ContrNames(3).
    ''' </summary>
    Public Sub SetMenuSelect(StrName As String)
        For Each TempItem As ToolStripItem In FrmMain.NewToolStripMenuItem.DropDownItems
            ' The TypeOf test skips separators and other entries that are not menu items and have
            ' no Checked property.
            If TypeOf TempItem Is ToolStripMenuItem Then
                CType(TempItem, ToolStripMenuItem).Checked = False
            End If
        Next
        For Each TempItem As ToolStripItem In FrmMain.NewToolStripButton.DropDownItems
            If TypeOf TempItem Is ToolStripMenuItem Then
                CType(TempItem, ToolStripMenuItem).Checked = False
            End If
        Next
        SetUpgradeVisible(False)
        Select Case StrName
            Case ContrNames(1)

                FrmMain.SG368ToolStripMenuItem.Checked = True
                FrmMain.SG368ToolStripMenuItem1.Checked = True
            Case ContrNames(2)

                FrmMain.CMM366ETToolStripMenuItem.Checked = True
                FrmMain.CMM366ETToolStripMenuItem1.Checked = True
            Case ContrNames(3)

                FrmMain.CMM3663GToolStripMenuItem.Checked = True
                FrmMain.CMM3663GToolStripMenuItem1.Checked = True
            Case ContrNames(4)

                FrmMain.CMM366WiFiToolStripMenuItem.Checked = True
                FrmMain.CMM366WiFiToolStripMenuItem1.Checked = True
            Case ContrNames(5)

                FrmMain.CMM3652GToolStripMenuItem.Checked = True
                FrmMain.CMM3652GToolStripMenuItem1.Checked = True
            Case ContrNames(14)
                FrmMain.CMM365_4GTSM1.Checked = True
                FrmMain.CMM365_4GTSM2.Checked = True

            Case ContrNames(6)

                FrmMain.CMM3664GToolStripMenuItem.Checked = True
                FrmMain.CMM3664GToolStripMenuItem1.Checked = True
            Case ContrNames(7)
                SetUpgradeVisible(False)

                FrmMain.CMM366AETToolStripMenuItem.Checked = True
                FrmMain.CMM366AETToolStripMenuItem1.Checked = True
            Case ContrNames(8)
                SetUpgradeVisible(False)

                FrmMain.CMM366A3GToolStripMenuItem.Checked = True
                FrmMain.CMM366A3GToolStripMenuItem1.Checked = True
            Case ContrNames(9)
                SetUpgradeVisible(False)

                FrmMain.CMM366AWiFiToolStripMenuItem.Checked = True
                FrmMain.CMM366AWiFiToolStripMenuItem1.Checked = True
            Case ContrNames(10)
                SetUpgradeVisible(False)

                FrmMain.CMM366A4GToolStripMenuItem.Checked = True
                FrmMain.CMM366A4GToolStripMenuItem1.Checked = True
            Case ContrNames(12)
                SetUpgradeVisible(False)

                FrmMain.CMM3664GWPToolStripMenuItem.Checked = True
                FrmMain.CMM3664GWPToolStripMenuItem1.Checked = True
            Case ContrNames(0)
                SetUpgradeVisible(True)

                FrmMain.CMM366B4GToolStripMenuItem.Checked = True
                FrmMain.CMM366B4GToolStripMenuItem1.Checked = True
            Case ContrNames(11)
                SetUpgradeVisible(False)
                FrmMain.CMM365A2GToolStripMenuItem1.Checked = True
                FrmMain.CMM365A2GToolStripMenuItem2.Checked = True
            Case ContrNames(13)
                SetUpgradeVisible(False)
                FrmMain.CMM366B4GSCGCToolStripMenuItem.Checked = True
                FrmMain.CMM366B4GSCGCToolStripMenuItem1.Checked = True
            Case ContrNames(15)
                SetUpgradeVisible(True)
                FrmMain.CMM3664GSCGCRFToolStripMenuItem.Checked = True
                FrmMain.CMM3664GSCGCRFToolStripMenuItem1.Checked = True
            Case ContrNames(16)
                SetUpgradeVisible(True)
                FrmMain.CMM3764GToolStripMenuItem.Checked = True
                FrmMain.CMM3764GToolStripMenuItem1.Checked = True
            Case Else

                FrmMain.CMM3663GToolStripMenuItem.Checked = True
                FrmMain.CMM3663GToolStripMenuItem1.Checked = True

        End Select


    End Sub
    Public Sub SetUpgradeVisible(_Visible As Boolean)

        ' Shows or hides the upgrade menu item, the download toolbar button and the two separators
        ' together as one unit.
        If _Visible Then
            FrmMain.ToolStripSeparator11.Visible = True
            FrmMain.控制器升级ToolStripMenuItem.Visible = True
            FrmMain.TSBDownLoad.Visible = True
            FrmMain.ToolStripSeparator12.Visible = True
        Else
            FrmMain.ToolStripSeparator11.Visible = False
            FrmMain.控制器升级ToolStripMenuItem.Visible = False
            FrmMain.TSBDownLoad.Visible = False
            FrmMain.ToolStripSeparator12.Visible = False
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Maps numeric type codes to display names. InitConTypeKeyValues fills it and clears it first,
    ''' so running that routine again does not make Add throw on a duplicate key.
    ''' </summary>
    Public ConTypeKeyValues As Dictionary(Of UInt16, String) = New Dictionary(Of UInt16, String)
    '初始化类型
    Public Sub InitConTypeKeyValues()
        ConTypeKeyValues.Clear()
        ConTypeKeyValues.Add(6000, "HGM6110")
        ConTypeKeyValues.Add(6001, "HGM6120")
        ConTypeKeyValues.Add(6002, "HGM6110CAN")
        ConTypeKeyValues.Add(6003, "HGM6120CAN")
        ConTypeKeyValues.Add(7000, "HGM7X10")
        ConTypeKeyValues.Add(7001, "HGM7X20")
        ConTypeKeyValues.Add(400, "HGM410")
        ConTypeKeyValues.Add(401, "HGM420")
        ConTypeKeyValues.Add(9000, "HGM9120")
        ConTypeKeyValues.Add(9001, "HGM9210")
        ConTypeKeyValues.Add(9002, "HGM9220")
        ConTypeKeyValues.Add(9003, "HGM9310")
        ConTypeKeyValues.Add(9004, "HGM9320")
        ConTypeKeyValues.Add(9005, "HGM9410")
        ConTypeKeyValues.Add(9006, "HGM9420")
        ConTypeKeyValues.Add(9007, "HGM9510")
        ConTypeKeyValues.Add(9008, "HGM9520")
        ConTypeKeyValues.Add(9009, "HGM9530")
        ConTypeKeyValues.Add(9010, "HGM9540")
        ConTypeKeyValues.Add(9011, "HGM9560")
        ConTypeKeyValues.Add(9012, "HGM9580")
        ConTypeKeyValues.Add(9019, "HGM9510N")
        ConTypeKeyValues.Add(9013, "HGM9610")
        ConTypeKeyValues.Add(9014, "HGM9620")
        ConTypeKeyValues.Add(9015, "ZX9320")
        ConTypeKeyValues.Add(900, "HSC940")
        ConTypeKeyValues.Add(402, "TC1.0")
        ConTypeKeyValues.Add(9016, "TC2.0")
        ConTypeKeyValues.Add(9017, "TC3.0")
        ConTypeKeyValues.Add(9018, "HGM9420N")
        ConTypeKeyValues.Add(715, "APC715")
        ConTypeKeyValues.Add(700, "ALC708")
        ConTypeKeyValues.Add(1700, "HGM1790N")
        ConTypeKeyValues.Add(4000, "HGM4010N")
        ConTypeKeyValues.Add(4001, "HGM4020N")
        ConTypeKeyValues.Add(40700, "HAT700")
        ' The code-0 entry is the only text here that depends on the language, so it follows
        ' whatever language is in force when this runs.
        If Define.LanguageSoft = Define.Language.简体中文 Then
            ConTypeKeyValues.Add(0, "其他")
        Else
            ConTypeKeyValues.Add(0, "other")
        End If

        ConTypeKeyValues.Add(17000, "DSE7110MKII")
        ConTypeKeyValues.Add(17001, "DSE7120MKII")
        ConTypeKeyValues.Add(17002, "DSE7210")
        ConTypeKeyValues.Add(17003, "DSE7220")
        ConTypeKeyValues.Add(17004, "DSE7310")
        ConTypeKeyValues.Add(17005, "DSE7320")
        ConTypeKeyValues.Add(17006, "DSE7410")
        ConTypeKeyValues.Add(17007, "DSE7420")
        ConTypeKeyValues.Add(17008, "DSE7450")
        ConTypeKeyValues.Add(18000, "DSE8610")
        ConTypeKeyValues.Add(18001, "DSE8620")
        ConTypeKeyValues.Add(18002, "DSE8660")

        ConTypeKeyValues.Add(20000, "MRS10 Ⅱ")
        ConTypeKeyValues.Add(20001, "MRS16 Ⅱ")
        ConTypeKeyValues.Add(20002, "AMF25 Ⅱ")
        ConTypeKeyValues.Add(20003, "IGNT")
        ConTypeKeyValues.Add(20004, "MINT")
        ConTypeKeyValues.Add(20005, "SPTM")
        ConTypeKeyValues.Add(20006, "MC-NT")
        ConTypeKeyValues.Add(20007, "Gen4-200")

        ConTypeKeyValues.Add(30000, "GU620A")
        ConTypeKeyValues.Add(30001, "GU621A")
        ConTypeKeyValues.Add(30002, "GU630A")
        ConTypeKeyValues.Add(30003, "GU631A")
        ConTypeKeyValues.Add(30004, "GU620A-00")
        ConTypeKeyValues.Add(30005, "GU621A-00")
        ConTypeKeyValues.Add(30006, "GU630A-00")
        ConTypeKeyValues.Add(30007, "GU631A-00")
        ConTypeKeyValues.Add(30008, "GU320A")
        ConTypeKeyValues.Add(30009, "GU320B")


        ConTypeKeyValues.Add(40106, "TPC1061Ti")
    End Sub
    '设置设备型号
    Sub SetModuleType(strName As String, ByRef ContrConfig As Config)
        ' Sorts a type name into a numeric group from 0 to 5, stored in IndataValue; names not
        ' listed get 0. The ByRef parameter is named ContrConfig and hides the module-wide
        ' variable of that name, so only the item passed in is changed.
        Select Case strName
            Case "HGM6120", "HGM7X20", "HGM420", "HGM9120", "HGM9220", "HGM6120CAN", "HGM9320", "HGM9420", "HGM9620", "ZX9320", "TC1.0", "TC2.0", "HGM4020N", "DSE7120MKII", "DSE7220", "DSE7320", "DSE7420",
                 "AMF25 Ⅱ", "GU621A", "GU631A", "GU621A-00", "GU631A-00", "ZX9320"
                ContrConfig.IndataValue = 0
            Case "HGM6110", "HGM7X10", "HGM410", "HGM9210", "HGM9310", "HGM6110CAN", "HGM9410", "HGM9610", "HSC940", "ALC708", "HGM4010N", "HGM1790N", "DSE7110MKII", "DSE7210", "DSE7310", "DSE7410", "DSE7450",
                "MRS10 Ⅱ", "MRS16 Ⅱ", "GU620A", "GU630A", "GU620A-00", "GU630A-00", "GU320A", "GU320B"
                ContrConfig.IndataValue = 1
            Case "HGM9510", "HGM9530", "TC3.0", "DSE8610", "IGNT", "MINT"
                ContrConfig.IndataValue = 2
            Case "HGM9520", "HGM9540", "DSE8620", "SPTM"
                ContrConfig.IndataValue = 3
            Case "HGM9560", "MC-NT"
                ContrConfig.IndataValue = 4
            Case "HGM9580"
                ContrConfig.IndataValue = 5
            Case Else
                ContrConfig.IndataValue = 0
        End Select
    End Sub
    Public Function GetLanString(Index As UInt16, Str_C() As String, Str_E() As String) As String
        ' Any indexing failure, such as an index past the end of the chosen table, returns
        ' "******" instead of throwing.
        Try
            If LanguageSoft = Language.简体中文 Then
                Return Str_C(Index)
            Else
                Return Str_E(Index)
            End If
        Catch ex As Exception
            Return "******"
        End Try
    End Function
    Public Function GetMonitorValue(monitorValue As UInt16, Optional Point As Integer = -1, Optional OnlyValue As Boolean = False) As String
        ' Unless OnlyValue is True, 32767 shows "++++" and 32766 shows "####". Other values are
        ' read as signed 16-bit and scaled by Point: 65526 gives "-1.0" with Point 1 and "-10"
        ' with the default Point.
        If monitorValue = 32767 And OnlyValue = False Then
            Return "++++"
        End If
        If monitorValue = 32766 And OnlyValue = False Then
            Return "####"
        End If

        If Point = 1 Then
            Return Format(Cint16(monitorValue) / 10, "0.0")
        ElseIf Point = 2 Then
            Return Format(Cint16(monitorValue) / 100, "0.00")
        ElseIf Point = 3 Then
            Return Format(Cint16(monitorValue) / 1000, "0.000")
        Else
            Return Cint16(monitorValue)
        End If
    End Function

    Public Function GetMonitorValueU(monitorValue As UInt16, Optional Point As Integer = -1, Optional OnlyValue As Boolean = False) As String
        ' Same markers and scaling as GetMonitorValue but unsigned: 65526 with Point 1 gives
        ' "6552.6".
        If monitorValue = 32767 And OnlyValue = False Then
            Return "++++"
        End If
        If monitorValue = 32766 And OnlyValue = False Then
            Return "####"
        End If

        If Point = 1 Then
            Return Format(monitorValue / 10, "0.0")
        ElseIf Point = 2 Then
            Return Format(monitorValue / 100, "0.00")
        ElseIf Point = 3 Then
            Return Format(monitorValue / 1000, "0.000")
        Else
            Return monitorValue
        End If
    End Function
End Module
