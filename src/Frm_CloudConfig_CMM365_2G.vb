''' <summary>
''' Shows and edits one block of controller settings and five text descriptions, all held in the
''' shared Define.ContrConfig structure. On load the form sets its captions for the chosen language,
''' fills both combo boxes with that language's option lists, then copies BigConfigList(6) and five
''' slices of BigConfigList(7) into the controls. OK writes the control values back into the same
''' entries and closes the form. Cancel closes without writing, so edits are discarded. The item
''' lists must be filled before ReadValue runs, because stored values are used as combo indexes.
''' </summary>
Public Class Frm_CloudConfig_CMM365_2G

    '%%%%%%%%%%%%%%%%--软件初始化====数据载入 开始--%%%%%%%%%%%%%%%%%%%%%%%%  
    Private Sub Frm_CloudConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions are set first, so they follow the same language choice as the combo lists
        ' filled below.
        Linguister()  '多语言切换
        ' Clearing leaves each list holding only the entries added below, so stored indexes line
        ' up with those entries.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            ComboBox1.Items.AddRange(Para_CMM365_2G.ModuleType_C)
            ComboBox2.Items.AddRange(Para_CMM365_2G.ACSystem_C)
            Me.Text = "机组信息"
        Else
            ComboBox1.Items.AddRange(Para_CMM365_2G.ModuleType_E)
            ComboBox2.Items.AddRange(Para_CMM365_2G.ACSystem_E)
            Me.Text = "Generator Info"
        End If
        ReadValue()
    End Sub

    '%%%%%%%%%%%%%%%%--语言设置==========开始--%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%

    Private Sub Linguister()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            Label1.Text = "模块类型"
            Label2.Text = "供电模式"
            Label23.Text = "自定义描述1"
            Label3.Text = "自定义描述2"
            Label4.Text = "自定义描述3"
            Label5.Text = "自定义描述4"
            Label6.Text = "自定义描述5"
            EditConfig_1.CName = "额定转速"
            EditConfig_2.CName = "额定电压"
            EditConfig_3.CName = "额定频率"
            EditConfig_4.CName = "额定电流"
            EditConfig_5.CName = "额定功率"
            Button1.Text = "确定"
            Button2.Text = "取消"
        Else
            Label1.Text = "Module Type"
            Label2.Text = "AC System"
            Label23.Text = "Description 1"
            Label3.Text = "Description 2"
            Label4.Text = "Description 3"
            Label5.Text = "Description 4"
            Label6.Text = "Description 5"
            EditConfig_1.CName = "Rated Speed"
            EditConfig_2.CName = "Rated Voltage"
            EditConfig_3.CName = "Rated Frequency"
            EditConfig_4.CName = "Rated Current"
            EditConfig_5.CName = "Rated Power"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WriteValue()
        Me.Close()
    End Sub

    Private Sub ReadValue()
        Try
            ' Entries 0 and 2 hold combo indexes, while entries 1 and 3 to 6 hold the five rated
            ' values, so the entry order and the control order differ. Keep this mapping the same
            ' as in WriteValue. If a stored index is outside a combo's item range, setting
            ' SelectedIndex throws, the Catch reports it, and every later assignment here is
            ' skipped.
            With Define.ContrConfig.BigConfigList(6)
                ComboBox1.SelectedIndex = .ConfigList(0).IndataValue
                ComboBox2.SelectedIndex = .ConfigList(2).IndataValue
                EditConfig_1.CValue = .ConfigList(1).IndataValue
                EditConfig_2.CValue = .ConfigList(3).IndataValue
                EditConfig_3.CValue = .ConfigList(4).IndataValue
                EditConfig_4.CValue = .ConfigList(5).IndataValue
                EditConfig_5.CValue = .ConfigList(6).IndataValue
            End With
            ' BigConfigList(7) is read as five back-to-back 20-entry slices, and the third
            ' argument is the start offset. For example, the second description starts at entry 20
            ' and the fifth at entry 80.
            TextBox1.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0)
            TextBox2.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20)
            TextBox3.Text = common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40)
            TextBox4.Text = common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60)
            TextBox5.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80)
        Catch ex As Exception
            ' Chr(13) puts the failing method's name on its own line under the exception text.
            MsgBox(ex.Message & Chr(13) & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' Uses the same entry-to-control mapping as ReadValue. A combo with nothing selected
            ' stores -1.
            With Define.ContrConfig.BigConfigList(6)
                .ConfigList(0).IndataValue = ComboBox1.SelectedIndex
                .ConfigList(2).IndataValue = ComboBox2.SelectedIndex
                .ConfigList(1).IndataValue = EditConfig_1.CValue
                .ConfigList(3).IndataValue = EditConfig_2.CValue
                .ConfigList(4).IndataValue = EditConfig_3.CValue
                .ConfigList(5).IndataValue = EditConfig_4.CValue
                .ConfigList(6).IndataValue = EditConfig_5.CValue
            End With
            ' Each text goes back into the same 20-entry slice it was read from, at offsets 0 to
            ' 80.
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0, TextBox1.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20, TextBox2.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40, TextBox3.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60, TextBox4.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80, TextBox5.Text)
        Catch ex As Exception
            ' Assignments made before the exception stay in place, and Button1 still closes the
            ' form after this message.
            MsgBox(ex.Message & Chr(13) & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without calling WriteValue, so nothing in Define.ContrConfig changes.
        Me.Close()
    End Sub

End Class
