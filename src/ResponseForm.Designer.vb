Partial Class ResponseForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ResponseLabel As System.Windows.Forms.Label
    Friend WithEvents YesButton As System.Windows.Forms.Button
    Friend WithEvents NoButton As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ResponseLabel = New System.Windows.Forms.Label
        Me.YesButton = New System.Windows.Forms.Button
        Me.NoButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ResponseLabel
        '
        Me.ResponseLabel.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResponseLabel.Location = New System.Drawing.Point(0, 32)
        Me.ResponseLabel.Name = "ResponseLabel"
        Me.ResponseLabel.Size = New System.Drawing.Size(408, 23)
        Me.ResponseLabel.TabIndex = 0
        Me.ResponseLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YesButton
        '
        Me.YesButton.BackColor = System.Drawing.SystemColors.Control
        Me.YesButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesButton.ForeColor = System.Drawing.Color.Green
        Me.YesButton.Location = New System.Drawing.Point(72, 80)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.Size = New System.Drawing.Size(88, 56)
        Me.YesButton.TabIndex = 1
        Me.YesButton.Text = "YES"
        '
        'NoButton
        '
        Me.NoButton.BackColor = System.Drawing.SystemColors.Control
        Me.NoButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoButton.ForeColor = System.Drawing.Color.Red
        Me.NoButton.Location = New System.Drawing.Point(240, 80)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.Size = New System.Drawing.Size(88, 56)
        Me.NoButton.TabIndex = 2
        Me.NoButton.Text = "NO"
        '
        'ResponseForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(408, 166)
        Me.ControlBox = False
        Me.Controls.Add(Me.NoButton)
        Me.Controls.Add(Me.YesButton)
        Me.Controls.Add(Me.ResponseLabel)
        Me.Name = "ResponseForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Response Required"
        Me.ResumeLayout(False)

    End Sub

End Class
