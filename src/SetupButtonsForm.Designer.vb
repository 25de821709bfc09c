<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupButtonsForm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents EncoderPPRButton As System.Windows.Forms.Button
    Friend WithEvents WheelSizeButton As System.Windows.Forms.Button
    Friend WithEvents EngMetButton As System.Windows.Forms.Button
    Friend WithEvents EncoderDirButton As System.Windows.Forms.Button
    Friend WithEvents SummaryButton As System.Windows.Forms.Button
    Friend WithEvents MarkTableButton As System.Windows.Forms.Button
    Friend WithEvents RestoreDefaultsButton As System.Windows.Forms.Button
    Friend WithEvents EncStatButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents TensionButton As System.Windows.Forms.Button
    Friend WithEvents AlarmButton As System.Windows.Forms.Button
    Friend WithEvents DepthButton As System.Windows.Forms.Button
    Friend WithEvents MarkSpacingButton As System.Windows.Forms.Button
    Friend WithEvents HelpsButton As System.Windows.Forms.Button
    Friend WithEvents DblMarkButton As System.Windows.Forms.Button
    Friend WithEvents RelaySettingButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EncoderPPRButton = New System.Windows.Forms.Button
        Me.WheelSizeButton = New System.Windows.Forms.Button
        Me.EngMetButton = New System.Windows.Forms.Button
        Me.EncStatButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.EncoderDirButton = New System.Windows.Forms.Button
        Me.SummaryButton = New System.Windows.Forms.Button
        Me.MarkTableButton = New System.Windows.Forms.Button
        Me.RestoreDefaultsButton = New System.Windows.Forms.Button
        Me.TensionButton = New System.Windows.Forms.Button
        Me.AlarmButton = New System.Windows.Forms.Button
        Me.DepthButton = New System.Windows.Forms.Button
        Me.MarkSpacingButton = New System.Windows.Forms.Button
        Me.HelpsButton = New System.Windows.Forms.Button
        Me.DblMarkButton = New System.Windows.Forms.Button
        Me.RelaySettingButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'EncoderPPRButton
        '
        Me.EncoderPPRButton.BackColor = System.Drawing.SystemColors.Control
        Me.EncoderPPRButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EncoderPPRButton.Location = New System.Drawing.Point(16, 16)
        Me.EncoderPPRButton.Name = "EncoderPPRButton"
        Me.EncoderPPRButton.Size = New System.Drawing.Size(104, 64)
        Me.EncoderPPRButton.TabIndex = 4
        Me.EncoderPPRButton.Text = "Encoder PPR"
        '
        'WheelSizeButton
        '
        Me.WheelSizeButton.BackColor = System.Drawing.SystemColors.Control
        Me.WheelSizeButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WheelSizeButton.Location = New System.Drawing.Point(16, 96)
        Me.WheelSizeButton.Name = "WheelSizeButton"
        Me.WheelSizeButton.Size = New System.Drawing.Size(104, 64)
        Me.WheelSizeButton.TabIndex = 1
        Me.WheelSizeButton.Text = "Wheel Size"
        '
        'EngMetButton
        '
        Me.EngMetButton.BackColor = System.Drawing.SystemColors.Control
        Me.EngMetButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EngMetButton.Location = New System.Drawing.Point(144, 96)
        Me.EngMetButton.Name = "EngMetButton"
        Me.EngMetButton.Size = New System.Drawing.Size(104, 64)
        Me.EngMetButton.TabIndex = 7
        Me.EngMetButton.Text = "Eng/Met Units"
        '
        'EncStatButton
        '
        Me.EncStatButton.BackColor = System.Drawing.SystemColors.Control
        Me.EncStatButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EncStatButton.Location = New System.Drawing.Point(272, 16)
        Me.EncStatButton.Name = "EncStatButton"
        Me.EncStatButton.Size = New System.Drawing.Size(104, 64)
        Me.EncStatButton.TabIndex = 6
        Me.EncStatButton.Text = "Encoder Status"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(400, 256)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 64)
        Me.ExitButton.TabIndex = 8
        Me.ExitButton.Text = "EXIT"
        '
        'EncoderDirButton
        '
        Me.EncoderDirButton.BackColor = System.Drawing.SystemColors.Control
        Me.EncoderDirButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EncoderDirButton.Location = New System.Drawing.Point(144, 16)
        Me.EncoderDirButton.Name = "EncoderDirButton"
        Me.EncoderDirButton.Size = New System.Drawing.Size(104, 64)
        Me.EncoderDirButton.TabIndex = 5
        Me.EncoderDirButton.Text = "Encoder Direction"
        '
        'SummaryButton
        '
        Me.SummaryButton.BackColor = System.Drawing.SystemColors.Control
        Me.SummaryButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryButton.Location = New System.Drawing.Point(272, 256)
        Me.SummaryButton.Name = "SummaryButton"
        Me.SummaryButton.Size = New System.Drawing.Size(104, 64)
        Me.SummaryButton.TabIndex = 9
        Me.SummaryButton.Text = "Summary"
        '
        'MarkTableButton
        '
        Me.MarkTableButton.BackColor = System.Drawing.SystemColors.Control
        Me.MarkTableButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkTableButton.Location = New System.Drawing.Point(272, 96)
        Me.MarkTableButton.Name = "MarkTableButton"
        Me.MarkTableButton.Size = New System.Drawing.Size(104, 64)
        Me.MarkTableButton.TabIndex = 10
        Me.MarkTableButton.Text = "Mark Table"
        '
        'RestoreDefaultsButton
        '
        Me.RestoreDefaultsButton.BackColor = System.Drawing.SystemColors.Control
        Me.RestoreDefaultsButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreDefaultsButton.Location = New System.Drawing.Point(400, 176)
        Me.RestoreDefaultsButton.Name = "RestoreDefaultsButton"
        Me.RestoreDefaultsButton.Size = New System.Drawing.Size(104, 64)
        Me.RestoreDefaultsButton.TabIndex = 12
        Me.RestoreDefaultsButton.Text = "Restore Defaults"
        '
        'TensionButton
        '
        Me.TensionButton.BackColor = System.Drawing.SystemColors.Control
        Me.TensionButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.TensionButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TensionButton.Location = New System.Drawing.Point(144, 176)
        Me.TensionButton.Name = "TensionButton"
        Me.TensionButton.Size = New System.Drawing.Size(104, 64)
        Me.TensionButton.TabIndex = 42
        Me.TensionButton.Text = "Tension"
        '
        'AlarmButton
        '
        Me.AlarmButton.BackColor = System.Drawing.SystemColors.Control
        Me.AlarmButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.AlarmButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AlarmButton.Location = New System.Drawing.Point(272, 176)
        Me.AlarmButton.Name = "AlarmButton"
        Me.AlarmButton.Size = New System.Drawing.Size(104, 64)
        Me.AlarmButton.TabIndex = 43
        Me.AlarmButton.Text = "Alarms"
        '
        'DepthButton
        '
        Me.DepthButton.BackColor = System.Drawing.SystemColors.Control
        Me.DepthButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.DepthButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DepthButton.Location = New System.Drawing.Point(16, 176)
        Me.DepthButton.Name = "DepthButton"
        Me.DepthButton.Size = New System.Drawing.Size(104, 64)
        Me.DepthButton.TabIndex = 44
        Me.DepthButton.Text = "Depth"
        '
        'MarkSpacingButton
        '
        Me.MarkSpacingButton.BackColor = System.Drawing.SystemColors.Control
        Me.MarkSpacingButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkSpacingButton.Location = New System.Drawing.Point(400, 96)
        Me.MarkSpacingButton.Name = "MarkSpacingButton"
        Me.MarkSpacingButton.Size = New System.Drawing.Size(104, 64)
        Me.MarkSpacingButton.TabIndex = 93
        Me.MarkSpacingButton.Text = "Mark Spacing"
        '
        'HelpsButton
        '
        Me.HelpsButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpsButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.HelpsButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpsButton.Location = New System.Drawing.Point(400, 16)
        Me.HelpsButton.Name = "HelpsButton"
        Me.HelpsButton.Size = New System.Drawing.Size(104, 64)
        Me.HelpsButton.TabIndex = 94
        Me.HelpsButton.Text = "Help"
        '
        'DblMarkButton
        '
        Me.DblMarkButton.BackColor = System.Drawing.SystemColors.Control
        Me.DblMarkButton.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DblMarkButton.Location = New System.Drawing.Point(144, 256)
        Me.DblMarkButton.Name = "DblMarkButton"
        Me.DblMarkButton.Size = New System.Drawing.Size(104, 64)
        Me.DblMarkButton.TabIndex = 95
        Me.DblMarkButton.Text = "Major Mark Dis/Enable"
        '
        'RelaySettingButton
        '
        Me.RelaySettingButton.BackColor = System.Drawing.SystemColors.Control
        Me.RelaySettingButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelaySettingButton.Location = New System.Drawing.Point(16, 256)
        Me.RelaySettingButton.Name = "RelaySettingButton"
        Me.RelaySettingButton.Size = New System.Drawing.Size(104, 64)
        Me.RelaySettingButton.TabIndex = 96
        Me.RelaySettingButton.Text = "Relay Setting"
        '
        'SetupButtonsForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(520, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.RelaySettingButton)
        Me.Controls.Add(Me.DblMarkButton)
        Me.Controls.Add(Me.HelpsButton)
        Me.Controls.Add(Me.MarkSpacingButton)
        Me.Controls.Add(Me.DepthButton)
        Me.Controls.Add(Me.AlarmButton)
        Me.Controls.Add(Me.TensionButton)
        Me.Controls.Add(Me.RestoreDefaultsButton)
        Me.Controls.Add(Me.MarkTableButton)
        Me.Controls.Add(Me.SummaryButton)
        Me.Controls.Add(Me.EncoderDirButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.EncStatButton)
        Me.Controls.Add(Me.EngMetButton)
        Me.Controls.Add(Me.WheelSizeButton)
        Me.Controls.Add(Me.EncoderPPRButton)
        Me.Name = "SetupButtonsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MENUS"
        Me.ResumeLayout(False)

    End Sub
End Class
