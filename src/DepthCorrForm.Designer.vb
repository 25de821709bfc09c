Partial Class DepthCorrForm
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
    Friend WithEvents MMDCorrButton As System.Windows.Forms.Button
    Friend WithEvents MMDCorrText As System.Windows.Forms.TextBox
    Friend WithEvents StrCorrText As System.Windows.Forms.TextBox
    Friend WithEvents StretchCorrButton As System.Windows.Forms.Button
    Friend WithEvents PipeCorrButton As System.Windows.Forms.Button
    Friend WithEvents PipeStrCorrText As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MMDCorrButton = New System.Windows.Forms.Button()
        Me.StretchCorrButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.MMDCorrText = New System.Windows.Forms.TextBox()
        Me.StrCorrText = New System.Windows.Forms.TextBox()
        Me.PipeCorrButton = New System.Windows.Forms.Button()
        Me.PipeStrCorrText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'MMDCorrButton
        '
        Me.MMDCorrButton.BackColor = System.Drawing.SystemColors.Control
        Me.MMDCorrButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MMDCorrButton.Location = New System.Drawing.Point(48, 16)
        Me.MMDCorrButton.Name = "MMDCorrButton"
        Me.MMDCorrButton.Size = New System.Drawing.Size(128, 60)
        Me.MMDCorrButton.TabIndex = 7
        Me.MMDCorrButton.Text = "MMD Correction"
        '
        'StretchCorrButton
        '
        Me.StretchCorrButton.BackColor = System.Drawing.SystemColors.Control
        Me.StretchCorrButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StretchCorrButton.Location = New System.Drawing.Point(48, 96)
        Me.StretchCorrButton.Name = "StretchCorrButton"
        Me.StretchCorrButton.Size = New System.Drawing.Size(128, 60)
        Me.StretchCorrButton.TabIndex = 8
        Me.StretchCorrButton.Text = "Stretch Correction"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(144, 272)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(115, 60)
        Me.ExitButton.TabIndex = 10
        Me.ExitButton.Text = "EXIT"
        '
        'MMDCorrText
        '
        Me.MMDCorrText.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MMDCorrText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MMDCorrText.Location = New System.Drawing.Point(240, 32)
        Me.MMDCorrText.Name = "MMDCorrText"
        Me.MMDCorrText.ReadOnly = True
        Me.MMDCorrText.Size = New System.Drawing.Size(112, 30)
        Me.MMDCorrText.TabIndex = 11
        Me.MMDCorrText.Text = ""
        Me.MMDCorrText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StrCorrText
        '
        Me.StrCorrText.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrCorrText.Location = New System.Drawing.Point(240, 112)
        Me.StrCorrText.Name = "StrCorrText"
        Me.StrCorrText.ReadOnly = True
        Me.StrCorrText.Size = New System.Drawing.Size(112, 30)
        Me.StrCorrText.TabIndex = 12
        Me.StrCorrText.Text = ""
        Me.StrCorrText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PipeCorrButton
        '
        Me.PipeCorrButton.BackColor = System.Drawing.SystemColors.Control
        Me.PipeCorrButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PipeCorrButton.Location = New System.Drawing.Point(48, 176)
        Me.PipeCorrButton.Name = "PipeCorrButton"
        Me.PipeCorrButton.Size = New System.Drawing.Size(128, 64)
        Me.PipeCorrButton.TabIndex = 14
        Me.PipeCorrButton.Text = "Pipe Stretch Correction"
        '
        'PipeStrCorrText
        '
        Me.PipeStrCorrText.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PipeStrCorrText.Location = New System.Drawing.Point(240, 192)
        Me.PipeStrCorrText.Name = "PipeStrCorrText"
        Me.PipeStrCorrText.ReadOnly = True
        Me.PipeStrCorrText.Size = New System.Drawing.Size(112, 30)
        Me.PipeStrCorrText.TabIndex = 15
        Me.PipeStrCorrText.Text = ""
        Me.PipeStrCorrText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DepthCorrForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(408, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.PipeStrCorrText)
        Me.Controls.Add(Me.PipeCorrButton)
        Me.Controls.Add(Me.StrCorrText)
        Me.Controls.Add(Me.MMDCorrText)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.StretchCorrButton)
        Me.Controls.Add(Me.MMDCorrButton)
        Me.Name = "DepthCorrForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Automatic Correction"
        Me.ResumeLayout(False)

    End Sub

End Class
