' Runs a serial session through the shared oCP object. Loading probes ports 1 to 4 into mComs.
' Connect opens the port with either the chosen settings or fixed defaults, and a timer then
' copies incoming bytes into TextBox2. Send writes TextBox1 as one carriage-return-terminated
' line. Sending and reading happen only while CommPortOpen and the shared TimeDrive flag are both
' true. SetParms stores Options dialog choices in shared settings that later connects use.
Option Strict Off
Option Explicit On

Public Class CommForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides whether CommConnect uses the stored port settings or the built-in defaults.
    ''' </summary>
    Dim ParmsSet As Boolean = False
    Public CommPortOpen As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Sub CommConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommConnect.Click

        If ParmsSet Then
            ' The default branch still uses intCommPort but fixes 38400 baud, 8 data bits, no
            ' parity and one stop bit.
            oCP.Open(intCommPort, intBaud, intData, bytParity, bytStop, 1024)
        Else
            oCP.Open(intCommPort, 38400, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 1024)
        End If
        CommConnect.Enabled = False
        CommDisconnect.Enabled = True
        ToolBar1.Buttons(0).Enabled = False
        ToolBar1.Buttons(1).Enabled = True
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox2.Clear()
        SendButton.Enabled = True
        ' Disconnecting stops the read timer, so each connect starts it again.
        tmrRead.Enabled = True
        CommPortOpen = True
        sbr.Panels(2).Text = "CONNECTED"
        sbr.Panels(0).Text = "COM" & Str(intCommPort)
        sbr.Panels(1).Text = Str(intBaud) & " - " & SelParity & " - " & Str(intData) & " - " & Str(intStop)
    End Sub

    Sub CommForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Probing opens and closes oCP, so it is skipped while a session holds the port open.
        If Not CommPortOpen Then

            Dim intLoop As Integer

            For intLoop = 0 To 3
                ' The slot index is one less than the port number, so mComs(0) records COM1 and
                ' mComs(3) records COM4.
                mComs(intLoop) = IsPortAvailable(intLoop + 1)
            Next

        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns True only when both the open and the close succeed. Any exception marks the port
    ''' unavailable.
    ''' </summary>
    Private Function IsPortAvailable(ByVal ComPort As Integer) As Boolean
        Try
            oCP.Open(ComPort, 38400, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
            oCP.Close()
            IsPortAvailable = True
        Catch
            IsPortAvailable = False
        End Try
    End Function

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Button 0 connects and button 1 disconnects. Any other button exits.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0 '
                CommConnect_Click(CommConnect, New System.EventArgs)
            Case 1 '
                CommDisconnect_Click(CommDisconnect, New System.EventArgs)
            Case Else
                CommExit_Click(CommExit, New System.EventArgs)
        End Select
    End Sub

    Private Sub CommDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommDisconnect.Click

        ' Disconnecting puts TimeDrive back on, so the next connect starts with sending and
        ' reading allowed.
        TimeDrive = True
        TimeDriveButton.Text = "Time Drive On"

        oCP.Close()
        tmrRead.Enabled = False
        CommConnect.Enabled = True
        CommDisconnect.Enabled = False
        ToolBar1.Buttons(0).Enabled = True
        ToolBar1.Buttons(1).Enabled = False
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        SendButton.Enabled = False
        sbr.Panels(2).Text = "DISCONNECTED"
        CommPortOpen = False

    End Sub

    Private Sub CommForm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub CommExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommExit.Click
        Me.Close()

    End Sub

    Private Sub SendButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendButton.Click
        If CommPortOpen Then
            If TimeDrive Then
                ' Both buffers are cleared before and after the write, which drops any bytes
                ' pending on either side of the exchange.
                oCP.ClearBothBuffers()
                Try
                    ' A carriage return ends the line sent to the port. The echoed copy in
                    ' TextBox2 ends with CRLF instead. On failure a message box appears, and
                    ' Finally empties TextBox1 either way.
                    oCP.WriteToPort(System.Text.Encoding.ASCII.GetBytes(TextBox1.Text & vbCr))
                    WriteMessage(TextBox1.Text, True)
                Catch ex As Exception
                    MessageBox.Show("Unable to write to comm port")
                Finally
                    TextBox1.Text = ""
                    TextBox1.Focus()
                End Try
                oCP.ClearBothBuffers()


            End If
        End If
    End Sub


    Private Sub tmrRead_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRead.Tick
        If CommPortOpen Then
            If TimeDrive Then
                Try
                    ' Reads one byte per pass until Read returns -1. Each byte is appended as a
                    ' character with no line break. Any exception silently ends the pass until the
                    ' next tick.
                    While oCP.Read(1) <> -1
                        WriteMessage(Chr(oCP.InputStream(0)), False)
                    End While
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    Private Sub WriteMessage(ByVal message As String, ByVal linefeed As Boolean)
        ' Each append reassigns the whole text. Setting SelectionStart to the length then moves
        ' the caret to the end.
        TextBox2.Text &= message
        If linefeed Then TextBox2.Text &= vbCrLf
        TextBox2.SelectionStart = TextBox2.Text.Length
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    Sub TimeDriveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeDriveButton.Click

        ' Switches off only when the mode is on and the port is open. Every other case goes to the
        ' speed prompt and then turns the mode on.
        If TimeDrive And CommPortOpen Then
            oCP.ClearBothBuffers()
            TimeDrive = False
            TimeDriveButton.Text = "Time Drive Off"
            MarkDepth = ""
        Else


            GetInput.PreviousValue.Text = SimSpeed
            GetInput.NewLabel.Text = "Set Simulator Speed"
            GetInput.Note.Text = "Valid Speed Range: 30-1000 Ft/Min"

            GetInput.ShowDialog()
            ' Accepts the new speed only when UpdateData is true and the value is between 30 and
            ' 1000. Otherwise SimSpeed stays as it was, but TimeDrive is still set on below.
            If (UpdateData And Val(GetInput.NewValue.Text) >= 30 And Val(GetInput.NewValue.Text) <= 1000) Then
                SimSpeed = GetInput.NewValue.Text
                ' The increment is 0.4% of the speed. For example, 250 gives 1.0, and the range 30
                ' to 1000 gives 0.12 to 4.0.
                SimSpeedIncrement = Val(SimSpeed) * 0.004

            End If

            TimeDrive = True
            TimeDriveButton.Text = "Time Drive On"
            RealDepth = DEPTH ' Start depth at robot position
        End If
    End Sub

    Private Sub SetParms_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetParms.Click

        Dim ParmsForm As New Options

        ParmsForm.ShowDialog()

        If ParmsForm.bGo Then

            ' Maps list positions 0 to 2 to 9600, 19200 and 38400. Any other position, including
            ' -1 for no selection, gives 57600.
            Select Case ParmsForm.ComboBox2.SelectedIndex
                Case 0
                    intBaud = 9600
                Case 1
                    intBaud = 19200
                Case 2
                    intBaud = 38400
                Case Else
                    intBaud = 57600
            End Select

            ' Selects System Parity
            Dim Parity_2 As Char
            ' Parity_2 holds the one-letter parity code shown in the status bar.
            Select Case ParmsForm.ComboBox3.SelectedIndex
                Case 0
                    bytParity = Rs232.DataParity.Parity_Even
                    Parity_2 = "E"
                Case 1
                    bytParity = Rs232.DataParity.Parity_Odd
                    Parity_2 = "O"
                Case 2
                    bytParity = Rs232.DataParity.Parity_None
                    Parity_2 = "N"
                Case Else
                    bytParity = Rs232.DataParity.Parity_Mark
                    Parity_2 = "M"
            End Select

            ' Selects System Stop Bit
            Select Case ParmsForm.ComboBox5.SelectedIndex
                ' Index 0 selects one stop bit and any other index selects two. intStop keeps the
                ' number for display.
                Case 0
                    bytStop = Rs232.DataStopBit.StopBit_1
                    intStop = 1
                Case Else
                    bytStop = Rs232.DataStopBit.StopBit_2
                    intStop = 2
            End Select

            ' Set Data Bits
            Select Case ParmsForm.ComboBox4.SelectedIndex
                Case 0
                    intData = 5
                Case 1
                    intData = 6
                Case 2
                    intData = 7
                Case Else
                    intData = 8
            End Select

            ' Mid from position 4 drops the first three characters, so "COM3" yields 3 through
            ' implicit conversion under Option Strict Off.
            intCommPort = Mid(ParmsForm.ComboBox1.SelectedItem(), 4)
            ' The selected item text replaces the index-based baud and data-bit values chosen
            ' above.
            intBaud = ParmsForm.ComboBox2.SelectedItem()
            intData = ParmsForm.ComboBox4.SelectedItem()

            sbr.Panels(0).Text = "COM" & Str(intCommPort)
            sbr.Panels(1).Text = Str(intBaud) & " - " & Parity_2 & " - " & Str(intData) & " - " & Str(intStop)

        End If

        ' ParmsSet is set whenever the dialog has been shown, whether or not bGo was true.
        ParmsSet = True
        ParmsForm.Dispose()
        ParmsForm = Nothing

    End Sub


    Private Sub sbr_PanelClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles sbr.PanelClick

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
