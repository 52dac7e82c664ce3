''' <summary>
''' The plain settings page: one block of ContrConfig.BigConfigList, found by the block's Name, shown
''' one row per member of an enum whose values are register indexes in that block. Members named
''' 保留 (reserved) or 总数 (count), and members past the end of the block, are left out. A run of
''' numbered members that holds text (站点名称1..20, APN1..20, ...) is one TextBox, two ASCII
''' characters a register, or one Unicode character a register for module names, people, phone,
''' dates and descriptions. Every other member is a NumericUpDown holding the raw register value.
''' Subclasses give the block and the enum, e.g. MyBase.New("GPS", GetType(Enum_CMM366_4G.Config_GPS)).
''' </summary>
Public Class Frm_ConfigPage
    Inherits Form

    ''' <summary>One row of the page: Count registers from Index of the block, edited by Box.</summary>
    Private Class Row
        Public Index As Integer
        Public Count As Integer
        Public Unicode As Boolean
        Public Box As Control
    End Class

    ''' <summary>
    ''' A numbered run is text when its name holds one of these words; IP地址1..4, 子网掩码1..4 and the
    ''' like stay numbers.
    ''' </summary>
    Private Shared ReadOnly TextWords() As String = {"名称", "URL", "用户名", "密码", "APN", "号码", "描述", "联系电话", "安装时间"}
    ''' <summary>Text runs stored one Unicode character a register, as the cloud pages store them.</summary>
    Private Shared ReadOnly UnicodeWords() As String = {"调试人员", "联系电话", "安装时间"}
    ''' <summary>
    ''' The English row labels of these pages, of Frm_Monitor and of Frm_Calibrate_DateTime, keyed by
    ''' the member name each row shows under 简体中文 (a text run's name without its digit).
    ''' </summary>
    Private Shared ReadOnly EnglishLabels As New Dictionary(Of String, String) From {
        {"站点名称", "Site Name"}, {"服务器URL", "Server URL"}, {"注册用户名", "User Name"}, {"模块密码", "Module Password"},
        {"服务器端口", "Server Port"},
        {"GPS使能", "GPS Enable"}, {"经度低位", "Longitude Low"}, {"经度高位", "Longitude High"}, {"纬度低位", "Latitude Low"},
        {"纬度高位", "Latitude High"}, {"设置海拔低位", "Altitude Low"}, {"设置海拔高位", "Altitude High"}, {"LBS使能", "LBS Enable"},
        {"GSM使能", "GSM Enable"}, {"PIN使能", "PIN Enable"}, {"PIN", "PIN"}, {"APN", "APN"}, {"GPRS密码", "GPRS Password"},
        {"短信中心号码", "SMS Center Number"}, {"电信单4G卡使能", "Telecom 4G SIM Enable"},
        {"输入口1设置", "Input 1 Options"}, {"输入口1有效类型", "Input 1 Activate Type"}, {"输入口1输入延时", "Input 1 Delay"},
        {"输入口2设置", "Input 2 Options"}, {"输入口2有效类型", "Input 2 Activate Type"}, {"输入口2输入延时", "Input 2 Delay"},
        {"输出口1设置", "Output 1 Options"}, {"输出口1有效类型", "Output 1 Activate Type"},
        {"输出口2设置", "Output 2 Options"}, {"输出口2有效类型", "Output 2 Activate Type"},
        {"模块1通信端口", "Module 1 Port"}, {"模块1波特率", "Module 1 Baud"}, {"模块1ID", "Module 1 ID"}, {"模块1型号", "Module 1 Type"},
        {"模块1位置信息", "Module 1 Location Info"}, {"模块1经度低位", "Module 1 Longitude Low"}, {"模块1经度高位", "Module 1 Longitude High"},
        {"模块1维度低位", "Module 1 Latitude Low"}, {"模块1维度高位", "Module 1 Latitude High"},
        {"模块2通信端口", "Module 2 Port"}, {"模块2波特率", "Module 2 Baud"}, {"模块2ID", "Module 2 ID"}, {"模块2型号", "Module 2 Type"},
        {"模块2位置信息", "Module 2 Location Info"}, {"模块2经度低位", "Module 2 Longitude Low"}, {"模块2经度高位", "Module 2 Longitude High"},
        {"模块2维度低位", "Module 2 Latitude Low"}, {"模块2维度高位", "Module 2 Latitude High"},
        {"模块3通信端口", "Module 3 Port"}, {"模块3波特率", "Module 3 Baud"}, {"模块3ID", "Module 3 ID"}, {"模块3型号", "Module 3 Type"},
        {"模块3位置信息", "Module 3 Location Info"}, {"模块3经度低位", "Module 3 Longitude Low"}, {"模块3经度高位", "Module 3 Longitude High"},
        {"模块3维度低位", "Module 3 Latitude Low"}, {"模块3维度高位", "Module 3 Latitude High"},
        {"模块4通信端口", "Module 4 Port"}, {"模块4波特率", "Module 4 Baud"}, {"模块4ID", "Module 4 ID"}, {"模块4型号", "Module 4 Type"},
        {"模块4位置信息", "Module 4 Location Info"}, {"模块4经度低位", "Module 4 Longitude Low"}, {"模块4经度高位", "Module 4 Longitude High"},
        {"模块4维度低位", "Module 4 Latitude Low"}, {"模块4维度高位", "Module 4 Latitude High"},
        {"模块5通信端口", "Module 5 Port"}, {"模块5波特率", "Module 5 Baud"}, {"模块5ID", "Module 5 ID"}, {"模块5型号", "Module 5 Type"},
        {"模块5位置信息", "Module 5 Location Info"}, {"模块5经度低位", "Module 5 Longitude Low"}, {"模块5经度高位", "Module 5 Longitude High"},
        {"模块5维度低位", "Module 5 Latitude Low"}, {"模块5维度高位", "Module 5 Latitude High"},
        {"模块6通信端口", "Module 6 Port"}, {"模块6波特率", "Module 6 Baud"}, {"模块6ID", "Module 6 ID"}, {"模块6型号", "Module 6 Type"},
        {"模块6位置信息", "Module 6 Location Info"}, {"模块6经度低位", "Module 6 Longitude Low"}, {"模块6经度高位", "Module 6 Longitude High"},
        {"模块6维度低位", "Module 6 Latitude Low"}, {"模块6维度高位", "Module 6 Latitude High"},
        {"模块7通信端口", "Module 7 Port"}, {"模块7波特率", "Module 7 Baud"}, {"模块7ID", "Module 7 ID"}, {"模块7型号", "Module 7 Type"},
        {"模块7位置信息", "Module 7 Location Info"}, {"模块7经度低位", "Module 7 Longitude Low"}, {"模块7经度高位", "Module 7 Longitude High"},
        {"模块7维度低位", "Module 7 Latitude Low"}, {"模块7维度高位", "Module 7 Latitude High"},
        {"模块8通信端口", "Module 8 Port"}, {"模块8波特率", "Module 8 Baud"}, {"模块8ID", "Module 8 ID"}, {"模块8型号", "Module 8 Type"},
        {"模块8位置信息", "Module 8 Location Info"}, {"模块8经度低位", "Module 8 Longitude Low"}, {"模块8经度高位", "Module 8 Longitude High"},
        {"模块8维度低位", "Module 8 Latitude Low"}, {"模块8维度高位", "Module 8 Latitude High"},
        {"历史数据间隔", "Historic upload interval"}, {"时区", "Time Zone"}, {"时区序号", "Time Zone Index"},
        {"电源指示灯", "Power LED"}, {"以太网通信状态", "Ethernet Comm. Status"}, {"以太网通信状", "Ethernet Comm. Status"},
        {"USB通信状态", "USB Comm. Status"}, {"USB通信状", "USB Comm. Status"}, {"RS485通信状态", "RS485 Comm. Status"},
        {"LINK通信状态", "LINK Comm. Status"}, {"RS232通信状态", "RS232 Comm. Status"},
        {"输入口1警告", "Input 1 Warning"}, {"输入口2警告", "Input 2 Warning"},
        {"输入口1停机报警", "Input 1 Shutdown Alarm"}, {"输入口2停机报警", "Input 2 Shutdown Alarm"},
        {"输入口1状态", "Input 1 Status"}, {"输入口2状态", "Input 2 Status"}, {"输出口1状态", "Output 1 Status"}, {"输出口2状态", "Output 2 Status"},
        {"输入口1指示", "Input 1 Indicator"}, {"输入口2指示", "Input 2 Indicator"},
        {"JianKong3", "Status Word 3"}, {"JianKong4", "Status Word 4"}, {"JianKong5", "Status Word 5"}, {"JianKong6", "Status Word 6"},
        {"模块电压", "Module Voltage"}, {"电池电压", "Battery Voltage"}, {"GSM信号强度", "GSM Signal Strength"}, {"卫星个数", "Satellites"},
        {"经度", "Longitude"}, {"纬度", "Latitude"}, {"海拔高度", "Altitude"},
        {"模块ID_H1", "Module ID H1"}, {"模块ID_H2", "Module ID H2"}, {"模块ID_H3", "Module ID H3"}, {"模块ID_H4", "Module ID H4"},
        {"模块ID_L1", "Module ID L1"}, {"模块ID_L2", "Module ID L2"},
        {"控制器型号", "Controller Model"}, {"控制器软件版本", "Controller SW Version"}, {"控制器硬件版本", "Controller HW Version"},
        {"发布年", "Release Year"}, {"发布月", "Release Month"}, {"发布日", "Release Day"},
        {"控制器时间年", "Controller Year"}, {"控制器时间月", "Controller Month"}, {"控制器时间日", "Controller Day"},
        {"控制器时间星期", "Controller Weekday"}, {"控制器时间时", "Controller Hour"}, {"控制器时间分", "Controller Minute"},
        {"控制器时间秒", "Controller Second"},
        {"扫描WiFi热点", "WiFi Hotspot Scan"}, {"WiFi信号强度", "WiFi Signal Strength"}, {"AP信道", "AP Channel"},
        {"UAB1系数", "UAB1 Coefficient"}, {"UBC1系数", "UBC1 Coefficient"}, {"UCA1系数", "UCA1 Coefficient"},
        {"UAB2系数", "UAB2 Coefficient"}, {"UBC2系数", "UBC2 Coefficient"}, {"UCA2系数", "UCA2 Coefficient"},
        {"UA1系数", "UA1 Coefficient"}, {"UB1系数", "UB1 Coefficient"}, {"UC1系数", "UC1 Coefficient"},
        {"UA2系数", "UA2 Coefficient"}, {"UB2系数", "UB2 Coefficient"}, {"UC2系数", "UC2 Coefficient"},
        {"IA系数", "IA Coefficient"}, {"IB系数", "IB Coefficient"}, {"IC系数", "IC Coefficient"}, {"IN系数", "IN Coefficient"},
        {"电池电压系数", "Battery Voltage Coefficient"},
        {"UA1相功率因数系数3P4L", "UA1 PF Coefficient 3P4L"}, {"UB1相功率因数系数3P4L", "UB1 PF Coefficient 3P4L"},
        {"UC1相功率因数系数3P4L", "UC1 PF Coefficient 3P4L"}, {"UA1相功率因数系数3P3L", "UA1 PF Coefficient 3P3L"},
        {"UB1相功率因数系数3P3L", "UB1 PF Coefficient 3P3L"}, {"UC1相功率因数系数3P3L", "UC1 PF Coefficient 3P3L"},
        {"UA2相功率因数系数3P4L", "UA2 PF Coefficient 3P4L"}, {"UB2相功率因数系数3P4L", "UB2 PF Coefficient 3P4L"},
        {"UC2相功率因数系数3P4L", "UC2 PF Coefficient 3P4L"}, {"UA2相功率因数系数3P3L", "UA2 PF Coefficient 3P3L"},
        {"UB2相功率因数系数3P3L", "UB2 PF Coefficient 3P3L"}, {"UC2相功率因数系数3P3L", "UC2 PF Coefficient 3P3L"},
        {"测试IP地址1", "Test IP Address 1"}, {"测试IP地址2", "Test IP Address 2"}, {"测试IP地址3", "Test IP Address 3"},
        {"测试IP地址4", "Test IP Address 4"}, {"测试IP端口", "Test IP Port"}, {"Link调试使能", "Link Debug Enable"},
        {"WiFi模块进入用户出厂设置", "WiFi Factory Settings"}, {"刷新WIFIboot", "Refresh WiFi Boot"}, {"固件升级模式", "Firmware Upgrade Mode"}}

    Private ReadOnly BlockName As String
    Private ReadOnly FieldEnum As Type
    Private ReadOnly Rows As New List(Of Row)
    Private ReadOnly GroupBox1 As New GroupBox With {.Location = New Point(13, 10), .ForeColor = Color.Blue,
        .Font = New Font("宋体", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte))}
    Private ReadOnly Panel1 As New Panel With {.Location = New Point(3, 22), .ForeColor = Color.Black,
        .Font = New Font("宋体", 10.5!, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))}

    ''' <summary>For the designer only: a page with no block shows no rows.</summary>
    Protected Sub New()
        Me.New("", Nothing)
    End Sub

    Protected Sub New(BlockName As String, FieldEnum As Type)
        Me.BlockName = BlockName
        Me.FieldEnum = FieldEnum
        Name = [GetType]().Name
        ClientSize = New Size(735, 488)
        GroupBox1.Controls.Add(Panel1)
        Controls.Add(GroupBox1)
    End Sub

    Private Sub Frm_ConfigPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
        BuildRows()
        ReadValue()
    End Sub

    Private Sub Frm_ConfigPage_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub

    ''' <summary>Leaving the page keeps its values, except when the model is being changed.</summary>
    Private Sub Frm_ConfigPage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then Exit Sub
        WriteValue()
    End Sub

    ''' <summary>
    ''' Row labels are the enum's member names, in English their RowLabel; the frame takes the node's
    ''' text. A change of language opens the page anew, which builds its rows again.
    ''' </summary>
    Private Sub Linguister()
        If Text <> "" Then
            GroupBox1.Text = Text
        ElseIf LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = BlockName & "设置"
        Else
            GroupBox1.Text = BlockName & " Settings"
        End If
    End Sub

    ''' <summary>A row's label: the member name under 简体中文, its English label otherwise.</summary>
    Friend Shared Function RowLabel(Name As String) As String
        If LanguageSoft = Language.简体中文 Then Return Name
        Return EnglishLabels(Name)
    End Function

    ''' <summary>The block is looked up each time, since ContrConfig changes with the model.</summary>
    Private Function GetBlock() As BigConfig
        If ContrConfig IsNot Nothing Then
            For Each Item As BigConfig In ContrConfig.BigConfigList
                If Item.Name = BlockName Then Return Item
            Next
        End If
        Throw New Exception("No block """ & BlockName & """ in " & If(ContrConfig Is Nothing, "", ContrConfig.Name))
    End Function

    Private Sub BuildRows()
        Rows.Clear()
        Panel1.Controls.Clear()
        If FieldEnum Is Nothing Then Exit Sub
        Dim Length As Integer = Integer.MaxValue
        Try
            Length = GetBlock().ConfigList.Count
        Catch ex As Exception
            ' ReadValue reports the missing block.
        End Try

        ' GetNames and GetValues both come sorted by value, so they pair up.
        Dim AllNames() As String = [Enum].GetNames(FieldEnum)
        Dim AllValues As Array = [Enum].GetValues(FieldEnum)
        Dim Names As New List(Of String)
        Dim Values As New List(Of Integer)
        For Index As Integer = 0 To AllNames.Length - 1
            Dim Value As Integer = Convert.ToInt32(AllValues.GetValue(Index))
            If AllNames(Index).Contains("保留") OrElse AllNames(Index) = "总数" Then Continue For
            If Value < 0 OrElse Value >= Length OrElse Values.Contains(Value) Then Continue For
            Names.Add(AllNames(Index))
            Values.Add(Value)
        Next

        Dim Y As Integer = 6
        Dim Width As Integer = 400
        Dim Item As Integer = 0
        Do While Item < Names.Count
            Dim Count As Integer = TextRun(Names, Values, Item)
            Dim NewRow As New Row With {.Index = Values(Item), .Count = Math.Max(Count, 1)}
            Dim Caption As String = Names(Item)
            If Count > 0 Then
                Caption = Caption.Substring(0, Caption.Length - 1)
                NewRow.Unicode = Caption Like "模块#*" OrElse UnicodeWords.Any(Function(Word) Caption.StartsWith(Word))
                Dim Chars As Integer = If(NewRow.Unicode, Count, Count * 2)
                NewRow.Box = New TextBox With {.MaxLength = Chars, .Width = Math.Min(Math.Max(Chars * 9, 120), 420)}
            Else
                NewRow.Box = New NumericUpDown With {.Minimum = 0, .Maximum = 65535, .Width = 100}
            End If
            NewRow.Box.Location = New Point(220, Y)
            Panel1.Controls.Add(New Label With {.Text = RowLabel(Caption), .AutoSize = True, .Location = New Point(12, Y + 4)})
            Panel1.Controls.Add(NewRow.Box)
            Width = Math.Max(Width, NewRow.Box.Right + 12)
            Rows.Add(NewRow)
            Y += 28
            Item += NewRow.Count
        Loop
        Panel1.Size = New Size(Width, Y + 6)
        GroupBox1.Size = New Size(Width + 6, Y + 34)
    End Sub

    ''' <summary>
    ''' How many members from Start form one text field: Start must be named prefix &amp; 1 with a text
    ''' word in the prefix, and prefix &amp; 2, prefix &amp; 3, ... must follow at the next registers.
    ''' 0 when Start begins no such run of two or more.
    ''' </summary>
    Private Shared Function TextRun(Names As List(Of String), Values As List(Of Integer), Start As Integer) As Integer
        If Not Names(Start).EndsWith("1") Then Return 0
        Dim Prefix As String = Names(Start).Substring(0, Names(Start).Length - 1)
        If Not TextWords.Any(Function(Word) Prefix.Contains(Word)) Then Return 0
        Dim Count As Integer = 1
        Do While Start + Count < Names.Count AndAlso Names(Start + Count) = Prefix & (Count + 1) _
            AndAlso Values(Start + Count) = Values(Start) + Count
            Count += 1
        Loop
        Return If(Count >= 2, Count, 0)
    End Function

    Private Shared Function ReadText(Block As BigConfig, Item As Row) As String
        If Item.Unicode Then
            Return UnicodeToChar(Block.ConfigList, Item.Count, Item.Index).TrimEnd(ChrW(0))
        End If
        Return AsciiToChar(Block.ConfigList, Item.Count * 2, Item.Index)
    End Function

    Private Sub ReadValue()
        Try
            If Rows.Count = 0 Then Exit Sub
            Dim Block As BigConfig = GetBlock()
            For Each Item As Row In Rows
                If TypeOf Item.Box Is NumericUpDown Then
                    CType(Item.Box, NumericUpDown).Value = Block.ConfigList(Item.Index).IndataValue
                Else
                    Item.Box.Text = ReadText(Block, Item)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Text is written back only when it was changed, so registers the text cannot show (bytes 0 or
    ''' 127 and above) stay as the module holds them.
    ''' </summary>
    Private Sub WriteValue()
        Try
            If Rows.Count = 0 Then Exit Sub
            Dim Block As BigConfig = GetBlock()
            For Each Item As Row In Rows
                If TypeOf Item.Box Is NumericUpDown Then
                    Block.ConfigList(Item.Index).IndataValue = CUShort(Val(Item.Box.Text))
                ElseIf Item.Box.Text <> ReadText(Block, Item) Then
                    If Item.Unicode Then
                        CharToUnicode(Block.ConfigList, Item.Count, Item.Index, Item.Box.Text)
                    Else
                        CharToAscii(Block.ConfigList, Item.Count * 2, Item.Index, Item.Box.Text)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
