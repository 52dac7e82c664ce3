Namespace My
    ''' <summary>
    ''' The program's settings, kept per user between starts: the chosen model, module address,
    ''' language, port, operate passwords and baud rate, and the label printer's settings.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono's settings provider writes a setting that was only read, never set, as empty; so each
        ''' setting is set to its own value before it is saved.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Setting As Global.System.Configuration.SettingsProperty In Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("CMM366-4G")>
        Public Property ModName() As String
            Get
                Return CType(Me("ModName"), String)
            End Get
            Set(value As String)
                Me("ModName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property ModAddr() As String
            Get
                Return CType(Me("ModAddr"), String)
            End Get
            Set(value As String)
                Me("ModAddr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set(value As String)
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("USB")>
        Public Property ComPort() As String
            Get
                Return CType(Me("ComPort"), String)
            End Get
            Set(value As String)
                Me("ComPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1111")>
        Public Property User1() As String
            Get
                Return CType(Me("User1"), String)
            End Get
            Set(value As String)
                Me("User1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2222")>
        Public Property User2() As String
            Get
                Return CType(Me("User2"), String)
            End Get
            Set(value As String)
                Me("User2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("8888")>
        Public Property Admin() As String
            Get
                Return CType(Me("Admin"), String)
            End Get
            Set(value As String)
                Me("Admin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("9600")>
        Public Property 波特率() As String
            Get
                Return CType(Me("波特率"), String)
            End Get
            Set(value As String)
                Me("波特率") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 打印机名称() As String
            Get
                Return CType(Me("打印机名称"), String)
            End Get
            Set(value As String)
                Me("打印机名称") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("400")>
        Public Property 纸张长度() As Integer
            Get
                Return CType(Me("纸张长度"), Integer)
            End Get
            Set(value As Integer)
                Me("纸张长度") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("200")>
        Public Property 纸张宽度() As Integer
            Get
                Return CType(Me("纸张宽度"), Integer)
            End Get
            Set(value As Integer)
                Me("纸张宽度") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property 二维码上边距() As Integer
            Get
                Return CType(Me("二维码上边距"), Integer)
            End Get
            Set(value As Integer)
                Me("二维码上边距") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property 二维码左边距() As Integer
            Get
                Return CType(Me("二维码左边距"), Integer)
            End Get
            Set(value As Integer)
                Me("二维码左边距") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("20")>
        Public Property 字串上边距() As Integer
            Get
                Return CType(Me("字串上边距"), Integer)
            End Get
            Set(value As Integer)
                Me("字串上边距") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property 字串左边距() As Integer
            Get
                Return CType(Me("字串左边距"), Integer)
            End Get
            Set(value As Integer)
                Me("字串左边距") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("4")>
        Public Property 字串行间距() As Integer
            Get
                Return CType(Me("字串行间距"), Integer)
            End Get
            Set(value As Integer)
                Me("字串行间距") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property 打印张数() As Integer
            Get
                Return CType(Me("打印张数"), Integer)
            End Get
            Set(value As Integer)
                Me("打印张数") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("80")>
        Public Property 二维码大小() As Integer
            Get
                Return CType(Me("二维码大小"), Integer)
            End Get
            Set(value As Integer)
                Me("二维码大小") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("M")>
        Public Property 纠错率() As String
            Get
                Return CType(Me("纠错率"), String)
            End Get
            Set(value As String)
                Me("纠错率") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>
        Public Property fontName() As String
            Get
                Return CType(Me("fontName"), String)
            End Get
            Set(value As String)
                Me("fontName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property fontSize() As Single
            Get
                Return CType(Me("fontSize"), Single)
            End Get
            Set(value As Single)
                Me("fontSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property fontBolid() As Boolean
            Get
                Return CType(Me("fontBolid"), Boolean)
            End Get
            Set(value As Boolean)
                Me("fontBolid") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.CMMS.My.MySettings
            Get
                Return Global.CMMS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
