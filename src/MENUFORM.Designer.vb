Partial Class MenuForm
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Uparrow As System.Windows.Forms.PictureBox
    Friend WithEvents DepthButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents SetupButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton1 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents MarkSpacingButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MenuForm))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Uparrow = New System.Windows.Forms.PictureBox()
        Me.DepthButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.SetupButton = New System.Windows.Forms.Button()
        Me.HelpButton1 = New System.Windows.Forms.Button()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.MarkSpacingButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Uparrow
        '
        Me.Uparrow.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Uparrow.Image = CType(resources.GetObject("Uparrow.Image"), System.Drawing.Image)
        Me.Uparrow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Uparrow.Location = New System.Drawing.Point(-340, -106)
        Me.Uparrow.Name = "Uparrow"
        Me.Uparrow.Size = New System.Drawing.Size(76, 40)
        Me.Uparrow.TabIndex = 38
        Me.Uparrow.TabStop = False
        '
        'DepthButton
        '
        Me.DepthButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DepthButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.DepthButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DepthButton.Location = New System.Drawing.Point(16, 20)
        Me.DepthButton.Name = "DepthButton"
        Me.DepthButton.Size = New System.Drawing.Size(104, 64)
        Me.DepthButton.TabIndex = 40
        Me.DepthButton.Text = "Depth"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.ExitButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ExitButton.Location = New System.Drawing.Point(80, 220)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 64)
        Me.ExitButton.TabIndex = 44
        Me.ExitButton.Text = "Back To Oscope"
        '
        'SetupButton
        '
        Me.SetupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetupButton.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.SetupButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SetupButton.Location = New System.Drawing.Point(16, 116)
        Me.SetupButton.Name = "SetupButton"
        Me.SetupButton.Size = New System.Drawing.Size(104, 64)
        Me.SetupButton.TabIndex = 45
        Me.SetupButton.Text = "Setup"
        '
        'HelpButton1
        '
        Me.HelpButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpButton1.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.HelpButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpButton1.Location = New System.Drawing.Point(144, 116)
        Me.HelpButton1.Name = "HelpButton1"
        Me.HelpButton1.Size = New System.Drawing.Size(104, 64)
        Me.HelpButton1.TabIndex = 46
        Me.HelpButton1.Text = "Help"
        '
        'MarkSpacingButton
        '
        Me.MarkSpacingButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MarkSpacingButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkSpacingButton.Location = New System.Drawing.Point(144, 20)
        Me.MarkSpacingButton.Name = "MarkSpacingButton"
        Me.MarkSpacingButton.Size = New System.Drawing.Size(104, 64)
        Me.MarkSpacingButton.TabIndex = 92
        Me.MarkSpacingButton.Text = "Mark Spacing"
        '
        'MenuForm
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(266, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.MarkSpacingButton)
        Me.Controls.Add(Me.HelpButton1)
        Me.Controls.Add(Me.SetupButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.DepthButton)
        Me.Controls.Add(Me.Uparrow)
        Me.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(256, 284)
        Me.Name = "MenuForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = ""
        Me.Text = "Menus"
        Me.ResumeLayout(False)

    End Sub

End Class
