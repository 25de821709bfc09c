Partial Class RawEncoderForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Note1 As System.Windows.Forms.Label
    Friend WithEvents RawEncoderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Note1 = New System.Windows.Forms.Label
        Me.RawEncoderTextBox = New System.Windows.Forms.TextBox
        Me.ExitButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Note1
        '
        Me.Note1.BackColor = System.Drawing.Color.Aqua
        Me.Note1.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Note1.Location = New System.Drawing.Point(16, 40)
        Me.Note1.Name = "Note1"
        Me.Note1.Size = New System.Drawing.Size(256, 23)
        Me.Note1.TabIndex = 0
        Me.Note1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RawEncoderTextBox
        '
        Me.RawEncoderTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.RawEncoderTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawEncoderTextBox.Location = New System.Drawing.Point(80, 96)
        Me.RawEncoderTextBox.Name = "RawEncoderTextBox"
        Me.RawEncoderTextBox.Size = New System.Drawing.Size(136, 30)
        Me.RawEncoderTextBox.TabIndex = 1
        Me.RawEncoderTextBox.Text = ""
        Me.RawEncoderTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(88, 176)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(115, 60)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "EXIT"
        '
        'RawEncoderForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.RawEncoderTextBox)
        Me.Controls.Add(Me.Note1)
        Me.Name = "RawEncoderForm"
        Me.Text = "Parameter Snapshot"
        Me.ResumeLayout(False)

    End Sub

End Class
