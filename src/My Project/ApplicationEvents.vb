Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The dialogs shown with ShowDialog from their default instances are only hidden when they
        ''' close, so they are disposed here while the program still runs: left to Mono's finalizer
        ''' at exit, one could fail in GDI+ and end the process with code 255.
        ''' </summary>
        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            Forms.InPW = Nothing : Forms.OperateSet = Nothing : Forms.frmAbout = Nothing
        End Sub
    End Class
End Namespace
