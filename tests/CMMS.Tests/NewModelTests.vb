''' <summary>File ▸ New and the tool strip's New drop-down: one item a model.</summary>
Public Class NewModelTests
    <Fact>
    Public Sub EachModelItemRebuildsTheTreeTicksItsItemsAndRetitles()
        Dim Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain
        Main.Show()
        Dim MenuItems = Main.NewToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).ToList()
        Dim ButtonItems = Main.NewToolStripButton.DropDownItems.OfType(Of ToolStripMenuItem).ToList()
        Assert.Equal(17, MenuItems.Count)
        Assert.Equal(17, ButtonItems.Count)
        ' Each of the 17 positions pairs the File ▸ New item with the tool strip item at the same
        ' index, and both are clicked, so the two paths must give the same model, checks and
        ' title.
        For Index As Integer = 0 To 16
            For Each Item As ToolStripMenuItem In {MenuItems(Index), ButtonItems(Index)}
                AnswerNext(DialogResult.OK)
                Item.PerformClick()
                Assert.Equal(Item.Text, CMMS.Define.ContrConfig.Name)
                Assert.True(MenuItems(Index).Checked AndAlso ButtonItems(Index).Checked, Item.Text)
                ' Checking one model ticks its copy in both lists, so 2 checked items \ 2 gives 1.
                Assert.Equal(1, MenuItems.Concat(ButtonItems).Count(Function(Other) Other.Checked) \ 2)
                Assert.Contains("-" & Item.Text & " V", Main.Text)
                Assert.Same(Main.TreeView1.Nodes(0), Main.TreeView1.SelectedNode)
            Next
        Next

        ' After the loop the last model chosen is ButtonItems(16); cancelling the prompt for item
        ' 6 must keep that name.
        AnswerNext(DialogResult.Cancel)
        MenuItems(6).PerformClick()
        Assert.Equal(ButtonItems(16).Text, CMMS.Define.ContrConfig.Name)
    End Sub
End Class
