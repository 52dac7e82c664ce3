Imports System.Threading
Imports System.IO.Ports
Imports System
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Timers
''' <summary>
''' Process-wide state shared by every form and the serial code, with one copy for the whole
''' application, so a value written by one reader or writer is seen by all the others.
''' </summary>
Module Define
    '控制器枚举
    Public ContrNames() As String = {"CMM366B-4G", "CMM368", "CMM366-ET", "CMM366-3G", "CMM366-WIFI", "CMM365-2G", _
                                     "CMM366-4G", "CMM366A-ET", "CMM366A-3G", "CMM366A-WIFI", "CMM366A-4G", "CMM365A-2G", "CMM366-4G-WP", "CMM366-4G-DORMENIA", "CMM365-4G", "CMM366-4G-DORMENIA-RF", "CMM376-4G"}

    ''' <summary>
    ''' Values run 0 to 16 in declaration order and are used in the same order as ContrNames.
    ''' Inserting or moving a member shifts every later value, so both lists must change together.
    ''' </summary>
    Public Enum Enum_ContrType As Integer
        CMM366B_4G
        CMM368
        CMM366_ET
        CMM366_3G
        CMM366_WiFi
        CMM365_2G
        CMM366_4G
        CMM366A_ET
        CMM366A_3G
        CMM366A_WiFi
        CMM366A_4G
        CMM365A_2G
        CMM366_4G_WP
        CMM366B_4G_DORMENIA
        CMM365_4G
        CMM366B_4G_DORMENIA_RF
        CMM376_4G
    End Enum

    Public RunTimeH As UInt16
    Public RunTimeM As UInt16

    ''' <summary>
    ''' The page open in the main window, none until a node opens one (so that the module stand-in
    ''' can build a model's blocks without a display). Clicking it only hands focus back to the main tree.
    ''' </summary>
    Public WithEvents fr As Form
    Public Sub Fr_Click(sender As System.Object, e As System.EventArgs) Handles fr.Click
        FrmMain.TreeView1.Focus()
    End Sub
    '串口定时器
    Public ComTimer As Timers.Timer
    '=====软件变量
    Public ModAddr As Byte                         '---模块地址
    Public ModName As String   '---模块型号
    Public MonitorModName As String   '---模块型号  监控 界面上显示用
    Public Enum Language       '软件界面语言版本
        简体中文
        英文
        其它
    End Enum
    Public LanguageSoft As Language
    Public ComPort As String                       '---串口号
    ''' <summary>
    ''' Bounds of 1 in each dimension give a 2 x 2 array.
    ''' </summary>
    Public OperatePW(1, 1) As String                '---操作密码
    Public OperatePower As Byte                    '---操作等级
    ''' <summary>
    ''' Operate levels, lowest first; Main_Work lets 监视, 用户, 厂家 and 测试 write a configuration
    ''' and 监视, 自检, 厂家 and 测试 write calibration.
    ''' </summary>
    Public Enum OperatePowers
        只读
        自检
        监视
        用户
        厂家
        测试
    End Enum
    Public _BaudRate As Integer                    '---波特率
    '=====软件变量

    Public ContrConfig As Controller              '控制器 配置变量
    ''' <summary>
    ''' A VB bound is inclusive, so this holds 47 words, indices 0 to 46, which is as many as
    ''' JianKong.总数.
    ''' </summary>
    Public RealTimeData(46) As UInt16               '控制器 实时数据
    ''' <summary>
    ''' Holds 46 words, indices 0 to 45.
    ''' </summary>
    Public BitData(45) As UInt16                    '将实时数据每一位状态 转化为单个数据
    Public GetName() As String                      '从数据库中获取名称


    Public Tmr_Rxd_Flag As Boolean                   '定时器中断判断标志
    Public Com_Hold As Boolean                       '数据接收停顿标志
    ''' <summary>
    ''' Starts True so the link counts as faulted until a good exchange clears it.
    ''' </summary>
    Public Com_Err As Boolean = True                         '通讯正否故障
    Public ComData_Err As Boolean = True                     '通讯数据正确否
    Public COM As SerialPort = New SerialPort   '串口通信
    Public CRCL As Byte
    Public CRCH As Byte
    Public USB_Com As Boolean                       '---USB通信
    Public YzCode As Byte                           '---以太网验证码
    ''' <summary>
    ''' XHnum and RConfigTimes are Shared, so there is one copy for all Cmd values. The other fields
    ''' are per value, and Cmd is a structure, so assigning ComCmd to another variable copies its
    ''' flags.
    ''' </summary>
    Public Structure Cmd           '通讯命令
        Public Shared XHnum As Integer = 0
        Public Shared RConfigTimes As Integer = 0
        Public RConfig As Boolean
        Public WConfig As Boolean
        Public RemoteControl As Byte
        Public RData As Byte

        Public RModeConfig As Boolean
        Public RLCDDisPlay As Boolean
        Public ClrEventLog As Boolean
        Public ReadEventLog As Boolean
        Public ReadJZData As Boolean
        ''' <summary>
        ''' A 32-bit number, not a Boolean like its neighbours, so tests on it compare against zero.
        ''' </summary>
        Public WriteJZData As UInt32
        Public RMonitorConfig As Boolean
        Public ReadModuleInfo As Boolean
        Public WriteClearFlash As Boolean
        Public WriteChars As Boolean
        Public WriteLangString As Boolean
        Public ReadUcode As Boolean
        Public UpdateControllor As Boolean

        '=====SD卡操作
        Public ReadSDCard_Count As Boolean   '读取SD卡中已有的记录个数
        Public ReadSDCard_Data As Boolean     '读取相应记录号的数据
        '=====SD卡操作
    End Structure

    ''' <summary>
    ''' Stays Nothing until it is ReDim'd, and indexing it before that throws.
    ''' </summary>
    Public InData() As UInt16                      '接收数据缓冲
    ''' <summary>
    ''' -1 lies outside any record number, which marks the range as not yet chosen.
    ''' </summary>
    Public SDCard_StartID As Integer = -1                       '读取SD卡记录的起始号
    Public SDCard_EndID As Integer = -1       '读取SD卡记录的截止号
    Public Enum _ReadWriteFlag                          '读写数据和配置
        无动作 = 0
        读配置 = 1
        写配置 = 2
        更换型号 = 3
    End Enum
    Public ReadWriteFlag As _ReadWriteFlag = _ReadWriteFlag.无动作    '读取控制器数据和配置标志

    Public ComCmd As Cmd

    Public FrmVisibleFlag As Boolean = False      '测试IP地址窗口不可操作 还是可操作

    Public CancelFlag As Boolean = False                 '遥控操作 取消不让遥控

    ''' <summary>
    ''' 68 words, indices 0 to 67, the same as CompanyJZ.总数 = 68.
    ''' </summary>
    Public JZCSData(67) As UInt16                         '校准数据
    Public JZSJData() As UInt16                         '校准数据
    Public JZDataBuf() As UInt16                              '校准数据 临时
    Public JZCSFlag As Boolean = False                    '校准数据标志
    Public WorkNum As Byte                           'modbus工作号

    ''' <summary>
    ''' 23 words, indices 0 to 22, the same as ModuleInfo.总数 = 23.
    ''' </summary>
    Public ModuleData(22) As UInt16

    Public FirstConnect As Boolean                      ' 第一次联机
    Public RemoteContorlFlag As Byte = 1
    Public EventLog(,) As String
    Public EventLog1(,) As String
    Public EventLog2(,) As String
    Public EventLog3(,) As String

    Public DataLength_Byte As Integer = 167 '读SD卡 每笔数据长度(字节)
    ''' <summary>
    ''' 167 / 2 = 83.5, and CInt rounds half to even, giving 84 words or 168 bytes, one byte more
    ''' than a record.
    ''' </summary>
    Public DataLength As Integer = CInt(DataLength_Byte / 2)
    Public recordTotal As Integer '记录个数
    Public recordID As Integer
    Public Structure _Config_string
        Public 控制器描述1 As String
        Public 控制器描述2 As String
    End Structure
    Public Config_string As _Config_string
    ''' <summary>
    ''' Starts unsignalled. Each Set releases one waiting thread and then resets by itself.
    ''' </summary>
    Public mEvent As New Threading.AutoResetEvent(False)

    Public ifReadWiFiInfo As Boolean '读取WiFi的信息功能  后期增加的  将S1状态这些合并成一起 一起来读取 
    ''' <summary>
    ''' 137 words, indices 0 to 136.
    ''' </summary>
    Public RealTimeWiFiData(136) As UInt16              ' WiFi 实时数据 有效数据为119个

    Public ifReadMAC As Boolean      '读取控制器模块MAC地址


    Public BinFileBytesArr() As Byte

    Public ifReadRealTimeDataOK As Boolean = False    '缺省手动读取实时数据是否成功 静默功能读取实时 也会改变数据  因为读取第一台的实时数据，会显示在界面上，
End Module
