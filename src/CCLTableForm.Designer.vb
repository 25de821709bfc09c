<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CCLTableForm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Friend WithEvents CCLTextBox As System.Windows.Forms.TextBox
	Friend WithEvents ExitButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CCLTextBox = New System.Windows.Forms.TextBox
		Me.ExitButton = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'CCLTextBox
		'
		Me.CCLTextBox.BackColor = System.Drawing.Color.White
		Me.CCLTextBox.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CCLTextBox.Location = New System.Drawing.Point(32, 16)
		Me.CCLTextBox.Multiline = True
		Me.CCLTextBox.Name = "CCLTextBox"
		Me.CCLTextBox.ReadOnly = True
		Me.CCLTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.CCLTextBox.Size = New System.Drawing.Size(136, 376)
		Me.CCLTextBox.TabIndex = 0
		Me.CCLTextBox.Text = ""
		Me.CCLTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'ExitButton
		'
		Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
		Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ExitButton.ForeColor = System.Drawing.Color.Green
		Me.ExitButton.Location = New System.Drawing.Point(48, 408)
		Me.ExitButton.Name = "ExitButton"
		Me.ExitButton.Size = New System.Drawing.Size(96, 48)
		Me.ExitButton.TabIndex = 1
		Me.ExitButton.Text = "EXIT"
		'
		'CCLTableForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(200, 470)
		Me.ControlBox = False
		Me.Controls.Add(Me.ExitButton)
		Me.Controls.Add(Me.CCLTextBox)
		Me.Name = "CCLTableForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "CCL Table"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
