''' <summary>The choices that the pages of the WiFi models list, the same as those of CMM366-4G.</summary>
Public Class Para_CMM366_WiFi
    Inherits Para_CMM366_4G
End Class
