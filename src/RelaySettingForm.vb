Public Class RelaySettingForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
    Private WritePort As String
    Private Sub RelaySettingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySettingButton.Click

        ' The prompt offers the opposite of the current setting; nothing changes unless the
        ' operator confirms.
        If CloseRelayOnMajorMarks Then
            Respond.ResponseLabel.Text = "Would You Like Relay To Close On All Marks?"
            Respond.ShowDialog()
            If Response = True Then
                CloseRelayOnMajorMarks = False
                CloseRelayOnTextBox.Text = "All Marks"
                WritePort = "i"
            End If
        Else
            Respond.ResponseLabel.Text = "Would You Like Relay To Close On Major Marks Only?"
            Respond.ShowDialog()
            If Response = True Then
                CloseRelayOnMajorMarks = True
                CloseRelayOnTextBox.Text = "Major Marks Only"
                WritePort = "h"
            End If
        End If
        ' Cleared before sending so a later click cannot reuse this answer.
        If Response Then
            Response = False
            ' TimeDrive is cleared even after a failed write, so later commands are not blocked. A
            ' failed write puts the setting back, since the unit never got the command.
            If TimeDrive = False Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                Dim Byt As Byte()
                Dim Ascii As New System.Text.ASCIIEncoding
                ' One ASCII byte: "i" means all marks, "h" major marks only.
                Byt = Ascii.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(Byt)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send Close Relay On Marks Command To Comm Port!")
                    CloseRelayOnMajorMarks = Not CloseRelayOnMajorMarks
                    CloseRelayOnTextBox.Text = If(CloseRelayOnMajorMarks, "Major Marks Only", "All Marks")
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

End Class
