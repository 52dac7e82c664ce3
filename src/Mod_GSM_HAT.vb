''' <summary>
''' Defines the status points of a controller with two sources, S1 and S2, and the tables that turn
''' those points into display names. JianKongGSM_HAT picks one of eight status groups, and each
''' JianKongN_HAT enum numbers the points within its group. GSMAction_HAT lists only the
''' non-reserved points, as {group, point} pairs. GSMAlarmName_HAT_C and GSMAlarmName_HAT_E run
''' parallel to it, so one index gives a pair and its Chinese or English name; all three must be
''' edited together to keep that alignment. GSMBack_HAT_C and GSMBack_HAT_E are a separate parallel
''' pair of labels.
''' </summary>
Module Mod_GSM_HAT
    ''' <summary>
    ''' Its ordinal, 0 to 7, is the first column of GSMAction_HAT. The final member, 总数, evaluates
    ''' to 8, the number of groups.
    ''' </summary>
    Public Enum JianKongGSM_HAT
        JianKong1_HAT
        JianKong2_HAT
        JianKong3_HAT
        JianKong4_HAT
        JianKong5_HAT
        JianKong6_HAT
        JianKong7_HAT
        JianKong8_HAT
        总数
    End Enum

    ''' <summary>
    ''' Member values 0 to 15 form the second column of GSMAction_HAT rows whose group is 0. The 保留
    ''' entries hold positions so that later members keep their values. Removing one would shift
    ''' every member after it out of step with the table.
    ''' </summary>
    Public Enum JianKong1_HAT
        公共报警
        公共警告报警
        公共故障报警
        保留
        保留1
        保留2
        音响报警
        保留3
        自动模式
        手动模式
        S1主用
        S2主用
        保留4
        保留5
        发电机组停机输出
        发电机组开机输出
    End Enum
    ''' <summary>
    ''' Group 1 holds S1 voltage and frequency states. JianKong3_HAT repeats the same layout for S2,
    ''' so a given value means the same condition on either source.
    ''' </summary>
    Public Enum JianKong2_HAT
        S1电压正常
        S1电压异常
        S1电压瞬时异常
        保留
        保留1
        保留2
        保留3
        S1发电机组开机输出
        S1电压无
        S1电压过高
        S1电压过低
        S1频率过高
        S1频率过低
        S1缺相
        S1逆相序
        保留4
    End Enum
    Public Enum JianKong3_HAT
        S2电压正常
        S2电压异常
        S2电压瞬时异常
        保留
        保留1
        保留2
        保留3
        S2发电机组开机输出
        S2电压无
        S2电压过高
        S2电压过低
        S2频率过高
        S2频率过低
        S2缺相
        S2逆相序
        保留4
    End Enum

    ''' <summary>
    ''' Group 3 failures end at value 14. Reserved positions 3, 6 and 7 have no row in
    ''' GSMAction_HAT.
    ''' </summary>
    Public Enum JianKong4_HAT
        开关转换失败
        S1合闸失败
        S1分闸失败
        保留
        S2合闸失败
        S2分闸失败
        保留1
        保留2
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障
    End Enum
    ''' <summary>
    ''' Value 0 is reserved, so group 4 warnings start at 1. Only values 1 to 6 appear in
    ''' GSMAction_HAT.
    ''' </summary>
    Public Enum JianKong5_HAT
        保留
        S1负载过流警告
        S2负载过流警告
        强制分断警告
        电池欠压警告
        电池过压警告
        同步失败警告
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
    End Enum
    ''' <summary>
    ''' Group 5 uses only values 0 to 3 for the programmable inputs; the rest are reserved.
    ''' </summary>
    Public Enum JianKong6_HAT
        可编程输入口1状态
        可编程输入口2状态
        可编程输入口3状态
        可编程输入口4状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
    End Enum
    ''' <summary>
    ''' Group 6 uses values 0 to 5 for the programmable outputs.
    ''' </summary>
    Public Enum JianKong7_HAT
        可编程输出口1状态
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
    End Enum
    ''' <summary>
    ''' Group 7 mixes switch control and breaker states (0 to 5) with test and start requests (8, 9
    ''' and 12 to 15).
    ''' </summary>
    Public Enum JianKong8_HAT
        S1合闸控制输出
        S1分闸控制输出
        S2合闸控制输出
        S2分闸控制输出
        S1开关合闸
        S2开关合闸
        保留
        保留1
        手动试机_S1
        手动试机_S2
        保留2
        保留3
        远端开机带载
        远端开机不带载
        市电异常开机
        定时开机
    End Enum
    ''' <summary>
    ''' Each of the 72 rows is {group, point}, ordered by group and then by point. Example: row 35
    ''' is {3, 4}, which is JianKong4_HAT.S2合闸失败, and GSMAlarmName_HAT_E(35) is "S2 Close Failure".
    ''' </summary>
    Public GSMAction_HAT(,) As Short = {{0, 0}, {0, 1}, {0, 2}, {0, 6}, {0, 8}, {0, 9}, {0, 10}, {0, 11}, {0, 14}, {0, 15}, _
                                        {1, 0}, {1, 1}, {1, 2}, {1, 7}, {1, 8}, {1, 9}, {1, 10}, {1, 11}, {1, 12}, {1, 13}, {1, 14}, _
                                        {2, 0}, {2, 1}, {2, 2}, {2, 7}, {2, 8}, {2, 9}, {2, 10}, {2, 11}, {2, 12}, {2, 13}, {2, 14}, _
                                        {3, 0}, {3, 1}, {3, 2}, {3, 4}, {3, 5}, {3, 8}, {3, 9}, {3, 10}, {3, 11}, {3, 12}, {3, 13}, {3, 14}, _
                                        {4, 1}, {4, 2}, {4, 3}, {4, 4}, {4, 5}, {4, 6}, _
                                        {5, 0}, {5, 1}, {5, 2}, {5, 3}, _
                                        {6, 0}, {6, 1}, {6, 2}, {6, 3}, {6, 4}, {6, 5}, _
                                        {7, 0}, {7, 1}, {7, 2}, {7, 3}, {7, 4}, {7, 5}, {7, 8}, {7, 9}, {7, 12}, {7, 13}, {7, 14}, {7, 15}}

    ''' <summary>
    ''' Entry k names row k of GSMAction_HAT. Adding a row without adding a name here would shift
    ''' every later name onto the wrong point.
    ''' </summary>
    Public GSMAlarmName_HAT_C() As String = {"公共报警", "公共警告报警", "公共故障报警", "音响报警", _
                                          "自动模式", "手动模式", "S1主用", "S2主用", "发电机组停机输出", "发电机组开机输出", _
                                          "S1电压正常", "S1电压异常", "S1电压瞬时异常", "S1发电机组开机输出", "S1电压无", "S1电压过高", "S1电压过低", _
                                          "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序", _
                                          "S2电压正常", "S2电压异常", "S2电压瞬时异常", "S2发电机组开机输出", "S2电压无", "S2电压过高", "S2电压过低", _
                                          "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序", _
                                          "开关转换失败", "S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", _
                                          "S1负载过流警告", "S2负载过流警告", "强制分断警告", "电池欠压警告", "电池过压警告", "同步失败警告", _
                                          "可编程输入口1状态", "可编程输入口2状态", "可编程输入口3状态", "可编程输入口4状态", _
                                          "可编程输出口1状态", "可编程输出口2状态", "可编程输出口3状态", "可编程输出口4状态", "可编程输出口5状态", "可编程输出口6状态", _
                                          "S1合闸控制输出", "S1分闸控制输出", "S2合闸控制输出", "S2分闸控制输出", "S1开关合闸", "S2开关合闸", "手动试机S1", "手动试机S2", "远端开机带载", "远端开机不带载", "市电异常开机", "定时开机"}

    ''' <summary>
    ''' English counterpart of GSMAlarmName_HAT_C, with the same length and order. For example,
    ''' index 0, pair {0, 0}, is "Common Alarm".
    ''' </summary>
    Public GSMAlarmName_HAT_E() As String = {"Common Alarm", "Common Warn Alarm", "Common Failure Alarm", "Audible Alarm", _
                                          "Auto Mode", "Manual Mode", "S1 Priority", "S2 Priority", "Genset Stop Output", "Genset Start Output", _
                                          "S1 Voltage Normal", "S1 Voltage Abnormal", "S1 Voltage Instant Abnormal", "S1 Start Output", "S1 No Volt", "S1 Over Volt", "S1 Under Volt", _
                                          "S1 High Freq", "S1 Low Freq", "S1 Loss of Phase", "S1 Reverse Phase", _
                                          "S2 Voltage Normal", "S2 Voltage Abnormal", "S2 Voltage Instant Abnormal", "S2 Start Output", "S2 No Volt", "S2 Over Volt", "S2 Under Volt", _
                                          "S2 High Freq", "S2 Low Freq", "S2 Loss of Phase", "S2 Reverse Phase", _
                                          "Breaker Failure", "S1 Close Failure", "S1 Open Failure", "S2 Close Failure", "S2 Open Failure", "S1 Load OC Trip", "S2 Load OC Trip", "Forced Neutral Failure", "S1 Genset Failure", "S2 Genset Failure", "Trip Alarm", "Sync Failure", _
                                          "S1 Load OC Warn", "S2 Load OC Warn", "Forced Neutral Warn", "Battery UnderVolt Warn", "Battery Over Volt Warn", "Sync Failure Warn", _
                                          "Digital Input 1 Status", "Digital Input 2 Status", "Digital Input 3 Status", "Digital Input 4 Status", _
                                          "Output 1 Status", "Output 2 Status", "Output 3 Status", "Output 4 Status", "Output 5 Status", "Output 6 Status", _
                                          "S1 Close Control Output", "S1 Open Control Output", "S2 Close Control Output", "S2 Open Control Output", "S1 Breaker Close", "S2 Breaker Close", "Manual Test S1", "Manual Test S2", "Remote Start Load", "Remote Start Off Load", "Mains Start Abnormal", "Scheduled Run"}

    ''' <summary>
    ''' Eleven labels, matched by index with GSMBack_HAT_E and independent of GSMAction_HAT.
    ''' </summary>
    Public GSMBack_HAT_C() As String = {"工作模式", "S1电压", "S2电压", "负载电流", "频率", "有功功率", "视在功率", "功率因数", "电池电压", "累计运行时间", "报警"}
    Public GSMBack_HAT_E() As String = {"Works Mode", "S1 Volt", "S2 Volt", "Load Current", "Freq", "Load KW", "Load kVA", "Load PF", "Battery Volt", "Total Hour", "Alarm"}
End Module
