''' <summary>
''' Serial port settings for CommForm: port, baud, parity, data bits and stop bits. bGo is True
''' only when the dialog was closed with OK.
''' </summary>
Public Class Options

    Public bGo As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        bGo = True
        Me.Close()
    End Sub
End Class
