Partial Class AboutForm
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

    Friend WithEvents CompanyNameLabel As System.Windows.Forms.Label
    Friend WithEvents HDProgramName As System.Windows.Forms.Label
    Friend WithEvents AProgramName As System.Windows.Forms.Label
    Friend WithEvents HDRevTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ARevTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents JalladorLinkLabel As System.Windows.Forms.LinkLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AboutForm))
        Me.HDProgramName = New System.Windows.Forms.Label()
        Me.CompanyNameLabel = New System.Windows.Forms.Label()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.AProgramName = New System.Windows.Forms.Label()
        Me.HDRevTextBox = New System.Windows.Forms.TextBox()
        Me.ARevTextBox = New System.Windows.Forms.TextBox()
        Me.JalladorLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'HDProgramName
        '
        Me.HDProgramName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HDProgramName.ForeColor = System.Drawing.Color.Green
        Me.HDProgramName.Location = New System.Drawing.Point(16, 128)
        Me.HDProgramName.Name = "HDProgramName"
        Me.HDProgramName.Size = New System.Drawing.Size(224, 23)
        Me.HDProgramName.TabIndex = 0
        Me.HDProgramName.Text = "ACMU Program Rev:"
        Me.HDProgramName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CompanyNameLabel
        '
        Me.CompanyNameLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyNameLabel.ForeColor = System.Drawing.Color.Green
        Me.CompanyNameLabel.Location = New System.Drawing.Point(16, 80)
        Me.CompanyNameLabel.Name = "CompanyNameLabel"
        Me.CompanyNameLabel.Size = New System.Drawing.Size(352, 23)
        Me.CompanyNameLabel.TabIndex = 2
        Me.CompanyNameLabel.Text = "Example Logging Services Co."
        Me.CompanyNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.Color.Green
        Me.ExitButton.Location = New System.Drawing.Point(144, 256)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(104, 64)
        Me.ExitButton.TabIndex = 12
        Me.ExitButton.Text = "EXIT"
        '
        'AProgramName
        '
        Me.AProgramName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AProgramName.ForeColor = System.Drawing.Color.Green
        Me.AProgramName.Location = New System.Drawing.Point(48, 176)
        Me.AProgramName.Name = "AProgramName"
        Me.AProgramName.Size = New System.Drawing.Size(192, 23)
        Me.AProgramName.TabIndex = 13
        Me.AProgramName.Text = "Acquisition Program Rev:"
        Me.AProgramName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HDRevTextBox
        '
        Me.HDRevTextBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HDRevTextBox.Location = New System.Drawing.Point(240, 128)
        Me.HDRevTextBox.Name = "HDRevTextBox"
        Me.HDRevTextBox.ReadOnly = True
        Me.HDRevTextBox.TabIndex = 14
        Me.HDRevTextBox.Text = ""
        Me.HDRevTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ARevTextBox
        '
        Me.ARevTextBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARevTextBox.Location = New System.Drawing.Point(240, 176)
        Me.ARevTextBox.Name = "ARevTextBox"
        Me.ARevTextBox.ReadOnly = True
        Me.ARevTextBox.TabIndex = 15
        Me.ARevTextBox.Text = ""
        Me.ARevTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'JalladorLinkLabel
        '
        Me.JalladorLinkLabel.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JalladorLinkLabel.Location = New System.Drawing.Point(32, 208)
        Me.JalladorLinkLabel.Name = "JalladorLinkLabel"
        Me.JalladorLinkLabel.Size = New System.Drawing.Size(320, 23)
        Me.JalladorLinkLabel.TabIndex = 16
        Me.JalladorLinkLabel.TabStop = True
        Me.JalladorLinkLabel.Text = "www.examplelogging.example"
        Me.JalladorLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(112, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 64)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'AboutForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(392, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.JalladorLinkLabel)
        Me.Controls.Add(Me.ARevTextBox)
        Me.Controls.Add(Me.HDRevTextBox)
        Me.Controls.Add(Me.AProgramName)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.CompanyNameLabel)
        Me.Controls.Add(Me.HDProgramName)
        Me.ForeColor = System.Drawing.Color.DarkOrange
        Me.Name = "AboutForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub
End Class
