''' <summary>
''' One more controller on a cloud page: its port, baud rate, ID and type, whether GPS gives its
''' position or the longitude and latitude boxes do, its name, and the generator info (module type,
''' rated speed, AC system, voltage, frequency, current and power) that the page keeps with it.
''' </summary>
Public Class UCCloud
    Inherits UserControl

    Public ReadOnly cboComPort As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(3, 3), .Width = 80}
    Public ReadOnly cboBit As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(88, 3), .Width = 70}
    Public ReadOnly nudMoudleID As New NumericUpDown With {.Minimum = 1, .Maximum = 254, .Location = New Point(163, 3), .Width = 50}
    Public WithEvents cboContrType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(218, 3), .Width = 110}
    Public WithEvents chkGPS As New CheckBox With {.Text = "GPS", .Location = New Point(333, 3), .Width = 50}
    Public ReadOnly nudJD As New NumericUpDown With {.Minimum = -180, .Maximum = 180, .DecimalPlaces = 6, .Location = New Point(388, 3), .Width = 90}
    Public ReadOnly nudWD As New NumericUpDown With {.Minimum = -90, .Maximum = 90, .DecimalPlaces = 6, .Location = New Point(483, 3), .Width = 90}
    Public ReadOnly TextBox1 As New TextBox With {.MaxLength = 20, .Location = New Point(578, 3), .Width = 120}

    Public ModuleType As UInt16
    Public Speed As UInt16
    Public ACSystem As UInt16
    Public Voltage As UInt16
    Public Frequency As UInt16
    Public Current As UInt16
    Public kW As UInt16

    Public Sub New()
        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_C.Skip(1).ToArray())
        Else
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_E.Skip(1).ToArray())
        End If
        cboBit.Items.AddRange(Para_CMM366_4G.Bit_C)
        cboContrType.Items.AddRange(ConTypeKeyValues.Values.ToArray())
        Controls.AddRange({cboComPort, cboBit, nudMoudleID, cboContrType, chkGPS, nudJD, nudWD, TextBox1})
        Size = New Size(705, 28)
    End Sub

    ''' <summary>The type's key, which the page stores, goes with the chosen name in Tag.</summary>
    Private Sub cboContrType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboContrType.SelectedIndexChanged
        cboContrType.Tag = ConTypeKeyValues.First(Function(Item) Item.Value = cboContrType.Text).Key
    End Sub

    Private Sub chkGPS_CheckedChanged(sender As Object, e As EventArgs) Handles chkGPS.CheckedChanged
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked
    End Sub
End Class
