''' <summary>
''' Describes the generator controller's SD card record layout and decodes and clears the
''' controller's event log. The structure, index enum, offset enum and label tables hold field
''' names, header text in Chinese and English, and alarm labels in simplified Chinese, traditional
''' Chinese and English. ReadEventlogF reads a two-word header at EventAddr holding a record count
''' and a frame count. It then reads 19 words per record from register 10002, decodes each block
''' into the shared EventRecord array, reorders the array and raises ReadOverEvent. ClearEvent
''' writes zero to both header words and raises Clear_Event; both routines depend on ReadWriteData
''' filling the shared InData buffer.
''' </summary>
Module Mod_Event
    ''' <summary>
    ''' Register number of the SD card record area, declared as UInt32 like EventAddr, which
    ''' ReadEventlogF passes straight to ReadWriteData as a start register.
    ''' </summary>
    Public Const SDCardAddr As UInt32 = 4000
    Public Structure _SDCardRecord
        '0=序号 1=日期 2=时间 3=下发动作 4=动作响应 5=历史记录标志位 6=维护倒计时小时 7=控制器状态 8=油机运行累计运行时间 9=油机运行累计开机次数 10=A相有功功率 11=B相有功功率 12=C相有功功率 13=油压 14=液位 15=转速 16=电池电压 17=电池电压 18=功率 19=功率因数
        '[2,0]-[2,14]报警信息(位数据的解析) 0-14
        '[2,15]--[2,17]发电UAB 15 -17
        '[2,18]--[2,20]发电UBC 18-20
        '[2,21]--[2,23]发电UCA 21-23
        '[2,24]--[2,26]发电频率 24-26
        '[2,27]-[2,29]A相电流 27-29
        '[2,30]-[2,32]B相电流 30-32
        '[2,33]-[2,35]C相电流 33-35
        '[2,36]-[2,38]水温温度 36-38
        '[2,39]--[2,41]云猫电池电压 29-41
        '[2,48]--[2,50]经度 30-32
        '[2,51]--[2,53]纬度 33-35
        '[2,54]--[2,56]海拔 36-38
        '[2,57]--[2,59]信号强度 39-41
        '[2,60]--[2,62]MMC-MNC 42-44
        '[2,63]--[2,65]控制器的年月日时分秒 45-47
        Public Date1 As String '0
        ''' <summary>
        ''' Every field in this structure is a String, so any reading stored here must be parsed
        ''' back to a number before arithmetic or comparison.
        ''' </summary>
        Public Time1 As String '1
        Public Action As String '2
        Public Respond As String '3
        Public FlagBit As String '4
        Public Maintain_h As String '5
        Public GenStatus As String '6
        Public EngineHour As String '7
        Public StartTimes As String '8
        Public PowerA As String '9
        Public PowerB As String '10
        Public PowerC As String '11
        Public OilPress As String '12
        Public Level As String '13
        Public Speed As String '14
        Public BatteryVolt As String '15
        Public DVolt As String
        Public kW As String
        Public Factor As String
        ''' <summary>
        ''' WarnList0 to WarnList10 give eleven separate alarm text slots rather than one array, so
        ''' each is read and written by name.
        ''' </summary>
        Public WarnList0 As String
        Public WarnList1 As String
        Public WarnList2 As String
        Public WarnList3 As String
        Public WarnList4 As String
        Public WarnList5 As String
        Public WarnList6 As String
        Public WarnList7 As String
        Public WarnList8 As String
        Public WarnList9 As String
        Public WarnList10 As String
        Public GEN_UAB As String
        Public GEN_UBC As String
        Public GEN_UCA As String
        Public GEN_Freq As String
        Public GEN_IA As String
        Public GEN_IB As String
        Public GEN_IC As String
        Public WaterTemp As String
        Public CATBatteryVolt As String
        Public Longitude As String
        Public Latitude As String
        Public Altitude As String
        Public Signal As String
        Public MMC_MNC As String
        Public Y_M_D As String
    End Structure
    ''' <summary>
    ''' Members count up from 序号 = 0, and each value is the position of the same caption in SDList_C
    ''' and SDList_E, so an enum value can index either header table directly.
    ''' </summary>
    Public Enum SDCardList_Index
        序号
        日期
        时间

        下发动作
        动作响应
        历史记录标志位
        维护倒计时小时

        控制器运行状态

        油机运行累计运行时间
        油机运行累计开机次数

        A相有功功率
        B相有功功率
        C相有功功率

        油压值
        液位值
        转速
        电池电压
        D正电压
        有功功率
        功率因数
        报警信息

        发电UAB
        发电UBC
        发电UCA
        发电频率

        A相电流
        B相电流
        C相电流

        水温温度
        云猫电池电压
        经度
        纬度
        海拔
        信号强度
        ''' <summary>
        ''' MMC_MNC is 34 and 控制器日期与时间 is 35, so the closing 总数 is 36, the length of SDList_C and
        ''' SDList_E, and can bound a loop over all columns.
        ''' </summary>
        MMC_MNC
        控制器日期与时间
        总数
    End Enum
    Public SDCardRecord() As _SDCardRecord
    ''' <summary>
    ''' Members without an initializer take the previous value plus one, so the first four are 0 to
    ''' 3 and 维护倒计时小时 jumps to 5. Several members share a value, so converting a value back to a
    ''' name returns only one of them.
    ''' </summary>
    Public Enum SDCard_Addr
        '1000H
        云猫时间1
        '1001H
        云猫时间2
        '1002H
        下发动作_动作响应
        '1003H
        历史记录标志位
        维护倒计时小时 = 5
        '油机控制器运行状态485地址:43~48   (2C~2F H)
        '1004H
        控制器运行状态H = 8
        控制器运行状态L = 9
        '1005H
        油机运行累计计时小时高位 = 12
        油机运行累计计时小时低位 = 13
        '1006H
        油机运行累计计时分钟 = 14
        累计开机次数高位H = 17
        累计开机次数高位L = 18
        累计开机次数低位H = 18
        累计开机次数低位L = 19
        '1007H
        A相有功功率 = 22
        B相有功功率 = 23
        C相有功功率 = 24
        '1008H
        油压值H = 27
        油压值L = 28
        '1009H
        液位值 = 31
        '100AH
        转速保留H = 34
        转速保留L = 35
        '100AH
        电池电压H = 35
        电池电压L = 36
        '100BH
        D正电压H = 36
        D正电压L = 37
        '100BH
        有功功率H = 37
        '100CH
        有功功率L = 38
        功率因数 = 41
        '100CH
        报警信息报警信息表1 = 44
        报警信息报警信息表2 = 45
        报警信息报警信息表3 = 46
        报警信息报警信息表4 = 47
        报警信息报警信息表5 = 48
        报警信息报警信息表6 = 49
        '100DH
        发电UAB_H = 52
        发电UAB_L = 53
        发电UBC_H = 53
        发电UBC_L = 54
        '100EH
        发电UCA_H = 54
        发电UCA_L = 55
        发电频率_H = 55
        发电频率_L = 56
        'A相电流,B相电流,C相电流
        '100FH
        A相电流_H = 56
        ''' <summary>
        ''' From 发电UAB onward each _L member equals the next _H member, e.g. A相电流_L and B相电流_H are
        ''' both 57 and C相电流_L and 水温温度_H are both 59.
        ''' </summary>
        A相电流_L = 57
        B相电流_H = 57
        B相电流_L = 58
        '1010H
        C相电流_H = 58
        C相电流_L = 59
        水温温度_H = 59
        水温温度_L = 60
        '1011H
        云猫电池电压 = 63
        '1012H
        经度1 = 65
        经度2 = 66
        经度3 = 67
        经度4 = 68
        '1013H
        纬度1 = 69
        纬度2 = 70
        纬度3 = 71
        纬度4 = 72
        '1014H
        海拔H = 73
        海拔L = 74
        '1015H
        信号强度 = 75
        '1016H
        MMCMNC1 = 76
        ''' <summary>
        ''' MMCMNC4 and 控制器的年月日时分秒1 both equal 79, so this block overlaps the MMC-MNC block by one
        ''' position.
        ''' </summary>
        MMCMNC2 = 77
        MMCMNC3 = 78
        MMCMNC4 = 79
        '1017H
        控制器的年月日时分秒1 = 79
        控制器的年月日时分秒2 = 80
        控制器的年月日时分秒3 = 81
        控制器的年月日时分秒4 = 82
    End Enum


    ''' <summary>
    ''' Chinese column captions, 36 entries, in the same order as SDCardList_Index.
    ''' </summary>
    Public SDList_C() As String = {"序号", "日期", "时间", "下发动作", "动作响应", "历史记录标志位", "维护倒计时小时", "控制器运行状态", "油机运行累计运行时间", "油机运行累计开机次数", "A相有功功率", "B相有功功率", "C相有功功率", "油压值", "液位值", "转速", "电池电压", "D正电压", "有功功率", "功率因数", "报警信息", "发电UAB", "发电UBC", "发电UCA", "发电频率", "A相电流", "B相电流", "C相电流", "水温温度", "云猫电池电压", "经度", "纬度", "海拔", "信号强度", "MMC-MNC", "控制器日期与时间"}
    ''' <summary>
    ''' English column captions for the same 36 positions, so position k in SDList_C and SDList_E
    ''' names the same column.
    ''' </summary>
    Public SDList_E() As String = {"No.", "Date", "Time", "Dispatch Action", "Action Response", "Record Flag", "Maintenance", "Running Status", "Gen Cumulative Runtime", "Gen Cumulative Startup Times", "Active Power Phase A", "Active Power Phase B", "Active Power Phase C", "Oil Pressure", "Liquid Level", "Speed", "Battery Voltage", "Positive Voltage D", "Active Power", "Power Factor", "Alarm Information", "Gen UAB", "Gen UBC", "Gen UCA", "Gen Frequency", "Current Phase A", "Current Phase B", "Current Phase C", "Water Temperature", "Cloud Cat Battery Voltage", "Longitude", "Latitude", "Altitude", "Signal Strength", "MMC-MNC", "Controller Date and Time"}
    ''' <summary>
    ''' Each shutdown and alarm group comes in a _C, _TW and _E version, with eight labels, so one
    ''' table covers bit positions 0 to 7 of a byte and the same position carries the same meaning
    ''' in all three languages.
    ''' </summary>
    Public ShutDown1_C() As String = {"紧急停机报警", "保留", "保留", "保留", "发电过频报警停机", "发电欠频报警停机", "发电过压报警停机", "发电欠压报警停机"}
    Public ShutDown1_TW() As String = {"緊急停機報警", "保留", "保留", "保留", "發電過頻報警停機", "發電欠頻報警停機", "發電過壓報警停機", "發電欠壓報警停機"}
    Public ShutDown1_E() As String = {"Emergency stop alarm", "Reserved", "Reserved", "Reserved", "Gens over freq alarm", "Gens under freq alarm", "Gens over volt alarm", "Gens under volt alarm"}
    Public ShutDown2_C() As String = {"发电过流报警停机 ", "起动失败报警停机", "高温报警停机", "低油压报警停机", "无发电报警停机", "输入口报警停机", "低燃油位报警停机", "低冷却液位报警停机"}
    Public ShutDown2_TW() As String = {"發電過流報警停機 ", "起動失敗報警停機", "高溫報警停機", "低油壓報警停機", "無發電報警停機", "輸入口報警停機", "低燃油位報警停機", "低冷却液位報警停機"}
    Public ShutDown2_E() As String = {"Gens OverCur alarm", "Failed to start alarm", "High temp alarm", "Low pressure alarm", "No gens freq alarm", "Input shutdown alarm", "Fuel level alarm", "Coolant level alarm"}
    Public ShutDown3_C() As String = {"系统在测试模式", "系统在自动模式", "系统在手动模式", "系统在停机模式", "温度传感器开路停机", "油压传感器开路停机", "燃油位传感器开路停机 ", "可编程传感器2开路停机"}
    Public ShutDown3_TW() As String = {"系統在測試模式", "系統在自動模式", "系統在手動模式", "系統在停機模式", "溫度傳感器開路停機", "油壓傳感器開路停機", "燃油位傳感器開路停機", "可編程傳感器2開路停機"}
    Public ShutDown3_E() As String = {"Test Mode", "Auto Mode", "Manual Mode", "Stop Mode", "TempSensor open", "Oil sensor open", "Fuelsensor open", "Confsensor2 open"}
    Public ShutDown4_C() As String = {"可编程传感器2停机", "维护时间到停机报警", "过功率停机报警", "保留", "保留", "保留", "保留", "保留"}
    Public ShutDown4_TW() As String = {"可編程傳感器2停機", "維護時間到停機報警", "過功率停機報警", "保留", "保留", "保留", "保留", "保留"}
    Public ShutDown4_E() As String = {"Confsensor2 alarm", "MaintenanceTime Alarm", "Over Power shutdown", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}
    Public ShutDown5_C() As String = {"可编程传感器3开路停机", "可编程传感器3停机", "可编程传感器4开路停机", "可编程传感器4停机", "可编程传感器5开路停机", "可编程传感器5停机", "可编程传感器6开路停机", "可编程传感器6停机"}
    Public ShutDown5_TW() As String = {"可編程傳感器3開路停機", "可編程傳感器3停機", "可編程傳感器4開路停機", "可編程傳感器4停機", "可編程傳感器5開路停機", "可編程傳感器5停機", "可編程傳感器6開路停機", "可編程傳感器6停機"}
    Public ShutDown5_E() As String = {"Sensor3 open", "Confsensor3 Alarm", "Sensor4 open", "Confsensor4 Alarm", "Sensor5 open", "Confsensor5 Alarm", "Sensor6 open", "Confsensor6 Alarm"}
    ''' <summary>
    ''' Warning groups follow the same eight-label, three-language layout as the shutdown groups
    ''' above.
    ''' </summary>
    Public Alarm1_C() As String = {"高温警告", "低油压警告", "发电过流警告", "停机失败警告", "燃油位低警告", "充电失败警告", "电池欠压警告", "电池过压警告"}
    Public Alarm1_TW() As String = {"高溫警告", "低油壓警告", "發電過流警告", "停機失敗警告", "燃油位低警告", "充電失敗警告", "電池欠壓警告", "電池過壓警告"}
    Public Alarm1_E() As String = {"High temp warn", "Low pressure warn", "Gens OverCur warn", "Failed to stop warn", "Fuel level warn", "Failed to charge warn", "Under battery warn", "Over battery warn"}
    Public Alarm2_C() As String = {"输入口警告", "速度信号丢失警告", "低冷却液位警告", "温度传感器开路警告", "油压传感器开路警告", "燃油位传感器开路警告", "可编程传感器2开路警告", "可编程传感器2高警告"}
    Public Alarm2_TW() As String = {"輸入口警告", "速度信號丟失警告", "低冷却液位警告", "溫度傳感器開路警告", "油壓傳感器開路警告", "燃油位傳感器開路警告", "可編程傳感器2開路警告", "可編程傳感器2高警告"}
    Public Alarm2_E() As String = {"Input warn", "Lost speed warn", "Coolant level warn", "Temp sensor open warn", "Oil sensor open warn", "Fuel sensor open warn", "Conf.sensor2 open warn", "Conf.sensor2 high warn"}
    Public Alarm3_C() As String = {"起动继电器输出", "燃油继电器输出", "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4", "可编程输出口5", "维护时间到警告"}
    Public Alarm3_TW() As String = {"起動繼電器輸出", "燃油繼電器輸出", "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "可編程輸出口5", "維護時間到警告"}
    Public Alarm3_E() As String = {"Start Relay", "Fuel Relay", "Flexible Sensor 1", "Flexible Sensor 2", "Flexible Sensor 3", "Flexible Sensor 4", "Flexible Sensor 5", "Maintenance Time warn"}
    Public Alarm4_C() As String = {"市电故障", "市电正常", "市电过压", "市电欠压", "市电缺相", "市电丢失", "充电器充电失败警告", "过功率警告"}
    Public Alarm4_TW() As String = {"市電故障", "市電正常", "市電過壓", "市電欠壓", "市電缺相", "市電丟失", "充電器充電失敗警告", "過功率警告"}
    Public Alarm4_E() As String = {"市电故障", "市电正常", "市电过压", "市电欠压", "市电缺相", "Mains Lost", "Failed to charge IN", "Over Power warn"}
    Public Alarm5_C() As String = {"发电正常", "发电过压警告", "发电欠压警告", "发电过频警告", "发电欠频警告", "发电过流警告", "定时不开机时间内", "ECU警告"}
    Public Alarm5_TW() As String = {"發電正常", "發電過壓警告", "發電欠壓警告", "發電過頻警告", "發電欠頻警告", "發電過流警告", "定時不開機時間內", "ECU警告"}
    Public Alarm5_E() As String = {"Generator OK", "Gens over volt warn", "Gens under volt warn", "Gens over freq warn", "Gens under freq warn", "Gens OverCur warn  ", "During Inhibit Start", "ECU Warn"}
    Public Alarm6_C() As String = {"可编程传感器3开路警告", "可编程传感器3警告", "可编程传感器4开路警告", "可编程传感器4警告", "可编程传感器5开路警告", "可编程传感器5警告", "可编程传感器6开路警告", "可编程传感器6警告"}
    Public Alarm6_TW() As String = {"可編程傳感器3開路警告", "可編程傳感器3警告", "可編程傳感器4開路警告", "可編程傳感器4警告", "可編程傳感器5開路警告", "可編程傳感器5警告", "可編程傳感器6開路警告", "可編程傳感器6警告"}
    Public Alarm6_E() As String = {"Sensor3 Open Warn", "Conf.Sensor3 Warn", "Sensor4 Open Warn", "Conf.Sensor4 Warn", "Sensor5 Open Warn", "Conf.Sensor5 Warn", "Sensor6 Open Warn", "Conf.Sensor6 Warn"}
    ''' <summary>
    ''' Only position 0 holds a named warning; positions 1 to 7 carry numbered 保留 entries.
    ''' </summary>
    Public Alarm7_C() As String = {"无负载警告", "保留1", "保留2", "保留3", "保留4", "保留5", "保留6", "保留7"}
    Public Alarm7_TW() As String = {"無負載警告", "保留1", "保留2", "保留3", "保留4", "保留5", "保留6", "保留7"}
    Public Alarm7_E() As String = {"No Load Warn", "保留1", "保留2", "保留3", "保留4", "保留5", "保留6", "保留7"}

    '读取历史事件
    Public Enum Event_Index
        事件
        '10D=年、月、B相有功功率、B相功率
        年月
        '10E=日、时
        日时
        '10F=分、秒、D正转 速、转速
        分秒
        'Va1、Va2、Vb1
        VA1
        ''' <summary>
        ''' Members count up from 事件 = 0, so VA1 = 4 and VB1 = 5. The last member, 电压情况, is 18,
        ''' which gives the 19 words per record that ReadEventlogF steps by.
        ''' </summary>
        VB1
        VC1
        'Vb2、Vc1、Vc2
        VA2
        VB2
        VC2
        'A相电流、B相电流、C相电流
        IA
        ''' <summary>
        ''' IA, IB and IC are words 10 to 12. 频率1 and 频率2 follow at 13 and 14, 功率因数 at 15, and the
        ''' power low and high words at 16 and 17.
        ''' </summary>
        IB
        IC
        '频率1
        频率1
        '频率2
        频率2
        '功率因素17
        功率因数
        功率低位
        功率高位
        '电压情况18
        电压情况
    End Enum
    ''' <summary>
    ''' Filled by ReadEventlogF, with newest-first ordering applied after decoding. Callers should
    ''' read it once ReadOverEvent is raised. If the first read fails it keeps its old contents; if
    ''' the second read fails it has already been resized to blank records.
    ''' </summary>
    Public EventRecord() As _EventRecord
    ''' <summary>
    ''' One decoded event, with all values kept as display strings built in ReadEventlogF.
    ''' </summary>
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventTime As String
        Public VA1 As String
        Public VB1 As String
        Public VC1 As String
        Public VA2 As String
        Public VB2 As String
        Public VC2 As String
        Public IA As String
        Public IB As String
        Public IC As String
        Public Frequency1 As String
        Public Frequency2 As String
        Public PF As String
        ''' <summary>
        ''' Holds the combined 32-bit power word divided by 10, formatted with one decimal.
        ''' </summary>
        Public kW As String
        Public VoltStatus1 As String
        Public VoltStatus2 As String
    End Structure
    '读取事件记录 
    Public Event ReadOverEvent()

    ''' <summary>
    ''' ReadEventlogF reads the log from this address, and ClearEvent clears it there.
    ''' </summary>
    Public Const EventAddr As UInt32 = 10000
    ''' <summary>
    ''' 读取事件记录
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadEventlogF() As Boolean
        ' Short limits the count that can be handled. With 99 records the register read spans 1881
        ' words, well inside the Short range.
        Dim EventCount As Short    '记录总数
        Dim EventFramCount As Short   '帧数

        ' Function code 3 reads two words at EventAddr into InData. On failure the function
        ' returns False before EventRecord is touched and without raising ReadOverEvent.
        If Not ReadWriteData(ModAddr, &H3, EventAddr, 2, 0) Then Return False
        EventCount = InData(0)
        ' The frame count matters only when EventCount is 99 or more, where it marks the split
        ' point for the two-part reverse below.
        EventFramCount = InData(1)   '2005数据为2时表示总数,09款2013最大99,每100的余数
        If EventCount = 0 Then '无记录
            ' ReDim(-1) leaves an empty array, and ReadOverEvent is raised on this path too.
            ReDim EventRecord(-1)
            RaiseEvent ReadOverEvent()
            Return True
        End If
        ' ReDim without Preserve discards any records from an earlier read.
        ReDim EventRecord(EventCount - 1)
        ' Register 10002 is EventAddr + 2, directly after the two header words. The length is
        ' EventCount * 19, e.g. 5 records read 95 words into InData(0) to InData(94).
        If Not ReadWriteData(ModAddr, &H3, 10002, EventCount * 19, 0) Then Return False
        Dim X As Short, n As Short
        n = 0
        ' X is the word offset of the record in InData and n its array index, so X always equals
        ' 19 * n.
        For X = 0 To EventCount * 19 - 1 Step 19
            ' The high byte of the event word picks the event type and the low byte picks the
            ' item, e.g. &H0105 gives type 1 (warning) and item 5. Each selects from a Chinese and
            ' an English table passed together to GetDisplayStr.
            EventRecord(n).EventType = GetDisplayStr(Event_Type_C, Event_Type_E, InData(X + Event_Index.事件) \ 256)
            ' Only type bytes 0, 1 and 2 set EventItem; any other value leaves it Nothing for that
            ' record.
            Select Case InData(X + Event_Index.事件) \ 256
                Case 0
                    EventRecord(n).EventItem = GetDisplayStr(Action_Info_C, Action_Info_E, InData(X + Event_Index.事件) And 255)
                Case 1
                    EventRecord(n).EventItem = GetDisplayStr(Warning_Info_C, Warning_Info_E, InData(X + Event_Index.事件) And 255)
                Case 2
                    EventRecord(n).EventItem = GetDisplayStr(Fault_Info_C, Fault_Info_E, InData(X + Event_Index.事件) And 255)
            End Select
            ' Each time word packs two fields, low byte first, and Right(…, 2) keeps the last two
            ' digits. For example, 年月 = &H0318 gives year 24 and month 3, so the date starts
            ' "2024-03-"; a byte of 123 would show as "23".
            EventRecord(n).EventTime = "20" & Right(Format(InData(X + Event_Index.年月) And 255, "00"), 2) & "-" & Right(Format(InData(X + Event_Index.年月) \ 256, "00"), 2) & "-" & Right(Format(InData(X + Event_Index.日时) And 255, "00"), 2) & " " & Right(Format(InData(X + Event_Index.日时) \ 256, "00"), 2) & ":" & Right(Format(InData(X + Event_Index.分秒) And 255, "00"), 2) & ":" & Right(Format(InData(X + Event_Index.分秒) \ 256, "00"), 2)
            ' The raw voltage and current words are stored as their plain decimal text, with no
            ' scaling.
            EventRecord(n).VA1 = InData(X + Event_Index.VA1)
            EventRecord(n).VB1 = InData(X + Event_Index.VB1)
            EventRecord(n).VC1 = InData(X + Event_Index.VC1)
            EventRecord(n).VA2 = InData(X + Event_Index.VA2)
            EventRecord(n).VB2 = InData(X + Event_Index.VB2)
            EventRecord(n).VC2 = InData(X + Event_Index.VC2)
            EventRecord(n).IA = InData(X + Event_Index.IA)
            EventRecord(n).IB = InData(X + Event_Index.IB)
            EventRecord(n).IC = InData(X + Event_Index.IC)
            ' Frequencies are hundredths, e.g. a word of 5000 becomes "50.00".
            EventRecord(n).Frequency1 = Format(InData(X + Event_Index.频率1) / 100, "0.00")
            EventRecord(n).Frequency2 = Format(InData(X + Event_Index.频率2) / 100, "0.00")
            ' The power factor word goes through Cint16 before dividing by 100, so a word of 95
            ' gives "0.95".
            EventRecord(n).PF = Format(Cint16(InData(X + Event_Index.功率因数)) / 100, "0.00")
            ' The high word is multiplied by 65536.0 and added to the low word before Cint32 and
            ' division by 10. For example, high 1 and low 10 give 65546, shown as "6554.6".
            EventRecord(n).kW = Format(Cint32(InData(X + Event_Index.功率高位) * 65536.0 + InData(X + Event_Index.功率低位)) / 10, "0.0")
            ' The voltage status word carries two codes: the low byte indexes the S1 tables and
            ' the high byte, in the next line, indexes the S2 tables.
            EventRecord(n).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_E, InData(X + Event_Index.电压情况) And 255)
            EventRecord(n).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_E, InData(X + Event_Index.电压情况) \ 256)
            n = n + 1
        Next
        ' Under 99 records, or with a zero frame count, the whole array is reversed, so the last
        ' block read becomes EventRecord(0).
        If EventCount < 99 Then
            Array.Reverse(EventRecord)
        ElseIf EventFramCount = 0 Then
            Array.Reverse(EventRecord)
        Else
            ' Otherwise the two parts are reversed in place separately. For example, with 99
            ' records and frame count 5, entries 0 to 4 are reversed among themselves and entries
            ' 5 to 98 likewise.
            Array.Reverse(EventRecord, 0, EventFramCount)
            Array.Reverse(EventRecord, EventFramCount, EventCount - EventFramCount)
        End If
        ' Raised only after both reads succeed and the array is reordered, matching the
        ' early-return path for zero records.
        RaiseEvent ReadOverEvent()
        Return True
    End Function

    ''' <summary>
    ''' 清除事件记录
    ''' </summary>
    ''' <returns>
    ''' </returns>
    ''' <remarks></remarks>
    Public Event Clear_Event()
    Public Function ClearEvent() As Boolean
        ' Function code 6 writes 0 to the count word at EventAddr and then to the frame count word
        ' at 10001. The second write is not attempted if the first fails, and Clear_Event fires
        ' only when both succeed.
        If Not ReadWriteData(0, &H6, EventAddr, 0, 0) Then Return False
        If Not ReadWriteData(0, &H6, 10001, 0, 0) Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function
    ''' <summary>
    ''' Three entries, matching the type bytes 0 to 2 handled by the Select Case in ReadEventlogF.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event"}

    ''' <summary>
    ''' Sixteen action labels, indexed by the low byte of an event word whose type byte is 0.
    ''' </summary>
    Public Action_Info_C() As String = {"S1合闸输出", "S2合闸输出", "分闸输出", "S1同步合闸", "S2同步合闸", "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机 ", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式"}
    Public Action_Info_E() As String = {"Closing S1 Control", "Closing S2 Control", "Opening Control", "Sync Closing S1", "Sync Closing S2", "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start ", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode"}
    ''' <summary>
    ''' Seven warning labels, indexed by the low byte when the type byte is 1.
    ''' </summary>
    Public Warning_Info_C() As String = {"S1过流警告", "S2过流警告", "分闸输出", "强制分断警告", "电池欠压警告", "电池过压警告", "同步失败警告"}
    Public Warning_Info_E() As String = {"S1 Over Current Warn", "S2 Over Current Warn", "Opening Control", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", "Sync Fail Warn"}
    ''' <summary>
    ''' Eleven fault labels, indexed by the low byte when the type byte is 2.
    ''' </summary>
    Public Fault_Info_C() As String = {"S1合闸失败", "S2合闸失败", "S1分闸失败", "S2分闸失败", "S1过流跳闸", "S2过流跳闸", "强制分断故障", "S1机组故障", "S2机组故障", "开关脱扣报警", "同步失败故障"}
    Public Fault_Info_E() As String = {"S1 Failed to Closed ", "S2 Failed to Closed ", "S1 Failed to Open ", "S2 Failed to Open ", "S1 Over Current Trip", "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault"}

    ''' <summary>
    ''' Ten S1 voltage status labels, indexed by the low byte of word 18 of each record; the S2
    ''' tables below use its high byte.
    ''' </summary>
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Volt_status1_E() As String = {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_E() As String = {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}


End Module
