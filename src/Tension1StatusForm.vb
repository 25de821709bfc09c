' Lets the operator switch tension 1 control on or off and choose its input type (differential or
' current loop). Each change is mirrored on the OScope form and sent as a short ASCII command over
' the serial port through oCP. Shared state carries the flow: Tension1Enabled and Tension1Mode
' record the current setting, and the Respond dialog's answer is read from Response. TimeDrive
' marks a port write in progress, and these handlers skip their write while it is set. Each write
' sets TimeDrive, clears the port buffers, encodes the command, writes it and then resets
' TimeDrive.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Text

Public Class Tension1StatusForm
    ''' <summary>
    ''' Each handler assigns this before encoding it, so an earlier value is never the one sent.
    ''' </summary>
    Private WritePort As String

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    Private Sub Tension1StatusForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Tension1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tension1Button.Click
        ' One button both enables and disables, chosen from the current state, which also sets the
        ' prompt wording.
        If Tension1Enabled Then 'time to turn off tension control
            Respond.ResponseLabel.Text = "Would You Like To Disable Tension 1?"
            ' ShowDialog blocks until the dialog closes, so Response is read only after the
            ' operator has answered.
            Respond.ShowDialog()    'respond.show returns values True or False which will be stored in Response
            If Response = True Then 'true means when OK was clicked
                ' The state is changed before the textbox text, so the TextChanged handler below
                ' colours the text for the new state.
                Tension1Enabled = False
                Tension1TextBox.Text = "Disabled"
                OScope.TensionLabel.Text = "Tension 1 Disabled"
                OScope.TensionLabel.ForeColor = Color.Red
                OScope.AxSlider.Visible = False
                OScope.TensionBox.Visible = False
                WritePort = "d"
            End If
        Else    'time to turn on tension control
            Respond.ResponseLabel.Text = "Would You Like To Enable Tension 1?"
            Respond.ShowDialog()
            If Response = True Then
                Tension1Enabled = True
                Tension1TextBox.Text = "Enabled"
                OScope.TensionLabel.Text = "Tension 1 Enabled"
                OScope.TensionLabel.ForeColor = Color.Black
                OScope.AxSlider.Visible = True
                OScope.TensionBox.Visible = True
                WritePort = "u"
            End If
        End If
        If Response = True Then
            ' Clearing the shared flag after use keeps this True from being taken as a new
            ' confirmation by its next reader.
            Response = False
            ' If a write is already under way the command is dropped, not queued, while the
            ' display stays changed. A failed write changes it back, since the unit never got the
            ' command.
            If TimeDrive = False Then
                TimeDrive = True
                oCP.ClearBothBuffers()
                Dim Ascii As ASCIIEncoding = New ASCIIEncoding
                ' "u" or "d" goes out as a single byte with no carriage return, unlike the Q1 and
                ' Q2 commands below.
                Dim WriteBuffer As [Byte]() = Ascii.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(WriteBuffer)
                Catch ex As Exception
                    MessageBox.Show("Unable To Send Tension1 Command To Comm Port!")
                    ' Negating the flag restores the state from before the click, and the lines
                    ' below rebuild the display from it.
                    Tension1Enabled = Not Tension1Enabled
                    Tension1TextBox.Text = If(Tension1Enabled, "Enabled", "Disabled")
                    OScope.TensionLabel.Text = "Tension 1 " & Tension1TextBox.Text
                    OScope.TensionLabel.ForeColor = If(Tension1Enabled, Color.Black, Color.Red)
                    OScope.AxSlider.Visible = Tension1Enabled
                    OScope.TensionBox.Visible = Tension1Enabled
                End Try
                ' The Catch does not rethrow, so this reset is also reached after a failed write;
                ' otherwise TimeDrive would stay True and every later write here would be skipped.
                TimeDrive = False
            End If
        End If
    End Sub

    Private Sub Tension1TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tension1TextBox.TextChanged
        If Tension1Enabled = True Then
            Tension1TextBox.BackColor = Color.Beige
            Tension1TextBox.ForeColor = Color.Green
        Else
            Tension1TextBox.BackColor = Color.Beige
            Tension1TextBox.ForeColor = Color.Red
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub DiffRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiffRadioButton.CheckedChanged
        'gui reaction for differential setting
        If ProgramStart = False Then
            If CommMenu.CommPortOpen Then
                ' CheckedChanged fires for the button being unchecked as well as the one being
                ' checked, so only the checked one sends. The state is read through the
                ' Tension1Status instance rather than Me.
                If Tension1Status.DiffRadioButton.Checked = True Then
                    If TimeDrive = False Then
                        TimeDrive = True
                        oCP.ClearBothBuffers()
                        WritePort = "Q1"
                        Dim Ascii As ASCIIEncoding = New ASCIIEncoding
                        ' Chr(13) appends a carriage return, so "Q1" goes out as three bytes: 51,
                        ' 31 and 0D hex.
                        Dim WriteBuffer As [Byte]() = Ascii.GetBytes(WritePort & Chr(13))
                        Try
                            oCP.WriteToPort(WriteBuffer)
                        Catch ex As Exception
                            MessageBox.Show("Unable To Send Q1 To Comm Port!")
                        End Try
                        TimeDrive = False
                        ' The mode and the fullscale button are updated whenever a write was
                        ' attempted, even one that failed, but not when TimeDrive was already set.
                        Tension1Mode = "1"
                        TensionSettings.VoltsFullscaleButton.Enabled = True

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub LoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MARadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MARadioButton.CheckedChanged
        'gui reaction for current loop input
        If ProgramStart = False Then
            If CommMenu.CommPortOpen Then
                If Tension1Status.MARadioButton.Checked = True Then
                    If TimeDrive = False Then
                        TimeDrive = True
                        oCP.ClearBothBuffers()
                        WritePort = "Q2"
                        Dim Ascii As ASCIIEncoding = New ASCIIEncoding
                        Dim WriteBuffer As [Byte]() = Ascii.GetBytes(WritePort & Chr(13))
                        Try
                            oCP.WriteToPort(WriteBuffer)
                        Catch ex As Exception
                            MessageBox.Show("Unable To Send Q2 To Comm Port!")
                        End Try
                        TimeDrive = False
                        ' "2" marks current-loop input, for which VoltsFullscaleButton is
                        ' disabled; the differential handler enables it again.
                        Tension1Mode = "2"
                        TensionSettings.VoltsFullscaleButton.Enabled = False

                    End If
                End If
            End If
        End If
    End Sub
End Class
