Option Strict Off
Option Explicit On
Partial Public Class TensionButtonForm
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
    Friend WithEvents TenCalButton As System.Windows.Forms.Button
    Friend WithEvents TenScaleButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents Ten2CalButton As System.Windows.Forms.Button
    Friend WithEvents Ten2ScaleButton As System.Windows.Forms.Button
    Friend WithEvents VoltsFullscaleButton As System.Windows.Forms.Button
    Friend WithEvents Ten1GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Ten2GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Tension2SensitivityButton As System.Windows.Forms.Button
    Friend WithEvents Tension2FullscaleButton As System.Windows.Forms.Button
    Friend WithEvents Tension1FullscaleButton As System.Windows.Forms.Button
    Friend WithEvents Tension1StatusButton As System.Windows.Forms.Button
    Friend WithEvents Tension2StatusButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TenCalButton = New System.Windows.Forms.Button
        Me.TenScaleButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.Ten2CalButton = New System.Windows.Forms.Button
        Me.Ten2ScaleButton = New System.Windows.Forms.Button
        Me.Ten1GroupBox = New System.Windows.Forms.GroupBox
        Me.VoltsFullscaleButton = New System.Windows.Forms.Button
        Me.Tension1FullscaleButton = New System.Windows.Forms.Button
        Me.Tension1StatusButton = New System.Windows.Forms.Button
        Me.Ten2GroupBox = New System.Windows.Forms.GroupBox
        Me.Tension2SensitivityButton = New System.Windows.Forms.Button
        Me.Tension2FullscaleButton = New System.Windows.Forms.Button
        Me.Tension2StatusButton = New System.Windows.Forms.Button
        Me.Ten1GroupBox.SuspendLayout()
        Me.Ten2GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TenCalButton
        '
        Me.TenCalButton.BackColor = System.Drawing.SystemColors.Control
        Me.TenCalButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TenCalButton.Location = New System.Drawing.Point(16, 32)
        Me.TenCalButton.Name = "TenCalButton"
        Me.TenCalButton.Size = New System.Drawing.Size(115, 60)
        Me.TenCalButton.TabIndex = 8
        Me.TenCalButton.Text = "Tension 1 Calibrate"
        '
        'TenScaleButton
        '
        Me.TenScaleButton.BackColor = System.Drawing.SystemColors.Control
        Me.TenScaleButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TenScaleButton.Location = New System.Drawing.Point(16, 112)
        Me.TenScaleButton.Name = "TenScaleButton"
        Me.TenScaleButton.Size = New System.Drawing.Size(115, 60)
        Me.TenScaleButton.TabIndex = 9
        Me.TenScaleButton.Text = "Tension 1 Scale"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(112, 448)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(115, 60)
        Me.ExitButton.TabIndex = 11
        Me.ExitButton.Text = "EXIT"
        '
        'Ten2CalButton
        '
        Me.Ten2CalButton.BackColor = System.Drawing.SystemColors.Control
        Me.Ten2CalButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten2CalButton.Location = New System.Drawing.Point(16, 32)
        Me.Ten2CalButton.Name = "Ten2CalButton"
        Me.Ten2CalButton.Size = New System.Drawing.Size(115, 60)
        Me.Ten2CalButton.TabIndex = 12
        Me.Ten2CalButton.Text = "Tension 2 Calibrate"
        '
        'Ten2ScaleButton
        '
        Me.Ten2ScaleButton.BackColor = System.Drawing.SystemColors.Control
        Me.Ten2ScaleButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten2ScaleButton.Location = New System.Drawing.Point(16, 112)
        Me.Ten2ScaleButton.Name = "Ten2ScaleButton"
        Me.Ten2ScaleButton.Size = New System.Drawing.Size(115, 60)
        Me.Ten2ScaleButton.TabIndex = 13
        Me.Ten2ScaleButton.Text = "Tension 2 Scale"
        '
        'Ten1GroupBox
        '
        Me.Ten1GroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ten1GroupBox.Controls.Add(Me.VoltsFullscaleButton)
        Me.Ten1GroupBox.Controls.Add(Me.Tension1FullscaleButton)
        Me.Ten1GroupBox.Controls.Add(Me.Tension1StatusButton)
        Me.Ten1GroupBox.Controls.Add(Me.TenCalButton)
        Me.Ten1GroupBox.Controls.Add(Me.TenScaleButton)
        Me.Ten1GroupBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten1GroupBox.Location = New System.Drawing.Point(16, 16)
        Me.Ten1GroupBox.Name = "Ten1GroupBox"
        Me.Ten1GroupBox.Size = New System.Drawing.Size(144, 432)
        Me.Ten1GroupBox.TabIndex = 15
        Me.Ten1GroupBox.TabStop = False
        Me.Ten1GroupBox.Text = "TENSION 1"
        '
        'VoltsFullscaleButton
        '
        Me.VoltsFullscaleButton.BackColor = System.Drawing.SystemColors.Control
        Me.VoltsFullscaleButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoltsFullscaleButton.Location = New System.Drawing.Point(15, 192)
        Me.VoltsFullscaleButton.Name = "VoltsFullscaleButton"
        Me.VoltsFullscaleButton.Size = New System.Drawing.Size(115, 60)
        Me.VoltsFullscaleButton.TabIndex = 13
        Me.VoltsFullscaleButton.Text = "Volts Fullscale"
        '
        'Tension1FullscaleButton
        '
        Me.Tension1FullscaleButton.BackColor = System.Drawing.SystemColors.Control
        Me.Tension1FullscaleButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension1FullscaleButton.Location = New System.Drawing.Point(16, 272)
        Me.Tension1FullscaleButton.Name = "Tension1FullscaleButton"
        Me.Tension1FullscaleButton.Size = New System.Drawing.Size(115, 60)
        Me.Tension1FullscaleButton.TabIndex = 12
        Me.Tension1FullscaleButton.Text = "Weight Fullscale"
        '
        'Tension1StatusButton
        '
        Me.Tension1StatusButton.BackColor = System.Drawing.SystemColors.Control
        Me.Tension1StatusButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension1StatusButton.Location = New System.Drawing.Point(16, 352)
        Me.Tension1StatusButton.Name = "Tension1StatusButton"
        Me.Tension1StatusButton.Size = New System.Drawing.Size(115, 60)
        Me.Tension1StatusButton.TabIndex = 11
        Me.Tension1StatusButton.Text = "Tension 1 Status"
        '
        'Ten2GroupBox
        '
        Me.Ten2GroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ten2GroupBox.Controls.Add(Me.Tension2SensitivityButton)
        Me.Ten2GroupBox.Controls.Add(Me.Tension2FullscaleButton)
        Me.Ten2GroupBox.Controls.Add(Me.Ten2CalButton)
        Me.Ten2GroupBox.Controls.Add(Me.Ten2ScaleButton)
        Me.Ten2GroupBox.Controls.Add(Me.Tension2StatusButton)
        Me.Ten2GroupBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ten2GroupBox.Location = New System.Drawing.Point(176, 16)
        Me.Ten2GroupBox.Name = "Ten2GroupBox"
        Me.Ten2GroupBox.Size = New System.Drawing.Size(144, 432)
        Me.Ten2GroupBox.TabIndex = 16
        Me.Ten2GroupBox.TabStop = False
        Me.Ten2GroupBox.Text = "TENSION 2"
        '
        'Tension2SensitivityButton
        '
        Me.Tension2SensitivityButton.BackColor = System.Drawing.SystemColors.Control
        Me.Tension2SensitivityButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension2SensitivityButton.Location = New System.Drawing.Point(15, 192)
        Me.Tension2SensitivityButton.Name = "Tension2SensitivityButton"
        Me.Tension2SensitivityButton.Size = New System.Drawing.Size(115, 60)
        Me.Tension2SensitivityButton.TabIndex = 18
        Me.Tension2SensitivityButton.Text = "Tension2 Sensitivity"
        '
        'Tension2FullscaleButton
        '
        Me.Tension2FullscaleButton.BackColor = System.Drawing.SystemColors.Control
        Me.Tension2FullscaleButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension2FullscaleButton.Location = New System.Drawing.Point(15, 272)
        Me.Tension2FullscaleButton.Name = "Tension2FullscaleButton"
        Me.Tension2FullscaleButton.Size = New System.Drawing.Size(115, 60)
        Me.Tension2FullscaleButton.TabIndex = 15
        Me.Tension2FullscaleButton.Text = "Weight Fullscale"
        '
        'Tension2StatusButton
        '
        Me.Tension2StatusButton.BackColor = System.Drawing.SystemColors.Control
        Me.Tension2StatusButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tension2StatusButton.Location = New System.Drawing.Point(16, 352)
        Me.Tension2StatusButton.Name = "Tension2StatusButton"
        Me.Tension2StatusButton.Size = New System.Drawing.Size(115, 60)
        Me.Tension2StatusButton.TabIndex = 17
        Me.Tension2StatusButton.Text = "Tension 2 Status"
        '
        'TensionButtonForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(328, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.Ten2GroupBox)
        Me.Controls.Add(Me.Ten1GroupBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Name = "TensionButtonForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tension Setup Menu"
        Me.Ten1GroupBox.ResumeLayout(False)
        Me.Ten2GroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
