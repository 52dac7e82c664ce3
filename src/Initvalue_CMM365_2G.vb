''' <summary>
''' Default register values of the 2G models, the same blocks as the 4G ones; the CMM365A-2G
''' gateway takes the defaults of the other A models.
''' </summary>
Public Class Initvalue_CMM365_2G
    Inherits Initvalue_CMM366_DORMENIA_RF
    Public Shared InitValue_GateWay_CMM365A() As UInt16 = InitValue_GateWay_CMM366A
End Class
