Option Strict Off
Option Explicit On
Imports System.text


''' <summary>
''' First channel window that sends one-letter commands over oCP: o for tension zero, t for tension
''' cal, f for release cal.
''' </summary>
Public Class CalTensionForm
	Inherits System.Windows.Forms.Form

	Dim WritePort As String

	Private Sub TenZeroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TenZeroButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		' A click is ignored, with no message, while TimeDrive is already True.
		If TimeDrive = False Then 'Test if interrupts have been temporarily shut off

			' Set before the port is touched and cleared after the Try, so even a failed write
			' leaves TimeDrive False.
			TimeDrive = True 'Cancels interrupts and timers
			' Clearing first keeps stale bytes from sitting ahead of the command.
			oCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "o"
			' ASCII turns "o" into the single byte 0x6F.
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				oCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				' The exception is shown and swallowed, so execution still reaches the TimeDrive
				' reset.
				MessageBox.Show("Unable To Send o To Comm Port!")
			End Try

			TimeDrive = False 'Reset interrupts and timers
		End If


	End Sub

	''' <summary>
	''' Same steps as TenZeroButton_Click, sending t; the button starts disabled in the designer.
	''' </summary>
	Private Sub TenCalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TenCalButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		If TimeDrive = False Then 'Test if interrupts have been temporarily shut off

			TimeDrive = True 'Cancels interrupts and timers
			oCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "t"
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				oCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				MessageBox.Show("Unable To Send t To Comm Port!")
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

	''' <summary>
	''' Same steps as TenZeroButton_Click, sending f; the button starts disabled in the designer.
	''' </summary>
	Private Sub ReleaseCalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReleaseCalButton.Click
		Dim ByteWritePort() As Byte
		Dim Ascii As New ASCIIEncoding

		If TimeDrive = False Then 'Test if interrupts have been temporarily shut off

			TimeDrive = True 'Cancels interrupts and timers
			oCP.ClearBothBuffers() 'Clears both buffers
			WritePort = "f"
			ByteWritePort = Ascii.GetBytes(WritePort)
			Try
				oCP.WriteToPort(ByteWritePort) 'Writes one byte to comm port
			Catch ex As Exception
				MessageBox.Show("Unable To Send f To Comm Port!")
			End Try

			TimeDrive = False 'Reset interrupts and timers
		End If

	End Sub
End Class
