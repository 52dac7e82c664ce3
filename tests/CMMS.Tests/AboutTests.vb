''' <summary>Help ▸ About.</summary>
Public Class AboutTests
    <Fact>
    Public Sub AboutShowsTheProductAndVersion()
        ' English and the CMM366-4G model are set before frmAbout is created, because both labels
        ' asserted below come from these two settings.
        CMMS.Define.LanguageSoft = CMMS.Define.Language.英文
        CMMS.Define.ContrConfig = New CMMS.CMM366_4G
        Dim About As New CMMS.frmAbout
        About.Show()
        Assert.Equal("Product Name: CMM366-4G", About.lblPName.Text)
        Assert.Equal("Version: V1.0.0", About.lblVer.Text)
        ' The OK button must end within the client area, so it is not cut off when the form lays
        ' out its English text.
        Assert.True(About.OKButton.Bottom <= About.ClientSize.Height)
        About.Close()
    End Sub
End Class
