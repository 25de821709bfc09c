' Turns each change of the slider into a gain command sent over the serial port, and the Exit
' button closes the form. The change handler compares the new gain with the shared
' AlarmMajorGainValue, then stores it, formats it and writes it as an uppercase "V" command.
Imports System
Imports System.Windows.Forms
Imports AxcstSlider

Public Class Volume2Form

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub AxSlider2_ResizeEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxSlider2.ResizeEvent

    End Sub

    Private Sub AxSlider2_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxSlider2.Change
        Dim SliderValue As Integer
        ' Maps the slider to a gain starting at 42 and rounds it to Integer, so a value of 5 gives
        ' 63.5 + 42 = 105.5, which is stored as 106.
        SliderValue = (AxSlider2.Value * 12.7) + 42
        If (SliderValue > 127) Then
            SliderValue = 127
        End If
        ' A gain equal to the stored one is neither stored nor sent. Str$ puts a leading space
        ' before positive numbers, and Trim removes it.
        If (SliderValue <> AlarmMajorGainValue) Then
            AlarmMajorGainValue = SliderValue
            AlarmMajorSliderValue = Str$(AlarmMajorGainValue).Trim
            Dim send As String = "V" + AlarmMajorSliderValue
            If (CommMenu.CommPortOpen) Then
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

End Class
