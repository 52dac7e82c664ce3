''' <summary>Register layout of the Ethernet models: their blocks are laid out as those of the 4G ones.</summary>
Public Class Enum_CMM366_ET
    Inherits Enum_CMM366_4G
End Class
