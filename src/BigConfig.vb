''' <summary>
''' One block of registers: Length values from StartAddr, with their defaults. Name is the block's
''' element in a saved .hgm file.
''' </summary>
Public Class BigConfig
    Public Name As String
    Public StartAddr As UInt32
    Public ConfigList As New List(Of Config)

    ''' <summary>
    ''' A table longer than Length gives its first Length values; a shorter one leaves the rest 0.
    ''' </summary>
    Public Sub New(InitValues() As UInt16, StartAddr As UInt32, Length As Integer, Name As String)
        Me.Name = Name
        Me.StartAddr = StartAddr
        For Index As Integer = 0 To Length - 1
            ConfigList.Add(New Config(If(Index < InitValues.Length, InitValues(Index), 0US)))
        Next
    End Sub

    ''' <summary>Reads the whole block from the module into both ModValue and IndataValue.</summary>
    Public Function ReadModValue() As Boolean
        If ReadWriteData(Define.ModAddr, 3, StartAddr, ConfigList.Count) = False Then Return False
        For Index As Integer = 0 To ConfigList.Count - 1
            ConfigList(Index).ModValue = InData(Index)
            ConfigList(Index).IndataValue = InData(Index)
        Next
        Return True
    End Function
End Class
