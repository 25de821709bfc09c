' Shows the total and free space of drive C:, in megabytes, as soon as the form loads, using the
' Win32 GetDiskFreeSpace call. The Exit button closes the form.
Imports Microsoft.VisualBasic.Compatibility
Public Class DriveSpaceForm

    Private Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, _
                   ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, _
                    ByRef lpNumberOfFreeClusters As Integer, ByRef lpTtoalNumberOfClusters As Integer) As Integer

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub DriveSpaceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyDrive As String

        MyDrive = "C:\"
        retValue = GetDiskFreeSpace(MyDrive, Sectors, Bytes, freeClusters, totalClusters)
        ' A nonzero return means the call succeeded; otherwise both boxes show Not Available.
        If retValue > 0 Then
            ' CDbl makes the product a Double so it cannot overflow Integer. For example, 8
            ' sectors × 512 bytes × 1,000,000 clusters is 4,096,000,000 bytes, which /1024/1024
            ' turns into 3906.25 MB.
            DiskSize = CDbl(Sectors) * Bytes * totalClusters
            FreeSpace = CDbl(Sectors) * Bytes * freeClusters
            DiskSize = DiskSize / 1024 / 1024
            FreeSpace = FreeSpace / 1024 / 1024
            TotalSizeTextBox.Text = CStr(DiskSize)
            FreeSpaceTextBox.Text = CStr(FreeSpace)
        Else
            TotalSizeTextBox.Text = "Not Available"
            FreeSpaceTextBox.Text = "Not Available"
        End If
    End Sub
End Class
