''' <summary>
''' Lookup tables that turn APC monitoring data into readable alarm and readback labels. Eleven
''' enums give the sixteen positions (0 to 15) of groups 20 to 30, and JianKongGSM_APC numbers those
''' groups 0 to 10. GSMAction_APC lists every named alarm as a (group, position) pair.
''' GSMAlarmName_APC_C and GSMAlarmName_APC_E hold that alarm's Chinese and English text at the same
''' row index, so the three arrays must be edited together. GSMBack_APC_C and GSMBack_APC_E are a
''' separate pair of positional label lists for returned values. All of it is public module state
''' set by initializers, with no methods.
''' </summary>
Module Mod_GSM_APC
    ''' <summary>
    ''' Group 20 has alarms at positions 0 to 2, 8 to 12 and 15. Positions 3 to 7, 13 and 14 are
    ''' reserved and have no row in GSMAction_APC, so nothing ever names them.
    ''' </summary>
    Public Enum JianKong20_APC As Integer
        发电超速警告 = 0
        发电欠速警告 = 1
        速度信号丢失警告 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        停机失败警告 = 8
        充电失败警告 = 9
        电池过压警告 = 10
        电池欠压警告 = 11
        维护时间到警告 = 12
        保留13 = 13
        保留14 = 14
        ''' <summary>
        ''' ECU警告 takes the last position, 15, and becomes row 8 of GSMAction_APC, the final row for
        ''' group 20.
        ''' </summary>
        ECU警告 = 15
    End Enum
    ''' <summary>
    ''' Group 21 leaves positions 0 to 7 reserved. Its temperature alarms sit at 8 to 10 and its
    ''' pressure alarms at 12 and 14, and these become rows 9 to 13 of GSMAction_APC.
    ''' </summary>
    Public Enum JianKong21_APC As Integer
        保留0 = 0
        保留1 = 1
        保留2 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        温度传感器开路警告 = 8
        温度高警告 = 9
        温度低警告 = 10
        保留11 = 11
        压力传感器开路警告 = 12
        保留13 = 13
        压力低警告 = 14
        保留15 = 15
    End Enum
    ''' <summary>
    ''' Group 22 is laid out in blocks of four positions per sensor: open, high, low, then reserved.
    ''' The level sensor is at 0 to 3 with no high alarm, programmable sensor 1 at 4 to 7, 2 at 8 to
    ''' 11 and 3 at 12 to 15. Its used positions become rows 14 to 24 of GSMAction_APC.
    ''' </summary>
    Public Enum JianKong22_APC As Integer
        液位传感器开路警告 = 0
        保留1 = 1
        液位低警告 = 2
        保留3 = 3
        可编程传感器1开路警告 = 4
        可编程传感器1高警告 = 5
        可编程传感器1低警告 = 6
        保留7 = 7
        可编程传感器2开路警告 = 8
        可编程传感器2高警告 = 9
        可编程传感器2低警告 = 10
        保留11 = 11
        可编程传感器3开路警告 = 12
        可编程传感器3高警告 = 13
        可编程传感器3低警告 = 14
        保留15 = 15
    End Enum
    ''' <summary>
    ''' Group 23 continues the same four-position blocks for programmable sensors 4 to 6, with
    ''' outlet pressure at 12 to 14. These become rows 25 to 36 of GSMAction_APC.
    ''' </summary>
    Public Enum JianKong23_APC As Integer
        可编程传感器4开路警告 = 0
        可编程传感器4高警告 = 1
        可编程传感器4低警告 = 2
        保留3 = 3
        可编程传感器5开路警告 = 4
        可编程传感器5高警告 = 5
        可编程传感器5低警告 = 6
        保留7 = 7
        可编程传感器6开路警告 = 8
        可编程传感器6高警告 = 9
        可编程传感器6低警告 = 10
        保留11 = 11
        出口压力开路警告 = 12
        出口压力高警告 = 13
        出口压力低警告 = 14
        保留15 = 15
    End Enum
    ''' <summary>
    ''' Groups 24 to 27 are entirely reserved and none of their positions appears in GSMAction_APC.
    ''' An alarm there has no text until a table row and both name entries are added at the same
    ''' index.
    ''' </summary>
    Public Enum JianKong24_APC As Integer
        保留0 = 0
        保留1 = 1
        保留2 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        保留8 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    Public Enum JianKong25_APC As Integer
        保留0 = 0
        保留1 = 1
        保留2 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        保留8 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    Public Enum JianKong26_APC As Integer
        保留0 = 0
        保留1 = 1
        保留2 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        保留8 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    Public Enum JianKong27_APC As Integer
        保留0 = 0
        保留1 = 1
        保留2 = 2
        保留3 = 3
        保留4 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        保留8 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    ''' <summary>
    ''' Group 28 has fifteen members, valued 0 to 14. Positions 2 to 5 are named but have no row in
    ''' GSMAction_APC, so they get no alarm text, while 6 to 11 become rows 37 to 42. Go by the
    ''' values here rather than the reserved names: 保留13 holds 12, 保留14 holds 13 and 保留15 holds 14.
    ''' </summary>
    Public Enum JianKong28_APC As Integer
        保留0 = 0
        保留1 = 1
        带载时转速过低警告 = 2
        带载时转速过高警告 = 3
        带载时气压过低警告 = 4
        带载时气压过高警告 = 5
        变速箱超速警告 = 6
        变速箱欠速警告 = 7
        超流量警告 = 8
        电池2过压警告 = 9
        电池2欠压警告 = 10
        授权时间到警告 = 11
        保留13 = 12
        保留14 = 13
        保留15 = 14
    End Enum
    ''' <summary>
    ''' Group 29 maps auxiliary inputs 1 to 9 onto positions 0 to 8, one less than the input number,
    ''' and these become rows 43 to 51.
    ''' </summary>
    Public Enum JianKong29_APC As Integer
        输入口1警告 = 0
        输入口2警告 = 1
        输入口3警告 = 2
        输入口4警告 = 3
        输入口5警告 = 4
        输入口6警告 = 5
        输入口7警告 = 6
        输入口8警告 = 7
        输入口9警告 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    ''' <summary>
    ''' Group 30 maps maintenance items 1 to 5 onto positions 0 to 4. These become rows 52 to 56,
    ''' the last rows of the table.
    ''' </summary>
    Public Enum JianKong30_APC As Integer
        维护1警告 = 0
        维护2警告 = 1
        维护3警告 = 2
        维护4警告 = 3
        维护5警告 = 4
        保留5 = 5
        保留6 = 6
        保留7 = 7
        保留8 = 8
        保留9 = 9
        保留10 = 10
        保留11 = 11
        保留12 = 12
        保留13 = 13
        保留14 = 14
        保留15 = 15
    End Enum
    'APC报警
    Public Enum JianKongGSM_APC As Integer
        ''' <summary>
        ''' Only the first member is numbered, so each later one is one higher: JianKong21_APC is 1
        ''' and so on up to JianKong30_APC at 10, and 总数 becomes 11, the group count. These members
        ''' share names with the group enums, so GSMAction_APC writes JianKongGSM_APC.JianKong20_APC
        ''' to get the index rather than the enum type.
        ''' </summary>
        JianKong20_APC = 0
        JianKong21_APC
        JianKong22_APC
        JianKong23_APC
        JianKong24_APC
        JianKong25_APC
        JianKong26_APC
        JianKong27_APC
        JianKong28_APC
        JianKong29_APC
        ''' <summary>
        ''' Group 30 is index 10. New groups belong before 总数 so that it stays equal to the number
        ''' of groups.
        ''' </summary>
        JianKong30_APC
        总数
    End Enum
    ''' <summary>
    ''' Each row is {group index, position}, forming a 57-by-2 table whose row r is named by
    ''' GSMAlarmName_APC_C(r) and GSMAlarmName_APC_E(r). For example, row 9 is {1, 8}, group 21
    ''' position 8, named 温度传感器开路警告 and Temp Sensor Open. Row 37 is {8, 6}, group 28 position 6,
    ''' named Gearbox Over Speed. A position with no row here has no name, and the enum values are
    ''' stored as Short.
    ''' </summary>
    Public GSMAction_APC(,) As Short = { _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.发电超速警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.发电欠速警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.速度信号丢失警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.停机失败警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.充电失败警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.电池过压警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.电池欠压警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.维护时间到警告}, _
        {JianKongGSM_APC.JianKong20_APC, JianKong20_APC.ECU警告}, _
        {JianKongGSM_APC.JianKong21_APC, JianKong21_APC.温度传感器开路警告}, _
        {JianKongGSM_APC.JianKong21_APC, JianKong21_APC.温度高警告}, _
        {JianKongGSM_APC.JianKong21_APC, JianKong21_APC.温度低警告}, _
        {JianKongGSM_APC.JianKong21_APC, JianKong21_APC.压力传感器开路警告}, _
        {JianKongGSM_APC.JianKong21_APC, JianKong21_APC.压力低警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.液位传感器开路警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.液位低警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器1开路警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器1高警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器1低警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器2开路警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器2高警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器2低警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器3开路警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器3高警告}, _
        {JianKongGSM_APC.JianKong22_APC, JianKong22_APC.可编程传感器3低警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器4开路警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器4高警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器4低警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器5开路警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器5高警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器5低警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器6开路警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器6高警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.可编程传感器6低警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.出口压力开路警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.出口压力高警告}, _
        {JianKongGSM_APC.JianKong23_APC, JianKong23_APC.出口压力低警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.变速箱超速警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.变速箱欠速警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.超流量警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.电池2过压警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.电池2欠压警告}, _
        {JianKongGSM_APC.JianKong28_APC, JianKong28_APC.授权时间到警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口1警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口2警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口3警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口4警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口5警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口6警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口7警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口8警告}, _
        {JianKongGSM_APC.JianKong29_APC, JianKong29_APC.输入口9警告}, _
        {JianKongGSM_APC.JianKong30_APC, JianKong30_APC.维护1警告}, _
        {JianKongGSM_APC.JianKong30_APC, JianKong30_APC.维护2警告}, _
        {JianKongGSM_APC.JianKong30_APC, JianKong30_APC.维护3警告}, _
        {JianKongGSM_APC.JianKong30_APC, JianKong30_APC.维护4警告}, _
        {JianKongGSM_APC.JianKong30_APC, JianKong30_APC.维护5警告}}

    '报警信息汉字
    Public GSMAlarmName_APC_C() As String = _
       {"超速警告", "欠速警告", "速度信号丢失警告", "停机失败警告", "充电失败警告", _
       "电池过压警告", "电池欠压警告", "维护时间到警告", "ECU警告", "温度传感器开路警告", _
       "温度高警告", "温度低警告", "压力传感器开路警告", "压力低警告", "液位传感器开路警告", _
       "液位低警告", "可编程传感器1开路警告", "可编程传感器1高警告", "可编程传感器1低警告", "可编程传感器2开路警告", _
       "可编程传感器2高警告", "可编程传感器2低警告", "可编程传感器3开路警告", "可编程传感器3高警告", "可编程传感器3低警告", _
       "可编程传感器4开路警告", "可编程传感器4高警告", "可编程传感器4低警告", "可编程传感器5开路警告", "可编程传感器5高警告", _
       "可编程传感器5低警告", "可编程传感器6开路警告", "可编程传感器6高警告", "可编程传感器6低警告", "出口压力开路警告", _
       "出口压力高警告", "出口压力低警告", "变速箱超速警告", "变速箱欠速警告", "超流量警告", _
       "电池2过压警告", "电池2欠压警告", "授权时间到警告", "输入口1警告", "输入口2警告", _
       "输入口3警告", "输入口4警告", "输入口5警告", "输入口6警告", "输入口7警告", _
       "输入口8警告", "输入口9警告", "维护1警告", "维护2警告", "维护3警告", _
       "维护4警告", "维护5警告"}
    '报警英文
    Public GSMAlarmName_APC_E() As String = _
       {"Over Speed", "Under Speed", "Loss of Speed Signal", "Failed to Stop", "Charge Alt Fail", _
       "Battery High Volt.", "Battery Low Volt.", "Maintenance Over Time", "ECU Warn", "Temp Sensor Open", _
       "High Temp Warn", "Low Temp Warn", "Pressure Sensor Open", "Low OP Warn", "Level Sensor Open", _
       "Low Level Warn", "Config Sensor 1 Open", "Config Sensor 1 High", "Config Sensor 1 Low", "Config Sensor 2 Open", _
       "Config Sensor 2 High", "Config Sensor 2 Low", "Config Sensor 3 Open", "Config Sensor 3 High", "Config Sensor 3 Low", _
       "Config Sensor 4 Open", "Config Sensor 4 High", "Config Sensor 4 Low", "Config Sensor 5 Open", "Config Sensor 5 High", _
       "Config Sensor 5 Low", "Config Sensor 6 Open", "Config Sensor 6 High", "Config Sensor 6 Low", "Outlet Pressure Open", _
       "Outlet Pressure High", "Outlet Pressure Low", "Gearbox Over Speed", "Gearbox Under Speed", "Over Flow Warn", _
       "Battery 2 High Volt.", "Battery 2 Low Volt.", "End Of The Mandate", "Aux Input 1 Warn", "Aux Input 2 Warn", _
       "Aux Input 3 Warn", "Aux Input 4 Warn", "Aux Input 5 Warn", "Aux Input 6 Warn", "Aux Input 7 Warn", _
       "Aux Input 8 Warn", "Aux Input 9 Warn", "Maintain 1 Warn", "Maintain 2 Warn", "Maintain 3 Warn", _
       "Maintain 4 Warn", "Maintain 5 Warn"}
    '报警回传内容 中文
    Public GSMBack_APC_C() As String = _
        {"工作模式", "保留", "变速箱转速", "扬程", "发动机转速", _
        "电池电压", "充电机电压", "保留", "电池2电压", "流量(m3/h)", _
        "保留", "保留", "温度传感器数值", "保留", "压力传感器数值", _
        "保留", "液位传感器数值", "保留", "可编程传感器1数值", "保留", _
        "可编程传感器2数值", "保留", "可编程传感器3数值", "保留", "可编程传感器4数值", _
        "保留", "保留", "保留", "保留", "保留", _
        "保留", "保留", "保留", "保留", "保留", _
        "保留", "保留", "可编程传感器5数值", "保留", "可编程传感器6数值", "保留", _
        "出水压力数值", "保留", "保留", "保留", "保留", _
        "保留", "保留", "保留", "保留", "保留", "保留", _
        "发动机状态", "保留", "保留", "保留", "保留", _
        "保留", "保留", "保留", "保留", "保留", _
        "累计运行时间", "保留", "保留", "保留", "累计流量m3", _
        "报警状态"}
    ''' <summary>
    ''' English labels for the same 68 positions as GSMBack_APC_C, index for index: 0 is Works Mode,
    ''' 9 is Flow(m3/h) and 67 is Alarm State. The Reserved entries hold places so later labels keep
    ''' their index, so removing one shifts every label after it in both arrays.
    ''' </summary>
    Public GSMBack_APC_E() As String = _
      {"Works Mode", "Reserved", "Gearbox Speed", "Head", "Gen Speed", _
       "Battery Volt.", "Charger Voltage", "Reserved", "Battery Volt. 2", "Flow(m3/h)", _
       "Reserved", "Reserved", "Temp Sensor", "Reserved", "Pressure Sensor", _
       "Reserved", "Level Sensor", "Reserved", "Config Sensor 1", "Reserved", _
       "Config Sensor 2", "Reserved", "Config Sensor 3", "Reserved", "Config Sensor 4", _
       "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Reserved", "Reserved", "Config Sensor 5", "Reserved", "Config Sensor 6", "Reserved", _
       "Outlet Pressure", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Gen Status", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
       "Run Time", "Reserved", "Reserved", "Reserved", "Total Flow(m3)", _
       "Alarm State"}
End Module
