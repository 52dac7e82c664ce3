''' <summary>
''' Lays out the address map of one device as constants and enums. Each Addr_ constant is marked as
''' a base address, and the enum beside it names the slots of that block. Members count up by one
''' from zero in declaration order, so a member's value is its position within the block, and the
''' trailing 总数 equals the number of slots before it. Enum_BigConfig and JianKong list blocks rather
''' than slots inside one block. No member is given an explicit value past the first, so inserting
''' or removing a member shifts every later value and 总数.
''' </summary>
Public Class Enum_CMM366_3G

    '*******************config*****基地址********
    Public Const Addr_JianKong As UInt32 = &H0
    '*******************config*****GateWay********
    Public Const Addr_Config_GateWay As UInt32 = &H44C
    ''' <summary>
    ''' Site name takes slots 0–19, server URL 20–39, user name 40–49 and module password 50–57.
    ''' 服务器端口 is 58 and 保留2–10 are 59–67, so 总数 is 68. From base &amp;H44C (1100) the block ends at
    ''' 1167, below Addr_Config_GPS at &amp;H4B0 (1200), so at most 32 more slots fit before the two
    ''' blocks overlap.
    ''' </summary>
    Public Enum Config_GateWay
        站点名称1 = 0   '字符数2
        站点名称2
        站点名称3
        站点名称4
        站点名称5
        站点名称6
        站点名称7
        站点名称8
        站点名称9
        站点名称10
        站点名称11
        站点名称12
        站点名称13
        站点名称14
        站点名称15
        站点名称16
        站点名称17
        站点名称18
        站点名称19
        站点名称20

        服务器URL1
        服务器URL2
        服务器URL3
        服务器URL4
        服务器URL5
        服务器URL6
        服务器URL7
        服务器URL8
        服务器URL9
        服务器URL10
        服务器URL11
        服务器URL12
        服务器URL13
        服务器URL14
        服务器URL15
        服务器URL16
        服务器URL17
        服务器URL18
        服务器URL19
        服务器URL20

        注册用户名1
        注册用户名2
        注册用户名3
        注册用户名4
        注册用户名5
        注册用户名6
        注册用户名7
        注册用户名8
        注册用户名9
        注册用户名10

        模块密码1
        模块密码2
        模块密码3
        模块密码4
        模块密码5
        模块密码6
        模块密码7
        模块密码8

        服务器端口

        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10

        总数
    End Enum

    '*******************config*****GPS********
    Public Const Addr_Config_GPS As UInt32 = &H4B0
    ''' <summary>
    ''' GPS使能 is 0. Longitude, latitude and altitude each take a low slot and then a high slot, at
    ''' 1–6, and 保留3–10 fill 7–14, so 总数 is 15. The base &amp;H4B0 (1200) is 100 below
    ''' Addr_Config_GSM.
    ''' </summary>
    Public Enum Config_GPS
        GPS使能
        经度低位
        经度高位
        纬度低位
        纬度高位
        设置海拔低位
        设置海拔高位
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10

        总数
    End Enum

    '*******************config*****GSM********
    Public Const Addr_Config_GSM As UInt32 = &H514
    ''' <summary>
    ''' APN spans 3–22, GPRS密码 23–32, 短信中心号码 33–42 and 保留1–10 43–52, giving 总数 = 53. From base
    ''' &amp;H514 (1300) that reaches 1352, short of Addr_Config_Input at &amp;H5DC (1500).
    ''' </summary>
    Public Enum Config_GSM
        GSM使能
        PIN使能
        PIN
        APN1
        APN2
        APN3
        APN4
        APN5
        APN6
        APN7
        APN8
        APN9
        APN10
        APN11
        APN12
        APN13
        APN14
        APN15
        APN16
        APN17
        APN18
        APN19
        APN20
        GPRS密码1
        GPRS密码2
        GPRS密码3
        GPRS密码4
        GPRS密码5
        GPRS密码6
        GPRS密码7
        GPRS密码8
        GPRS密码9
        GPRS密码10
        短信中心号码1
        短信中心号码2
        短信中心号码3
        短信中心号码4
        短信中心号码5
        短信中心号码6
        短信中心号码7
        短信中心号码8
        短信中心号码9
        短信中心号码10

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

        总数
    End Enum

    ''' <summary>
    ''' &amp;H1770 is 6000, the highest of the config bases, so this block is not placed next to
    ''' Config_GSM at 1300.
    ''' </summary>
    Public Const Addr_Cofig_GSM1 As UInt32 = &H1770
    ''' <summary>
    ''' SMS使能 is 0. Each of the five phone numbers has an enable slot followed by ten number slots,
    ''' 11 per number, covering 1–55. 描述1–40 sit at 56–95, 短信通知内容设置 at 96–115 and 短信回传内容设置 at
    ''' 116–125. The two single settings are 126 and 127, and 总数 is 128.
    ''' </summary>
    Public Enum Config_GSM1
        SMS使能

        电话号码1使能
        电话号码11
        电话号码12
        电话号码13
        电话号码14
        电话号码15
        电话号码16
        电话号码17
        电话号码18
        电话号码19
        电话号码110
        电话号码2使能
        电话号码21
        电话号码22
        电话号码23
        电话号码24
        电话号码25
        电话号码26
        电话号码27
        电话号码28
        电话号码29
        电话号码210
        电话号码3使能
        电话号码31
        电话号码32
        电话号码33
        电话号码34
        电话号码35
        电话号码36
        电话号码37
        电话号码38
        电话号码39
        电话号码310
        电话号码4使能
        电话号码41
        电话号码42
        电话号码43
        电话号码44
        电话号码45
        电话号码46
        电话号码47
        电话号码48
        电话号码49
        电话号码410
        电话号码5使能
        电话号码51
        电话号码52
        电话号码53
        电话号码54
        电话号码55
        电话号码56
        电话号码57
        电话号码58
        电话号码59
        电话号码510

        描述1

        描述2
        描述3
        描述4
        描述5
        描述6
        描述7
        描述8
        描述9
        描述10
        描述11
        描述12
        描述13
        描述14
        描述15
        描述16
        描述17
        描述18
        描述19
        描述20
        描述21
        描述22
        描述23
        描述24
        描述25
        描述26
        描述27
        描述28
        描述29
        描述30
        描述31
        描述32
        描述33
        描述34
        描述35
        描述36
        描述37
        描述38
        描述39
        描述40
        短信通知内容设置1
        短信通知内容设置2
        短信通知内容设置3
        短信通知内容设置4
        短信通知内容设置5
        短信通知内容设置6
        短信通知内容设置7
        短信通知内容设置8
        短信通知内容设置9
        短信通知内容设置10
        短信通知内容设置11
        短信通知内容设置12
        短信通知内容设置13
        短信通知内容设置14
        短信通知内容设置15
        短信通知内容设置16
        短信通知内容设置17
        短信通知内容设置18
        短信通知内容设置19
        短信通知内容设置20
        短信回传内容设置1
        短信回传内容设置2
        短信回传内容设置3
        短信回传内容设置4
        短信回传内容设置5
        短信回传内容设置6
        短信回传内容设置7
        短信回传内容设置8
        短信回传内容设置9
        短信回传内容设置10
        短信通信失败动作类型
        短信报警语言
        总数
    End Enum

    '*******************config*****Input********
    Public Const Addr_Config_Input As UInt32 = &H5DC
    ''' <summary>
    ''' Each input port takes three slots, port 1 at 0–2 and port 2 at 3–5, so field f (0–2) of port
    ''' n sits at (n−1)×3+f and 总数 is 6. Adding a field to port 1 moves every port 2 slot.
    ''' </summary>
    Public Enum Config_Input
        输入口1设置
        输入口1有效类型
        输入口1输入延时

        输入口2设置
        输入口2有效类型
        输入口2输入延时

        总数
    End Enum

    '*******************config*****Output********
    Public Const Addr_Config_Output As UInt32 = &H640
    ''' <summary>
    ''' Output port 1 has only two slots, 有效类型 at 0 and 设置 at 1, the reverse of the order used for
    ''' the input ports; 总数 is 2.
    ''' </summary>
    Public Enum Config_Output
        输出口1有效类型
        输出口1设置

        总数
    End Enum

    '*******************config*****模块名称********
    Public Const Addr_Config_MoudleName As UInt32 = &H6A4
    ''' <summary>
    ''' Eight module names of 20 slots each fill 0–159, so module n's name starts at (n−1)×20.
    ''' 调试人员名称名称, 联系电话 and 安装时间 then take 20 slots apiece from 160, 180 and 200, making 总数 220. From
    ''' &amp;H6A4 (1700) the block ends at 1919.
    ''' </summary>
    Public Enum Config_MoudleName
        模块1名称1
        模块1名称2
        模块1名称3
        模块1名称4
        模块1名称5
        模块1名称6
        模块1名称7
        模块1名称8
        模块1名称9
        模块1名称10
        模块1名称11
        模块1名称12
        模块1名称13
        模块1名称14
        模块1名称15
        模块1名称16
        模块1名称17
        模块1名称18
        模块1名称19
        模块1名称20

        模块2名称1
        模块2名称2
        模块2名称3
        模块2名称4
        模块2名称5
        模块2名称6
        模块2名称7
        模块2名称8
        模块2名称9
        模块2名称10
        模块2名称11
        模块2名称12
        模块2名称13
        模块2名称14
        模块2名称15
        模块2名称16
        模块2名称17
        模块2名称18
        模块2名称19
        模块2名称20

        模块3名称1
        模块3名称2
        模块3名称3
        模块3名称4
        模块3名称5
        模块3名称6
        模块3名称7
        模块3名称8
        模块3名称9
        模块3名称10
        模块3名称11
        模块3名称12
        模块3名称13
        模块3名称14
        模块3名称15
        模块3名称16
        模块3名称17
        模块3名称18
        模块3名称19
        模块3名称20

        模块4名称1
        模块4名称2
        模块4名称3
        模块4名称4
        模块4名称5
        模块4名称6
        模块4名称7
        模块4名称8
        模块4名称9
        模块4名称10
        模块4名称11
        模块4名称12
        模块4名称13
        模块4名称14
        模块4名称15
        模块4名称16
        模块4名称17
        模块4名称18
        模块4名称19
        模块4名称20

        模块5名称1
        模块5名称2
        模块5名称3
        模块5名称4
        模块5名称5
        模块5名称6
        模块5名称7
        模块5名称8
        模块5名称9
        模块5名称10
        模块5名称11
        模块5名称12
        模块5名称13
        模块5名称14
        模块5名称15
        模块5名称16
        模块5名称17
        模块5名称18
        模块5名称19
        模块5名称20

        模块6名称1
        模块6名称2
        模块6名称3
        模块6名称4
        模块6名称5
        模块6名称6
        模块6名称7
        模块6名称8
        模块6名称9
        模块6名称10
        模块6名称11
        模块6名称12
        模块6名称13
        模块6名称14
        模块6名称15
        模块6名称16
        模块6名称17
        模块6名称18
        模块6名称19
        模块6名称20

        模块7名称1
        模块7名称2
        模块7名称3
        模块7名称4
        模块7名称5
        模块7名称6
        模块7名称7
        模块7名称8
        模块7名称9
        模块7名称10
        模块7名称11
        模块7名称12
        模块7名称13
        模块7名称14
        模块7名称15
        模块7名称16
        模块7名称17
        模块7名称18
        模块7名称19
        模块7名称20

        模块8名称1
        模块8名称2
        模块8名称3
        模块8名称4
        模块8名称5
        模块8名称6
        模块8名称7
        模块8名称8
        模块8名称9
        模块8名称10
        模块8名称11
        模块8名称12
        模块8名称13
        模块8名称14
        模块8名称15
        模块8名称16
        模块8名称17
        模块8名称18
        模块8名称19
        模块8名称20

        调试人员名称名称1
        调试人员名称名称2
        调试人员名称名称3
        调试人员名称名称4
        调试人员名称名称5
        调试人员名称名称6
        调试人员名称名称7
        调试人员名称名称8
        调试人员名称名称9
        调试人员名称名称10
        调试人员名称名称11
        调试人员名称名称12
        调试人员名称名称13
        调试人员名称名称14
        调试人员名称名称15
        调试人员名称名称16
        调试人员名称名称17
        调试人员名称名称18
        调试人员名称名称19
        调试人员名称名称20

        联系电话1
        联系电话2
        联系电话3
        联系电话4
        联系电话5
        联系电话6
        联系电话7
        联系电话8
        联系电话9
        联系电话10
        联系电话11
        联系电话12
        联系电话13
        联系电话14
        联系电话15
        联系电话16
        联系电话17
        联系电话18
        联系电话19
        联系电话20

        安装时间1
        安装时间2
        安装时间3
        安装时间4
        安装时间5
        安装时间6
        安装时间7
        安装时间8
        安装时间9
        安装时间10
        安装时间11
        安装时间12
        安装时间13
        安装时间14
        安装时间15
        安装时间16
        安装时间17
        安装时间18
        安装时间19
        安装时间20

        总数
    End Enum

    '*******************config*****模块配置********
    Public Const Addr_Config_MoudleConfig As UInt32 = &HBB8
    ''' <summary>
    ''' Only module 1 is listed: seven rating slots at 0–6 and three 保留 at 7–9, so 总数 is 10. The
    ''' base &amp;HBB8 (3000) is 100 below Addr_Config_MoudleUserDefine.
    ''' </summary>
    Public Enum Config_MoudleConfig
        模块1模块类型
        模块1额定转速
        模块1供电模式
        模块1额定电压
        模块1额定频率
        模块1额定电流
        模块1额定功率

        模块1保留1
        模块1保留2
        模块1保留3


        总数
    End Enum

    '*******************config*****模块自定义描述********
    Public Const Addr_Config_MoudleUserDefine As UInt32 = &HC1C
    ''' <summary>
    ''' Five descriptions for module 1 take 20 character slots each, so description d, character c
    ''' sits at (d−1)×20+c−1. For example, 描述2字符1 is 20, and 总数 is 100. The base is &amp;HC1C
    ''' (3100).
    ''' </summary>
    Public Enum Config_MoudleUserDefine
        模块1自定义描述1字符1
        模块1自定义描述1字符2
        模块1自定义描述1字符3
        模块1自定义描述1字符4
        模块1自定义描述1字符5
        模块1自定义描述1字符6
        模块1自定义描述1字符7
        模块1自定义描述1字符8
        模块1自定义描述1字符9
        模块1自定义描述1字符10
        模块1自定义描述1字符11
        模块1自定义描述1字符12
        模块1自定义描述1字符13
        模块1自定义描述1字符14
        模块1自定义描述1字符15
        模块1自定义描述1字符16
        模块1自定义描述1字符17
        模块1自定义描述1字符18
        模块1自定义描述1字符19
        模块1自定义描述1字符20

        模块1自定义描述2字符1
        模块1自定义描述2字符2
        模块1自定义描述2字符3
        模块1自定义描述2字符4
        模块1自定义描述2字符5
        模块1自定义描述2字符6
        模块1自定义描述2字符7
        模块1自定义描述2字符8
        模块1自定义描述2字符9
        模块1自定义描述2字符10
        模块1自定义描述2字符11
        模块1自定义描述2字符12
        模块1自定义描述2字符13
        模块1自定义描述2字符14
        模块1自定义描述2字符15
        模块1自定义描述2字符16
        模块1自定义描述2字符17
        模块1自定义描述2字符18
        模块1自定义描述2字符19
        模块1自定义描述2字符20

        模块1自定义描述3字符1
        模块1自定义描述3字符2
        模块1自定义描述3字符3
        模块1自定义描述3字符4
        模块1自定义描述3字符5
        模块1自定义描述3字符6
        模块1自定义描述3字符7
        模块1自定义描述3字符8
        模块1自定义描述3字符9
        模块1自定义描述3字符10
        模块1自定义描述3字符11
        模块1自定义描述3字符12
        模块1自定义描述3字符13
        模块1自定义描述3字符14
        模块1自定义描述3字符15
        模块1自定义描述3字符16
        模块1自定义描述3字符17
        模块1自定义描述3字符18
        模块1自定义描述3字符19
        模块1自定义描述3字符20

        模块1自定义描述4字符1
        模块1自定义描述4字符2
        模块1自定义描述4字符3
        模块1自定义描述4字符4
        模块1自定义描述4字符5
        模块1自定义描述4字符6
        模块1自定义描述4字符7
        模块1自定义描述4字符8
        模块1自定义描述4字符9
        模块1自定义描述4字符10
        模块1自定义描述4字符11
        模块1自定义描述4字符12
        模块1自定义描述4字符13
        模块1自定义描述4字符14
        模块1自定义描述4字符15
        模块1自定义描述4字符16
        模块1自定义描述4字符17
        模块1自定义描述4字符18
        模块1自定义描述4字符19
        模块1自定义描述4字符20

        模块1自定义描述5字符1
        模块1自定义描述5字符2
        模块1自定义描述5字符3
        模块1自定义描述5字符4
        模块1自定义描述5字符5
        模块1自定义描述5字符6
        模块1自定义描述5字符7
        模块1自定义描述5字符8
        模块1自定义描述5字符9
        模块1自定义描述5字符10
        模块1自定义描述5字符11
        模块1自定义描述5字符12
        模块1自定义描述5字符13
        模块1自定义描述5字符14
        模块1自定义描述5字符15
        模块1自定义描述5字符16
        模块1自定义描述5字符17
        模块1自定义描述5字符18
        模块1自定义描述5字符19
        模块1自定义描述5字符20
        总数
    End Enum

    '*******************config*****云********
    Public Const Addr_Config_Cloud As UInt32 = &H1388
    ''' <summary>
    ''' Eighteen slots run from 模块1通信端口 at 0 to LINK设置 at 17, from base &amp;H1388 (5000). The
    ''' longitude, latitude and altitude pairs again put the low slot before the high one, at 5–10.
    ''' </summary>
    Public Enum Config_Cloud
        模块1通信端口
        模块1波特率
        模块1ID
        模块1型号
        模块1位置信息
        模块1经度低位
        模块1经度高位
        模块1纬度低位
        模块1纬度高位
        设置海拔低位
        设置海拔高位
        历史数据间隔
        时区
        时区序号
        自动获得通信端口
        以太网设置
        实时数据上传间隔
        LINK设置

        总数
    End Enum

    '*******************config******二合一*************
    Public Enum Enum_BigConfig
        ''' <summary>
        ''' These members share names with the block enums above but are separate values, 0–9 in the
        ''' order of those blocks, with 总数 = 10. Inside this class an unqualified Config_GateWay
        ''' names the enum type, so the index must be written Enum_BigConfig.Config_GateWay.
        ''' </summary>
        Config_GateWay = 0
        Config_GPS
        Config_GSM
        Config_GSM1
        Config_Input
        Config_Output
        Config_MoudleName
        Config_MoudleConfig
        Config_MoudleUserDefine
        Config_Cloud
        总数
    End Enum

    '*******************func_05******地址*************
    Public Const Addr_Fun_05 As UInt32 = &H3A98

    '*******************func_05******寄存器*************
    Public Enum Fun_05
        遥控1路合闸 = 0
        遥控分闸
        遥控2路合闸
        遥控分闸_同地址0001H
        自动_手动
        ''' <summary>
        ''' Fun_05's 16 members run 0–15 and, unlike the other enums, have no 总数, so their count
        ''' cannot be read from the enum. S1主用状态设置 is 5 and S2主用状态设置 is 6. Addr_Fun_05 is &amp;H3A98
        ''' (15000).
        ''' </summary>
        S1主用状态设置
        S2主用状态设置
        报警复位
        遥控发电机组开机
        遥控发电机组停机
        保留1
        保留2
        遥控输出口1输出
        遥控输出口2输出
        遥控输出口3输出
        遥控输出口4输出
        遥控输出口5输出
        遥控输出口6输出
    End Enum

    '*******************com_config_assitant******地址*************
    Public Const Addr_ModuleInfo As UInt32 = &H26AC
    ''' <summary>
    ''' Bootloader, software and hardware each take five slots (version, revision, year, month,
    ''' day), at 0–4, 5–9 and 10–14. 产品名称 is 15 and 产品型号 is 16, the low and high module ID slots are
    ''' 17 and 18, and 保留1–4 are 19–22, so 总数 is 23. From &amp;H26AC (9900) the block ends at 9922.
    ''' </summary>
    Public Enum ModuleInfo
        BootLoader版本 = 0
        BootLoader修订版本
        BootLoader发布年
        BootLoader发布月
        BootLoader发布日
        软件版本
        软件修订版本
        软件发布年
        软件发布月
        软件发布日
        硬件版本
        硬件修订版本
        硬件发布年
        硬件发布月
        硬件发布日
        产品名称
        产品型号
        模块ID低
        模块ID高

        保留1
        保留2
        保留3
        保留4

        总数
    End Enum


    '*******************监控*****第一块************
    Public Enum JianKong0
        电源指示灯 = 0
        以太网通信状
        ''' <summary>
        ''' 电源指示灯 through RS232通信状态 take 0–5, the two input warnings 6 and 7, and 保留4–11 8–15, so 总数
        ''' is 16, as it is in JianKong1–JianKong3. The monitoring area is marked with base
        ''' Addr_JianKong = &amp;H0.
        ''' </summary>
        USB通信状
        RS485通信状态
        LINK通信状态
        RS232通信状态
        输入口1警告
        输入口2警告
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        总数
    End Enum

    '*******************监控*****第二块************
    Public Enum JianKong1
        输入口1停机报警 = 0
        输入口2停机报警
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
        保留13
        保留14
        总数
    End Enum

    '*******************监控*****第三块************
    Public Enum JianKong2
        输入口1状态 = 0
        输入口2状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        输出口1状态
        输出口2状态
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        总数
    End Enum

    '*******************监控*****第4块************
    Public Enum JianKong3
        输入口1指示 = 0
        输入口2指示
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
        保留13
        保留14
        总数
    End Enum

    ''' <summary>
    ''' JianKong0–JianKong6 take 0–6, so 模块电压 is 7, GSM信号强度 8, 卫星个数 9 and the longitude and latitude
    ''' pairs 10–13. The first four names match the enums JianKong0–JianKong3 above, each with 16
    ''' positions before 总数. In JianKong2 the output states sit at 8 and 9, after six 保留.
    ''' </summary>
    Public Enum JianKong
        JianKong0 = 0
        JianKong1
        JianKong2

        ''' <summary>
        ''' Inserting a member among JianKong3–JianKong6 shifts 模块电压 and every later index,
        ''' including 总数, which is 46 here.
        ''' </summary>
        JianKong3
        JianKong4
        JianKong5
        JianKong6

        模块电压
        ''' <summary>
        ''' 模块ID_H1–H4 sit at 14–17 and L1–L2 at 18–19, then 海拔高度L/H at 20–21. Controller model and
        ''' versions are 24–26, the release date 27–29, and the controller clock from year to second
        ''' 32–38, with 保留7–13 at 39–45.
        ''' </summary>
        GSM信号强度
        卫星个数
        经度低位
        经度高位
        纬度低位
        纬度高位
        模块ID_H1
        模块ID_H2
        模块ID_H3
        模块ID_H4
        模块ID_L1
        模块ID_L2

        海拔高度L
        海拔高度H
        保留3
        保留4
        控制器型号
        控制器软件版本
        控制器硬件版本
        发布年
        发布月
        发布日
        保留5
        保留6
        控制器时间年
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13

        总数
    End Enum
    '*******************参数修正*************
    Public Const Addr_CompanyJZ As UInt32 = &H2328

    ''' <summary>
    ''' Coefficients start from base &amp;H2328 (9000), 900 below Addr_ModuleInfo. 保留1 is 0, the
    ''' UAB, UBC and UCA line voltages with suffixes 1 and 2 are 1–6, and the UA, UB and UC phase
    ''' voltages are 7–12. Currents IA–IN are 13–16, 电池电压系数 is 17 and 保留2 is 18.
    ''' </summary>
    Public Enum CompanyJZ
        保留1 = 0
        UAB1系数
        UBC1系数
        UCA1系数

        UAB2系数
        UBC2系数
        UCA2系数
        UA1系数
        UB1系数
        UC1系数

        UA2系数
        UB2系数
        UC2系数

        IA系数
        IB系数
        IC系数
        IN系数
        电池电压系数

        保留2

        ''' <summary>
        ''' Power factor coefficients follow in four groups of three, phases A–C: UA1 3P4L at 19–21,
        ''' UA1 3P3L at 22–24, UA2 3P4L at 25–27 and UA2 3P3L at 28–30, so 总数 is 31.
        ''' </summary>
        UA1相功率因数系数3P4L
        UB1相功率因数系数3P4L
        UC1相功率因数系数3P4L

        UA1相功率因数系数3P3L
        UB1相功率因数系数3P3L
        UC1相功率因数系数3P3L

        UA2相功率因数系数3P4L
        UB2相功率因数系数3P4L
        UC2相功率因数系数3P4L

        UA2相功率因数系数3P3L
        UB2相功率因数系数3P3L
        UC2相功率因数系数3P3L
        总数
    End Enum
End Class
