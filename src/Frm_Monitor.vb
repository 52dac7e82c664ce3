''' <summary>
''' The 模块监控 page: the live data that Main_Work polls from the module. One page serves every
''' model; each model's small class names it.
''' </summary>
Public Class Frm_Monitor
    Inherits Form
End Class

Public Class Frm_Monitor_CMM366B_4G
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM366_4G
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM365_2G
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM366_WiFi
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM376_4G
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM366_ET
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM366_3G
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM368
    Inherits Frm_Monitor
End Class

Public Class Frm_Monitor_CMM365_4G
    Inherits Frm_Monitor
End Class
