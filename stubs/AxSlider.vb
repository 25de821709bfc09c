' Stand-in for the ActiveX slider AxcstSlider.AxSlider, which is not to be had here (no COM).
' A plain control with the members the program calls: a bar filled to Value/Max in OnColor,
' TicLineNum tick lines, scale numbers 0..TicMaxNumber and the value in DigitalColor. A click or
' drag sets Value and raises Change.
Namespace AxcstSlider
    Public Class AxSlider
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private SliderValue As Double
        Private SliderMax As Double = 10
        Private TicMax As Integer = 10
        Private TicLines As Integer = 10
        Private BarOnColor As Color = Color.Green
        Private ValueColor As Color = Color.Green

        Public Event Change As EventHandler
        Public Event ResizeEvent As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value() As Double
            Get
                Return SliderValue
            End Get
            Set(ByVal NewValue As Double)
                SliderValue = NewValue
                Invalidate()
            End Set
        End Property

        Public Property Max() As Double
            Get
                Return SliderMax
            End Get
            Set(ByVal NewValue As Double)
                SliderMax = NewValue
                Invalidate()
            End Set
        End Property

        Public Property TicMaxNumber() As Integer
            Get
                Return TicMax
            End Get
            Set(ByVal NewValue As Integer)
                TicMax = NewValue
                Invalidate()
            End Set
        End Property

        Public Property TicLineNum() As Integer
            Get
                Return TicLines
            End Get
            Set(ByVal NewValue As Integer)
                TicLines = NewValue
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept for the callers; the scale is drawn from TicMaxNumber.</summary>
        Public Property TicEnd() As Double

        Public Property OnColor() As Color
            Get
                Return BarOnColor
            End Get
            Set(ByVal NewValue As Color)
                BarOnColor = NewValue
                Invalidate()
            End Set
        End Property

        Public Property DigitalColor() As Color
            Get
                Return ValueColor
            End Get
            Set(ByVal NewValue As Color)
                ValueColor = NewValue
                Invalidate()
            End Set
        End Property

        ''' <summary>The ActiveX state the designer stores; kept and not used.</summary>
        Public Property OcxState() As System.Windows.Forms.AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim BarTop As Integer = Height \ 3, BarHeight As Integer = Height \ 3
            g.Clear(BackColor)
            g.DrawRectangle(Pens.Black, 0, BarTop, Width - 1, BarHeight)
            If SliderMax > 0 Then
                Dim Filled As Integer = CInt(Math.Max(0, Math.Min(1, SliderValue / SliderMax)) * (Width - 2))
                Using Fill As New SolidBrush(BarOnColor)
                    g.FillRectangle(Fill, 1, BarTop + 1, Filled, BarHeight - 1)
                End Using
            End If
            For Tic As Integer = 0 To TicLines
                Dim x As Integer = CInt(Tic * (Width - 1) / Math.Max(1, TicLines))
                g.DrawLine(Pens.Black, x, BarTop + BarHeight, x, BarTop + BarHeight + 5)
            Next
            For Number As Integer = 0 To TicMax
                Dim x As Integer = CInt(Number * (Width - 12) / Math.Max(1, TicMax))
                g.DrawString(Number.ToString(), Font, Brushes.Black, x, BarTop + BarHeight + 6)
            Next
            Using Digits As New SolidBrush(ValueColor)
                g.DrawString(Format(SliderValue, "0.#"), Font, Digits, 0, 0)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            MoveTo(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then MoveTo(e.X)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            RaiseEvent ResizeEvent(Me, e)
        End Sub

        Private Sub MoveTo(ByVal x As Integer)
            Value = SliderMax * Math.Max(0, Math.Min(1, x / Math.Max(1, Width - 1)))
            RaiseEvent Change(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
