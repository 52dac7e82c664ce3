''' <summary>
''' Default register values of CMM376-4G, whose blocks, its 41-register cloud block included, are
''' those of CMM366-4G-DORMENIA-RF.
''' </summary>
Public Class Initvalue_CMM376_4G
    Inherits Initvalue_CMM366_DORMENIA_RF
End Class
