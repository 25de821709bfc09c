<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScaleForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarMeterGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BarScale0_20000 As System.Windows.Forms.RadioButton
    Friend WithEvents BarScale0_2000 As System.Windows.Forms.RadioButton
    Friend WithEvents BarScale0_10000 As System.Windows.Forms.RadioButton
    Friend WithEvents BarScale0_5000 As System.Windows.Forms.RadioButton
    Friend WithEvents FeetMetersBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer

    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BarMeterGroupBox = New System.Windows.Forms.GroupBox
        Me.BarScale0_20000 = New System.Windows.Forms.RadioButton
        Me.BarScale0_2000 = New System.Windows.Forms.RadioButton
        Me.BarScale0_10000 = New System.Windows.Forms.RadioButton
        Me.BarScale0_5000 = New System.Windows.Forms.RadioButton
        Me.FeetMetersBox = New System.Windows.Forms.TextBox
        Me.ExitButton = New System.Windows.Forms.Button
        Me.BarMeterGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarMeterGroupBox
        '
        Me.BarMeterGroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BarMeterGroupBox.Controls.Add(Me.BarScale0_20000)
        Me.BarMeterGroupBox.Controls.Add(Me.BarScale0_2000)
        Me.BarMeterGroupBox.Controls.Add(Me.BarScale0_10000)
        Me.BarMeterGroupBox.Controls.Add(Me.BarScale0_5000)
        Me.BarMeterGroupBox.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarMeterGroupBox.Location = New System.Drawing.Point(48, 16)
        Me.BarMeterGroupBox.Name = "BarMeterGroupBox"
        Me.BarMeterGroupBox.Size = New System.Drawing.Size(176, 352)
        Me.BarMeterGroupBox.TabIndex = 1
        Me.BarMeterGroupBox.TabStop = False
        Me.BarMeterGroupBox.Text = "Bar Meter Scale"
        '
        'BarScale0_20000
        '
        Me.BarScale0_20000.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BarScale0_20000.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarScale0_20000.Location = New System.Drawing.Point(32, 272)
        Me.BarScale0_20000.Name = "BarScale0_20000"
        Me.BarScale0_20000.Size = New System.Drawing.Size(115, 60)
        Me.BarScale0_20000.TabIndex = 3
        Me.BarScale0_20000.Text = "0 - 20000"
        '
        'BarScale0_2000
        '
        Me.BarScale0_2000.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BarScale0_2000.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarScale0_2000.Location = New System.Drawing.Point(32, 32)
        Me.BarScale0_2000.Name = "BarScale0_2000"
        Me.BarScale0_2000.Size = New System.Drawing.Size(115, 60)
        Me.BarScale0_2000.TabIndex = 2
        Me.BarScale0_2000.Text = "0 - 2000"
        '
        'BarScale0_10000
        '
        Me.BarScale0_10000.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BarScale0_10000.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarScale0_10000.Location = New System.Drawing.Point(32, 192)
        Me.BarScale0_10000.Name = "BarScale0_10000"
        Me.BarScale0_10000.Size = New System.Drawing.Size(115, 60)
        Me.BarScale0_10000.TabIndex = 1
        Me.BarScale0_10000.Text = "0 - 10000"
        '
        'BarScale0_5000
        '
        Me.BarScale0_5000.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BarScale0_5000.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarScale0_5000.Location = New System.Drawing.Point(32, 112)
        Me.BarScale0_5000.Name = "BarScale0_5000"
        Me.BarScale0_5000.Size = New System.Drawing.Size(115, 60)
        Me.BarScale0_5000.TabIndex = 0
        Me.BarScale0_5000.Text = "0 - 5000"
        '
        'FeetMetersBox
        '
        Me.FeetMetersBox.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.FeetMetersBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FeetMetersBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeetMetersBox.ForeColor = System.Drawing.Color.Green
        Me.FeetMetersBox.Location = New System.Drawing.Point(80, 384)
        Me.FeetMetersBox.Name = "FeetMetersBox"
        Me.FeetMetersBox.ReadOnly = True
        Me.FeetMetersBox.Size = New System.Drawing.Size(112, 15)
        Me.FeetMetersBox.TabIndex = 4
        Me.FeetMetersBox.Text = ""
        Me.FeetMetersBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(80, 432)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(115, 60)
        Me.ExitButton.TabIndex = 5
        Me.ExitButton.Text = "EXIT"
        '
        'ScaleForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(264, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.BarMeterGroupBox)
        Me.Controls.Add(Me.FeetMetersBox)
        Me.Name = "ScaleForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tension Scales"
        Me.BarMeterGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
