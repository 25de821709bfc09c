''' <summary>
''' Launches a PDF reader program at a fixed install path to open a manual PDF at a fixed path,
''' shows the about and drive-space forms held in MainModule as modal dialogs, and closes itself
''' when its exit button is clicked.
''' </summary>
Public Class HelpForm

    Private Sub HelpsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpsButton.Click
        System.Diagnostics.Process.Start("c:\program files\adobe\acrobat 7.0\reader\acrord32.exe", "c:\MANUAL.pdf")

    End Sub
    Private Sub AboutButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutButton.Click

        MainModule.AboutMenu.ShowDialog()
    End Sub


    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()

    End Sub

  
    Private Sub DriveSpaceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveSpaceButton.Click
        MainModule.DriveSpace.ShowDialog()

    End Sub
End Class
