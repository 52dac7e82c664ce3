' The settings pages that are the shared page over one block: each names the block (its Name in
' the model's CreateConfigs) and the enum that lays it out. Each needs a public Sub New() so that
' My.Forms gives a default instance.

#Region "CMM366B-4G (also DORMENIA, DORMENIA-RF)"
''' <summary>Gateway page of the CMM366B-4G models.</summary>
Public Class Frm_GateWay_CMM366B_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_4G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM366B-4G models.</summary>
Public Class Frm_GPS_CMM366B_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_4G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of the CMM366B-4G models.</summary>
Public Class Frm_GSM_CMM366B_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM366_4G.Config_GSM))
    End Sub
End Class

''' <summary>Input page of the CMM366B-4G models.</summary>
Public Class Frm_Input_CMM366B_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_4G.Config_Input))
    End Sub
End Class
#End Region

#Region "CMM366-4G"
''' <summary>Gateway page of the CMM366-4G models.</summary>
Public Class Frm_GateWay_CMM366_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_4G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM366-4G models.</summary>
Public Class Frm_GPS_CMM366_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_4G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of the CMM366-4G models.</summary>
Public Class Frm_GSM_CMM366_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM366_4G.Config_GSM))
    End Sub
End Class

''' <summary>Input page of the CMM366-4G models.</summary>
Public Class Frm_Input_CMM366_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_4G.Config_Input))
    End Sub
End Class
#End Region

#Region "CMM365-2G"
''' <summary>Gateway page of the CMM365-2G models.</summary>
Public Class Frm_GateWay_CMM365_2G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM365_2G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM365-2G models.</summary>
Public Class Frm_GPS_CMM365A_2G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM365_2G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of the CMM365-2G models.</summary>
Public Class Frm_GSM_CMM365_2G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM365_2G.Config_GSM))
    End Sub
End Class

''' <summary>Input page of the CMM365-2G models.</summary>
Public Class Frm_Input_CMM365_2G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM365_2G.Config_Input))
    End Sub
End Class
#End Region

#Region "CMM366-WIFI"
''' <summary>Gateway page of the CMM366-WIFI models.</summary>
Public Class Frm_GateWay_CMM366_WiFi
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_WiFi.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM366-WIFI models.</summary>
Public Class Frm_GPS_CMM366_WiFi
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_WiFi.Config_GPS))
    End Sub
End Class

''' <summary>Input page of the CMM366-WIFI models.</summary>
Public Class Frm_Input_CMM366_WiFi
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_WiFi.Config_Input))
    End Sub
End Class

''' <summary>
''' Output page of the CMM366-WIFI models: their Output block is 2 registers, one output, as in
''' Enum_CMM366_WiFi; Enums.Config_Output describes two outputs (4 registers).
''' </summary>
Public Class Frm_Output_CMM366_WiFi
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Output", GetType(Enum_CMM366_WiFi.Config_Output))
    End Sub
End Class
#End Region

#Region "CMM376-4G"
''' <summary>Gateway page of CMM376-4G.</summary>
Public Class Frm_GateWay_CMM376_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM376_4G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of CMM376-4G.</summary>
Public Class Frm_GPS_CMM376_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM376_4G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of CMM376-4G.</summary>
Public Class Frm_GSM_CMM376_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM376_4G.Config_GSM))
    End Sub
End Class
#End Region

#Region "CMM368 (layout of Enums.vb)"
''' <summary>Gateway page of CMM368.</summary>
Public Class Frm_GateWay_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enums.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of CMM368.</summary>
Public Class Frm_GPS_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enums.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of CMM368.</summary>
Public Class Frm_GSM_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enums.Config_GSM))
    End Sub
End Class

''' <summary>Cloud page of CMM368: eight modules of nine registers, then the shared fields.</summary>
Public Class Frm_Cloud_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Cloud", GetType(Enums.Config_Cloud))
    End Sub
End Class

''' <summary>Input page of CMM368.</summary>
Public Class Frm_Input_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enums.Config_Input))
    End Sub
End Class

''' <summary>Output page of CMM368: two outputs, 4 registers.</summary>
Public Class Frm_Output_CMM368
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Output", GetType(Enums.Config_Output))
    End Sub
End Class
#End Region

#Region "CMM366-ET, CMM366A-ET"
''' <summary>Gateway page of the CMM366-ET models.</summary>
Public Class Frm_GateWay_CMM366_ET
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_ET.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM366-ET models.</summary>
Public Class Frm_GPS_CMM366_ET
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_ET.Config_GPS))
    End Sub
End Class

''' <summary>Input page of the CMM366-ET models.</summary>
Public Class Frm_Input_CMM366_ET
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_ET.Config_Input))
    End Sub
End Class
#End Region

#Region "CMM366-3G, CMM366A-3G"
''' <summary>Gateway page of the CMM366-3G models.</summary>
Public Class Frm_GateWay_CMM366_3G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_3G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of the CMM366-3G models.</summary>
Public Class Frm_GPS_CMM366_3G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_3G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of the CMM366-3G models.</summary>
Public Class Frm_GSM_CMM366_3G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM366_3G.Config_GSM))
    End Sub
End Class

''' <summary>Input page of the CMM366-3G models.</summary>
Public Class Frm_Input_CMM366_3G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_3G.Config_Input))
    End Sub
End Class
#End Region

#Region "CMM365-4G (blocks as the 4G models)"
''' <summary>Gateway page of CMM365-4G.</summary>
Public Class Frm_GateWay_CMM365_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GateWay", GetType(Enum_CMM366_4G.Config_GateWay))
    End Sub
End Class

''' <summary>GPS page of CMM365-4G.</summary>
Public Class Frm_GPS_CMM365_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GPS", GetType(Enum_CMM366_4G.Config_GPS))
    End Sub
End Class

''' <summary>GSM page of CMM365-4G.</summary>
Public Class Frm_GSM_CMM365_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("GSM", GetType(Enum_CMM366_4G.Config_GSM))
    End Sub
End Class

''' <summary>Input page of CMM365-4G.</summary>
Public Class Frm_Input_CMM365_4G
    Inherits Frm_ConfigPage
    Public Sub New()
        MyBase.New("Input", GetType(Enum_CMM366_4G.Config_Input))
    End Sub
End Class
#End Region
