''' <summary>The SD卡记录 page: the records the module keeps on its SD card.</summary>
Public Class Frm_EventLog
    Inherits Form

    ''' <summary>True when Main_Work has read the records asked for, False when it gave up.</summary>
    Public Sub ReadSDCard_Flag(ReadOK As Boolean)
    End Sub
End Class
