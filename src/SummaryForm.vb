''' <summary>
''' Read-only summary of parameters; with no control box on the title bar, EXIT closes it.
''' </summary>
Public Class SummaryForm

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub SummaryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SummaryTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryTextBox.TextChanged

    End Sub
End Class
