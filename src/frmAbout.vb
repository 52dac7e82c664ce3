''' <summary>
''' About dialog that, on load, fills its caption and labels in Simplified Chinese or English from
''' the software language setting, and closes on OK.
''' </summary>
Public Class frmAbout

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any language other than Simplified Chinese takes the English branch.
        If (Define.LanguageSoft = Define.Language.简体中文) Then
            Me.Text = "关于 " + Define.ContrConfig.Name
            Me.lblPName.Text = "产品名称: " + Define.ContrConfig.Name
            ' The version text is the application's product version with a "V" prefix.
            Me.lblVer.Text = String.Format("软件版本: {0}", "V" + System.Windows.Forms.Application.ProductVersion)
            Me.lblCName.Text = "公司名称: 北风仪表厂"
        Else
            Me.Text = "About " + Define.ContrConfig.Name
            Me.lblPName.Text = "Product Name: " + Define.ContrConfig.Name
            Me.lblVer.Text = String.Format("Version: {0}", "V" + System.Windows.Forms.Application.ProductVersion)
            Me.lblCName.Text = "CompanyName:NORTHWIND INSTRUMENT WORKS"
            ' Only the English branch relabels the OK button, so the Chinese branch keeps its
            ' designer text.
            Me.OKButton.Text = "OK"
        End If
    End Sub
End Class
