''' <summary>
''' Edits generator information stored in the shared controller configuration. On load it sets
''' captions and dropdown choices in Chinese or English, then copies group 6 numeric entries and
''' five text descriptions from group 7 into the controls. OK writes the controls back into the same
''' entries and closes, while Cancel closes without writing, so edits reach the shared configuration
''' only through OK. The combo boxes must be filled before ReadValue runs, because setting
''' SelectedIndex on an empty list throws.
''' </summary>
Public Class Frm_CloudConfig_CMM366_WiFi
    Private Sub Frm_CloudConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        ' Clearing before AddRange leaves only the selected language's entries in each list.
        Me.ComboBox1.Items.Clear()
        Me.ComboBox2.Items.Clear()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            Me.ComboBox1.Items.AddRange(Para_CMM366_WiFi.ModuleType_C)
            Me.ComboBox2.Items.AddRange(Para_CMM366_WiFi.ACSystem_C)
            Me.Text = "机组信息"
        Else
            Me.ComboBox1.Items.AddRange(Para_CMM366_WiFi.ModuleType_E)
            Me.ComboBox2.Items.AddRange(Para_CMM366_WiFi.ACSystem_E)
            Me.Text = "Generator Info"
        End If
        ' This runs last so that the combo items and captions already exist when the stored values
        ' are applied.
        Call ReadValue()
    End Sub
    Private Sub Linguister()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            Me.Label1.Text = "模块类型"
            Me.Label2.Text = "供电模式"
            Me.Label23.Text = "自定义描述1"
            Me.Label3.Text = "自定义描述2"
            Me.Label4.Text = "自定义描述3"
            Me.Label5.Text = "自定义描述4"
            Me.Label6.Text = "自定义描述5"
            Me.EditConfig_1.CName = "额定转速"
            Me.EditConfig_2.CName = "额定电压"
            Me.EditConfig_3.CName = "额定频率"
            Me.EditConfig_4.CName = "额定电流"
            Me.EditConfig_5.CName = "额定功率"
            Me.Button1.Text = "确定"
            Me.Button2.Text = "取消"
        Else
            Me.Label1.Text = "Module Type"
            Me.Label2.Text = "AC System"
            Me.Label23.Text = "Description 1"
            Me.Label3.Text = "Description 2"
            Me.Label4.Text = "Description 3"
            Me.Label5.Text = "Description 4"
            Me.Label6.Text = "Description 5"
            Me.EditConfig_1.CName = "Rated Speed"
            Me.EditConfig_2.CName = "Rated Voltage"
            Me.EditConfig_3.CName = "Rated Frequency"
            Me.EditConfig_4.CName = "Rated Current"
            Me.EditConfig_5.CName = "Rated Power"
            Me.Button1.Text = "OK"
            Me.Button2.Text = "Cancel"
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The form closes even if WriteValue fails, and entries written before the failure remain
        ' changed.
        Call WriteValue()
        Me.Close()
    End Sub
    Private Sub ReadValue()
        Try
            ' Entry order differs from control order: entries 0 and 2 feed the two combo boxes,
            ' and entries 1 and 3 to 6 feed the five rated values. The stored value is used
            ' directly as a list position, so a value outside the item range throws, and the
            ' controls after it stay unset.
            With Define.ContrConfig.BigConfigList(6)
                Me.ComboBox1.SelectedIndex = .ConfigList(0).IndataValue
                Me.ComboBox2.SelectedIndex = .ConfigList(2).IndataValue
                Me.EditConfig_1.CValue = .ConfigList(1).IndataValue
                Me.EditConfig_2.CValue = .ConfigList(3).IndataValue
                Me.EditConfig_3.CValue = .ConfigList(4).IndataValue
                Me.EditConfig_4.CValue = .ConfigList(5).IndataValue
                Me.EditConfig_5.CValue = .ConfigList(6).IndataValue
            End With
            ' Each description takes a block of 20 entries, with starts stepping by 20, so
            ' Description 3 uses the block starting at 40.
            Me.TextBox1.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0)
            Me.TextBox2.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20)
            Me.TextBox3.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40)
            Me.TextBox4.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60)
            Me.TextBox5.Text = Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80)
        Catch ex As Exception
            ' The message names the form and method so the failing step can be located; the form
            ' stays open with whatever was filled.
            MsgBox(ex.Message + vbCr + "Error:" + Me.Name + ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            With Define.ContrConfig.BigConfigList(6)
                ' This mirrors ReadValue's mapping exactly. With nothing selected, SelectedIndex
                ' is -1, and that value is stored.
                .ConfigList(0).IndataValue = Me.ComboBox1.SelectedIndex
                .ConfigList(2).IndataValue = Me.ComboBox2.SelectedIndex
                .ConfigList(1).IndataValue = Me.EditConfig_1.CValue
                .ConfigList(3).IndataValue = Me.EditConfig_2.CValue
                .ConfigList(4).IndataValue = Me.EditConfig_3.CValue
                .ConfigList(5).IndataValue = Me.EditConfig_4.CValue
                .ConfigList(6).IndataValue = Me.EditConfig_5.CValue
            End With
            ' The text is written back into the same 20-entry blocks read on load, with
            ' Description n at offset 20 × (n − 1).
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0, Me.TextBox1.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20, Me.TextBox2.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40, Me.TextBox3.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60, Me.TextBox4.Text)
            Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80, Me.TextBox5.Text)
        Catch ex As Exception
            MsgBox(ex.Message + vbCr + "Error:" + Me.Name + ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' WriteValue is skipped, so the configuration keeps the values it had when the form
        ' opened.
        Me.Close()
    End Sub
End Class
