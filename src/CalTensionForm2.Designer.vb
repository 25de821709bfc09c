Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalTensionForm2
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
	Friend WithEvents TenZeroButton As System.Windows.Forms.Button
	Friend WithEvents TenCalButton As System.Windows.Forms.Button
	Friend WithEvents ReleaseCalButton As System.Windows.Forms.Button
	Friend WithEvents ExitButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.TenZeroButton = New System.Windows.Forms.Button
		Me.TenCalButton = New System.Windows.Forms.Button
		Me.ExitButton = New System.Windows.Forms.Button
		Me.ReleaseCalButton = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'TenZeroButton
		'
		Me.TenZeroButton.BackColor = System.Drawing.SystemColors.Control
		Me.TenZeroButton.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.TenZeroButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TenZeroButton.Location = New System.Drawing.Point(32, 16)
		Me.TenZeroButton.Name = "TenZeroButton"
		Me.TenZeroButton.Size = New System.Drawing.Size(115, 60)
		Me.TenZeroButton.TabIndex = 5
		Me.TenZeroButton.Text = "TENSION ZERO"
		'
		'TenCalButton
		'
		Me.TenCalButton.BackColor = System.Drawing.SystemColors.Control
		Me.TenCalButton.Enabled = False
		Me.TenCalButton.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.TenCalButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TenCalButton.Location = New System.Drawing.Point(32, 96)
		Me.TenCalButton.Name = "TenCalButton"
		Me.TenCalButton.Size = New System.Drawing.Size(115, 60)
		Me.TenCalButton.TabIndex = 9
		Me.TenCalButton.Text = "TENSION CAL"
		'
		'ExitButton
		'
		Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
		Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ExitButton.ForeColor = System.Drawing.Color.Green
		Me.ExitButton.Location = New System.Drawing.Point(32, 272)
		Me.ExitButton.Name = "ExitButton"
		Me.ExitButton.Size = New System.Drawing.Size(115, 60)
		Me.ExitButton.TabIndex = 11
		Me.ExitButton.Text = "EXIT"
		'
		'ReleaseCalButton
		'
		Me.ReleaseCalButton.BackColor = System.Drawing.SystemColors.Control
		Me.ReleaseCalButton.Enabled = False
		Me.ReleaseCalButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReleaseCalButton.Location = New System.Drawing.Point(32, 176)
		Me.ReleaseCalButton.Name = "ReleaseCalButton"
		Me.ReleaseCalButton.Size = New System.Drawing.Size(115, 60)
		Me.ReleaseCalButton.TabIndex = 12
		Me.ReleaseCalButton.Text = "RELEASE CAL"
		'
		'CalTensionForm2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(184, 350)
		Me.ControlBox = False
		Me.Controls.Add(Me.ReleaseCalButton)
		Me.Controls.Add(Me.ExitButton)
		Me.Controls.Add(Me.TenCalButton)
		Me.Controls.Add(Me.TenZeroButton)
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "CalTensionForm2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Calibrate Tension 2"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
