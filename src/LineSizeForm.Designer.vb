<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class LineSizeForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button7_32 As System.Windows.Forms.RadioButton
    Friend WithEvents Button9_32 As System.Windows.Forms.RadioButton
    Friend WithEvents Button5_16 As System.Windows.Forms.RadioButton
    Friend WithEvents Button3_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Button7_16 As System.Windows.Forms.RadioButton
    Friend WithEvents Button15_32 As System.Windows.Forms.RadioButton
    Friend WithEvents Button474 As System.Windows.Forms.RadioButton
    Friend WithEvents Button484 As System.Windows.Forms.RadioButton
    Friend WithEvents LineSizeLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonOther As System.Windows.Forms.RadioButton
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents GroovedWheelGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroovedWheelButton As System.Windows.Forms.Button
    Friend WithEvents GroovedWheelTextBox As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button7_32 = New System.Windows.Forms.RadioButton
        Me.Button9_32 = New System.Windows.Forms.RadioButton
        Me.Button5_16 = New System.Windows.Forms.RadioButton
        Me.Button3_8 = New System.Windows.Forms.RadioButton
        Me.Button7_16 = New System.Windows.Forms.RadioButton
        Me.Button15_32 = New System.Windows.Forms.RadioButton
        Me.Button474 = New System.Windows.Forms.RadioButton
        Me.Button484 = New System.Windows.Forms.RadioButton
        Me.LineSizeLabel = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.ButtonOther = New System.Windows.Forms.RadioButton
        Me.GroovedWheelGroupBox = New System.Windows.Forms.GroupBox
        Me.GroovedWheelTextBox = New System.Windows.Forms.TextBox
        Me.GroovedWheelButton = New System.Windows.Forms.Button
        Me.GroovedWheelGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button7_32
        '
        Me.Button7_32.BackColor = System.Drawing.SystemColors.Control
        Me.Button7_32.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7_32.Location = New System.Drawing.Point(48, 48)
        Me.Button7_32.Name = "Button7_32"
        Me.Button7_32.Size = New System.Drawing.Size(115, 60)
        Me.Button7_32.TabIndex = 0
        Me.Button7_32.Text = "7-32"""
        Me.Button7_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button9_32
        '
        Me.Button9_32.BackColor = System.Drawing.SystemColors.Control
        Me.Button9_32.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9_32.Location = New System.Drawing.Point(48, 128)
        Me.Button9_32.Name = "Button9_32"
        Me.Button9_32.Size = New System.Drawing.Size(115, 60)
        Me.Button9_32.TabIndex = 1
        Me.Button9_32.Text = "9-32"""
        Me.Button9_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5_16
        '
        Me.Button5_16.BackColor = System.Drawing.SystemColors.Control
        Me.Button5_16.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5_16.Location = New System.Drawing.Point(48, 208)
        Me.Button5_16.Name = "Button5_16"
        Me.Button5_16.Size = New System.Drawing.Size(115, 60)
        Me.Button5_16.TabIndex = 2
        Me.Button5_16.Text = "5-16"""
        Me.Button5_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3_8
        '
        Me.Button3_8.BackColor = System.Drawing.SystemColors.Control
        Me.Button3_8.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3_8.Location = New System.Drawing.Point(208, 48)
        Me.Button3_8.Name = "Button3_8"
        Me.Button3_8.Size = New System.Drawing.Size(115, 60)
        Me.Button3_8.TabIndex = 3
        Me.Button3_8.Text = "3-8"""
        Me.Button3_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7_16
        '
        Me.Button7_16.BackColor = System.Drawing.SystemColors.Control
        Me.Button7_16.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7_16.Location = New System.Drawing.Point(208, 128)
        Me.Button7_16.Name = "Button7_16"
        Me.Button7_16.Size = New System.Drawing.Size(115, 60)
        Me.Button7_16.TabIndex = 4
        Me.Button7_16.Text = "7-16"""
        Me.Button7_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button15_32
        '
        Me.Button15_32.BackColor = System.Drawing.SystemColors.Control
        Me.Button15_32.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15_32.Location = New System.Drawing.Point(208, 208)
        Me.Button15_32.Name = "Button15_32"
        Me.Button15_32.Size = New System.Drawing.Size(115, 60)
        Me.Button15_32.TabIndex = 5
        Me.Button15_32.Text = "15-32"""
        Me.Button15_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button474
        '
        Me.Button474.BackColor = System.Drawing.SystemColors.Control
        Me.Button474.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button474.Location = New System.Drawing.Point(368, 48)
        Me.Button474.Name = "Button474"
        Me.Button474.Size = New System.Drawing.Size(115, 60)
        Me.Button474.TabIndex = 6
        Me.Button474.Text = ".474 Slam"
        Me.Button474.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button484
        '
        Me.Button484.BackColor = System.Drawing.SystemColors.Control
        Me.Button484.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button484.Location = New System.Drawing.Point(368, 128)
        Me.Button484.Name = "Button484"
        Me.Button484.Size = New System.Drawing.Size(115, 60)
        Me.Button484.TabIndex = 7
        Me.Button484.Text = "10.3mm"
        Me.Button484.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LineSizeLabel
        '
        Me.LineSizeLabel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineSizeLabel.Location = New System.Drawing.Point(208, 0)
        Me.LineSizeLabel.Name = "LineSizeLabel"
        Me.LineSizeLabel.Size = New System.Drawing.Size(112, 48)
        Me.LineSizeLabel.TabIndex = 8
        Me.LineSizeLabel.Text = "Line Size"
        Me.LineSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(368, 304)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(115, 60)
        Me.ExitButton.TabIndex = 9
        Me.ExitButton.Text = "EXIT"
        '
        'ButtonOther
        '
        Me.ButtonOther.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonOther.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOther.Location = New System.Drawing.Point(368, 208)
        Me.ButtonOther.Name = "ButtonOther"
        Me.ButtonOther.Size = New System.Drawing.Size(112, 64)
        Me.ButtonOther.TabIndex = 8
        Me.ButtonOther.Text = "Other"
        Me.ButtonOther.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroovedWheelGroupBox
        '
        Me.GroovedWheelGroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroovedWheelGroupBox.Controls.Add(Me.GroovedWheelTextBox)
        Me.GroovedWheelGroupBox.Controls.Add(Me.GroovedWheelButton)
        Me.GroovedWheelGroupBox.Location = New System.Drawing.Point(48, 288)
        Me.GroovedWheelGroupBox.Name = "GroovedWheelGroupBox"
        Me.GroovedWheelGroupBox.Size = New System.Drawing.Size(272, 96)
        Me.GroovedWheelGroupBox.TabIndex = 10
        Me.GroovedWheelGroupBox.TabStop = False
        '
        'GroovedWheelTextBox
        '
        Me.GroovedWheelTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroovedWheelTextBox.Location = New System.Drawing.Point(160, 32)
        Me.GroovedWheelTextBox.Name = "GroovedWheelTextBox"
        Me.GroovedWheelTextBox.ReadOnly = True
        Me.GroovedWheelTextBox.TabIndex = 1
        Me.GroovedWheelTextBox.Text = ""
        Me.GroovedWheelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroovedWheelButton
        '
        Me.GroovedWheelButton.BackColor = System.Drawing.SystemColors.Control
        Me.GroovedWheelButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroovedWheelButton.Location = New System.Drawing.Point(16, 16)
        Me.GroovedWheelButton.Name = "GroovedWheelButton"
        Me.GroovedWheelButton.Size = New System.Drawing.Size(115, 60)
        Me.GroovedWheelButton.TabIndex = 0
        Me.GroovedWheelButton.Text = "Hi Tension Wheel"
        '
        'LineSizeForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(536, 398)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroovedWheelGroupBox)
        Me.Controls.Add(Me.ButtonOther)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.LineSizeLabel)
        Me.Controls.Add(Me.Button484)
        Me.Controls.Add(Me.Button474)
        Me.Controls.Add(Me.Button15_32)
        Me.Controls.Add(Me.Button7_16)
        Me.Controls.Add(Me.Button3_8)
        Me.Controls.Add(Me.Button5_16)
        Me.Controls.Add(Me.Button9_32)
        Me.Controls.Add(Me.Button7_32)
        Me.Name = "LineSizeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Line Size"
        Me.GroovedWheelGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
