Partial Class unitsform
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
    Friend WithEvents DepthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FeetButton As System.Windows.Forms.RadioButton
    Friend WithEvents MetersButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TensionGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PoundsButton As System.Windows.Forms.RadioButton
    Friend WithEvents KGButton As System.Windows.Forms.RadioButton
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DepthGroupBox = New System.Windows.Forms.GroupBox
        Me.FeetButton = New System.Windows.Forms.RadioButton
        Me.MetersButton1 = New System.Windows.Forms.RadioButton
        Me.TensionGroupBox = New System.Windows.Forms.GroupBox
        Me.PoundsButton = New System.Windows.Forms.RadioButton
        Me.KGButton = New System.Windows.Forms.RadioButton
        Me.ExitButton = New System.Windows.Forms.Button
        Me.DepthGroupBox.SuspendLayout()
        Me.TensionGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'DepthGroupBox
        '
        Me.DepthGroupBox.Controls.Add(Me.FeetButton)
        Me.DepthGroupBox.Controls.Add(Me.MetersButton1)
        Me.DepthGroupBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthGroupBox.Location = New System.Drawing.Point(24, 16)
        Me.DepthGroupBox.Name = "DepthGroupBox"
        Me.DepthGroupBox.Size = New System.Drawing.Size(160, 112)
        Me.DepthGroupBox.TabIndex = 0
        Me.DepthGroupBox.TabStop = False
        Me.DepthGroupBox.Text = "Depth"
        '
        'FeetButton
        '
        Me.FeetButton.Checked = True
        Me.FeetButton.Location = New System.Drawing.Point(16, 32)
        Me.FeetButton.Name = "FeetButton"
        Me.FeetButton.Size = New System.Drawing.Size(128, 32)
        Me.FeetButton.TabIndex = 0
        Me.FeetButton.TabStop = True
        Me.FeetButton.Text = "Feet"
        '
        'MetersButton1
        '
        Me.MetersButton1.Location = New System.Drawing.Point(16, 68)
        Me.MetersButton1.Name = "MetersButton1"
        Me.MetersButton1.Size = New System.Drawing.Size(128, 32)
        Me.MetersButton1.TabIndex = 1
        Me.MetersButton1.Text = "Meters"
        '
        'TensionGroupBox
        '
        Me.TensionGroupBox.Controls.Add(Me.PoundsButton)
        Me.TensionGroupBox.Controls.Add(Me.KGButton)
        Me.TensionGroupBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionGroupBox.Location = New System.Drawing.Point(208, 16)
        Me.TensionGroupBox.Name = "TensionGroupBox"
        Me.TensionGroupBox.Size = New System.Drawing.Size(160, 112)
        Me.TensionGroupBox.TabIndex = 1
        Me.TensionGroupBox.TabStop = False
        Me.TensionGroupBox.Text = "Tension"
        '
        'PoundsButton
        '
        Me.PoundsButton.Checked = True
        Me.PoundsButton.Location = New System.Drawing.Point(16, 32)
        Me.PoundsButton.Name = "PoundsButton"
        Me.PoundsButton.Size = New System.Drawing.Size(128, 32)
        Me.PoundsButton.TabIndex = 0
        Me.PoundsButton.TabStop = True
        Me.PoundsButton.Text = "Pounds"
        '
        'KGButton
        '
        Me.KGButton.Location = New System.Drawing.Point(16, 68)
        Me.KGButton.Name = "KGButton"
        Me.KGButton.Size = New System.Drawing.Size(128, 32)
        Me.KGButton.TabIndex = 1
        Me.KGButton.Text = "KG"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(144, 144)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 48)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "EXIT"
        '
        'unitsform
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(392, 208)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.TensionGroupBox)
        Me.Controls.Add(Me.DepthGroupBox)
        Me.Name = "unitsform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Eng/Met Units"
        Me.DepthGroupBox.ResumeLayout(False)
        Me.TensionGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
