''' <summary>Prints the connected module's label (File ▸ Print).</summary>
Module PrintConfig
    Public Sub c()
    End Sub
End Module
