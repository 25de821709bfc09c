Partial Public Class AlarmButtons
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
    Friend WithEvents SurfAlarm As System.Windows.Forms.Button
    Friend WithEvents TenAlarm As System.Windows.Forms.Button
    Friend WithEvents AlarmVolumeButton As System.Windows.Forms.Button
    Friend WithEvents AlarmOffButton As System.Windows.Forms.Button
    Friend WithEvents TestAlarmButton As System.Windows.Forms.Button
    Friend WithEvents MaxDepthAlarmButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents Alarm2VolumeButton As System.Windows.Forms.Button
    Friend WithEvents TestAlarm2Button As System.Windows.Forms.Button
    Friend WithEvents Alarm2OffButton As System.Windows.Forms.Button
    Friend WithEvents CloseRelayButton As System.Windows.Forms.Button
    Friend WithEvents OpenRelayButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SurfAlarm = New System.Windows.Forms.Button()
        Me.TenAlarm = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.AlarmVolumeButton = New System.Windows.Forms.Button()
        Me.AlarmOffButton = New System.Windows.Forms.Button()
        Me.TestAlarmButton = New System.Windows.Forms.Button()
        Me.CloseRelayButton = New System.Windows.Forms.Button()
        Me.OpenRelayButton = New System.Windows.Forms.Button()
        Me.MaxDepthAlarmButton = New System.Windows.Forms.Button()
        Me.Alarm2VolumeButton = New System.Windows.Forms.Button()
        Me.TestAlarm2Button = New System.Windows.Forms.Button()
        Me.Alarm2OffButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SurfAlarm
        '
        Me.SurfAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.SurfAlarm.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SurfAlarm.Location = New System.Drawing.Point(208, 16)
        Me.SurfAlarm.Name = "SurfAlarm"
        Me.SurfAlarm.Size = New System.Drawing.Size(128, 60)
        Me.SurfAlarm.TabIndex = 1
        Me.SurfAlarm.Text = "Surface Alarm"
        '
        'TenAlarm
        '
        Me.TenAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.TenAlarm.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TenAlarm.Location = New System.Drawing.Point(32, 16)
        Me.TenAlarm.Name = "TenAlarm"
        Me.TenAlarm.Size = New System.Drawing.Size(128, 60)
        Me.TenAlarm.TabIndex = 2
        Me.TenAlarm.Text = "Tension Alarm"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(384, 304)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(128, 60)
        Me.ExitButton.TabIndex = 12
        Me.ExitButton.Text = "EXIT"
        '
        'AlarmVolumeButton
        '
        Me.AlarmVolumeButton.BackColor = System.Drawing.SystemColors.Control
        Me.AlarmVolumeButton.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmVolumeButton.Location = New System.Drawing.Point(384, 112)
        Me.AlarmVolumeButton.Name = "AlarmVolumeButton"
        Me.AlarmVolumeButton.Size = New System.Drawing.Size(128, 64)
        Me.AlarmVolumeButton.TabIndex = 14
        Me.AlarmVolumeButton.Text = "Minor Mark Alarm Volume"
        '
        'AlarmOffButton
        '
        Me.AlarmOffButton.BackColor = System.Drawing.SystemColors.Control
        Me.AlarmOffButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmOffButton.Location = New System.Drawing.Point(208, 112)
        Me.AlarmOffButton.Name = "AlarmOffButton"
        Me.AlarmOffButton.Size = New System.Drawing.Size(128, 64)
        Me.AlarmOffButton.TabIndex = 15
        Me.AlarmOffButton.Text = "Minor Mark Alarm Off"
        '
        'TestAlarmButton
        '
        Me.TestAlarmButton.BackColor = System.Drawing.SystemColors.Control
        Me.TestAlarmButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestAlarmButton.Location = New System.Drawing.Point(32, 112)
        Me.TestAlarmButton.Name = "TestAlarmButton"
        Me.TestAlarmButton.Size = New System.Drawing.Size(128, 64)
        Me.TestAlarmButton.TabIndex = 18
        Me.TestAlarmButton.Text = "Test Minor Mark Alarm"
        '
        'CloseRelayButton
        '
        Me.CloseRelayButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseRelayButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseRelayButton.Location = New System.Drawing.Point(32, 304)
        Me.CloseRelayButton.Name = "CloseRelayButton"
        Me.CloseRelayButton.Size = New System.Drawing.Size(128, 64)
        Me.CloseRelayButton.TabIndex = 19
        Me.CloseRelayButton.Text = "Test Relay"
        '
        'OpenRelayButton
        '
        Me.OpenRelayButton.BackColor = System.Drawing.SystemColors.Control
        Me.OpenRelayButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenRelayButton.Location = New System.Drawing.Point(208, 304)
        Me.OpenRelayButton.Name = "OpenRelayButton"
        Me.OpenRelayButton.Size = New System.Drawing.Size(128, 64)
        Me.OpenRelayButton.TabIndex = 20
        Me.OpenRelayButton.Text = "Open Relay"
        '
        'MaxDepthAlarmButton
        '
        Me.MaxDepthAlarmButton.BackColor = System.Drawing.SystemColors.Control
        Me.MaxDepthAlarmButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxDepthAlarmButton.Location = New System.Drawing.Point(384, 16)
        Me.MaxDepthAlarmButton.Name = "MaxDepthAlarmButton"
        Me.MaxDepthAlarmButton.Size = New System.Drawing.Size(128, 64)
        Me.MaxDepthAlarmButton.TabIndex = 22
        Me.MaxDepthAlarmButton.Text = "Max Depth Alarm"
        '
        'Alarm2VolumeButton
        '
        Me.Alarm2VolumeButton.BackColor = System.Drawing.SystemColors.Control
        Me.Alarm2VolumeButton.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alarm2VolumeButton.Location = New System.Drawing.Point(384, 208)
        Me.Alarm2VolumeButton.Name = "Alarm2VolumeButton"
        Me.Alarm2VolumeButton.Size = New System.Drawing.Size(128, 64)
        Me.Alarm2VolumeButton.TabIndex = 23
        Me.Alarm2VolumeButton.Text = "Major Mark Alarm Volume"
        '
        'TestAlarm2Button
        '
        Me.TestAlarm2Button.BackColor = System.Drawing.SystemColors.Control
        Me.TestAlarm2Button.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestAlarm2Button.Location = New System.Drawing.Point(32, 208)
        Me.TestAlarm2Button.Name = "TestAlarm2Button"
        Me.TestAlarm2Button.Size = New System.Drawing.Size(128, 64)
        Me.TestAlarm2Button.TabIndex = 24
        Me.TestAlarm2Button.Text = "Test Major Mark Alarm"
        '
        'Alarm2OffButton
        '
        Me.Alarm2OffButton.BackColor = System.Drawing.SystemColors.Control
        Me.Alarm2OffButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alarm2OffButton.Location = New System.Drawing.Point(208, 208)
        Me.Alarm2OffButton.Name = "Alarm2OffButton"
        Me.Alarm2OffButton.Size = New System.Drawing.Size(128, 64)
        Me.Alarm2OffButton.TabIndex = 25
        Me.Alarm2OffButton.Text = "Major Mark Alarm Off"
        '
        'AlarmButtons
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(552, 382)
        Me.ControlBox = False
        Me.Controls.Add(Me.Alarm2OffButton)
        Me.Controls.Add(Me.TestAlarm2Button)
        Me.Controls.Add(Me.Alarm2VolumeButton)
        Me.Controls.Add(Me.MaxDepthAlarmButton)
        Me.Controls.Add(Me.OpenRelayButton)
        Me.Controls.Add(Me.CloseRelayButton)
        Me.Controls.Add(Me.TestAlarmButton)
        Me.Controls.Add(Me.AlarmOffButton)
        Me.Controls.Add(Me.AlarmVolumeButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.TenAlarm)
        Me.Controls.Add(Me.SurfAlarm)
        Me.Name = "AlarmButtons"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Alarms Menu"
        Me.ResumeLayout(False)

    End Sub

End Class
