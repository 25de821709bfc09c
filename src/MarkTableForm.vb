Partial Public Class MarkTableForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub MarkTableForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The box is read-only, so this fires only when code replaces its text.
    ''' </summary>
    Private Sub MarkTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkTextBox.TextChanged

    End Sub
End Class
