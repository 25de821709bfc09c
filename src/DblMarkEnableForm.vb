Option Strict Off
Option Explicit On 
''' <summary>
''' Major mark detection has separate enable and disable commands, so the unit's state is set
''' outright rather than toggled.
''' </summary>
Public Class DblMarkEnableForm
    Dim WritePort As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MajorMarkEnableButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MajorMarkEnableButton.Click
        If MajorMarkEnable = True Then
            Respond.ResponseLabel.Text = "Would You Like To Disable Major Marks?"
            Respond.ShowDialog()
            If Response = True Then
                MajorMarkEnable = False
                MajorMarkEnableTextBox.Text = "Disabled"
                ' The OScope label is visible exactly while major marks are disabled.
                OScope.MajorMarkDisabledLabel.Visible = True
                WritePort = "]"
            End If
        Else
            Respond.ResponseLabel.Text = "Would You Like To Enable Major Marks?"
            Respond.ShowDialog()
            If Response = True Then
                MajorMarkEnable = True
                MajorMarkEnableTextBox.Text = "Enabled"
                OScope.MajorMarkDisabledLabel.Visible = False
                WritePort = "["
            End If
        End If
        ' Response still holds the answer here and is cleared only below. WritePort is set only on
        ' a yes, so a command is sent only after confirmation.
        If Response = True Then         'Halt TimeDrive Process
            Response = False
            ' If TimeDrive is already held, nothing is sent, though the flag and text have already
            ' changed. A failed write changes them back, since the unit never got the command.
            If TimeDrive = False Then     'Toggle TimeDrive On
                TimeDrive = True
                oCP.ClearBothBuffers()
                Dim encoding As New System.Text.ASCIIEncoding 'ASCII Encoding
                Dim outbyte As [Byte]()       'Hex Byte 
                outbyte = encoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(outbyte)
                Catch myerror As Exception
                    System.Windows.Forms.MessageBox.Show("Unable To Send Major Mark Dis/Enable Command To Comm Port!")
                    MajorMarkEnable = Not MajorMarkEnable
                    MajorMarkEnableTextBox.Text = If(MajorMarkEnable, "Enabled", "Disabled")
                    OScope.MajorMarkDisabledLabel.Visible = Not MajorMarkEnable
                End Try
                TimeDrive = False
            End If
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Colours MajorMarkEnableTextBox from MajorMarkEnable.
    ''' </summary>
    Private Sub MajorMarkEnableTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MajorMarkEnableTextBox.TextChanged
        If MajorMarkEnable = True Then
            MajorMarkEnableTextBox.BackColor = Color.Beige
            MajorMarkEnableTextBox.ForeColor = Color.Green
        Else
            MajorMarkEnableTextBox.BackColor = Color.Beige
            MajorMarkEnableTextBox.ForeColor = Color.Red
        End If
    End Sub
End Class
