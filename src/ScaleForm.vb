''' <summary>
''' A Windows Forms dialog whose only active behaviour is closing itself when the exit button is
''' clicked. Every other handler, for the scale options, group box, text box and load, does nothing
''' when its event fires.
''' </summary>
Public Class ScaleForm

    ''' <summary>
    ''' CheckedChanged is raised both when this option becomes checked and when it becomes
    ''' unchecked.
    ''' </summary>
    Private Sub BarScale0_5000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_5000.CheckedChanged

    End Sub

    Private Sub BarScale0_2000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_2000.CheckedChanged

    End Sub

    Private Sub BarMeterGroupBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarMeterGroupBox.Enter

    End Sub

    Private Sub ScaleForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ' Close raises FormClosing and then FormClosed, so a FormClosing handler that sets Cancel
        ' keeps the form open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' TextChanged is raised on every edit of the box's text, including each keystroke.
    ''' </summary>
    Private Sub FeetMetersBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeetMetersBox.TextChanged

    End Sub

    Private Sub BarScale0_10000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_10000.CheckedChanged

    End Sub

    Private Sub BarScale0_20000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_20000.CheckedChanged

    End Sub

    Private Sub AnalogButton0_1000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AnalogButton0_500_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DifferentialButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IncrementalButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
