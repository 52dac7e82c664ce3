''' <summary>
''' A form for viewing and editing generator settings held in the shared controller configuration,
''' Define.ContrConfig. On load it sets Chinese or English captions according to
''' Define.LanguageSoft, fills both drop-downs from the matching Para_CMM366_4G arrays, then copies
''' group 7 (two list selections and five numeric ratings) and group 8 (five text descriptions) into
''' the controls. OK writes the controls back into the same groups and closes the form. Cancel
''' closes the form without writing anything.
''' </summary>
Public Class Frm_CloudConfig_CMM366_4G

    ''' <summary>
    ''' The drop-downs must be filled before ReadValue runs, because setting SelectedIndex on an
    ''' empty or shorter list throws. Clearing them first keeps a reload from adding the items
    ''' twice.
    ''' </summary>
    Private Sub Frm_CloudConfig_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        '多语言
        Call Linguister()
        '初始化下拉框
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            '模块类型
            ComboBox1.Items.AddRange(Para_CMM366_4G.ModuleType_C)
            ComboBox2.Items.AddRange(Para_CMM366_4G.ACSystem_C)
            Me.Text = "机组信息"
        Else
            ComboBox1.Items.AddRange(Para_CMM366_4G.ModuleType_E)
            ComboBox2.Items.AddRange(Para_CMM366_4G.ACSystem_E)
            Me.Text = "Generator Info"
        End If
        '读参数
        Call ReadValue()
    End Sub

#Region "多语言"
    ''' <summary>
    ''' Only changes captions, so field values and their order are unaffected.
    ''' </summary>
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
#End Region

    ''' <summary>
    ''' The form closes even if WriteValue fails partway, so any entries written before the failing
    ''' conversion remain in the shared configuration.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Call WriteValue()
        Me.Close()
    End Sub

#Region "*读取设备当前配置"
    ''' <summary>
    ''' Any exception shows a message box and leaves the later controls unfilled. For example, a
    ''' stored index of 5 in a four-item drop-down raises an error at that assignment.
    ''' </summary>
    Private Sub ReadValue()
        Try
            With Define.ContrConfig.BigConfigList(7)
                ' The entries are not in screen order. Index 0 is the module type, 2 is the supply
                ' mode, and 1 and 3 to 6 are the five ratings.
                ComboBox1.SelectedIndex = .ConfigList(0).IndataValue
                ComboBox2.SelectedIndex = .ConfigList(2).IndataValue
                EditConfig_1.CValue = .ConfigList(1).IndataValue
                EditConfig_2.CValue = .ConfigList(3).IndataValue
                EditConfig_3.CValue = .ConfigList(4).IndataValue
                EditConfig_4.CValue = .ConfigList(5).IndataValue
                EditConfig_5.CValue = .ConfigList(6).IndataValue
            End With

            ' Each description is read with 20 and an offset that steps by 20 (0, 20, 40, 60, 80),
            ' so the five texts sit side by side in list 8.
            TextBox1.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 0)
            TextBox2.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 20)
            TextBox3.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 40)
            TextBox4.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 60)
            TextBox5.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 80)


        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "*写设备配置"
    ''' <summary>
    ''' Uses the same index and offset layout as ReadValue so a value written here reloads into the
    ''' same control.
    ''' </summary>
    Private Sub WriteValue()
        Try
            With Define.ContrConfig.BigConfigList(7)
                ' If nothing is selected, SelectedIndex is -1 and CUShort throws, which skips the
                ' remaining writes.
                .ConfigList(0).IndataValue = CUShort(ComboBox1.SelectedIndex)
                .ConfigList(2).IndataValue = CUShort(ComboBox2.SelectedIndex)
                ' A rating below 0 or above 65535 cannot convert to UShort and stops the method at
                ' that field.
                .ConfigList(1).IndataValue = CUShort(EditConfig_1.CValue)
                .ConfigList(3).IndataValue = CUShort(EditConfig_2.CValue)
                .ConfigList(4).IndataValue = CUShort(EditConfig_3.CValue)
                .ConfigList(5).IndataValue = CUShort(EditConfig_4.CValue)
                .ConfigList(6).IndataValue = CUShort(EditConfig_5.CValue)

            End With

            ' The offsets must match those in ReadValue, or the texts would load into the wrong
            ' boxes.
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 0, TextBox1.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 20, TextBox2.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 40, TextBox3.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 60, TextBox4.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(8).ConfigList, 20, 80, TextBox5.Text)

        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Closing without WriteValue discards the form's edits and leaves the shared configuration as
    ''' it was.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
