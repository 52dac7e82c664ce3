''' <summary>
''' Holds the fixed display text for a configuration tool as shared string tables, with no instance
''' state. Each setting has parallel arrays in simplified Chinese (_C suffix), English (_E) and
''' sometimes traditional Chinese (_TW). The arrays in each group have the same length and order, so
''' one index selects the same option in every language. Message text is looked up through the
''' info_Text enum, whose member values are indexes into info_Text_C and info_Text_E.
''' </summary>
Public Class Para_CMM366_4G

#Region "字符串常量区"
    ''' <summary>
    ''' The members take the default values 0 to 45, one for each element of info_Text_C and
    ''' info_Text_E, in the same order. Casting a member to Integer gives the message index, so
    ''' inserting or reordering a member means changing both arrays at the same position. For
    ''' example, 保存 is 27, which selects "保存" and "Save".
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        严重故障
        一般告警
        跳闸报警
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        密码输入不一致
        应用程序已打开
        退出
        密码错误或无权操作
        文件保存成功
        文件保存失败
        保存
        新建
        打印发生错误
        打印完毕
        读历史记录成功
        读历史记录失败
        清除历史记录失败
        清除历史记录成功
        没有要保存的内容
        保存历史记录成功
        通讯已连接是否读取配置
        缺少字库文件_请与厂家联系
        输入控制器描述
        格式不对
        包含非法字符
        连接成功
        连接失败请检查网络
        连接失败
        确定删除
    End Enum
    ''' <summary>
    ''' Both port arrays have six entries, and index 0 is the disabled choice. The position is the
    ''' value that lines up across languages, not the text, which is why the trailing "5" is
    ''' repeated unchanged in both.
    ''' </summary>
    Public Shared ComPort_C() As String = New String() {"不使能", "LINK", "RS485", "RS232", "USB", "5"}
    Public Shared ComPort_E() As String = New String() {"Disable", "LINK", "RS485", "RS232", "USB", "5"}
    ''' <summary>
    ''' Three entries in every language variant. Index 1 is English and index 2 is the catch-all
    ''' other, so the variants must stay the same length.
    ''' </summary>
    Public Shared Language_C() As String = New String() {"简体中文", "英文", "其他"}
    Public Shared Language_TW() As String = New String() {"簡體中文", "英文", "其他"}
    Public Shared Language_E() As String = New String() {"Chinese", "English", "Other"}
    ''' <summary>
    ''' Baud-rate text is the same in both languages. The index is kept, not the number, so the
    ''' order 9600, 19200, 115200 is part of the mapping.
    ''' </summary>
    Public Shared Bit_C() As String = New String() {"9600", "19200", "115200"}
    Public Shared Bit_E() As String = New String() {"9600", "19200", "115200"}
    ''' <summary>
    ''' Only the last entry differs between the languages. New controller types belong before it to
    ''' keep the catch-all last in both arrays.
    ''' </summary>
    Public Shared ContrType_C As String() = New String() {"HGM6110", "HGM6120", "HGM7X10", "HGM7X20", "其他"}
    Public Shared ContrType_E As String() = New String() {"HGM6110", "HGM6120", "HGM7X10", "HGM7X20", "Other"}
    ''' <summary>
    ''' Two-state polarity lists. Index 0 is the closed state and index 1 is the open state in all
    ''' three variants.
    ''' </summary>
    Public Shared InputAv_C As String() = New String() {"闭合有效", "断开有效"}
    Public Shared InputAv_TW As String() = New String() {"閉合有效", "斷開有效"}
    Public Shared InputAv_E As String() = New String() {"Close to Activate", "Open to Activate"}
    ''' <summary>
    ''' Index 0 is the normally open output and index 1 the normally closed one, the same in every
    ''' variant.
    ''' </summary>
    Public Shared OutputAv_C As String() = New String() {"常开输出", "常闭输出"}
    Public Shared OutputAv_TW As String() = New String() {"常開輸出", "常閉輸出"}
    Public Shared OutputAv_E As String() = New String() {"Output(N/O)", "Output(N/C)"}
    ''' <summary>
    ''' Six module kinds, with the English list in the same order as the Chinese one.
    ''' </summary>
    Public Shared ModuleType_C As String() = New String() {"AMF模块", "单机自启动模块", "单机并联模块", "市电与单机并联模块", "市电与母排并联模块", "母排与母排并联模块"}
    Public Shared ModuleType_E As String() = New String() {"AMF moudle", "Single unit self-starting module", "Unit-unit parallel module", "Mains-unit parallel module", "Mains-bus parallel module", "Bus-bus parallel module"}
    ''' <summary>
    ''' Wiring codes are the same text in both languages. Only their position carries meaning.
    ''' </summary>
    Public Shared ACSystem_C As String() = New String() {"3P4W", "3P3W", "2P3W", "1P2W"}
    Public Shared ACSystem_E As String() = New String() {"3P4W", "3P3W", "2P3W", "1P2W"}
    ''' <summary>
    ''' The explicit bound 14 gives 15 elements, and VB rejects an initializer with any other count.
    ''' Each entry's two-digit prefix equals its index: "07 公共报警输出" is at index 7, and the English
    ''' array matches.
    ''' </summary>
    Public Shared Output_C() As String = New String(14) {"00 未使用", "01 输入口1有效", "02 输入口2有效", "03 RS485通信失败输出", "04 网络通信失败输出", "05 LINK通信失败输出", "06 RS232通信失败输出", "07 公共报警输出", "08 远程控制输出", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留"}
    Public Shared Output_E() As String = New String(14) {"00 Not Used", "01 Digital Input 1 Active", "02 Digital Input 2 Active", "03 RS485 Communication Failure", "04 Network Communication Failure", "05 LINK Communication Failure", "06 RS232 Communication Failure", "07 Common Alarm", "08 Remote Control Output", "09 Reserved", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved"}
    ''' <summary>
    ''' Bound 9 gives 10 entries, and each prefix matches its index. Index 9 is the factory test
    ''' mode in both languages.
    ''' </summary>
    Public Shared Input_C() As String = New String(9) {"00 未使用", "01 灯测试", "02 远程控制禁止", "03 门禁报警输入", "04 消防报警输入", "05 报警输入", "06 保留", "07 保留", "08 保留", "09 工厂测试模式"}
    Public Shared Input_E() As String = New String(9) {"00 Not Used", "01 Lamp Test", "02 Remote Control Inhibited", "03 Access Alarm Input", "04 Fire Alarm Input", "05 Alarm Input", "06 Reserved", "07 Reserved", "08 Reserved", "09 Factory Test Mode"}
    ''' <summary>
    ''' The bound 45 gives the 46 slots that info_Text indexes. Some entries use vbCrLf to split a
    ''' long prompt over lines, and the alarm headings are padded with spaces.
    ''' </summary>
    Public Shared info_Text_C() As String = New String(45) {"通讯失败！", "读取数据失败！", "写入数据失败！", "文件类型错误！", "打开文件时出错！", "提示", "警告", "错误", "读取配置完成！", "模块配置写入完成！", "未连接", "已连接", "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", "字符不存在,请选用其它字符！", "误差太大,不能写入！", " 严 重 故 障 ", " 一 般 告 警 ", " 跳 闸 报 警 ", "关于", "同样的设置已经存在输入口", "确认将配置写入模块？非专业人员请勿操作！", "密码输入不一致！", "应用程序已打开", "你确信退出", "密码错误或无权操作!", "文件保存成功", "文件保存失败", "保存", "此次操作将新建模块,你确信这样做吗?", "打印发生错误!", "打印完毕!", "读历史记录成功", "读历史记录失败", "清除历史记录失败!", "清除历史记录成功!", "没有要保存的内容!", "保存历史记录成功!", "通讯已连接，是否读取配置?", "缺少字库文件,请与厂家联系!", "输入控制器描述", "格式不对", "包含非法字符", "连接成功√", "连接失败！！请检查网线是否插好！", "连接失败！！", "你确定删除?"}
    Public Shared info_Text_E() As String = New String(45) {"The communication failure!", "Read data failure!", "The download data failure!", "Document type mistake!", "Open the document come amiss!", "Info", "Warn", "Error", "The data reads to complete", "The data writes in to complete", "COM Err", "COM OK", "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", "Character does not exist, please choose other characters!", "The error is too big, can not write!", " Critical failure ", " Warning alarm ", " ELRCTRICAL TRIP ", "About", "The options already exist.", "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", "Two input anticoincidence!", "Application is running ", "Do you make sure to exit the ", "The password err or no power to operate!", "Save completely!", "Save failure", "Save", "This operation will create new file. Are you sure to do like this?", "Print fail!", "Print completely!", "Read eventlog completely.", "Read eventlog Fail!", "Clear eventlog failed!", "Clear eventlog completely!", "Nothing to save!", "Save eventlog completely!", "Communication has been connected." & vbCrLf & "Read the configuration or not?", "The GB document doesn't exist,please contact the manufacturer!", "Input display string", "The wrong format", "Contains illegal characters", "Success", "Failure!!", "Failure!!", "Do you make sure to delete this moudle?"}

    ''' <summary>
    ''' The bound 20 gives 21 labels for returned readings. The traditional and English arrays
    ''' repeat the same 21 positions, from work mode at 0 to alarm state at 20.
    ''' </summary>
    Public Shared GSMBack_C() As String = New String(20) {"工作模式", "市电电压", "发电电压", "负载电流", "市电频率", "发电频率", "有功功率", "视在功率", "功率因数", "电池电压", "D+电压", "水温", "油压", "液位", "转速", "累计运行时间", "油机状态", "电池组电压", "机房温度", "ATS状态", "报警状态"}
    Public Shared GSMBack_TW() As String = New String(20) {"工作模式", "市電電壓", "發電電壓", "負載電流", "市電頻率", "發電頻率", "有功功率", "視在功率", "功率因數", "電池電壓", "D+電壓", "水溫", "油壓", "液位", "轉速", "累計運行時間", "油機狀態", "電池組電壓", "機房溫度", "ATS狀態", "報警狀態"}
    Public Shared GSMBack_E() As String = New String(20) {"Works Mode", "Mains Volt", "Gen Volt", "Load Current", "Mains Freq", "Gen Freq", "Load KW", "Load kVA", "Load PF", "Battery Volt", "Charge Volt(D+)", "Water Temp.(WT)", "Oil Press.(OP)", "Fuell Level", "Speed", "Total Hour", "Engine State", "Pile Volt", "Room Temperature", "ATS State", "Alarm State"}
#End Region

End Class
