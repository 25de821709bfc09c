''' <summary>
''' Shows the units the measuring unit reports: feet or meters, pounds or kg. The radio buttons
''' are set by MainModule and by MenuForm's poll; EXIT closes the form.
''' </summary>
Public Class unitsform

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub
End Class
