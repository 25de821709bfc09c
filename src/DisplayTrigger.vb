' Draws a control that marks a trigger level as a yellow horizontal line with a ">" marker at its
' right end. The properties hold the level, the Min–Max span and the top reference value. OnPaint
' turns them into a pixel row on each repaint. Setting a property does not repaint, so a new value
' shows only on the next paint.
Imports System.ComponentModel
Public Class DisplayTrigger

    ''' <summary>
    ''' Double-buffered user painting draws the whole control in OnPaint without flicker.
    ''' ResizeRedraw repaints the line at its new scale whenever the size changes. UpdateStyles
    ''' applies the new styles.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or _
            ControlStyles.AllPaintingInWmPaint, True)
        UpdateStyles()
    End Sub

    Dim XMove As Integer
    Dim TriggerValue As Integer
    Dim Min As Integer
    Dim Max As Integer
    Dim BitMaxValue As Integer

    ''' <summary>
    ''' Specs is the value drawn at the top edge, because OnPaint measures the line's row downward
    ''' from it.
    ''' </summary>
    <Description("The BitMaxValue display trigger"), Category("Appearance")> Public Property Specs() As Integer
        Get
            Return BitMaxValue
        End Get
        Set(ByVal Value As Integer)
            BitMaxValue = Value
        End Set
    End Property
    <Description("The XMove display trigger"), Category("Appearance")> Public Property SkipCount() As Integer
        Get
            Return XMove
        End Get
        Set(ByVal Value As Integer)
            XMove = Value
        End Set
    End Property
    <Description("The minimum display trigger"), Category("Appearance")> Public Property Minimum() As Integer
        Get
            Return Min
        End Get
        Set(ByVal Value As Integer)
            Min = Value
        End Set
    End Property
    <Description("The maximum display trigger"), Category("Appearance")> Public Property Maximum() As Integer
        Get
            Return Max
        End Get
        Set(ByVal Value As Integer)
            Max = Value
        End Set
    End Property

    <Description("The trigger display array"), Category("Appearance")> Public Property NewTriggerValue() As Integer
        Get
            Return TriggerValue
        End Get
        Set(ByVal Value As Integer)
            TriggerValue = Value
        End Set
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim x As Integer = 0
        Dim XMoveStep As Integer = 10
        ' Calls the base class Paint() method.
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim iScaleFactor As Single = Height / XMoveStep
        Dim YDraw As Integer = 0
        Dim RightStart As Integer = Width - 20
        Dim XDraw As Integer = BitMaxValue
        Dim YRange, YStep As Single
        YRange = Max - Min
        ' A zero span becomes 1 so the division below cannot be by zero. A zero height likewise
        ' becomes a step of 1.
        If YRange = 0 Then
            YRange = 1
        End If
        YStep = Height / YRange
        If YStep = 0 Then
            YStep = 1
        End If
        ' The code next creates a yellow pen with a width of 1.
        Dim p As New Pen(Color.Yellow, 1)
        Dim text As String = ">"
        Dim drawFormat2 As New StringFormat
        drawFormat2.FormatFlags = StringFormatFlags.NoWrap
        Dim drawFont2 As New Font("Arial", 16)
        Dim drawBrush2 As New SolidBrush(Color.Yellow)
        ' The row counts down from Specs and is scaled by pixels per unit of the Min–Max span.
        ' Example: Height 200, Min 0 and Max 100 give YStep 2. Specs 100 and trigger 25 then give
        ' (100 − 25) × 2 = 150, so the line sits 150 pixels down.
        YDraw = 0 - TriggerValue
        YDraw += BitMaxValue

        YDraw = CInt(YDraw * YStep)
        ' x is always 0 here, so the line starts and ends on the same row. It is drawn level from
        ' the left edge to 20 pixels short of the right edge.
        If x = 0 Then
            XDraw = YDraw
        End If
        g.DrawLine(p, 0, XDraw, RightStart, YDraw)
        XDraw = YDraw
        ' The offsets move the 16-point ">" left and up so it sits at the right end of the line.
        g.DrawString(text, drawFont2, drawBrush2, RightStart - 7, YDraw - 12, drawFormat2)
        p.Dispose()
        drawFont2.Dispose()
        drawBrush2.Dispose()
        drawFormat2.Dispose()
    End Sub

End Class
