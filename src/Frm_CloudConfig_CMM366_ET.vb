''' <summary>
''' Shows and edits the generator settings held in the shared controller configuration. On load, the
''' form sets its captions for the current language and fills both drop-down lists, then ReadValue
''' copies block 6 and block 7 of Define.ContrConfig into the controls. OK runs WriteValue to copy
''' the controls back and then closes. Cancel closes without writing, so edits reach the shared
''' configuration only through OK.
''' </summary>
Public Class Frm_CloudConfig_CMM366_ET
    ''' <summary>
    ''' The lists must be filled before ReadValue runs, because setting SelectedIndex on an empty or
    ''' shorter list throws, and ReadValue would stop at that field.
    ''' </summary>
    Private Sub Frm_CloudConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Me.ComboBox1.Items.Clear()
        Me.ComboBox2.Items.Clear()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            Me.ComboBox1.Items.AddRange(Para_CMM366_ET.ModuleType_C)
            Me.ComboBox2.Items.AddRange(Para_CMM366_ET.ACSystem_C)
            Me.Text = "机组信息"
        Else
            Me.ComboBox1.Items.AddRange(Para_CMM366_ET.ModuleType_E)
            Me.ComboBox2.Items.AddRange(Para_CMM366_ET.ACSystem_E)
            Me.Text = "Generator Info"
        End If
        Call ReadValue()
    End Sub
    ''' <summary>
    ''' Only Simplified Chinese gets Chinese captions. Every other language setting falls through to
    ''' English.
    ''' </summary>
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
        ' If WriteValue fails partway, it shows its message and the form still closes, so fields
        ' written before the error stay changed.
        Call WriteValue()
        Me.Close()
    End Sub
    Private Sub ReadValue()
        Dim tmpException As Exception
        Try
            ' The slots are ordered as follows: 0 is the module type index, 1 is speed, 2 is the
            ' AC system index, and 3 to 6 are voltage, frequency, current and power. Note that
            ' slot 2 sits between two rated values.
            Dim tmpConfig As CMMS.BigConfig = Define.ContrConfig.BigConfigList(6)
            ' The stored number is used directly as a list position. For example, a stored 1
            ' selects the second item, while a value past the end throws and skips every field
            ' after it.
            Me.ComboBox1.SelectedIndex = tmpConfig.ConfigList(0).IndataValue
            Me.ComboBox2.SelectedIndex = tmpConfig.ConfigList(2).IndataValue
            Me.EditConfig_1.CValue = tmpConfig.ConfigList(1).IndataValue
            Me.EditConfig_2.CValue = tmpConfig.ConfigList(3).IndataValue
            Me.EditConfig_3.CValue = tmpConfig.ConfigList(4).IndataValue
            Me.EditConfig_4.CValue = tmpConfig.ConfigList(5).IndataValue
            Me.EditConfig_5.CValue = tmpConfig.ConfigList(6).IndataValue
            tmpConfig = Nothing
            ' Each description uses 20 entries of block 7, starting at 0, 20, 40, 60 and 80. For
            ' example, TextBox3 covers entries 40 to 59, and the five boxes together span entries
            ' 0 to 99.
            Me.TextBox1.Text = CMMS.Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0)
            Me.TextBox2.Text = CMMS.Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20)
            Me.TextBox3.Text = CMMS.Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40)
            Me.TextBox4.Text = CMMS.Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60)
            Me.TextBox5.Text = CMMS.Common.UnicodeToChar(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80)
        Catch ex As Exception
            tmpException = ex
            ' 16 is the critical-error icon style. The message names the form and method so the
            ' failing step can be located.
            MsgBox(tmpException.Message & vbCr & "Error:" & Me.Name & ".ReadValue", 16)
        End Try
    End Sub
    ''' <summary>
    ''' This mirrors ReadValue slot for slot, so a field moved in one method must be moved in the
    ''' other.
    ''' </summary>
    Private Sub WriteValue()
        Dim tmpException As Exception
        Try
            Dim tmpConfig As CMMS.BigConfig = Define.ContrConfig.BigConfigList(6)
            tmpConfig.ConfigList(0).IndataValue = Me.ComboBox1.SelectedIndex
            tmpConfig.ConfigList(2).IndataValue = Me.ComboBox2.SelectedIndex
            tmpConfig.ConfigList(1).IndataValue = Me.EditConfig_1.CValue
            tmpConfig.ConfigList(3).IndataValue = Me.EditConfig_2.CValue
            tmpConfig.ConfigList(4).IndataValue = Me.EditConfig_3.CValue
            tmpConfig.ConfigList(5).IndataValue = Me.EditConfig_4.CValue
            tmpConfig.ConfigList(6).IndataValue = Me.EditConfig_5.CValue
            tmpConfig = Nothing
            ' These use the same offsets as ReadValue, so text written at offset 20 reads back
            ' into TextBox2.
            CMMS.Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 0, Me.TextBox1.Text)
            CMMS.Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 20, Me.TextBox2.Text)
            CMMS.Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 40, Me.TextBox3.Text)
            CMMS.Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 60, Me.TextBox4.Text)
            CMMS.Common.CharToUnicode(Define.ContrConfig.BigConfigList(7).ConfigList, 20, 80, Me.TextBox5.Text)
        Catch ex As Exception
            tmpException = ex
            MsgBox(tmpException.Message & vbCr & "Error:" & Me.Name & ".WriteValue", 16)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing without WriteValue leaves the shared configuration unchanged.
        Me.Close()
    End Sub
End Class
