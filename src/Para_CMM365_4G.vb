''' <summary>
''' Holds shared string tables for labels, dropdown choices and messages in simplified Chinese
''' (suffix _C), traditional Chinese (_TW, for some tables only) and English (_E), plus an enum that
''' names message positions. Tables with the same stem and a different suffix have equal length and
''' line up entry by entry, so one stored index means the same thing in every language. The
''' info_Text enum names positions 0 to 45 of info_Text_C and info_Text_E, so callers can fetch a
''' message by name rather than by a bare number. Every member is a Public Shared field, so all code
''' reads the same array instances through the class name without creating an object, and a change
''' to an element is seen everywhere.
''' </summary>
Public Class Para_CMM365_4G

    ''' <summary>
    ''' Five communication port choices. Index 0 is the off choice in both languages, and positions
    ''' 1 to 4 name the same ports, so a stored index of 2 maps to RS485 in either table.
    ''' </summary>
    Public Shared ComPort_C() As String = {"不使能", "LINK", "RS485", "RS232", "USB"}
    Public Shared ComPort_E() As String = {"Disable", "LINK", "RS485", "RS232", "USB"}

    ''' <summary>
    ''' Three language choices with a traditional Chinese variant. All three tables list simplified
    ''' Chinese, English and other in that order, so index 1 means English whichever table renders
    ''' it.
    ''' </summary>
    Public Shared Language_C() As String = {"简体中文", "英文", "其他"}
    Public Shared Language_TW() As String = {"簡體中文", "英文", "其他"}
    Public Shared Language_E() As String = {"Chinese", "English", "Other"}

    ''' <summary>
    ''' Baud rates stored as text. Both tables hold the same three values, so index 0 to 2 gives
    ''' 9600, 19200 or 115200, and the chosen text can be parsed straight back to a number.
    ''' </summary>
    Public Shared Bit_C() As String = {"9600", "19200", "115200"}
    Public Shared Bit_E() As String = {"9600", "19200", "115200"}

    ''' <summary>
    ''' Controller type choices. The first four entries are model codes shared by both languages,
    ''' and only the last entry, index 4, is translated.
    ''' </summary>
    Public Shared ContrType_C() As String = {"HGM6110", "HGM6120", "HGM7X10", "HGM7X20", "其他"}
    Public Shared ContrType_E() As String = {"HGM6110", "HGM6120", "HGM7X10", "HGM7X20", "Other"}

    ''' <summary>
    ''' Two input polarity choices: index 0 makes a closed contact the active state and index 1 an
    ''' open contact. The traditional Chinese table keeps the same order.
    ''' </summary>
    Public Shared InputAv_C() As String = {"闭合有效", "断开有效"}
    Public Shared InputAv_TW() As String = {"閉合有效", "斷開有效"}
    Public Shared InputAv_E() As String = {"Close to Activate", "Open to Activate"}

    ''' <summary>
    ''' Two output contact choices, with index 0 normally open and index 1 normally closed. The
    ''' order is the same in all three tables.
    ''' </summary>
    Public Shared OutputAv_C() As String = {"常开输出", "常闭输出"}
    Public Shared OutputAv_TW() As String = {"常開輸出", "常閉輸出"}
    Public Shared OutputAv_E() As String = {"Output(N/O)", "Output(N/C)"}

    ''' <summary>
    ''' Six module kinds, matched by index across languages. The English initializer spans two
    ''' source lines but still forms a single six-entry array.
    ''' </summary>
    Public Shared ModuleType_C() As String = {"AMF模块", "单机自启动模块", "单机并联模块", "市电与单机并联模块", "市电与母排并联模块", "母排与母排并联模块"}
    Public Shared ModuleType_E() As String = {"AMF moudle", "Single unit self-starting module", "Unit-unit parallel module",
                                    "Mains-unit parallel module", "Mains-bus parallel module", "Bus-bus parallel module"}

    ''' <summary>
    ''' Four AC wiring systems given as phase and wire counts, identical in both languages. For
    ''' example, 3P4W is at index 0 and 1P2W at index 3.
    ''' </summary>
    Public Shared ACSystem_C() As String = {"3P4W", "3P3W", "2P3W", "1P2W"}
    Public Shared ACSystem_E() As String = {"3P4W", "3P3W", "2P3W", "1P2W"}
    ''' <summary>
    ''' Fifteen output function labels whose two-digit prefix equals the array index. Entry 3 reads
    ''' 03, so the number shown to the user is the same as the position used to look it up. Indexes
    ''' 9 to 14 are reserved placeholders.
    ''' </summary>
    Public Shared Output_C() As String = {"00 未使用", _
                                  "01 输入口1有效", _
                                  "02 输入口2有效", _
                                  "03 RS485通信失败输出", _
                                  "04 网络通信失败输出", _
                                  "05 LINK通信失败输出", _
                                  "06 RS232通信失败输出", _
                                  "07 公共报警输出", _
                                  "08 远程控制输出", _
                                  "09 保留", _
                                  "10 保留", _
                                  "11 保留", _
                                  "12 保留", _
                                  "13 保留", _
                                  "14 保留"}

    ''' <summary>
    ''' English counterpart of the output functions, also fifteen entries with matching prefixes.
    ''' For example, index 7 is 07 Common Alarm here and the common alarm output in the Chinese
    ''' table.
    ''' </summary>
    Public Shared Output_E() As String = {"00 Not Used", _
                                  "01 Digital Input 1 Active", _
                                  "02 Digital Input 2 Active", _
                                  "03 RS485 Communication Failure", _
                                  "04 Network Communication Failure", _
                                  "05 LINK Communication Failure", _
                                  "06 RS232 Communication Failure", _
                                  "07 Common Alarm", _
                                  "08 Remote Control Output", _
            "09 Reserved", _
            "10 Reserved", _
            "11 Reserved", _
            "12 Reserved", _
            "13 Reserved", _
            "14 Reserved"}

    ''' <summary>
    ''' Ten input function labels that follow the same prefix-equals-index rule. Indexes 6 to 8 are
    ''' reserved, and index 9 selects the factory test mode.
    ''' </summary>
    Public Shared Input_C() As String = {"00 未使用", _
                               "01 灯测试", _
                               "02 远程控制禁止", _
                               "03 门禁报警输入", _
                               "04 消防报警输入", _
                               "05 报警输入", _
                               "06 保留", _
                               "07 保留", _
                               "08 保留", _
                               "09 工厂测试模式"}

    ''' <summary>
    ''' English input functions lining up with the Chinese table, so index 4 is the fire alarm input
    ''' in both.
    ''' </summary>
    Public Shared Input_E() As String = {"00 Not Used", _
                               "01 Lamp Test", _
                               "02 Remote Control Inhibited", _
                               "03 Access Alarm Input", _
                               "04 Fire Alarm Input", _
                               "05 Alarm Input", _
                               "06 Reserved", _
                               "07 Reserved", _
                               "08 Reserved", _
                               "09 Factory Test Mode"}


    ''' <summary>
    ''' Forty-six message, caption and prompt texts addressed through the info_Text enum, from entry
    ''' 0 for communication failure to entry 45 for the delete confirmation. Inserting or moving an
    ''' entry shifts every later enum value out of step, so a change must be made at the same
    ''' position in the English table and in the enum. Entry 12 embeds a vbCrLf, so that prompt
    ''' shows on two lines.
    ''' </summary>
    Public Shared info_Text_C() As String = {"通讯失败！", _
                                  "读取数据失败！", _
                                  "写入数据失败！", _
                                  "文件类型错误！", _
                                  "打开文件时出错！", _
                                  "提示", _
                                  "警告", _
                                  "错误", _
                                  "读取配置完成！", _
                                  "模块配置写入完成！", _
                                  "未连接", _
                                  "已连接", _
                                  "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", _
                                  "字符不存在,请选用其它字符！", _
                                  "误差太大,不能写入！", _
                                  " 严 重 故 障 ", _
                                  " 一 般 告 警 ", _
                                  " 跳 闸 报 警 ", _
                                  "关于", _
                                  "同样的设置已经存在输入口", _
                                  "确认将配置写入模块？非专业人员请勿操作！", _
                                  "密码输入不一致！", _
                                  "应用程序已打开", _
                                  "你确信退出", _
                                  "密码错误或无权操作!", _
                                  "文件保存成功", _
                                  "文件保存失败", _
                                  "保存", _
                                  "此次操作将新建模块,你确信这样做吗?", _
                                  "打印发生错误!", _
                                  "打印完毕!", _
                                  "读历史记录成功", _
                                  "读历史记录失败", _
                                  "清除历史记录失败!", _
                                  "清除历史记录成功!", _
                                  "没有要保存的内容!", _
                                  "保存历史记录成功!", _
                                  "通讯已连接，是否读取配置?", _
                                  "缺少字库文件,请与厂家联系!", _
                                  "输入控制器描述", _
                                  "格式不对", _
                                  "包含非法字符", _
                                  "连接成功√", _
                                  "连接失败！！请检查网线是否插好！", _
                                  "连接失败！！", _
                                  "你确定删除?" _
                        }

    ''' <summary>
    ''' English messages at the same positions as the Chinese table. Entries 12, 20 and 37 contain
    ''' vbCrLf breaks, so their line layout differs from the Chinese text. Entries 43 and 44 share
    ''' the same text, so in English the two connection failure messages read alike.
    ''' </summary>
    Public Shared info_Text_E() As String = {"The communication failure!", _
                                  "Read data failure!", _
                                  "The download data failure!", _
                                  "Document type mistake!", _
                                  "Open the document come amiss!", _
                                  "Info", _
                                  "Warn", _
                                  "Error", _
                                  "The data reads to complete", _
                                  "The data writes in to complete", _
                                  "COM Err", _
                                  "COM OK", _
                                  "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
                                  "Character does not exist, please choose other characters!", _
                                  "The error is too big, can not write!", _
                                  " Critical failure ", _
                                  " Warning alarm ", _
                                  " ELRCTRICAL TRIP ", _
                                  "About", _
                                  "The options already exist.", _
                                  "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", _
                                  "Two input anticoincidence!", _
                                  "Application is running ", _
                                  "Do you make sure to exit the ", _
                                  "The password err or no power to operate!", _
                                  "Save completely!", _
                                  "Save failure", _
                                  "Save", _
                                  "This operation will create new file. Are you sure to do like this?", _
                                  "Print fail!", _
                                  "Print completely!", _
                                  "Read eventlog completely.", _
                                  "Read eventlog Fail!", _
                                  "Clear eventlog failed!", _
                                  "Clear eventlog completely!", _
                                  "Nothing to save!", _
                                  "Save eventlog completely!", _
                                  "Communication has been connected." & vbCrLf & "Read the configuration or not?", _
                                  "The GB document doesn't exist,please contact the manufacturer!", _
                                  "Input display string", _
                                  "The wrong format", _
                                  "Contains illegal characters", _
                                  "Success", _
                                  "Failure!!", _
                                  "Failure!!", _
                                  "Do you make sure to delete this moudle?" _
                                  }


    ''' <summary>
    ''' Twenty-one names of reported generator and mains readings, from work mode at index 0 to
    ''' alarm state at index 20. The traditional Chinese and English tables keep this order, so
    ''' index 11 is water temperature in all three.
    ''' </summary>
    Public Shared GSMBack_C() As String = {"工作模式", _
                                  "市电电压", _
                                  "发电电压", _
                                  "负载电流", _
                                  "市电频率", _
                                  "发电频率", _
                                  "有功功率", _
                                  "视在功率", _
                                  "功率因数", _
                                  "电池电压", _
                                  "D+电压", _
                                  "水温", _
                                  "油压", _
                                  "液位", _
                                  "转速", _
                                  "累计运行时间", _
                                  "油机状态", _
                                  "电池组电压", _
                                  "机房温度", _
                                  "ATS状态", _
                                  "报警状态"}


    ''' <summary>
    ''' Traditional Chinese rendering of the same twenty-one readings, entry for entry with the
    ''' simplified table.
    ''' </summary>
    Public Shared GSMBack_TW() As String = {"工作模式", _
                                  "市電電壓", _
                                  "發電電壓", _
                                  "負載電流", _
                                  "市電頻率", _
                                  "發電頻率", _
                                  "有功功率", _
                                  "視在功率", _
                                  "功率因數", _
                                  "電池電壓", _
                                  "D+電壓", _
                                  "水溫", _
                                  "油壓", _
                                  "液位", _
                                  "轉速", _
                                  "累計運行時間", _
                                  "油機狀態", _
                                  "電池組電壓", _
                                  "機房溫度", _
                                  "ATS狀態", _
                                  "報警狀態"}


    ''' <summary>
    ''' English rendering of the readings. For example, index 15 labels the total running hours and
    ''' index 17 the battery pile voltage, matching the Chinese entries at those positions.
    ''' </summary>
    Public Shared GSMBack_E() As String = {"Works Mode", _
                                "Mains Volt", _
                                "Gen Volt", _
                                "Load Current", _
                                "Mains Freq", _
                                "Gen Freq", _
                                "Load KW", _
                                "Load kVA", _
                                "Load PF", _
                                "Battery Volt", _
                                "Charge Volt(D+)", _
                                "Water Temp.(WT)", _
                                "Oil Press.(OP)", _
                                "Fuell Level", _
                                "Speed", _
                                "Total Hour", _
                                "Engine State", _
                                "Pile Volt", _
                                "Room Temperature", _
                                "ATS State", _
                                "Alarm State"}

    ''' <summary>
    ''' Names for info_Text_C and info_Text_E positions, numbered explicitly from 0 to 45 without
    ''' gaps, so a value converted to Integer is the array index. For example, info_Text.密码错误或无权操作
    ''' is 24, which selects the password error message in either table.
    ''' </summary>
    Public Enum info_Text
        通讯失败 = 0
        读取数据失败 = 1
        写入数据失败 = 2
        文件类型错误 = 3
        打开文件时出错 = 4
        提示 = 5
        警告 = 6
        错误 = 7
        读取配置完成 = 8
        模块配置写入完成 = 9
        未连接 = 10
        已连接 = 11
        清除历史记录提示 = 12
        字符不存在_请选用其它字符 = 13
        误差太大_不能写入 = 14
        严重故障 = 15
        一般告警 = 16
        跳闸报警 = 17
        关于 = 18
        同样的设置已经存在输入口 = 19
        确认将配置写入模块_非专业人员请勿操作 = 20
        密码输入不一致 = 21
        应用程序已打开 = 22
        退出 = 23
        密码错误或无权操作 = 24
        文件保存成功 = 25
        文件保存失败 = 26
        保存 = 27
        新建 = 28
        打印发生错误 = 29
        打印完毕 = 30
        读历史记录成功 = 31
        读历史记录失败 = 32
        清除历史记录失败 = 33
        清除历史记录成功 = 34
        没有要保存的内容 = 35
        保存历史记录成功 = 36
        通讯已连接是否读取配置 = 37
        缺少字库文件_请与厂家联系 = 38
        输入控制器描述 = 39
        格式不对 = 40
        包含非法字符 = 41
        连接成功 = 42
        连接失败请检查网络 = 43
        连接失败 = 44
        确定删除 = 45

    End Enum

End Class
