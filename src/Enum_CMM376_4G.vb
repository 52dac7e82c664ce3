''' <summary>Register layout of CMM376-4G: its blocks are laid out as those of CMM366-4G-DORMENIA-RF.</summary>
Public Class Enum_CMM376_4G
    Inherits Enum_CMM366_DORMENIA_RF
End Class
