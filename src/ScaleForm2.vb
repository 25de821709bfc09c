''' <summary>
''' A Windows Forms window with handlers for bar-scale option changes, a group box being entered,
''' edits to a text box, form loading and an exit button. Of these, only the exit button's click
''' runs any code, and it closes the form.
''' </summary>
Public Class ScaleForm2
    Inherits System.Windows.Forms.Form

    Private Sub BarScale0_5000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_5000.CheckedChanged

    End Sub

    Private Sub BarScale0_2000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_2000.CheckedChanged

    End Sub

    Private Sub BarMeterGroupBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarMeterGroupBox.Enter

    End Sub

    Private Sub ScaleForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ' Close raises FormClosing, where a handler can cancel the close, and then FormClosed. A
        ' form shown modelessly is then disposed, while a modal one is hidden and its ShowDialog
        ' call returns.
        Me.Close()
    End Sub

    Private Sub FeetMetersBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeetMetersBox.TextChanged

    End Sub

    Private Sub BarScale0_10000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_10000.CheckedChanged

    End Sub

    Private Sub BarScale0_20000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarScale0_20000.CheckedChanged

    End Sub

    ''' <summary>
    ''' This and the next three handlers have no Handles clause, so they run only if attached
    ''' through AddHandler or a delegate.
    ''' </summary>
    Private Sub AnalogButton0_1000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AnalogButton0_500_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DifferentialButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IncrementalButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
