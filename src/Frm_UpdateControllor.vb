''' <summary>The controller upgrade page.</summary>
Public Class Frm_UpdateControllor
    Inherits Form

    ''' <summary>Set by FrmMain while the link is down.</summary>
    Public Shared RestartFlag As Boolean
End Class
