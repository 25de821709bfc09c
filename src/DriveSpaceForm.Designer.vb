<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriveSpaceForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.FreeSpaceTextBox = New System.Windows.Forms.TextBox
		Me.TotalSizeTextBox = New System.Windows.Forms.TextBox
		Me.FreeSpaceLabel = New System.Windows.Forms.Label
		Me.TotalSizeLabel = New System.Windows.Forms.Label
		Me.ExitButton = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'FreeSpaceTextBox
		'
		Me.FreeSpaceTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FreeSpaceTextBox.Location = New System.Drawing.Point(216, 104)
		Me.FreeSpaceTextBox.Name = "FreeSpaceTextBox"
		Me.FreeSpaceTextBox.ReadOnly = True
		Me.FreeSpaceTextBox.Size = New System.Drawing.Size(200, 30)
		Me.FreeSpaceTextBox.TabIndex = 14
		Me.FreeSpaceTextBox.Text = "4567890123"
		Me.FreeSpaceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TotalSizeTextBox
		'
		Me.TotalSizeTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TotalSizeTextBox.Location = New System.Drawing.Point(216, 24)
		Me.TotalSizeTextBox.Name = "TotalSizeTextBox"
		Me.TotalSizeTextBox.ReadOnly = True
		Me.TotalSizeTextBox.Size = New System.Drawing.Size(200, 30)
		Me.TotalSizeTextBox.TabIndex = 13
		Me.TotalSizeTextBox.Text = "4567890123"
		Me.TotalSizeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'FreeSpaceLabel
		'
		Me.FreeSpaceLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FreeSpaceLabel.Location = New System.Drawing.Point(8, 88)
		Me.FreeSpaceLabel.Name = "FreeSpaceLabel"
		Me.FreeSpaceLabel.Size = New System.Drawing.Size(200, 56)
		Me.FreeSpaceLabel.TabIndex = 12
		Me.FreeSpaceLabel.Text = "Free Space Drive C:  In MegaBytes"
		Me.FreeSpaceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TotalSizeLabel
		'
		Me.TotalSizeLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TotalSizeLabel.Location = New System.Drawing.Point(8, 8)
		Me.TotalSizeLabel.Name = "TotalSizeLabel"
		Me.TotalSizeLabel.Size = New System.Drawing.Size(184, 56)
		Me.TotalSizeLabel.TabIndex = 11
		Me.TotalSizeLabel.Text = "Total Size Drive C:  In MegaBytes"
		Me.TotalSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ExitButton
		'
		Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
		Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ExitButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.ExitButton.Location = New System.Drawing.Point(152, 168)
		Me.ExitButton.Name = "ExitButton"
		Me.ExitButton.Size = New System.Drawing.Size(120, 64)
		Me.ExitButton.TabIndex = 10
		Me.ExitButton.Text = "EXIT"
		'
		'DriveSpaceForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(424, 246)
		Me.ControlBox = False
		Me.Controls.Add(Me.FreeSpaceTextBox)
		Me.Controls.Add(Me.TotalSizeTextBox)
		Me.Controls.Add(Me.FreeSpaceLabel)
		Me.Controls.Add(Me.TotalSizeLabel)
		Me.Controls.Add(Me.ExitButton)
		Me.Name = "DriveSpaceForm"
		Me.Text = "Drive Space"
		Me.ResumeLayout(False)

	End Sub
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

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

	Friend WithEvents FreeSpaceTextBox As System.Windows.Forms.TextBox
	Friend WithEvents TotalSizeTextBox As System.Windows.Forms.TextBox
	Friend WithEvents FreeSpaceLabel As System.Windows.Forms.Label
	Friend WithEvents TotalSizeLabel As System.Windows.Forms.Label
	Friend WithEvents ExitButton As System.Windows.Forms.Button
#End Region
End Class
