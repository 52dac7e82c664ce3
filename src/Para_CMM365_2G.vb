''' <summary>The choices that the pages of the 2G models list, the same as those of CMM365-4G.</summary>
Public Class Para_CMM365_2G
    Inherits Para_CMM365_4G
End Class
