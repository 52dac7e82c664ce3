''' <summary>
''' Edits the two output settings with two drop-down lists bound to the Output block, which is
''' BigConfigList(5) in the active controller's configuration. Load fills the lists in the current
''' language and then reads the stored values. VisibleChanged reads or writes depending on
''' Define.ReadWriteFlag. Closing the form writes the values back, unless the flag says the model is
''' being changed.
''' </summary>
Public Class Frm_Output_CMM366_4G


    Private Sub Frm_Output_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

    End Sub

    Private Sub Frm_Output_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' While the model is being changed, nothing is written, so the selections are not stored
        ' in the configuration.
        If Define.ReadWriteFlag = Define._ReadWriteFlag.更换型号 Then

        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_Output_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' The lists are cleared and refilled before ReadValue, because setting SelectedIndex needs
        ' the items to exist already.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        If Define.LanguageSoft = Define.Language.简体中文 Then

            ComboBox1.Items.AddRange(CType(Para_CMM366_4G.Output_C, Object()))
            ComboBox2.Items.AddRange(CType(Para_CMM366_4G.OutputAv_C, Object()))
        Else

            ComboBox1.Items.AddRange(CType(Para_CMM366_4G.Output_E, Object()))
            ComboBox2.Items.AddRange(CType(Para_CMM366_4G.OutputAv_E, Object()))
        End If


        SetCombobox_DroplistWidth(ComboBox1)
        SetCombobox_DroplistWidth(ComboBox2)
        ' If a stored value is outside the list range, the SelectedIndex assignment throws and the
        ' error is shown by the Catch block.
        ReadValue()
    End Sub
    Private Sub ReadValue()
        Try

            Dim tmpBigConfig As BigConfig = Define.ContrConfig.BigConfigList(5)
            ' The mapping is crossed: ComboBox1 holds ConfigList(1) and ComboBox2 holds
            ' ConfigList(0). WriteValue mirrors this.
            ComboBox1.SelectedIndex = tmpBigConfig.ConfigList(1).IndataValue
            ComboBox2.SelectedIndex = tmpBigConfig.ConfigList(0).IndataValue
            tmpBigConfig = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        Finally

        End Try
    End Sub
    Private Sub WriteValue()
        Try

            Dim tmpBigConfig As BigConfig = Define.ContrConfig.BigConfigList(5)

            ' With nothing selected, SelectedIndex is -1, and that value is stored.
            tmpBigConfig.ConfigList(1).IndataValue = ComboBox1.SelectedIndex
            tmpBigConfig.ConfigList(0).IndataValue = ComboBox2.SelectedIndex
            tmpBigConfig = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        Finally

        End Try
    End Sub
    Private Sub Linguister()
        If Define.LanguageSoft = Define.Language.简体中文 Then
            GroupBox1.Text = "输出口"
            Label1.Text = "输出口选项"
            Label2.Text = "有效类型"


        Else
            GroupBox1.Text = "Output"
            Label1.Text = "Options"
            Label2.Text = "Activate Type"

        End If
    End Sub

    Private Sub Frm_Output_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        '装载时才设置参数
        If Me.Visible Then
            Select Case Define.ReadWriteFlag
                Case Define._ReadWriteFlag.读配置
                    ReadValue()
                Case Define._ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub
End Class
