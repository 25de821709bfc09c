''' <summary>
''' Shows program information in a form where only two handlers act: the exit button closes the
''' form, and the link label is marked visited before its web address is passed to Process.Start to
''' open the default browser. The load, timer and other click handlers have empty bodies, so those
''' events change nothing.
''' </summary>
Public Class AboutForm
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CompanyNameLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyNameLabel.Click

    End Sub

    Private Sub ProgramName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HDProgramName.Click

    End Sub

    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub RevisionNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        ' Close this form.
        Me.Close()

    End Sub

    ''' <summary>
    ''' The label is marked visited before Process.Start runs, so its colour changes even if
    ''' launching the browser throws.
    ''' </summary>
    Private Sub JalladorLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles JalladorLinkLabel.LinkClicked

        ' Change the color of the link text by setting LinkVisited to True.
        AboutMenu.JalladorLinkLabel.LinkVisited = True
        '' Call the Process.Start method to open the default browser 
        '' with a URL:

        System.Diagnostics.Process.Start("http://www.examplelogging.example/")

    End Sub

    Private Sub JalladorBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub
End Class
