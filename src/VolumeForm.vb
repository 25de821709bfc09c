' Sends the slider position as a gain command over the serial port, and the Exit button closes the
' form. It uses the same mapping and send steps as the uppercase-"V" form, but it keeps the shared
' AlarmMinorGainValue and sends a lowercase "v" command. The load and label handlers are empty.
Imports System
Imports System.Windows.Forms
Imports AxcstSlider

Public Class VolumeForm

    Private Sub AxSlider2_ResizeEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxSlider2.ResizeEvent

    End Sub

    Private Sub AxSlider2_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxSlider2.Change
        Dim SliderValue As Integer
        ' A value of 7 gives 88.9 + 42 = 130.9, which rounds to 131 and is capped at 127. Only the
        ' upper bound is clamped.
        SliderValue = (AxSlider2.Value * 12.7) + 42
        If (SliderValue > 127) Then
            SliderValue = 127
        End If
        If (SliderValue <> AlarmMinorGainValue) Then
            ' The shared gain is updated before the port check, so it follows the slider even
            ' while the port is closed or the write fails.
            AlarmMinorGainValue = SliderValue
            AlarmMinorSliderValue = Str$(AlarmMinorGainValue).Trim
            Dim send As String = "v" + AlarmMinorSliderValue
            If (CommMenu.CommPortOpen) Then
                ' Both port buffers are cleared before the write. The command is "v", the gain
                ' digits and a carriage return, encoded as ASCII.
                oCP.ClearBothBuffers()
                Dim TXMessage As Byte()
                Dim asc As New System.Text.ASCIIEncoding
                TXMessage = asc.GetBytes(send + Chr(13))
                Try
                    oCP.WriteToPort(TXMessage)
                Catch Exception As System.Exception
                    MessageBox.Show("Unable To Write New Alarm Slider Value To Comm Port!")
                End Try
            End If
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub VolumeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub AlarmMaxLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AlarmMinLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
