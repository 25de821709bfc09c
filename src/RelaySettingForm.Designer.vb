Partial Class RelaySettingForm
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
    Friend WithEvents RelaySettingButton As System.Windows.Forms.Button
    Friend WithEvents CloseRelayOnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ExitButton = New System.Windows.Forms.Button
        Me.RelaySettingButton = New System.Windows.Forms.Button
        Me.CloseRelayOnTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(136, 160)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(120, 56)
        Me.ExitButton.TabIndex = 0
        Me.ExitButton.Text = "EXIT"
        '
        'RelaySettingButton
        '
        Me.RelaySettingButton.BackColor = System.Drawing.SystemColors.Control
        Me.RelaySettingButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelaySettingButton.Location = New System.Drawing.Point(24, 64)
        Me.RelaySettingButton.Name = "RelaySettingButton"
        Me.RelaySettingButton.Size = New System.Drawing.Size(168, 56)
        Me.RelaySettingButton.TabIndex = 1
        Me.RelaySettingButton.Text = "Close Relay On:"
        '
        'CloseRelayOnTextBox
        '
        Me.CloseRelayOnTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseRelayOnTextBox.Location = New System.Drawing.Point(208, 80)
        Me.CloseRelayOnTextBox.Name = "CloseRelayOnTextBox"
        Me.CloseRelayOnTextBox.ReadOnly = True
        Me.CloseRelayOnTextBox.Size = New System.Drawing.Size(160, 30)
        Me.CloseRelayOnTextBox.TabIndex = 2
        Me.CloseRelayOnTextBox.Text = "Major Marks Only"
        Me.CloseRelayOnTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RelaySettingForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(392, 246)
        Me.Controls.Add(Me.CloseRelayOnTextBox)
        Me.Controls.Add(Me.RelaySettingButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Name = "RelaySettingForm"
        Me.Text = "Relay Setting"
        Me.ResumeLayout(False)

    End Sub

End Class
