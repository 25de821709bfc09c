' Lets the operator change magnetic mark settings and sends each change as a short ASCII command
' through the shared oCP port object. Each button handler first shows a modal dialog, GetInput for
' a value or Respond for yes or no, and acts only after the dialog returns and has set UpdateData
' or Response. The chosen value is kept in variables such as DisableMark, EnableMark and
' StrongMarks and shown in the form's boxes, then turned into a command string in WritePort. Each
' port exchange runs only while TimeDrive is False, sets it True for the duration, clears both
' port buffers before writing and sets it False again when done.
Imports Hoistman_Display.MainModule
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO.Ports

''' <summary>
''' Holds one field, WritePort, which each handler that writes to the port assigns before encoding,
''' so no handler depends on a value left by an earlier click.
''' </summary>
Public Class MMDForm

    ' Temporary Write Port String:
    Dim WritePort As String

    Private Sub AnalogMarkButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub DigitalMarkButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub OnWindowLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rounds the typed mark spacing down to one of three steps, stores it in DisableMark without a
    ''' unit suffix and sends the matching X command followed by a carriage return. For example 75
    ''' fails the 100 test but passes the 50 test, giving "50" and "XL". Anything under 50,
    ''' including text that Val reads as 0, becomes "25" and "XF".
    ''' </summary>
    Private Sub OffWindowBoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Open Get Input Form First:

        GetInput.NewLabel.Text = "Mark Spacing"
        GetInput.PreviousValue.Text = DisableMark
        GetInput.Note.Text = "Valid Values: 25M, 50M, 100FT"
        GetInput.ShowDialog()

        ' UpdateData is read only after ShowDialog returns, so the dialog must set it before
        ' closing. When it is False, nothing is stored and nothing is sent.
        If UpdateData Then

            ' Set Disable Mark To Updated Value:
            If Val(GetInput.NewValue.Text) >= 100 Then

                DisableMark = "100"
                WritePort = ("XC")

            ElseIf Val(GetInput.NewValue.Text) >= 50 Then

                DisableMark = "50"
                WritePort = ("XL")

            Else

                DisableMark = "25"
                WritePort = ("XF")

            End If

            ' The box is updated before the TimeDrive check, so when TimeDrive is already True the
            ' new spacing is shown and kept in DisableMark, but no command goes out.
            Me.OffMarkBox.Text = DisableMark

            ' Write Command To Velocity Profiler Port:
            If TimeDrive = False Then
                ' Disable Time Drive Flag:
                TimeDrive = True

                ' Clear Out Time Drive Read And Write Port:
                oCP.ClearBothBuffers()

                Dim Encoding As New System.Text.ASCIIEncoding()

                ' Build The Command For The Hoistman:
                Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort & vbCr)

                ' Write Command:
                Try

                    oCP.WriteToPort(WriteHoistmanCommand)

                Catch ex As Exception

                    ' A failed write only shows a message. TimeDrive is still set back to False
                    ' below, so later commands are not blocked by this failure.
                    MessageBox.Show("Unable To Send X To Comm Port!")

                End Try

                TimeDrive = False

            End If

        End If

    End Sub

    Private Sub OffMarkBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffMarkBox.TextChanged

    End Sub

    Private Sub OnMarkBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnMarkBox.TextChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Close the form:
        Me.Close()

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        ' Close the form:
        Me.Close()

    End Sub

    ''' <summary>
    ''' Joins every MarkTableArray entry, index 0 through UBound, with a CR-LF after each one and
    ''' shows the text in the MarkTable dialog. After a reset by FindFirstMarkButton_Click the array
    ''' holds one empty entry, so the box shows a single blank line.
    ''' </summary>
    Private Sub MarkTableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Index As Short
        Dim TmpData As String = ""

        ' Put Mark Table In Array:
        For Index = 0 To UBound(MarkTableArray)

            TmpData = TmpData & MarkTableArray(Index) & vbCrLf

        Next Index

        MarkTable.MarkTextBox.Text = TmpData
        ' Selecting ExitButton before ShowDialog gives that button, not the text box, the focus
        ' when the dialog opens.
        MarkTable.ExitButton.Select()
        MarkTable.ShowDialog()

    End Sub

    Private Sub MMDForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub StrongMarkButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub AllMarkButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Asks for confirmation and, on yes, sends the single character "|" with no carriage return,
    ''' unlike the spacing, window and correction commands. Nothing is sent if TimeDrive is already
    ''' True.
    ''' </summary>
    Private Sub IntensifyEnableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Respond.ResponseLabel.Text = "Would You Like To Toggle Intensify Enable?"
        Respond.ShowDialog()

        If Response Then

            ' Response is set back to False once read, so this yes is used up here and is not seen
            ' by the next handler that checks it.
            Response = False

            ' Write Command To Velocity Profiler Port:
            If TimeDrive = False Then
                ' Disable Time Drive Flag:
                TimeDrive = True

                ' Clear Out Time Drive Read And Write Port:
                oCP.ClearBothBuffers()

                WritePort = "|"
                Dim Encoding As New System.Text.ASCIIEncoding()
                Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort)

                Try

                    ' Send | to VP Port:
                    oCP.WriteToPort(WriteHoistmanCommand)

                Catch ex As Exception

                    MessageBox.Show("Unable To Send | To Comm Port!")

                End Try

                TimeDrive = False

            End If

        End If


    End Sub

    Private Sub IntensifyEnableTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Resets the mark display and counters, then sends "O". The counters and the OScope lamp
    ''' colours are reset whenever the operator confirms. The O command, the mark table and
    ''' MarkDepth are reset only when TimeDrive is False.
    ''' </summary>
    Private Sub FindFirstMarkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindFirstMarkButton.Click

        Respond.ResponseLabel.Text = "Would You Like To Send 'RESET MARKS' Command?"
        Respond.ShowDialog()

        If Response Then

            Response = False

            ' Reset Mark Counters:
            MinorMarkCounter = 0
            MajorMarkCounter = 0

            ' Reset The Plotted Marks:
            OScope.LampMajorBig.StartColor = Color.Red
            OScope.LampMajorBig.EndColor = Color.Red
            OScope.LampMinorBigTop.StartColor = Color.LightGray
            OScope.LampMinorBigTop.EndColor = Color.LightGray
            OScope.LampMinorBigBottom.StartColor = Color.LightGray
            OScope.LampMinorBigBottom.EndColor = Color.LightGray
            OScope.LampZero.StartColor = Color.Red
            OScope.LampZero.EndColor = Color.Red
            OScope.OvalButton1.StartColor = Color.Red
            OScope.OvalButton1.EndColor = Color.Red

            OScope.LampFive.StartColor = Color.LightYellow
            OScope.LampFive.EndColor = Color.LightYellow
            OScope.OvalButton2.StartColor = Color.LightYellow
            OScope.OvalButton2.EndColor = Color.LightYellow

            OScope.LampTen.StartColor = Color.LightYellow
            OScope.LampTen.EndColor = Color.LightYellow
            OScope.OvalButton3.StartColor = Color.LightYellow
            OScope.OvalButton3.EndColor = Color.LightYellow
            OScope.LampFifteen.StartColor = Color.LightYellow
            OScope.LampFifteen.EndColor = Color.LightYellow
            OScope.OvalButton4.StartColor = Color.LightYellow
            OScope.OvalButton4.EndColor = Color.LightYellow
            OScope.LampTwenty.StartColor = Color.LightYellow
            OScope.LampTwenty.EndColor = Color.LightYellow
            OScope.OvalButton5.StartColor = Color.LightYellow
            OScope.OvalButton5.EndColor = Color.LightYellow
            OScope.LampTwentyFive.StartColor = Color.LightYellow
            OScope.LampTwentyFive.EndColor = Color.LightYellow
            OScope.OvalButton6.StartColor = Color.LightYellow
            OScope.OvalButton6.EndColor = Color.LightYellow
            OScope.LampThirty.StartColor = Color.LightYellow
            OScope.LampThirty.EndColor = Color.LightYellow
            OScope.OvalButton7.StartColor = Color.LightYellow
            OScope.OvalButton7.EndColor = Color.LightYellow
            OScope.LampThirtyFive.StartColor = Color.LightYellow
            OScope.LampThirtyFive.EndColor = Color.LightYellow
            OScope.OvalButton8.StartColor = Color.LightYellow
            OScope.OvalButton8.EndColor = Color.LightYellow
            OScope.LampForty.StartColor = Color.LightYellow
            OScope.LampForty.EndColor = Color.LightYellow
            OScope.OvalButton9.StartColor = Color.LightYellow
            OScope.OvalButton9.EndColor = Color.LightYellow
            OScope.LampFortyFive.StartColor = Color.LightYellow
            OScope.LampFortyFive.EndColor = Color.LightYellow
            OScope.OvalButton10.StartColor = Color.LightYellow
            OScope.OvalButton10.EndColor = Color.LightYellow
            OScope.LampFifty.StartColor = Color.LightYellow
            OScope.LampFifty.EndColor = Color.LightYellow
            OScope.OvalButton11.StartColor = Color.LightYellow
            OScope.OvalButton11.EndColor = Color.LightYellow
            OScope.LampFiftyFive.StartColor = Color.LightYellow
            OScope.LampFiftyFive.EndColor = Color.LightYellow
            OScope.OvalButton12.StartColor = Color.LightYellow
            OScope.OvalButton12.EndColor = Color.LightYellow
            OScope.LampSixty.StartColor = Color.LightYellow
            OScope.LampSixty.EndColor = Color.LightYellow
            OScope.OvalButton13.StartColor = Color.LightYellow
            OScope.OvalButton13.EndColor = Color.LightYellow
            OScope.LampSixtyFive.StartColor = Color.LightYellow
            OScope.LampSixtyFive.EndColor = Color.LightYellow
            OScope.OvalButton14.StartColor = Color.LightYellow
            OScope.OvalButton14.EndColor = Color.LightYellow
            OScope.LampSeventy.StartColor = Color.LightYellow
            OScope.LampSeventy.EndColor = Color.LightYellow
            OScope.OvalButton15.StartColor = Color.LightYellow
            OScope.OvalButton15.EndColor = Color.LightYellow
            OScope.LampSeventyFive.StartColor = Color.LightYellow
            OScope.LampSeventyFive.EndColor = Color.LightYellow
            OScope.OvalButton16.StartColor = Color.LightYellow
            OScope.OvalButton16.EndColor = Color.LightYellow
            OScope.LampEighty.StartColor = Color.LightYellow
            OScope.LampEighty.EndColor = Color.LightYellow
            OScope.OvalButton17.StartColor = Color.LightYellow
            OScope.OvalButton17.EndColor = Color.LightYellow
            OScope.LampEightyFive.StartColor = Color.LightYellow
            OScope.LampEightyFive.EndColor = Color.LightYellow
            OScope.OvalButton18.StartColor = Color.LightYellow
            OScope.OvalButton18.EndColor = Color.LightYellow
            OScope.LampNinety.StartColor = Color.LightYellow
            OScope.LampNinety.EndColor = Color.LightYellow
            OScope.OvalButton19.StartColor = Color.LightYellow
            OScope.OvalButton19.EndColor = Color.LightYellow
            OScope.LampNinetyFive.StartColor = Color.LightYellow
            OScope.LampNinetyFive.EndColor = Color.LightYellow
            OScope.OvalButton20.StartColor = Color.LightYellow
            OScope.OvalButton20.EndColor = Color.LightYellow
            OScope.OvalButton21.StartColor = Color.LightYellow
            OScope.OvalButton21.EndColor = Color.LightYellow
            OScope.OvalButton22.StartColor = Color.LightYellow
            OScope.OvalButton22.EndColor = Color.LightYellow
            OScope.OvalButton23.StartColor = Color.LightYellow
            OScope.OvalButton23.EndColor = Color.LightYellow
            OScope.OvalButton24.StartColor = Color.LightYellow
            OScope.OvalButton24.EndColor = Color.LightYellow
            OScope.OvalButton25.StartColor = Color.LightYellow
            OScope.OvalButton25.EndColor = Color.LightYellow
            OScope.OvalButton26.StartColor = Color.LightYellow
            OScope.OvalButton26.EndColor = Color.LightYellow
            OScope.OvalButton27.StartColor = Color.LightYellow
            OScope.OvalButton27.EndColor = Color.LightYellow
            OScope.OvalButton28.StartColor = Color.LightYellow
            OScope.OvalButton28.EndColor = Color.LightYellow
            OScope.OvalButton29.StartColor = Color.LightYellow
            OScope.OvalButton29.EndColor = Color.LightYellow
            OScope.OvalButton30.StartColor = Color.LightYellow
            OScope.OvalButton30.EndColor = Color.LightYellow


            ' Write Command To Velocity Profiler Port:
            If TimeDrive = False Then
                ' Disable Time Drive Flag:
                TimeDrive = True

                ' Clear Out Time Drive Read And Write Port:
                oCP.ClearBothBuffers()

                WritePort = "O"
                Dim Encoding As New System.Text.ASCIIEncoding()
                Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort)

                Try

                    ' Send O to VP Port:
                    oCP.WriteToPort(WriteHoistmanCommand)

                Catch ex As Exception

                    MessageBox.Show("Unable To Send O To Comm Port!")

                End Try

                TimeDrive = False

                ' Initial Mark Table
                MarkTableIndex = 0
                ' ReDim without Preserve drops all earlier entries and leaves a one-element array
                ' holding an empty string. MarkTableIndex ends at 1, just past that entry. This
                ' runs after the write attempt whether or not the O was sent.
                ReDim MarkTableArray(MarkTableIndex)
                MarkTableArray(MarkTableIndex) = ""
                MarkTableIndex = MarkTableIndex + 1

                ' Clear Mark Depth String Input For Lampbox:
                MarkDepth = ""

            End If


        End If

    End Sub

    ''' <summary>
    ''' The keypad hands back only the leading number and drops a typed unit letter. For example
    ''' "50F" gives 50, "100F" gives 100 and "20M" gives 20. Anything below 20, 0 included, falls
    ''' through to the 10Mt branch.
    ''' </summary>
    Private Sub MarkSpacingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkSpacingButton.Click

        ' Open Get Input Form First:
        GetInput.NewLabel.Text = "Mark Spacing"
        GetInput.PreviousValue.Text = DisableMark
        GetInput.Note.Text = "Valid Values: 10M, 20M, 25M, 50M, 50F,100F"
        GetInput.ShowDialog()

        ' Nothing changes unless the GetInput dialog set UpdateData. WriteMessage is filled in
        ' each branch below.
        If UpdateData Then

            Dim WriteMessage As String

            ' Set Disable Mark To Updated Value:
            If Val(GetInput.NewValue.Text) >= 100 Then

                DisableMark = "100Ft"
                WritePort = ("XC")
                WriteMessage = "Set 100 Feet Magnetic Mark Spacing Command From Hoistman"

            ElseIf Val(GetInput.NewValue.Text) >= 50 Then

                DisableMark = "50Mt"
                WritePort = ("XL")
                WriteMessage = "Set 50 Meter Magnetic Mark Spacing Command From Hoistman"

            ElseIf Val(GetInput.NewValue.Text) >= 25 Then

                DisableMark = "25Mt"
                WritePort = ("XF")
                WriteMessage = "Set 25 Meter Magnetic Mark Spacing Command From Hoistman"

            ElseIf Val(GetInput.NewValue.Text) >= 20 Then

                DisableMark = "20Mt"
                WritePort = ("XT")
                WriteMessage = "Set 20 Meter Magnetic Mark Spacing Command From Hoistman"

            Else

                DisableMark = "10Mt"
                WritePort = ("XX")
                WriteMessage = "Set 10 Meter Magnetic Mark Spacing Command From Hoistman"

            End If

            ' Input from 50 up to, but not including, 100 lands in the 50Mt branch, so a second
            ' yes/no dialog chooses between metres (XL) and feet (XG). A no, or any close that
            ' leaves Response False, gives 50Ft.
            If DisableMark = "50Mt" Then

                ' Ask Hoistman To Select Either 50M/50Ft:
                Respond.ResponseLabel.Text = "Press YES For 50Mt - NO For 50Ft"
                Respond.ShowDialog()

                If Response Then

                    Response = False
                    DisableMark = "50Mt"
                    WritePort = ("XL")


                Else

                    DisableMark = "50Ft"
                    WritePort = ("XG")

                End If

            End If

            ' As in the three-step handler, the box and DisableMark change even if TimeDrive is
            ' True and the command is then skipped.
            Me.OffMarkBox.Text = DisableMark

            ' Write Command To Velocity Profiler Port:
            If TimeDrive = False Then
                ' Disable Time Drive Flag:
                TimeDrive = True

                ' Clear Out Time Drive Read And Write Port:
                oCP.ClearBothBuffers()

                ' X commands end with a carriage return. For example, choosing 50Ft sends the
                ' bytes of "XG" followed by CR.
                Dim Encoding As New System.Text.ASCIIEncoding()

                ' Build The Command For The Hoistman:
                Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort & vbCr)

                ' Write Command:
                Try

                    oCP.WriteToPort(WriteHoistmanCommand)

                Catch ex As Exception

                    MessageBox.Show("Unable To Send X To Comm Port!")

                End Try

                TimeDrive = False


            End If

        End If

    End Sub

    ''' <summary>
    ''' Accepts a window size only inside the range for the current DepthUnits and shows it in
    ''' OnMarkBox. It then sends the value to the port as a Y command, always in feet.
    ''' </summary>
    Private Sub WindowSizeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowSizeButton.Click

        Dim WriteMessage As String
        Dim VarMinMarkThreshold As Double
        Dim VarMaxMarkThreshold As Double

        ' Open Get Input Form First:
        GetInput.NewLabel.Text = "Set Window Size"
        GetInput.PreviousValue.Text = EnableMark

        ' Set The Flag For Minimum Mark Space As .3Ft (Or .1Mt) And Maximum Mark Space As 10Ft (Or 3.1Mt):
        If DepthUnits = "M" Then

            ' The bounds are inclusive and are checked against Val of the typed text. In metres
            ' 0.1 and 3.1 are accepted and 0.05 is rejected. Any DepthUnits value other than "M"
            ' uses the foot range.
            VarMinMarkThreshold = .1
            VarMaxMarkThreshold = 3.1
            GetInput.Note.Text = "Range: 0.1 Mt - 3.1 Mt"

        Else

            VarMinMarkThreshold = .3
            VarMaxMarkThreshold = 10.0
            GetInput.Note.Text = "Range: 0.3 Ft - 10.0 Ft"

        End If

        GetInput.ShowDialog()

        If UpdateData Then

            ' Set Enable Mark To Updated Value:
            If Val(GetInput.NewValue.Text) >= VarMinMarkThreshold And Val(GetInput.NewValue.Text) <= VarMaxMarkThreshold Then

                ' EnableMark keeps the text exactly as typed, in the operator's units. Only the
                ' value sent to the port is converted.
                EnableMark = GetInput.NewValue.Text
                Me.OnMarkBox.Text = EnableMark

                ' Set The Unit Value:
                Dim UnitValue As String

                ' Convert Mt To Ft:
                If DepthUnits = "M" Then

                    ' Str puts a leading space before a positive number, which the Trim below
                    ' removes. For example 1.5 Mt becomes 1.5 * 3.2808399 = 4.92125985, and the
                    ' command sent is "Y4.92125985" plus a carriage return.
                    UnitValue = Str(Val(EnableMark) * 3.2808399)

                Else

                    UnitValue = EnableMark

                End If

                ' Send Y To The Hoistman To Set The Window Size:
                If TimeDrive = False Then
                    ' Disable Time Drive Flag:
                    TimeDrive = True

                    ' Clear Out Time Drive Read And Write Port:
                    oCP.ClearBothBuffers()

                    WritePort = "Y" & UnitValue.Trim
                    Dim Encoding As New System.Text.ASCIIEncoding()
                    Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort & vbCr)

                    Try

                        ' Send Y to VP Port:
                        oCP.WriteToPort(WriteHoistmanCommand)

                    Catch ex As Exception

                        MessageBox.Show("Unable To Send Y To Comm Port!")

                    End Try

                    TimeDrive = False

                End If

            Else

                ' Bad Value Entered:
                MessageBox.Show("Out-Of-Range Value NOT Accepted!", "                   ERROR!")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends "C&amp;" with a carriage return, reads a 7-character reply, stores it in
    ''' MarkCorrection and shows it in the RawEncoder dialog. All of this runs inside one TimeDrive
    ''' guard, so any handler here that checks TimeDrive skips its own write until this exchange
    ''' ends.
    ''' </summary>
    Private Sub MarkCorrectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkCorrectionButton.Click

        If TimeDrive = False Then
            ' Disable Time Drive Flag:
            TimeDrive = True

            ' Clear Out Time Drive Read And Write Port:
            oCP.ClearBothBuffers()

            ' Send C& To Line Printer To Dump The Mark Correction Back To The Pc:
            WritePort = "C&"
            Dim Encoding As New System.Text.ASCIIEncoding()
            Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort & vbCr)

            Try

                ' Send C& to Line Printer Port:
                oCP.WriteToPort(WriteHoistmanCommand)

            Catch ex As Exception

                MessageBox.Show("Unable To Send C& To Comm Port!")

            End Try

            ' Read Mark Correction Back From Line Printer Port:
            Try

                ' Read 7 Byte (Number Sign And Cumlative Correction Value) String From Velocity Profiler Port:
                oCP.Read(7)

            Catch ex As Exception

            End Try

            ' Store Read Buffer Into The MarkCorrection Variable:
            MarkCorrection = oCP.InputStreamString

            ' Clear Out Time Drive Read And Write Port:
            oCP.ClearBothBuffers()

            ' Print Out Current Mark Correction:
            RawEncoder.Note1.Text = "Cummulative Mark Correction"
            ' Errors from the read are ignored, so MarkCorrection gets whatever InputStreamString
            ' holds after the attempt. That value is copied before the buffers are cleared again.
            RawEncoder.RawEncoderTextBox.Text = MarkCorrection
            RawEncoder.ShowDialog()

            ' TimeDrive stays True until the RawEncoder dialog is closed, so handlers that check
            ' it send nothing while that dialog is open.
            TimeDrive = False

        End If

    End Sub

    ''' <summary>
    ''' Sends "^" without a carriage return and sets StrongMarks True. This happens only after
    ''' start-up, only with the port open, and only for the button that became checked. The
    ''' CheckedChanged event raised as a button is unchecked sends nothing. The checked state is
    ''' read from SetMMD, not Me.
    ''' </summary>
    Private Sub StrongMarksRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StrongMarksRadioButton.CheckedChanged

        ' While ProgramStart is True the whole handler is skipped, so radio buttons set during
        ' start-up send nothing to the port.
        If ProgramStart = False Then

            If CommMenu.CommPortOpen Then

                If SetMMD.StrongMarksRadioButton.Checked Then

                    If TimeDrive = False Then
                        ' Disable Time Drive Flag:
                        TimeDrive = True

                        ' Clear Out Time Drive Read And Write Port:
                        oCP.ClearBothBuffers()

                        ' Send ^ To Line Printer Port:
                        WritePort = "^"
                        Dim Encoding As New System.Text.ASCIIEncoding()
                        Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort)

                        Try

                            ' Send ^ to Line Printer Port:
                            oCP.WriteToPort(WriteHoistmanCommand)

                        Catch ex As Exception

                            MessageBox.Show("Unable To Send ^ To Comm Port!")

                        End Try

                        ' StrongMarks is set after the Try, so it changes even when the write
                        ' failed. If TimeDrive was True, nothing is sent and StrongMarks keeps its
                        ' old value.
                        StrongMarks = True

                        TimeDrive = False

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the strong-mark handler, with the same three conditions and the same TimeDrive
    ''' guard, but sends "&amp;" and sets StrongMarks False.
    ''' </summary>
    Private Sub WeakMarksRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WeakMarksRadioButton.CheckedChanged

        If ProgramStart = False Then

            If CommMenu.CommPortOpen Then

                If SetMMD.WeakMarksRadioButton.Checked Then

                    If TimeDrive = False Then
                        ' Disable Time Drive Flag:
                        TimeDrive = True

                        ' Clear Out Time Drive Read And Write Port:
                        oCP.ClearBothBuffers()

                        ' Send & To Line Printer Port:
                        WritePort = "&"
                        Dim Encoding As New System.Text.ASCIIEncoding()
                        Dim WriteHoistmanCommand As Byte() = Encoding.GetBytes(WritePort)

                        Try

                            ' Send & to Line Printer Port:
                            oCP.WriteToPort(WriteHoistmanCommand)

                        Catch ex As Exception

                            MessageBox.Show("Unable To Send & To Comm Port!")

                        End Try

                        ' Set whether or not the write succeeded, and only when TimeDrive was
                        ' False on entry.
                        StrongMarks = False

                        TimeDrive = False

                    End If

                End If

            End If

        End If

    End Sub

End Class
