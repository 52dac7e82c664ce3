''' <summary>Configuration files, language, Help and exit, as FrmMain's menus start them.</summary>
Public Class FileTests
    ''' <summary>
    ''' Every test works on the program's single default FrmMain, so the state one test leaves
    ''' behind carries into the next.
    ''' </summary>
    Private ReadOnly Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain
    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "cmms-tests")).FullName

    Private Sub ChooseModel(Item As ToolStripMenuItem)
        Main.Show()
        ' The answer is queued before the click because the click shows a modal box that blocks
        ' until the Dialogs timer answers it.
        AnswerNext(DialogResult.OK)
        Item.PerformClick()
    End Sub

    Private Function GPS() As CMMS.Config
        ' Takes the first setting of the GPS block of the current model; the save and open tests
        ' use it to check that a value round-trips.
        Return CMMS.Define.ContrConfig.BigConfigList.First(Function(Block) Block.Name = "GPS").ConfigList(0)
    End Function

    Private Sub OpenFile(FileName As String, Optional Message As Boolean = False)
        ' The first answer types FileName into the file dialog and clicks Open; Message queues one
        ' OK for a message box that follows.
        AnswerNext(DialogResult.OK, FileName)
        If Message Then AnswerNext(DialogResult.OK)
        Main.OpenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SaveAs(FileName As String)
        AnswerNext(DialogResult.OK, FileName)
        ' The second OK answers the box that reports a successful save.
        AnswerNext(DialogResult.OK)
        Main.SaveAsToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveAsThenOpenBringsBackTheModelAndItsValues()
        ' A fresh GUID name keeps files from earlier runs from being opened by mistake.
        Dim FileName As String = IO.Path.Combine(Folder, Guid.NewGuid().ToString() & ".hgm")
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        GPS().IndataValue = 5
        SaveAs(FileName)
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.文件保存成功), Dialogs.Shown.Last())

        ' A different model is chosen first, so that opening the file has to bring back both the
        ' model and the value.
        ChooseModel(Main.CMM366WiFiToolStripMenuItem)
        OpenFile(FileName)
        Assert.Equal("CMM366-4G", CMMS.Define.ContrConfig.Name)
        Assert.Contains("-CMM366-4G V", Main.Text)
        Assert.Equal(5US, GPS().IndataValue)
        Assert.Equal(FileName, Main.ConfigToolStripTextBox.Text)

        ' The first model in the list comes back as its own class, as when it is chosen.
        FileName = IO.Path.ChangeExtension(FileName, ".B.hgm")
        ChooseModel(Main.CMM366B4GToolStripMenuItem)
        SaveAs(FileName)
        ChooseModel(Main.CMM366WiFiToolStripMenuItem)
        OpenFile(FileName)
        Assert.IsType(Of CMMS.CMM366B_4G)(CMMS.Define.ContrConfig)
    End Sub

    <Fact>
    Public Sub AFileOfAnUnknownModelChangesNothing()
        Dim FileName As String = IO.Path.Combine(Folder, "unknown.hgm")
        ' This is well-formed configuration XML whose ConName matches no known model.
        IO.File.WriteAllText(FileName, "<Controller><Info><ConName>CMM999</ConName></Info><Config /></Controller>")
        ChooseModel(Main.CMM3652GToolStripMenuItem)
        ' True queues an OK for the error box that follows the file dialog.
        OpenFile(FileName, True)
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.文件类型错误), Dialogs.Shown.Last())
        ' The model chosen before the open is still the current one.
        Assert.Equal("CMM365-2G", CMMS.Define.ContrConfig.Name)
    End Sub

    <Fact>
    Public Sub AFileThatIsNoConfigurationHidesTheFileBox()
        Dim FileName As String = IO.Path.Combine(Folder, "text.hgm")
        ' This text is not XML at all, so it is a different failure from the unknown model above.
        IO.File.WriteAllText(FileName, "not a configuration")
        ChooseModel(Main.CMM3652GToolStripMenuItem)
        OpenFile(FileName, True)
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.打开文件时出错), Dialogs.Shown.Last())
        Assert.False(Main.ConfigToolStripTextBox.Visible)
    End Sub

    <Fact>
    Public Sub SaveWithANameNotEndingInHgmAsksForAName()
        Dim FileName As String = IO.Path.Combine(Folder, "config.txt")
        ChooseModel(Main.CMM3652GToolStripMenuItem)
        ' The name does not end in .hgm, so Save opens a file dialog instead of writing to it.
        Main.ConfigToolStripTextBox.Text = FileName
        Dim Before As Integer = Dialogs.Shown.Count
        ' Cancel closes that file dialog, so nothing gets written.
        AnswerNext(DialogResult.Cancel)
        Main.SaveToolStripMenuItem.PerformClick()
        ' Exactly one box, the file dialog, is shown, and config.txt is never created.
        Assert.Equal(Before + 1, Dialogs.Shown.Count)
        Assert.False(IO.File.Exists(FileName))
    End Sub

    <Fact>
    Public Sub EnglishSwitchesMenusTreeAndPageAndIsKept()
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        Main.英文EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("&File", Main.FileMenu.Text)
        Assert.Equal("Module", Main.TreeView1.Nodes(0).Text)
        Assert.Equal("Module", CMMS.Define.fr.Text)
        ' SaveConfig stores the English choice as "1" in the settings.
        CMMS.Common.SaveConfig()
        Assert.Equal("1", CMMS.My.Settings.Language)
        ' Switching back to Chinese keeps the other tests, which look for Chinese names, working.
        Main.简体中文CHSToolStripMenuItem.PerformClick()
        Assert.Equal("文件(&F)", Main.FileMenu.Text)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpFileInTheViewer()
        Dim Viewer As String = IO.Path.Combine(Folder, "viewer.sh")
        Dim Opened As String = IO.Path.Combine(Folder, "opened.txt")
        ' A shell script that writes its first argument into opened.txt, so the test can see which
        ' file the viewer was given.
        IO.File.WriteAllText(Viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & Opened & vbLf)
        Process.Start("chmod", "+x " & Viewer).WaitForExit()
        IO.File.Delete(Opened)
        ' The test depends on Help running the viewer named by MONO_HELP_VIEWER.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Viewer)
        Main.Show()
        Main.IndexToolStripMenuItem.PerformClick()
        ' The viewer runs as a separate process, so the test waits for its output file to appear.
        StandIn.RunUntil(Function() IO.File.Exists(Opened))
        Dim HelpFile As String = IO.File.ReadAllText(Opened).Trim()
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "Help_CN.chm"), HelpFile)
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help_CN.chm")))
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsAndCancelKeepsTheWindow()
        ChooseModel(Main.CMM3652GToolStripMenuItem)
        ' Clearing the name first shows that Exit itself writes the current model back into the
        ' settings.
        CMMS.My.Settings.ModName = ""
        ' Cancel answers the exit confirmation, so the window must stay open.
        AnswerNext(DialogResult.Cancel)
        Main.ExitToolStripMenuItem.PerformClick()
        Assert.True(Main.Visible)
        Assert.Equal("CMM365-2G", CMMS.My.Settings.ModName)
    End Sub
End Class
