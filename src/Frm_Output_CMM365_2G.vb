' Edits the output-port settings held in ContrConfig.BigConfigList(4) through two dropdowns. On
' load, it localizes the labels, fills both lists in the current language and then shows the
' stored values as selected indices. When the form closes, or becomes visible while ReadWriteFlag
' asks for a write, it copies the indices back. ReadWriteFlag controls which direction runs.
Imports CMMS.Define
Public Class Frm_Output_CMM365_2G
    Private Sub Frm_Output_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

    End Sub

    Private Sub Frm_Output_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Under 更换型号, closing discards the on-screen choices instead of writing them back.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_Output_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()

        ' The items must be filled before ReadValue, because a SelectedIndex outside the item
        ' range throws, and that error is caught and shown as a message box.
        Me.ComboBox1.Items.Clear()
        Me.ComboBox2.Items.Clear()
        If LanguageSoft = Language.简体中文 Then
            Me.ComboBox1.Items.AddRange(Para_CMM365_2G.Output_C)
            Me.ComboBox2.Items.AddRange(Para_CMM365_2G.OutputAv_C)
        Else
            Me.ComboBox1.Items.AddRange(Para_CMM365_2G.Output_E)
            Me.ComboBox2.Items.AddRange(Para_CMM365_2G.OutputAv_E)
        End If

        SetCombobox_DroplistWidth(ComboBox1)
        SetCombobox_DroplistWidth(ComboBox2)

        ReadValue()
    End Sub
    Private Sub ReadValue()
        Try
            With ContrConfig.BigConfigList(4)
                ' The mapping is crossed: ComboBox1 holds ConfigList(1) and ComboBox2 holds
                ' ConfigList(0), and WriteValue mirrors it.
                Me.ComboBox1.SelectedIndex = .ConfigList(1).IndataValue
                Me.ComboBox2.SelectedIndex = .ConfigList(0).IndataValue

            End With
        Catch ex As Exception
            MsgBox(ex.Message & Chr(13) & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            With ContrConfig.BigConfigList(4)
                ' If nothing is selected, SelectedIndex is -1 and that value is stored as it is.
                .ConfigList(1).IndataValue = Me.ComboBox1.SelectedIndex
                .ConfigList(0).IndataValue = Me.ComboBox2.SelectedIndex
            End With
        Catch ex As Exception
            MsgBox(ex.Message & Chr(13) & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then

            Me.GroupBox1.Text = "输出口"
            Me.Label1.Text = "输出口选项"
            Me.Label2.Text = "有效类型"

        Else

            Me.GroupBox1.Text = "Output"
            Me.Label1.Text = "Options"
            Me.Label2.Text = "Activate Type"

        End If
    End Sub

    Private Sub Frm_Output_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' Any other flag value does nothing when the form is shown.
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub
End Class
