''' <summary>The 数据校准 page: the module's calibration registers.</summary>
Public Class Frm_Calibrate_DateTime
    Inherits Form
End Class
