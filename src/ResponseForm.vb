''' <summary>
''' A yes/no prompt: the Yes button stores True in Response and the No button stores False, each
''' then closing the form.
''' </summary>
Public Class ResponseForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub YesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesButton.Click
        ' Response is set before Close, so the choice is already stored when the form shuts.
        Response = True
        Me.Close()
    End Sub

    Private Sub NoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoButton.Click
        Response = False
        Me.Close()
    End Sub

    Private Sub ResponseForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
