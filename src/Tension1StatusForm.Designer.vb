Partial Class Tension1StatusForm
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Tension1TextBox As System.Windows.Forms.TextBox
	Friend WithEvents ExitButton As System.Windows.Forms.Button
	Friend WithEvents Tension1Button As System.Windows.Forms.Button
	Friend WithEvents Tension1GroupBox As System.Windows.Forms.GroupBox
	Friend WithEvents DiffRadioButton As System.Windows.Forms.RadioButton
	Friend WithEvents MARadioButton As System.Windows.Forms.RadioButton
	Friend WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Tension1TextBox = New System.Windows.Forms.TextBox()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.Tension1Button = New System.Windows.Forms.Button()
        Me.Tension1GroupBox = New System.Windows.Forms.GroupBox()
        Me.MARadioButton = New System.Windows.Forms.RadioButton()
        Me.DiffRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tension1GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tension1TextBox
        '
        Me.Tension1TextBox.BackColor = System.Drawing.SystemColors.Control
        Me.Tension1TextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension1TextBox.Location = New System.Drawing.Point(200, 280)
        Me.Tension1TextBox.Name = "Tension1TextBox"
        Me.Tension1TextBox.TabIndex = 9
        Me.Tension1TextBox.Text = ""
        Me.Tension1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(112, 336)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 56)
        Me.ExitButton.TabIndex = 8
        Me.ExitButton.Text = "EXIT"
        '
        'Tension1Button
        '
        Me.Tension1Button.BackColor = System.Drawing.SystemColors.Control
        Me.Tension1Button.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension1Button.Location = New System.Drawing.Point(24, 264)
        Me.Tension1Button.Name = "Tension1Button"
        Me.Tension1Button.Size = New System.Drawing.Size(112, 56)
        Me.Tension1Button.TabIndex = 7
        Me.Tension1Button.Text = "Tension 1"
        '
        'Tension1GroupBox
        '
        Me.Tension1GroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tension1GroupBox.Controls.Add(Me.MARadioButton)
        Me.Tension1GroupBox.Controls.Add(Me.DiffRadioButton)
        Me.Tension1GroupBox.Location = New System.Drawing.Point(24, 80)
        Me.Tension1GroupBox.Name = "Tension1GroupBox"
        Me.Tension1GroupBox.Size = New System.Drawing.Size(272, 168)
        Me.Tension1GroupBox.TabIndex = 10
        Me.Tension1GroupBox.TabStop = False
        '
        'MARadioButton
        '
        Me.MARadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.MARadioButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MARadioButton.Location = New System.Drawing.Point(24, 104)
        Me.MARadioButton.Name = "MARadioButton"
        Me.MARadioButton.Size = New System.Drawing.Size(232, 40)
        Me.MARadioButton.TabIndex = 2
        Me.MARadioButton.Text = "4-20 MA"
        Me.MARadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DiffRadioButton
        '
        Me.DiffRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.DiffRadioButton.Checked = True
        Me.DiffRadioButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiffRadioButton.Location = New System.Drawing.Point(24, 32)
        Me.DiffRadioButton.Name = "DiffRadioButton"
        Me.DiffRadioButton.Size = New System.Drawing.Size(232, 40)
        Me.DiffRadioButton.TabIndex = 0
        Me.DiffRadioButton.TabStop = True
        Me.DiffRadioButton.Text = "Differential"
        Me.DiffRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 56)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Jumper JP9 on Acquisition PCB must be in 'D' position for Differential and in the" & _
        " 'S' position for 4-20mA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tension1StatusForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(328, 406)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tension1GroupBox)
        Me.Controls.Add(Me.Tension1TextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Tension1Button)
        Me.Name = "Tension1StatusForm"
        Me.Text = "Tension 1 Status"
        Me.Tension1GroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
