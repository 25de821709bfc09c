<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Volume2Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AlarmGainLabel As System.Windows.Forms.Label
    Friend WithEvents AxSlider2 As AxcstSlider.AxSlider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents ExitButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Volume2Form))
        Me.AlarmGainLabel = New System.Windows.Forms.Label
        Me.AxSlider2 = New AxcstSlider.AxSlider
        Me.ExitButton = New System.Windows.Forms.Button
        CType(Me.AxSlider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AlarmGainLabel
        '
        Me.AlarmGainLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmGainLabel.Location = New System.Drawing.Point(16, 32)
        Me.AlarmGainLabel.Name = "AlarmGainLabel"
        Me.AlarmGainLabel.Size = New System.Drawing.Size(408, 23)
        Me.AlarmGainLabel.TabIndex = 39
        Me.AlarmGainLabel.Text = "MAJOR MARK ALARM VOLUME"
        Me.AlarmGainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AxSlider2
        '
        Me.AxSlider2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AxSlider2.Location = New System.Drawing.Point(16, 87)
        Me.AxSlider2.Name = "AxSlider2"
        Me.AxSlider2.OcxState = CType(resources.GetObject("AxSlider2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxSlider2.RightToLeft = False
        Me.AxSlider2.Size = New System.Drawing.Size(416, 120)
        Me.AxSlider2.TabIndex = 40
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(176, 224)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(96, 48)
        Me.ExitButton.TabIndex = 42
        Me.ExitButton.Text = "EXIT"
        '
        'Volume2Form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(448, 294)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.AxSlider2)
        Me.Controls.Add(Me.AlarmGainLabel)
        Me.Name = "Volume2Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Major Mark Alarm Volume"
        CType(Me.AxSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
