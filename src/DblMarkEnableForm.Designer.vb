Partial Class DblMarkEnableForm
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
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents MajorMarkEnableButton As System.Windows.Forms.Button
    Friend WithEvents MajorMarkEnableTextBox As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MajorMarkEnableTextBox = New System.Windows.Forms.TextBox()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.MajorMarkEnableButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MajorMarkEnableTextBox
        '
        Me.MajorMarkEnableTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.MajorMarkEnableTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MajorMarkEnableTextBox.Location = New System.Drawing.Point(200, 56)
        Me.MajorMarkEnableTextBox.Name = "MajorMarkEnableTextBox"
        Me.MajorMarkEnableTextBox.TabIndex = 6
        Me.MajorMarkEnableTextBox.Text = ""
        Me.MajorMarkEnableTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(112, 128)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 56)
        Me.ExitButton.TabIndex = 5
        Me.ExitButton.Text = "EXIT"
        '
        'MajorMarkEnableButton
        '
        Me.MajorMarkEnableButton.BackColor = System.Drawing.SystemColors.Control
        Me.MajorMarkEnableButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MajorMarkEnableButton.Location = New System.Drawing.Point(32, 40)
        Me.MajorMarkEnableButton.Name = "MajorMarkEnableButton"
        Me.MajorMarkEnableButton.Size = New System.Drawing.Size(136, 56)
        Me.MajorMarkEnableButton.TabIndex = 4
        Me.MajorMarkEnableButton.Text = "Major Mark Dis/Enable"
        '
        'DblMarkEnableForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(320, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.MajorMarkEnableTextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.MajorMarkEnableButton)
        Me.Name = "DblMarkEnableForm"
        Me.Text = "Dis/Enable Major Mark"
        Me.ResumeLayout(False)

    End Sub

End Class
