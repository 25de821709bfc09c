''' <summary>
''' The main (scope) window: depth, line speed, the two tension bars and the mark depths. Menu
''' opens the main menu and Mark Reset the mark reset menu. Loading it starts the menu's polling
''' and alarm timers.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainMenu.Timer1.Start()
        MainMenu.Timer2.Start()
        MainMenu.Timer3.Start()
    End Sub

    Private Sub MenuButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuButton.Click
        MainMenu.ShowDialog()
    End Sub

    Private Sub MarkResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkResetButton.Click
        MarkReset.ShowDialog()
    End Sub

    ''' <summary>
    ''' Time drive: 250 ticks of 240 ms make a minute, so an increment of speed × 0.004 moves the
    ''' depth at the entered speed per minute.
    ''' </summary>
    Private Sub TimeDriveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeDriveTimer.Tick
        If TimeDrive Then
            RealDepth = Str(Val(RealDepth) + SimSpeedIncrement)
            DepthTextBox.Text = Format(Val(RealDepth), "0.0")
        End If
    End Sub
End Class
