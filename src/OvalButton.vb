Imports System.Drawing.Drawing2D

''' <summary>
''' A lamp on the main window: an ellipse shaded from StartColor at the top to EndColor at the
''' bottom.
''' </summary>
Public Class OvalButton
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Both colours start as LightYellow, so an untouched lamp paints a flat ellipse; a gradient
    ''' shows only once StartColor or EndColor is set to something else.
    ''' </summary>
    Private TopColor As Color = Color.LightYellow
    Private BottomColor As Color = Color.LightYellow

    Public Property StartColor() As Color
        Get
            Return TopColor
        End Get
        Set(ByVal Value As Color)
            TopColor = Value
            ' Invalidate queues a repaint, so a new colour shows at once rather than at the next
            ' unrelated repaint.
            Invalidate()
        End Set
    End Property

    Public Property EndColor() As Color
        Get
            Return BottomColor
        End Get
        Set(ByVal Value As Color)
            BottomColor = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' At 0 or 1 pixel the ellipse would be 0 wide or high, and a zero-sized ClientRectangle
        ' cannot seed the gradient brush.
        If Width < 2 Or Height < 2 Then Exit Sub
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using Shade As New LinearGradientBrush(ClientRectangle, TopColor, BottomColor, LinearGradientMode.Vertical)
            ' Width - 1 and Height - 1 keep the right and bottom edges inside the control: a 40 by
            ' 20 lamp spans 0,0 to 39,19.
            e.Graphics.FillEllipse(Shade, 0, 0, Width - 1, Height - 1)
        End Using
        e.Graphics.DrawEllipse(Pens.Black, 0, 0, Width - 1, Height - 1)
    End Sub
End Class
