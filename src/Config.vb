''' <summary>
''' One register: its default (InitValue), what the pages edit (IndataValue) and what the module
''' last held (ModValue, -1 until it has been read or written).
''' </summary>
Public Class Config
    Public InitValue As UInt16
    Public IndataValue As UInt16
    Public ModValue As Integer = -1

    Public Sub New(Optional InitValue As UInt16 = 0)
        Me.InitValue = InitValue
        IndataValue = InitValue
    End Sub
End Class
