''' <summary>Register layout of the 2G models: their blocks are laid out as those of the 4G ones.</summary>
Public Class Enum_CMM365_2G
    Inherits Enum_CMM366_4G
End Class
