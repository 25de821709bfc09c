' Sends single-letter ASCII commands through the serial object mCP: TenZeroButton sends z,
' TenCalButton sends c and ReleaseCalButton sends r. Each send runs only while Com2PortOpen is
' True. While it clears both buffers and writes, it holds the shared TimeDrive flag True. A failed
' write shows a message box, and ExitButton closes the form.
Option Strict Off
Option Explicit On
Imports System.text


Public Class CalTensionForm2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the command letter of the latest send; each send handler overwrites it before
	''' encoding, so it keeps the last letter between clicks.
	''' </summary>
	Dim WritePort As String

	Private Sub TenZeroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TenZeroButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		' Only Com2PortOpen is checked here, not TimeDrive, so a click still sends while TimeDrive
		' is already True, and a click with the port closed does nothing and shows no message.
		If Com2PortOpen = True Then

			TimeDrive = True 'Cancels interrupts and timers
			mCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "z"
			' ASCIIEncoding turns the one-letter string into a one-byte array, so "z" becomes the
			' single byte 122.
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				mCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				MessageBox.Show("Unable To Send z To Comm Port!")
			End Try

			' Runs after a successful write and after a caught write exception alike, so a failed
			' write does not leave TimeDrive True.
			TimeDrive = False 'Reset interrupts and timers
		End If


	End Sub


	Private Sub TenCalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TenCalButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		If Com2PortOpen = True Then

			TimeDrive = True 'Cancels interrupts and timers
			mCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "c"
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				mCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				MessageBox.Show("Unable To Send c To Comm Port!")
			End Try

			TimeDrive = False 'Reset interrupts and timers
		End If


	End Sub

	Private Sub TitleLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub Item1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
	
	Private Sub Item2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub Exit_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
		Me.Close()
	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Private Sub CalTensionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

	Private Sub Subnote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


	End Sub

	Private Sub TensionBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub
	
	Private Sub Item6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub ReleaseCalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReleaseCalButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		If Com2PortOpen = True Then

			TimeDrive = True 'Cancels interrupts and timers
			mCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "r"
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				mCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				MessageBox.Show("Unable To Send r To Comm Port!")
			End Try

			TimeDrive = False 'Reset interrupts and timers
		End If

	End Sub
End Class
