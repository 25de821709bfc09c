<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tension2StatusForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Tension2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents Tension2Button As System.Windows.Forms.Button
    Friend WithEvents Tension2GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LoRadioButton As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Tension2TextBox = New System.Windows.Forms.TextBox
        Me.ExitButton = New System.Windows.Forms.Button
        Me.Tension2Button = New System.Windows.Forms.Button
        Me.Tension2GroupBox = New System.Windows.Forms.GroupBox
        Me.LoRadioButton = New System.Windows.Forms.RadioButton
        Me.Tension2GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tension2TextBox
        '
        Me.Tension2TextBox.BackColor = System.Drawing.SystemColors.Control
        Me.Tension2TextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension2TextBox.Location = New System.Drawing.Point(208, 224)
        Me.Tension2TextBox.Name = "Tension2TextBox"
        Me.Tension2TextBox.TabIndex = 6
        Me.Tension2TextBox.Text = ""
        Me.Tension2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(128, 280)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 56)
        Me.ExitButton.TabIndex = 5
        Me.ExitButton.Text = "EXIT"
        '
        'Tension2Button
        '
        Me.Tension2Button.BackColor = System.Drawing.SystemColors.Control
        Me.Tension2Button.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension2Button.Location = New System.Drawing.Point(40, 208)
        Me.Tension2Button.Name = "Tension2Button"
        Me.Tension2Button.Size = New System.Drawing.Size(112, 56)
        Me.Tension2Button.TabIndex = 4
        Me.Tension2Button.Text = "Tension 2"
        '
        'Tension2GroupBox
        '
        Me.Tension2GroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tension2GroupBox.Controls.Add(Me.LoRadioButton)
        Me.Tension2GroupBox.Location = New System.Drawing.Point(40, 8)
        Me.Tension2GroupBox.Name = "Tension2GroupBox"
        Me.Tension2GroupBox.Size = New System.Drawing.Size(272, 192)
        Me.Tension2GroupBox.TabIndex = 12
        Me.Tension2GroupBox.TabStop = False
        '
        'LoRadioButton
        '
        Me.LoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.LoRadioButton.Checked = True
        Me.LoRadioButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoRadioButton.Location = New System.Drawing.Point(24, 80)
        Me.LoRadioButton.Name = "LoRadioButton"
        Me.LoRadioButton.Size = New System.Drawing.Size(232, 40)
        Me.LoRadioButton.TabIndex = 1
        Me.LoRadioButton.TabStop = True
        Me.LoRadioButton.Text = "Low Voltage"
        Me.LoRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tension2StatusForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(352, 350)
        Me.Controls.Add(Me.Tension2GroupBox)
        Me.Controls.Add(Me.Tension2TextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Tension2Button)
        Me.Name = "Tension2StatusForm"
        Me.Text = "Tension 2 Status"
        Me.Tension2GroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
