' Draws two line traces on a black-free custom surface from integer arrays: the trigger array in
' white and the gauge array in yellow. Sample values are flipped about BitMaxValue and scaled by
' the Height over (Maximum − Minimum), so larger values plot nearer the top. The property setters
' only store values. New data appears on the next paint, and resizing triggers a repaint.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class DisplayGauge
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' ResizeRedraw repaints the whole control when its size changes. Double buffering with all
        ' painting in WM_PAINT avoids flicker.
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        UpdateStyles()
    End Sub

    Private XMove As Integer, GaugeValue() As Integer, TriggerValue() As Integer, Min As Integer, Max As Integer, BitMaxValue As Integer, ArrayCountInt As Integer
    ''' <summary>
    ''' BitMaxValue is the sample value that plots at y = 0, the top edge.
    ''' </summary>
    <Category("Appearance"), Description("The BitMaxValue display guage")> _
    Public Property Specs() As Integer
        Get
            Return BitMaxValue
        End Get
        Set(ByVal Value As Integer)
            BitMaxValue = Value
        End Set
    End Property
    ''' <summary>
    ''' XMove is how many pixels right each segment reaches. The start point still advances one
    ''' pixel per sample, so values above 1 make segments overlap.
    ''' </summary>
    <Category("Appearance"), Description("The XMove display guage")> _
    Public Property SkipCount() As Integer
        Get
            Return XMove
        End Get
        Set(ByVal Value As Integer)
            XMove = Value
        End Set
    End Property
    <Category("Appearance"), Description("The minimum display guage")> _
    Public Property Minimum() As Integer
        Get
            Return Min
        End Get
        Set(ByVal Value As Integer)
            Min = Value
        End Set
    End Property
    <Category("Appearance"), Description("The maximum display guage")> _
    Public Property Maximum() As Integer
        Get
            Return Max
        End Get
        Set(ByVal Value As Integer)
            Max = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores an Array into an Integer() field, so the array passed must really be an
    ''' Integer array.
    ''' </summary>
    <Category("Appearance"), Description("The trigger display array")> _
    Public Property NewGuageValue() As Array
        Get
            Return GaugeValue
        End Get
        Set(ByVal Value As Array)
            GaugeValue = Value
        End Set
    End Property
    <Category("Appearance"), Description("The trigger display array")> _
    Public Property NewTriggerValue() As Array
        Get
            Return TriggerValue
        End Get
        Set(ByVal Value As Array)
            TriggerValue = Value
        End Set
    End Property
    <Category("Appearance"), Description("The trigger display array")> _
    Public Property ArrayCount() As Integer
        Get
            Return ArrayCountInt
        End Get
        Set(ByVal Value As Integer)
            ArrayCountInt = Value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim DivisionCount As Integer = 0
        Dim Interval As Integer = 10
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim InterHeight As Single = Me.Height / Interval
        Dim Trigger1 As Integer = 0
        Dim Signal1 As Integer = 0
        Dim XView As Integer = 19
        Dim GraphWidth As Integer = Me.Width - 20
        Dim SampleCount As Integer
        Dim XIndex As Integer
        Dim Tminusone As Integer
        Dim SignalMinusOne As Integer
        Dim SampleFactor As Single
        Dim TriggerPen, SignalPen As Pen
        Tminusone = BitMaxValue
        SignalMinusOne = BitMaxValue
        ' Example: Minimum 0, Maximum 1023 and Height 200 give YFactor ≈ 0.1955. An equal Minimum
        ' and Maximum falls back to a factor of 1.
        SampleFactor = Max - Min
        If SampleFactor = 0 Then SampleFactor = 1
        Dim YFactor As Single = Me.Height / SampleFactor
        If YFactor = 0 Then YFactor = 1

        SampleCount = (ArrayCountInt / Me.Width)

        TriggerPen = New Pen(Color.White, 1)
        SignalPen = New Pen(Color.Yellow, 1)

        ' Arrays not set yet are drawn as zeros. They get one slot more than ArrayCount, so index 0
        ' is there even before a count is set.
        If GaugeValue Is Nothing Then
            ReDim GaugeValue(0 To ArrayCountInt)
        End If
        If TriggerValue Is Nothing Then
            ReDim TriggerValue(0 To ArrayCountInt)
        End If
        ' y = (BitMaxValue − value) × YFactor, rounded to whole pixels. With BitMaxValue 1023 and
        ' the factor above, 1023 plots at 0 and 0 plots at about 200.
        Tminusone = -(TriggerValue(0) - BitMaxValue)
        Tminusone = Tminusone * YFactor
        SignalMinusOne = -(GaugeValue(0) - BitMaxValue)
        SignalMinusOne = SignalMinusOne * YFactor
        ' Reads the ArrayCount samples from index 0, so both arrays must hold at least ArrayCount
        ' elements. Each sample moves one pixel right, starting at x=19.
        For XIndex = 0 To ArrayCountInt - 1 Step 1
            Trigger1 = -(TriggerValue(XIndex) - BitMaxValue)
            Trigger1 = Trigger1 * YFactor
            Signal1 = -(GaugeValue(XIndex) - BitMaxValue)
            Signal1 = Signal1 * YFactor
            ' Each segment runs from the previous point to the current one, so the first segment
            ' starts at sample 0 itself.
            g.DrawLine(TriggerPen, XView, Tminusone, XView + XMove, Trigger1)
            Tminusone = Trigger1
            g.DrawLine(SignalPen, XView, SignalMinusOne, XView + XMove, Signal1)
            SignalMinusOne = Signal1
            XView += 1
        Next
        ' The pens are created on every paint, so they are disposed here.
        TriggerPen.Dispose()
        SignalPen.Dispose()
    End Sub
End Class
