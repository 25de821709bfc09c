' Lets the operator toggle three depth corrections (mark, stretch and pipe stretch), each only
' after a yes answer in the shared Respond dialog. On yes, a button sends one ASCII command
' character through oCP, but only when TimeDrive was False; TimeDrive is held True for the write
' and cleared after it. The matching global flag then flips and the status text box changes, and
' that text change recolours the box from the flag. The stretch and pipe buttons together keep
' pipe stretch on only while stretch is on.
Option Strict Off
Option Explicit On 
Public Class DepthCorrForm
    ''' <summary>
    ''' WritePort holds the one-character command for the click being handled and is shared by all
    ''' three buttons.
    ''' </summary>
    Dim ReadPort, WritePort As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MMDCorrButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MMDCorrButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Toggle Mag Mark Correction?"
        Respond.ShowDialog()
        If Response = True Then
            ' Response is cleared straight away so the next dialog's answer starts from False.
            Response = False
            ' When TimeDrive is already True, nothing is sent, yet the flag below still flips, so
            ' the form can change state without the unit getting a command.
            If TimeDrive = False Then     'Toggle TimeDrive On
                TimeDrive = True
                ' Both port buffers are emptied before the command goes out, so no leftover bytes
                ' sit around it.
                oCP.ClearBothBuffers()
                WritePort = "m"        'Write "m" This Toggle TimeDrive On
                Dim encoding As New System.Text.ASCIIEncoding 'ASCII Encoding
                Dim outbyte As [Byte]()       'Hex Byte 
                ' ASCII gives one byte per character, so "m" becomes a one-byte array.
                outbyte = encoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(outbyte)
                Catch myerror As Exception
                    System.Windows.Forms.MessageBox.Show("Unable To Send m To Comm Port!")
                    TimeDrive = False
                    Exit Sub
                End Try
                ' A failed write releases TimeDrive and leaves the flag as it is, since the unit
                ' never got the toggle.
                TimeDrive = False
            End If
            ' Example: with CorrToMarks True, it becomes False and the text reads Disabled; that
            ' text change fires MMDCorrText_TextChanged, which sees the new flag and paints red.
            If CorrToMarks = True Then
                CorrToMarks = False
                MMDCorrText.Text = "Disabled"
            Else
                CorrToMarks = True
                MMDCorrText.Text = "Enabled"
            End If
        End If
    End Sub

    Private Sub StretchCorrButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StretchCorrButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Toggle Stretch Correction?"
        Respond.ShowDialog()
        If Response = True Then
            Response = False
            If TimeDrive = False Then     'Toggle TimeDrive On
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "k"        'Write "k" This Toggle TimeDrive On
                Dim encoding As New System.Text.ASCIIEncoding 'ASCII Encoding
                Dim outbyte As [Byte]()       'Hex Byte 
                outbyte = encoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(outbyte)
                Catch myerror As Exception
                    System.Windows.Forms.MessageBox.Show("Unable To Send k To Comm Port!")
                    TimeDrive = False
                    Exit Sub
                End Try
                TimeDrive = False
            End If
            ' Turning stretch off also turns pipe stretch off; turning stretch on leaves pipe
            ' stretch as it is.
            If CorrToTension = True Then
                CorrToTension = False
                StrCorrText.Text = "Disabled"
                ' If PipeStrCorrText already reads Disabled, assigning the same text raises no
                ' TextChanged, so its colour is left unchanged.
                PipeCorrToTension = False
                PipeStrCorrText.Text = "Disabled"
            Else
                CorrToTension = True
                StrCorrText.Text = "Enabled"
            End If
        End If
    End Sub

    Private Sub WhlCorrButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub DepthCorrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub PipeCorrButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PipeCorrButton.Click
        Respond.ResponseLabel.Text = "Would You Like To Toggle Pipe Stretch Correction?"
        Respond.ShowDialog()
        If Response = True Then
            Response = False
            If TimeDrive = False Then     'Toggle TimeDrive On
                TimeDrive = True
                oCP.ClearBothBuffers()
                WritePort = "e"        'Write "e" This Toggle TimeDrive On
                Dim encoding As New System.Text.ASCIIEncoding 'ASCII Encoding
                Dim outbyte As [Byte]()       'Hex Byte 
                outbyte = encoding.GetBytes(WritePort)
                Try
                    oCP.WriteToPort(outbyte)
                Catch myerror As Exception
                    System.Windows.Forms.MessageBox.Show("Unable To Send e To Comm Port!")
                    TimeDrive = False
                    Exit Sub
                End Try
                TimeDrive = False
            End If
            ' Turning pipe stretch off leaves stretch on; turning it on forces stretch on as well.
            If PipeCorrToTension = True Then
                PipeCorrToTension = False
                PipeStrCorrText.Text = "Disabled"
            Else
                PipeCorrToTension = True
                PipeStrCorrText.Text = "Enabled"
                CorrToTension = True
                StrCorrText.Text = "Enabled"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The click assigns the flag before the text, so by the time this runs the colour follows the
    ''' new state: green when enabled, red when disabled.
    ''' </summary>
    Private Sub MMDCorrText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MMDCorrText.TextChanged
        If CorrToMarks = True Then
            MMDCorrText.BackColor = Color.Beige
            MMDCorrText.ForeColor = Color.Green
        Else
            MMDCorrText.BackColor = Color.Beige
            MMDCorrText.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same colouring rule, keyed on CorrToTension; it also runs when the pipe button forces
    ''' stretch on.
    ''' </summary>
    Private Sub StrCorrText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StrCorrText.TextChanged
        If CorrToTension = True Then
            StrCorrText.BackColor = Color.Beige
            StrCorrText.ForeColor = Color.Green
        Else
            StrCorrText.BackColor = Color.Beige
            StrCorrText.ForeColor = Color.Red
        End If
    End Sub

    Private Sub WhlCorrText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Same colouring rule, keyed on PipeCorrToTension; it also runs when the stretch button forces
    ''' pipe stretch off.
    ''' </summary>
    Private Sub PipeStrCorrText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PipeStrCorrText.TextChanged
        If PipeCorrToTension = True Then
            PipeStrCorrText.BackColor = Color.Beige
            PipeStrCorrText.ForeColor = Color.Green
        Else
            PipeStrCorrText.BackColor = Color.Beige
            PipeStrCorrText.ForeColor = Color.Red
        End If
    End Sub

End Class
