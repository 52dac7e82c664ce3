''' <summary>Register layout of the WiFi models: their blocks are laid out as those of the 4G ones.</summary>
Public Class Enum_CMM366_WiFi
    Inherits Enum_CMM366_4G
End Class
