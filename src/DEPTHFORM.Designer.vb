<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DepthForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SetDepthButton As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SetDepthButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.ShimButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'SetDepthButton
        '
        Me.SetDepthButton.BackColor = System.Drawing.SystemColors.Control
        Me.SetDepthButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetDepthButton.Location = New System.Drawing.Point(24, 24)
        Me.SetDepthButton.Name = "SetDepthButton"
        Me.SetDepthButton.Size = New System.Drawing.Size(104, 64)
        Me.SetDepthButton.TabIndex = 0
        Me.SetDepthButton.Text = "Set Depth"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(24, 216)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 64)
        Me.ExitButton.TabIndex = 3
        Me.ExitButton.Text = "EXIT"
        '
        'ShimButton
        '
        Me.ShimButton.BackColor = System.Drawing.SystemColors.Control
        Me.ShimButton.Location = New System.Drawing.Point(24, 112)
        Me.ShimButton.Name = "ShimButton"
        Me.ShimButton.Size = New System.Drawing.Size(104, 64)
        Me.ShimButton.TabIndex = 7
        Me.ShimButton.Text = "Shim"
        '
        'DepthForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 23)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(152, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.ShimButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.SetDepthButton)
        Me.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "DepthForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Depth"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents ShimButton As System.Windows.Forms.Button
End Class
