<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncoderStatusForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Encoder1Button As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents Encoder1TextBox As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Encoder1Button = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.Encoder1TextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Encoder1Button
        '
        Me.Encoder1Button.BackColor = System.Drawing.SystemColors.Control
        Me.Encoder1Button.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Encoder1Button.Location = New System.Drawing.Point(32, 40)
        Me.Encoder1Button.Name = "Encoder1Button"
        Me.Encoder1Button.Size = New System.Drawing.Size(112, 56)
        Me.Encoder1Button.TabIndex = 0
        Me.Encoder1Button.Text = "Encoder 1"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(120, 128)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 56)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "EXIT"
        '
        'Encoder1TextBox
        '
        Me.Encoder1TextBox.BackColor = System.Drawing.SystemColors.Control
        Me.Encoder1TextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Encoder1TextBox.Location = New System.Drawing.Point(208, 56)
        Me.Encoder1TextBox.Name = "Encoder1TextBox"
        Me.Encoder1TextBox.TabIndex = 3
        Me.Encoder1TextBox.Text = ""
        Me.Encoder1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EncoderStatusForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(344, 222)
        Me.ControlBox = False
        Me.Controls.Add(Me.Encoder1TextBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Encoder1Button)
        Me.Name = "EncoderStatusForm"
        Me.Text = "Encoder Status"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
