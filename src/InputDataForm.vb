''' <summary>
''' Builds a signed decimal number from keypad button presses and reports it through the UpdateData
''' flag and the NewValue text box. Each key writes one character into the fixed eight-character
''' buffer NewData at the slot given by position, advances position, and redisplays the whole buffer
''' in NewValue. DelButton steps back and blanks a slot. Load resets buffer and cursor, so typing
''' starts from an empty entry. OK accepts the entry only if it holds a digit and swaps in the
''' number Val reads, while Cancel always clears the flag before closing.
''' </summary>
Public Class InputDataForm
    ''' <summary>
    ''' One-based index of the next free slot in NewData: 1 means nothing typed, and it only moves
    ''' by one per key or delete.
    ''' </summary>
    Dim position As Integer
    ''' <summary>
    ''' Spaces mark unused slots, and the Mid$ statement overwrites in place without changing the
    ''' length, so the buffer stays eight characters wide.
    ''' </summary>
    Dim NewData As String

    ''' <summary>
    ''' The controls the handlers below read and write exist only after InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PreviousLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousLabel.Click

    End Sub

    ''' <summary>
    ''' Changes to the box's text do not reach the buffer, and the next key press overwrites the box
    ''' with NewData again.
    ''' </summary>
    Private Sub NewValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewValue.TextChanged

    End Sub

    Private Sub PreviousValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousValue.TextChanged

    End Sub

    Private Sub NewLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLabel.Click

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Only an entry holding a digit counts: a blank buffer, a lone minus sign or a point is no
        ' number. Callers check, store and send what Val reads, so that number is handed back,
        ' without the padding or anything typed after it: "5000lb" gives "5000".
        If NewValue.Text Like "*#*" Then
            NewValue.Text = Str(Val(NewValue.Text)).Trim
            UpdateData = True
        Else
            UpdateData = False
        End If
        ' The flag is set before Close, and only an entry holding a number sets it.
        Me.Close()

    End Sub

    ''' <summary>
    ''' The flag is cleared even when a valid number was typed, so Cancel never reports an entry.
    ''' </summary>
    Private Sub CancelButtonIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButtonIn.Click
        UpdateData = False
        Me.Close()
    End Sub

    Private Sub InputDataForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Eight spaces leave room for the longest entry the keys allow, seven characters.
        NewData = "        "
        ' The box starts empty rather than showing the blank buffer, and a blank box fails the
        ' digit test in OK.
        NewValue.Text = ""
        position = 1
    End Sub

    Private Sub DelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelButton.Click
        ' At slot 1 there is nothing to delete, and this guard also keeps the Mid$ start from
        ' reaching 0, which would raise an error.
        If position > 1 Then
            position = position - 1
            ' Deleting the point makes InStr return 0 again, so the digit keys fall back to the
            ' six-character limit.
            Mid$(NewData, position, 1) = " "
            NewValue.Text = NewData
        End If
    End Sub

    ''' <summary>
    ''' Every digit key, Button1 through Button10, follows this pattern, and only the character
    ''' written differs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Without a point, an entry stops at six characters. Typing 1 to 6 fills slots 1 to 6 and
        ' leaves position at 7, which blocks further digits.
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "1"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            ' Once a point is present, one more slot is allowed. "12.4567" fills slots 1 to 7 and
            ' leaves position at 8.
            If position < 8 Then
                Mid$(NewData, position, 1) = "1"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same limits as Button1, writing 2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "2"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "2"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "3"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "3"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "4"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "4"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "5"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "5"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "6"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "6"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "7"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "7"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "8"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "8"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same limits as Button1, writing 9.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "9"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "9"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same limits as the other digit keys, but this key writes 0.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If InStr(NewData, ".") = 0 Then
            If position < 7 Then
                Mid$(NewData, position, 1) = "0"
                position = position + 1
                NewValue.Text = NewData
            End If
        Else
            If position < 8 Then
                Mid$(NewData, position, 1) = "0"
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    ''' <summary>
    ''' The point key allows a single point.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If InStr(NewData, ".") = 0 Then
            ' The point can land in slot 6 at the latest, so slot 7 is still free for at least one
            ' digit after it.
            If position < 7 Then
                Mid$(NewData, position, 1) = "."
                position = position + 1
                NewValue.Text = NewData
            End If
        End If
    End Sub

    ''' <summary>
    ''' The minus sign is accepted only as the first character and takes one of the slots. "-12345"
    ''' already reaches the six-character limit when there is no point.
    ''' </summary>
    Private Sub NegativeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NegativeButton.Click
        If position = 1 Then
            Mid$(NewData, position, 1) = "-"
            position = position + 1
            NewValue.Text = NewData
        End If
    End Sub
End Class
