' Gives the form one behaviour: clicking ExitButton closes it. Its text-changed and load handlers
' are empty, so nothing happens on typing or opening.
Option Strict Off
Option Explicit On 
Public Class CCLTableForm
	Inherits System.Windows.Forms.Form


	Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click

		Me.Close()

	End Sub

	Private Sub CCLTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CCLTextBox.TextChanged

	End Sub

	Private Sub CCLTableForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub
End Class
