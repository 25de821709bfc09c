Partial Class MMDForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents MMDMenu As System.Windows.Forms.Label
    Friend WithEvents OffMarkBox As System.Windows.Forms.TextBox
    Friend WithEvents OnMarkBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents FindFirstMarkButton As System.Windows.Forms.Button
    Friend WithEvents MarkSpacingButton As System.Windows.Forms.Button
    Friend WithEvents WindowSizeButton As System.Windows.Forms.Button
    Friend WithEvents MarkCorrectionButton As System.Windows.Forms.Button
    Friend WithEvents StrongWeakMarksGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents StrongMarksRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents WeakMarksRadioButton As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MMDMenu = New System.Windows.Forms.Label
        Me.OffMarkBox = New System.Windows.Forms.TextBox
        Me.OnMarkBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ExitButton = New System.Windows.Forms.Button
        Me.FindFirstMarkButton = New System.Windows.Forms.Button
        Me.MarkSpacingButton = New System.Windows.Forms.Button
        Me.WindowSizeButton = New System.Windows.Forms.Button
        Me.MarkCorrectionButton = New System.Windows.Forms.Button
        Me.StrongWeakMarksGroupBox = New System.Windows.Forms.GroupBox
        Me.WeakMarksRadioButton = New System.Windows.Forms.RadioButton
        Me.StrongMarksRadioButton = New System.Windows.Forms.RadioButton
        Me.StrongWeakMarksGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MMDMenu
        '
        Me.MMDMenu.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MMDMenu.Location = New System.Drawing.Point(64, 0)
        Me.MMDMenu.Name = "MMDMenu"
        Me.MMDMenu.Size = New System.Drawing.Size(336, 32)
        Me.MMDMenu.TabIndex = 0
        Me.MMDMenu.Text = "Magnetic Mark Detector"
        Me.MMDMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OffMarkBox
        '
        Me.OffMarkBox.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffMarkBox.Location = New System.Drawing.Point(192, 64)
        Me.OffMarkBox.Name = "OffMarkBox"
        Me.OffMarkBox.ReadOnly = True
        Me.OffMarkBox.Size = New System.Drawing.Size(96, 26)
        Me.OffMarkBox.TabIndex = 2
        Me.OffMarkBox.TabStop = False
        Me.OffMarkBox.Text = ""
        Me.OffMarkBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OnMarkBox
        '
        Me.OnMarkBox.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnMarkBox.Location = New System.Drawing.Point(192, 144)
        Me.OnMarkBox.Name = "OnMarkBox"
        Me.OnMarkBox.ReadOnly = True
        Me.OnMarkBox.Size = New System.Drawing.Size(96, 26)
        Me.OnMarkBox.TabIndex = 4
        Me.OnMarkBox.TabStop = False
        Me.OnMarkBox.Text = ""
        Me.OnMarkBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(320, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 32)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Valid: .3 Ft -> 10 Ft OR .1 Mt -> 3.1 Mt"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(304, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 48)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Valid: 10M, 20M, 25M, 50M, 50F, 100F"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(336, 328)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(112, 64)
        Me.ExitButton.TabIndex = 11
        Me.ExitButton.Text = "EXIT"
        '
        'FindFirstMarkButton
        '
        Me.FindFirstMarkButton.BackColor = System.Drawing.SystemColors.Control
        Me.FindFirstMarkButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindFirstMarkButton.Location = New System.Drawing.Point(32, 328)
        Me.FindFirstMarkButton.Name = "FindFirstMarkButton"
        Me.FindFirstMarkButton.Size = New System.Drawing.Size(112, 64)
        Me.FindFirstMarkButton.TabIndex = 12
        Me.FindFirstMarkButton.Text = "Reset Marks"
        '
        'MarkSpacingButton
        '
        Me.MarkSpacingButton.BackColor = System.Drawing.SystemColors.Control
        Me.MarkSpacingButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkSpacingButton.Location = New System.Drawing.Point(32, 48)
        Me.MarkSpacingButton.Name = "MarkSpacingButton"
        Me.MarkSpacingButton.Size = New System.Drawing.Size(112, 64)
        Me.MarkSpacingButton.TabIndex = 13
        Me.MarkSpacingButton.Text = "Mark Spacing"
        '
        'WindowSizeButton
        '
        Me.WindowSizeButton.BackColor = System.Drawing.SystemColors.Control
        Me.WindowSizeButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowSizeButton.Location = New System.Drawing.Point(32, 128)
        Me.WindowSizeButton.Name = "WindowSizeButton"
        Me.WindowSizeButton.Size = New System.Drawing.Size(112, 64)
        Me.WindowSizeButton.TabIndex = 14
        Me.WindowSizeButton.Text = "Window Size"
        '
        'MarkCorrectionButton
        '
        Me.MarkCorrectionButton.BackColor = System.Drawing.SystemColors.Control
        Me.MarkCorrectionButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkCorrectionButton.Location = New System.Drawing.Point(184, 328)
        Me.MarkCorrectionButton.Name = "MarkCorrectionButton"
        Me.MarkCorrectionButton.Size = New System.Drawing.Size(112, 64)
        Me.MarkCorrectionButton.TabIndex = 15
        Me.MarkCorrectionButton.Text = "Mark Correction"
        '
        'StrongWeakMarksGroupBox
        '
        Me.StrongWeakMarksGroupBox.BackColor = System.Drawing.Color.Aqua
        Me.StrongWeakMarksGroupBox.Controls.Add(Me.WeakMarksRadioButton)
        Me.StrongWeakMarksGroupBox.Controls.Add(Me.StrongMarksRadioButton)
        Me.StrongWeakMarksGroupBox.Location = New System.Drawing.Point(24, 208)
        Me.StrongWeakMarksGroupBox.Name = "StrongWeakMarksGroupBox"
        Me.StrongWeakMarksGroupBox.Size = New System.Drawing.Size(280, 104)
        Me.StrongWeakMarksGroupBox.TabIndex = 16
        Me.StrongWeakMarksGroupBox.TabStop = False
        '
        'WeakMarksRadioButton
        '
        Me.WeakMarksRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.WeakMarksRadioButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeakMarksRadioButton.Location = New System.Drawing.Point(160, 24)
        Me.WeakMarksRadioButton.Name = "WeakMarksRadioButton"
        Me.WeakMarksRadioButton.Size = New System.Drawing.Size(112, 64)
        Me.WeakMarksRadioButton.TabIndex = 1
        Me.WeakMarksRadioButton.Text = "Weak Marks"
        Me.WeakMarksRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StrongMarksRadioButton
        '
        Me.StrongMarksRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.StrongMarksRadioButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrongMarksRadioButton.Location = New System.Drawing.Point(8, 24)
        Me.StrongMarksRadioButton.Name = "StrongMarksRadioButton"
        Me.StrongMarksRadioButton.Size = New System.Drawing.Size(112, 64)
        Me.StrongMarksRadioButton.TabIndex = 0
        Me.StrongMarksRadioButton.Text = "Strong Marks"
        Me.StrongMarksRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MMDForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(472, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.StrongWeakMarksGroupBox)
        Me.Controls.Add(Me.MarkCorrectionButton)
        Me.Controls.Add(Me.WindowSizeButton)
        Me.Controls.Add(Me.MarkSpacingButton)
        Me.Controls.Add(Me.FindFirstMarkButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.OnMarkBox)
        Me.Controls.Add(Me.OffMarkBox)
        Me.Controls.Add(Me.MMDMenu)
        Me.Name = "MMDForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mag Marks"
        Me.StrongWeakMarksGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
