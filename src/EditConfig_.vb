''' <summary>
''' One named setting on a page: its name, a number box held within CNumMin to CNumMax, its unit and
''' range. CValue is the register value: the box shows CValue / CNTScale with CNumPoint decimals.
''' Under 显示时间 the value, in seconds, is also shown as hours, minutes and seconds (CView).
''' </summary>
Public Class EditConfig_
    Inherits UserControl

    ''' <summary>
    ''' 正常显示 leaves the time label empty; 显示时间 fills it from the register value on every change.
    ''' </summary>
    Public Enum CVType
        正常显示
        显示时间
    End Enum

    ''' <summary>
    ''' The controls sit at fixed x positions: name 3, box 200, unit 305, range 360, time 500;
    ''' CNumRightMove and CRangeRightMove shift all but the name.
    ''' </summary>
    Private ReadOnly LblName As New Label With {.AutoSize = True, .Location = New Point(3, 6)}
    Private WithEvents NudValue As New NumericUpDown With {.Location = New Point(200, 3), .Width = 100}
    Private ReadOnly LblUnit As New Label With {.AutoSize = True, .Location = New Point(305, 6)}
    Private ReadOnly LblRange As New Label With {.AutoSize = True, .Location = New Point(360, 6)}
    Private ReadOnly LblView As New Label With {.AutoSize = True, .Location = New Point(500, 6)}
    ''' <summary>
    ''' Starting at 1 makes CValue equal the shown number until a scale is set.
    ''' </summary>
    Private _CNTScale As Long = 1
    Private _CNumRightMove As Long
    Private _CRangeRightMove As Long
    Private _CViewStyle As CVType

    Public Sub New()
        Controls.AddRange({LblName, NudValue, LblUnit, LblRange, LblView})
        Size = New Size(680, 29)
    End Sub

    Public Property CName As String
        Get
            Return LblName.Text
        End Get
        Set(value As String)
            LblName.Text = value
        End Set
    End Property

    Public Property CUnit As String
        Get
            Return LblUnit.Text
        End Get
        Set(value As String)
            LblUnit.Text = value
        End Set
    End Property

    Public Property CRange As String
        Get
            Return LblRange.Text
        End Get
        Set(value As String)
            LblRange.Text = value
        End Set
    End Property

    Public Property CView As String
        Get
            Return LblView.Text
        End Get
        Set(value As String)
            LblView.Text = value
        End Set
    End Property

    Public Property CViewStyle As CVType
        Get
            Return _CViewStyle
        End Get
        Set(value As CVType)
            _CViewStyle = value
            ShowView()
        End Set
    End Property

    ''' <summary>
    ''' CValue clamps against these limits when it is set, so set CNumMin and CNumMax before CValue,
    ''' or the value is held inside NumericUpDown's own default limits.
    ''' </summary>
    Public Property CNumMin As Double
        Get
            Return NudValue.Minimum
        End Get
        Set(value As Double)
            NudValue.Minimum = value
        End Set
    End Property

    Public Property CNumMax As Double
        Get
            Return NudValue.Maximum
        End Get
        Set(value As Double)
            NudValue.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' With CNTScale 10 and one decimal place, register 235 shows as 23.5.
    ''' </summary>
    Public Property CNumPoint As Double
        Get
            Return NudValue.DecimalPlaces
        End Get
        Set(value As Double)
            NudValue.DecimalPlaces = value
        End Set
    End Property

    Public Property CNumIncrement As Double
        Get
            Return NudValue.Increment
        End Get
        Set(value As Double)
            NudValue.Increment = value
        End Set
    End Property

    Public Property CTrackMin As Double
    Public Property CTrackMax As Double

    Public Property CNTScale As Long
        Get
            Return _CNTScale
        End Get
        Set(value As Long)
            ' A scale of 0 becomes 1, since the CValue setter divides by it.
            _CNTScale = IIf(value = 0, 1, value)
        End Set
    End Property

    ''' <summary>Moves the number box (and the labels after it) right by this many pixels.</summary>
    Public Property CNumRightMove As Long
        Get
            Return _CNumRightMove
        End Get
        Set(value As Long)
            _CNumRightMove = value
            ' The unit label follows the box's right edge, so it moves with the box.
            NudValue.Left = 200 + value
            LblUnit.Left = NudValue.Right + 5
            LblRange.Left = 360 + value + _CRangeRightMove
            LblView.Left = 500 + value + _CRangeRightMove
        End Set
    End Property

    Public Property CRangeRightMove As Long
        Get
            Return _CRangeRightMove
        End Get
        Set(value As Long)
            _CRangeRightMove = value
            ' Reapplying CNumRightMove recomputes every position with the new range offset, so the
            ' two properties can be set in either order.
            CNumRightMove = _CNumRightMove
        End Set
    End Property

    ''' <summary>The register value; a value outside the limits is held at the nearest one.</summary>
    Public Property CValue As Long
        Get
            ' Example: shown 23.5 with scale 10 gives 235.
            Return CLng(NudValue.Value * _CNTScale)
        End Get
        Set(value As Long)
            Dim Shown As Decimal = CDec(value) / _CNTScale
            ' Example: limits 0 to 100, scale 10, value 1500 gives 150, held at 100, so CValue
            ' then reads 1000.
            NudValue.Value = Math.Min(Math.Max(Shown, NudValue.Minimum), NudValue.Maximum)
            ' ValueChanged fires only when the number actually changes, so the time label is
            ' refreshed here as well.
            ShowView()
        End Set
    End Property

    Private Sub NudValue_ValueChanged(sender As Object, e As EventArgs) Handles NudValue.ValueChanged
        ShowView()
    End Sub

    Private Sub ShowView()
        If _CViewStyle = CVType.显示时间 Then
            ' The register value, in seconds, is turned into hours, minutes and seconds.
            LblView.Text = DisplayTime_sec(CInt(NudValue.Value * _CNTScale))
        Else
            LblView.Text = ""
        End If
    End Sub
End Class
