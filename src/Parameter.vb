''' <summary>
''' Tables that the pages of every model share: the message texts that Common.Info picks by
''' info_Text, and the choices of the cloud pages' time zone, Ethernet and LINK lists.
''' </summary>
Module Parameter
    ''' <summary>
    ''' Each member's value is its index into info_Text_C and info_Text_E; 0 to 45 as in the Para_
    ''' tables, whose texts these arrays extend with the messages that only the shared code shows.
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
        不支持该功能 = 46
        共读取数据数 = 47
        预计需要 = 48
        分钟 = 49
        升级成功 = 50
        升级失败 = 51
        请选择正确的模块型号 = 52
        密码不能为空 = 53
    End Enum

    Public info_Text_C() As String = Para_CMM365_4G.info_Text_C.Concat({"不支持该功能！", "共读取数据数：", "，预计需要", "分钟", "升级成功！", "升级失败！", "请选择正确的模块型号！", "密码不能为空！"}).ToArray()

    Public info_Text_E() As String = Para_CMM365_4G.info_Text_E.Concat({"This function is not supported!", "Records to read: ", ", about ", " min", "Upgrade completed!", "Upgrade failed!", "Please choose the model of the module!", "The password must not be empty!"}).ToArray()

    ''' <summary>Time zones as "(UTC+hh:mm)"; the pages take the sign and hours from characters 5 to 7.</summary>
    Public UTC_C() As String = {"(UTC-12:00)", "(UTC-11:00)", "(UTC-10:00)", "(UTC-09:30)", "(UTC-09:00)", "(UTC-08:00)", "(UTC-07:00)", "(UTC-06:00)", "(UTC-05:00)", "(UTC-04:00)", "(UTC-03:30)", "(UTC-03:00)", "(UTC-02:00)", "(UTC-01:00)", "(UTC+00:00)", "(UTC+01:00)", "(UTC+02:00)", "(UTC+03:00)", "(UTC+03:30)", "(UTC+04:00)", "(UTC+04:30)", "(UTC+05:00)", "(UTC+05:30)", "(UTC+05:45)", "(UTC+06:00)", "(UTC+06:30)", "(UTC+07:00)", "(UTC+08:00)", "(UTC+08:45)", "(UTC+09:00)", "(UTC+09:30)", "(UTC+10:00)", "(UTC+10:30)", "(UTC+11:00)", "(UTC+12:00)", "(UTC+12:45)", "(UTC+13:00)", "(UTC+14:00)"}
    Public UTC_E() As String = UTC_C

    Public EthernetType_C() As String = {"不使能", "使能"}
    Public EthernetType_E() As String = {"Disable", "Enable"}
    Public EthernetType1_C() As String = {"不使能", "自动获取(DHCP)", "静态IP"}
    Public EthernetType1_E() As String = {"Disable", "DHCP", "Static IP"}

    Public LinkSet_C() As String = {"不使能", "使能"}
    Public LinkSet_E() As String = {"Disable", "Enable"}

    ''' <summary>Generator states of the SD-card records, by the state code a record holds.</summary>
    Public GensStatus_C() As String = {"待机", "启动", "运行", "停机", "故障"}
    Public GensStatus_E() As String = {"Standby", "Starting", "Running", "Stopping", "Fault"}
End Module
