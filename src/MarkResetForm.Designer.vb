Partial Public Class MarkResetForm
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
    Friend WithEvents ResetMarksOnlyButton As System.Windows.Forms.Button
    Friend WithEvents ResetMarksAndDepthButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ExitButton = New System.Windows.Forms.Button
        Me.ResetMarksOnlyButton = New System.Windows.Forms.Button
        Me.ResetMarksAndDepthButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Red
        Me.ExitButton.Location = New System.Drawing.Point(24, 240)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(136, 80)
        Me.ExitButton.TabIndex = 0
        Me.ExitButton.Text = "EXIT"
        '
        'ResetMarksOnlyButton
        '
        Me.ResetMarksOnlyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetMarksOnlyButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetMarksOnlyButton.Location = New System.Drawing.Point(24, 24)
        Me.ResetMarksOnlyButton.Name = "ResetMarksOnlyButton"
        Me.ResetMarksOnlyButton.Size = New System.Drawing.Size(136, 80)
        Me.ResetMarksOnlyButton.TabIndex = 1
        Me.ResetMarksOnlyButton.Text = "Reset Marks Only"
        '
        'ResetMarksAndDepthButton
        '
        Me.ResetMarksAndDepthButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetMarksAndDepthButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetMarksAndDepthButton.Location = New System.Drawing.Point(24, 128)
        Me.ResetMarksAndDepthButton.Name = "ResetMarksAndDepthButton"
        Me.ResetMarksAndDepthButton.Size = New System.Drawing.Size(136, 80)
        Me.ResetMarksAndDepthButton.TabIndex = 2
        Me.ResetMarksAndDepthButton.Text = "Reset Marks And Depth"
        '
        'MarkResetForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(192, 342)
        Me.Controls.Add(Me.ResetMarksAndDepthButton)
        Me.Controls.Add(Me.ResetMarksOnlyButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Name = "MarkResetForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mark Reset"
        Me.ResumeLayout(False)

    End Sub

End Class
