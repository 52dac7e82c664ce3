Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents 控制器升级ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TslGSM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TLSLink As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TLSRS485 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SG368ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366ETToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3663GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SG368ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366ETToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3663GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TLSRS232 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MapToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMM366WiFiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366WiFiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3652GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3652GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366A3GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366A4GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366AETToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366AWiFiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366A3GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366A4GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366AETToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366AWiFiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBDownLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMM365A2GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM365A2GToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMM366B4GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMM366B4GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GWPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GWPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM366B4GSCGCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
