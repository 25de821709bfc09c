' Lets the operator set tool weight and mud weight and query actual and calculated stretch over a
' comm port. Each setter shows the shared GetInput dialog and checks the entry against a range
' that depends on the units. It then stores the entry in its global, converts it to pound-based
' units and sends a letter-prefixed ASCII command ending in a carriage return. The two query
' buttons send a C command, read a short reply and show it in RawEncoder. The global TimeDrive
' flag is set around each port exchange, and an exchange is skipped while it is already set.
Option Strict Off
Option Explicit On
Partial Public Class StretchParamsForm

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' Command text for the latest port write; each handler overwrites it before encoding.
	''' </summary>
	Dim WritePort As String

	Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
		Me.Close()
	End Sub

	Private Sub ToolWeightButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolWeightButton.Click
		Dim Lowend, Highend As Double
		' The GetInput labels are reset on every use, and UpdateData is checked after the dialog
		' closes to decide whether to apply the entry.
		GetInput.PreviousValue.Text = ToolWeight
		If TensionUnits = "K" Then
			Lowend = 0.45 : Highend = 4536.0#
			GetInput.Note.Text = "Range: .45 - 4536 Kg"
		Else
			Lowend = 1.0# : Highend = 10000.0#
			GetInput.Note.Text = "Range: 1 - 10000 Lb"
		End If
		GetInput.NewLabel.Text = "Set Tool Weight"
		GetInput.ShowDialog()

		If UpdateData = True Then
			' An entry of 0 fails the lower bound.
			If (Val(GetInput.NewValue.Text) >= Lowend) And (Val(GetInput.NewValue.Text) <= Highend) Then
				'Update the memory variable
				ToolWeight = GetInput.NewValue.Text
				'Create an ASCII string to Drillrig LP
				Dim Weight As String
				' ToolWeight keeps the entered units; only the sent value is converted to pounds,
				' e.g. 10 Kg × 2.205 = 22.05, sent as "T22.05".
				If TensionUnits = "K" Then
					' Str puts a leading space before positive numbers, which Trim removes when
					' the command is built.
					Weight = Str(Val(ToolWeight) * 2.205)
				Else
					Weight = ToolWeight
				End If
				' If TimeDrive is already set, the new weight stays in memory but is not sent.
				If TimeDrive = False Then
					TimeDrive = True
					' Clearing stale bytes first means a later read sees only this exchange's
					' reply.
					oCP.ClearBothBuffers()
					WritePort = "T" & Weight.Trim
					'Convert WritePort to ANSI and read into array WriteArray
					Dim WriteArray() As Byte
					Dim asc As New System.Text.ASCIIEncoding()
					WriteArray = asc.GetBytes(WritePort & vbCr)
					Try
						oCP.WriteToPort(WriteArray)
					Catch ex As Exception
						MessageBox.Show("Unable To Send T To Comm Port!")
					End Try
					TimeDrive = False
				End If
			Else
				MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
			End If
		End If
	End Sub

	Private Sub MudWeightButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MudWeightButton.Click
		Dim Lowend, Highend As Double
		GetInput.PreviousValue.Text = MudWeight
		GetInput.NewLabel.Text = "Set Mud Weight"
		If DepthUnits = "M" Then
			Lowend = 120.0# : Highend = 12000.0#
			GetInput.Note.Text = "Range: 120 - 12000 Kg/cu.M"
		Else
			Lowend = 1.0# : Highend = 100.0#
			GetInput.Note.Text = "Range: 1 - 100 Lb/Gal"
		End If
		GetInput.ShowDialog()

		If UpdateData = True Then
			If (Val(GetInput.NewValue.Text) >= Lowend) And (Val(GetInput.NewValue.Text) <= Highend) Then
				'Update the memory variable
				MudWeight = GetInput.NewValue.Text
				'Create an ASCII string to Drillrig LP
				Dim Weight As String
				If DepthUnits = "M" Then
					' Converts Kg/cu.M to Lb/Gal, e.g. 1000 × 0.008345404 ≈ 8.35, so the device
					' always receives pounds per gallon.
					Weight = Str(Val(MudWeight) * 0.008345404)
				Else
					Weight = MudWeight
				End If
				If TimeDrive = False Then
					TimeDrive = True
					oCP.ClearBothBuffers()
					WritePort = "B" & Weight.Trim
					'Convert WritePort to ANSI and read into array WriteArray
					Dim WriteArray() As Byte
					Dim asc As New System.Text.ASCIIEncoding()
					WriteArray = asc.GetBytes(WritePort & vbCr)
					Try
						oCP.WriteToPort(WriteArray)
					Catch ex As Exception
						MessageBox.Show("Unable To Send B To Comm Port!")
					End Try
					TimeDrive = False
				End If
			Else
				MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")
			End If
		End If
	End Sub

	Private Sub ActualStretchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualStretchButton.Click
		If TimeDrive = False Then
			TimeDrive = True
			oCP.ClearBothBuffers()
			WritePort = "C%"
			'Convert WritePort to ANSI and read into array WriteArray
			Dim WriteArray() As Byte
			Dim asc As New System.Text.ASCIIEncoding()
			WriteArray = asc.GetBytes(WritePort & vbCr)
			Try
				oCP.WriteToPort(WriteArray)
			Catch ex As Exception
				MessageBox.Show("Unable To Send C% To Comm Port!")
			End Try
			Try
				' Read failures are ignored; whatever InputStreamString holds afterwards is shown
				' as the stretch value.
				oCP.Read(7)
			Catch ex As Exception
			End Try
			ActualStretch = oCP.InputStreamString
			' Clearing after the reply is captured keeps it out of the next command's read.
			oCP.ClearBothBuffers()

			RawEncoder.Note1.Text = "Actual Stretch"
			RawEncoder.RawEncoderTextBox.Text = ActualStretch

			RawEncoder.ShowDialog()
			' TimeDrive is only cleared after the RawEncoder dialog closes.
			TimeDrive = False
		End If
	End Sub

	Private Sub CalculatedStretchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatedStretchButton.Click
		If TimeDrive = False Then
			TimeDrive = True
			oCP.ClearBothBuffers()
			WritePort = "C^"
			'Convert WritePort to ANSI and read into array WriteArray
			Dim WriteArray() As Byte
			Dim asc As New System.Text.ASCIIEncoding()
			WriteArray = asc.GetBytes(WritePort & vbCr)
			Try
				oCP.WriteToPort(WriteArray)
			Catch ex As Exception
				MessageBox.Show("Unable To Send C^ To Comm Port!")
			End Try
			Try
				oCP.Read(7)
			Catch ex As Exception
			End Try
			' Same exchange as the actual stretch query but with the C^ command; the reply is kept
			' in CalculatedStretch.
			CalculatedStretch = oCP.InputStreamString
			oCP.ClearBothBuffers()

			RawEncoder.Note1.Text = "Calculated Stretch"
			RawEncoder.RawEncoderTextBox.Text = CalculatedStretch
			RawEncoder.ShowDialog()
			TimeDrive = False
		End If
	End Sub

End Class
