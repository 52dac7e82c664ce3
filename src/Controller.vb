''' <summary>
''' One model of module: its register blocks (BigConfigList), its tree and the pages its nodes open.
''' Each model class fills the blocks in CreateConfigs, the tree in LoadTree and opens pages in
''' TreeViewEvents; reading and writing the blocks is the same for every model.
''' </summary>
Public Class Controller
    Public Name As String
    ''' <summary>The model the connected module reports; the chosen model until one answers.</summary>
    Public ModuleName As String
    Public BigConfigList As New List(Of BigConfig)

    Public Overridable Sub CreateConfigs()
    End Sub

    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(e As TreeViewEventArgs)
    End Sub

    ''' <summary>Every value of every block back to the model's defaults.</summary>
    Public Sub InitConfigs()
        For Each Item As BigConfig In BigConfigList
            For Each Cnfg As Config In Item.ConfigList
                Cnfg.IndataValue = Cnfg.InitValue
            Next
        Next
    End Sub

    ''' <summary>
    ''' Asks the module who it is (function 4 from address 0: the name in ten registers, two
    ''' characters each, then the version) and sets ModuleName to the model it reports. Ten
    ''' registers hold 20 characters, so a longer model name is known by its first 20.
    ''' </summary>
    Public Function ReadMoudleInfo() As Boolean
        Dim Index As Integer
        Dim Str As String = ""
        If ReadWriteData(Define.ModAddr, 4, Addr_ModuleInfo_Fun04, ModuleInfo_Fun04.总数) = False Then Return False
        For Index = ModuleInfo_Fun04.模块名称1 To ModuleInfo_Fun04.模块名称10
            Str = Str & getChar(InData(Index) >> 8) & getChar(InData(Index) And &HFF)
        Next
        For Index = 0 To ModuleInfo_Fun04.版本号5 - ModuleInfo_Fun04.版本号1
            ModuleData(ModuleInfo.软件版本 + Index) = InData(ModuleInfo_Fun04.版本号1 + Index)
        Next
        Str = Trim(Str)
        ModuleName = If(ContrNames.FirstOrDefault(Function(Item) Left(Item, 20) = Str), Str)
        MonitorModName = ModuleName
        Return True
    End Function

    ''' <summary>Reads every block from the module into the values the pages show.</summary>
    Public Function ReadConfigs() As Boolean
        For Index As Integer = 0 To BigConfigList.Count - 1
            SetProgressBarValue(Index * 100 \ BigConfigList.Count)
            If BigConfigList(Index).ReadModValue() = False Then
                SetProgressBarValue(-1)
                Return False
            End If
        Next
        SetProgressBarValue(-1)
        Return True
    End Function

    ''' <summary>
    ''' Writes every value that differs from what the module last held, one register per function
    ''' 6 frame. False on the first failed frame or when the user cancels.
    ''' </summary>
    Public Function WriteConfigs() As Boolean
        WriteConfigs = True
        For Index As Integer = 0 To BigConfigList.Count - 1
            SetProgressBarValue(Index * 100 \ BigConfigList.Count)
            With BigConfigList(Index)
                For Item As Integer = 0 To .ConfigList.Count - 1
                    If CancelFlag Then
                        WriteConfigs = False
                    ElseIf .ConfigList(Item).ModValue <> .ConfigList(Item).IndataValue Then
                        If ReadWriteData(Define.ModAddr, 6, .StartAddr + Item, .ConfigList(Item).IndataValue) Then
                            .ConfigList(Item).ModValue = .ConfigList(Item).IndataValue
                        Else
                            WriteConfigs = False
                        End If
                    End If
                    If Not WriteConfigs Then Exit For
                Next
            End With
            If Not WriteConfigs Then Exit For
        Next
        SetProgressBarValue(-1)
        UI_Set_Exitbutton(False)
    End Function
End Class
