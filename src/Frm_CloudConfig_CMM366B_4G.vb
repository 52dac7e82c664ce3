''' <summary>
''' A settings dialog that shows and edits the configuration values held in
''' ContrConfig.BigConfigList groups 7 and 8, in Chinese or English depending on LanguageSoft. On
''' load it sets the captions, fills both combo boxes from the matching Para_CMM366_4G arrays and
''' then copies the stored values into the controls. OK copies the controls back into the same
''' entries and closes the dialog. Cancel closes it without writing anything.
''' </summary>
Public Class Frm_CloudConfig_CMM366B_4G
    Private Sub Frm_CloudConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ' The combo boxes must be filled before ReadValue runs, because setting SelectedIndex to a
        ' stored value outside the item range throws, which ReadValue reports in a message box.
        If LanguageSoft = Language.简体中文 Then
            ComboBox1.Items.AddRange(Para_CMM366_4G.ModuleType_C)
            ComboBox2.Items.AddRange(Para_CMM366_4G.ACSystem_C)
            Me.Text = "机组信息"
        Else
            ComboBox1.Items.AddRange(Para_CMM366_4G.ModuleType_E)
            ComboBox2.Items.AddRange(Para_CMM366_4G.ACSystem_E)
            Me.Text = "Generator Info"
        End If
        Call ReadValue()
    End Sub
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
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
    ''' <summary>
    ''' WriteValue runs before Close, so the values are stored even though the form is closing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call WriteValue()
        Me.Close()
    End Sub
    Private Sub ReadValue()
        Try
            ' The controls map to non-consecutive entries: combo boxes to entries 0 and 2, edit
            ' boxes to entries 1 and 3 to 6.
            With ContrConfig.BigConfigList(7)
                ComboBox1.SelectedIndex = .ConfigList(0).IndataValue
                ComboBox2.SelectedIndex = .ConfigList(2).IndataValue
                EditConfig_1.CValue = .ConfigList(1).IndataValue
                EditConfig_2.CValue = .ConfigList(3).IndataValue
                EditConfig_3.CValue = .ConfigList(4).IndataValue
                EditConfig_4.CValue = .ConfigList(5).IndataValue
                EditConfig_5.CValue = .ConfigList(6).IndataValue
            End With

            ' The five descriptions come from one list. Each call passes 20 and an offset that
            ' steps by 20, so TextBox3, for example, starts at entry 40.
            TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(8).ConfigList, 20, 0)
            TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(8).ConfigList, 20, 20)
            TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(8).ConfigList, 20, 40)
            TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(8).ConfigList, 20, 60)
            TextBox5.Text = UnicodeToChar(ContrConfig.BigConfigList(8).ConfigList, 20, 80)

        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            With ContrConfig.BigConfigList(7)
                ' If a combo box has no selection, SelectedIndex is -1, and that value is stored.
                .ConfigList(0).IndataValue = ComboBox1.SelectedIndex
                .ConfigList(2).IndataValue = ComboBox2.SelectedIndex
                .ConfigList(1).IndataValue = EditConfig_1.CValue
                .ConfigList(3).IndataValue = EditConfig_2.CValue
                .ConfigList(4).IndataValue = EditConfig_3.CValue
                .ConfigList(5).IndataValue = EditConfig_4.CValue
                .ConfigList(6).IndataValue = EditConfig_5.CValue
            End With

            ' These offsets must match those in ReadValue so that each description round-trips
            ' into the same block of entries.
            Call CharToUnicode(ContrConfig.BigConfigList(8).ConfigList, 20, 0, TextBox1.Text)
            Call CharToUnicode(ContrConfig.BigConfigList(8).ConfigList, 20, 20, TextBox2.Text)
            Call CharToUnicode(ContrConfig.BigConfigList(8).ConfigList, 20, 40, TextBox3.Text)
            Call CharToUnicode(ContrConfig.BigConfigList(8).ConfigList, 20, 60, TextBox4.Text)
            Call CharToUnicode(ContrConfig.BigConfigList(8).ConfigList, 20, 80, TextBox5.Text)
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing here skips WriteValue, so edits made in the dialog are discarded.
        Me.Close()
    End Sub
End Class
