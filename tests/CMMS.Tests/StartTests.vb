<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The program as it starts: FrmMain through My.Application's main form.</summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsTheSavedModelsTreeAndFirstPage()
        CMMS.My.Settings.ModName = "CMM366-WIFI"
        CMMS.My.Settings.Language = "1"
        ' A new main window as at a start: the old one goes, with the handlers its Load joined to Main_Work.
        CMMS.My.MyProject.Forms.FrmMain = Nothing
        For Each Handlers In {"Ev_MsgboxShowEvent", "Ev_ProgressBarShowEvent", "Ev_Set_fr_FromEvent"}
            GetType(CMMS.Common).Assembly.GetType("CMMS.Main_Work").GetField(Handlers, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        Next
        Dim Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain
        Main.Show()
        Application.DoEvents()

        Assert.Equal("CMM366-WIFI", CMMS.Define.ContrConfig.Name)
        Assert.Equal("Module", Main.TreeView1.Nodes(0).Text)
        Assert.Contains(Main.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode), Function(Node) Node.Name = "WiFi")
        Assert.IsType(Of CMMS.Frm_GateWay_CMM366_WiFi)(CMMS.Define.fr)
        Assert.True(CMMS.Define.fr.Visible)
        Assert.Same(Main, CMMS.Define.fr.MdiParent)
        Assert.True(Main.CMM366WiFiToolStripMenuItem.Checked)
    End Sub
End Class
