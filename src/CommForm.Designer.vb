Partial Class CommForm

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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents imlTB As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents sbr As System.Windows.Forms.StatusBar
    Friend WithEvents sbpComNo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpSettings As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents tmrRead As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CommConnect As System.Windows.Forms.MenuItem
    Friend WithEvents CommDisconnect As System.Windows.Forms.MenuItem
    Friend WithEvents CommExit As System.Windows.Forms.MenuItem
    Friend WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents TimeDriveButton As System.Windows.Forms.Button
    Friend WithEvents SetParms As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommForm))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.CommConnect = New System.Windows.Forms.MenuItem
        Me.CommDisconnect = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.CommExit = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.imlTB = New System.Windows.Forms.ImageList(Me.components)
        Me.sbr = New System.Windows.Forms.StatusBar
        Me.sbpComNo = New System.Windows.Forms.StatusBarPanel
        Me.sbpSettings = New System.Windows.Forms.StatusBarPanel
        Me.sbpStatus = New System.Windows.Forms.StatusBarPanel
        Me.tmrRead = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SendButton = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TimeDriveButton = New System.Windows.Forms.Button
        Me.SetParms = New System.Windows.Forms.Button
        CType(Me.sbpComNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        Me.MainMenu1.RightToLeft = CType(resources.GetObject("MainMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CommConnect, Me.CommDisconnect, Me.MenuItem4, Me.CommExit})
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'CommConnect
        '
        Me.CommConnect.Enabled = CType(resources.GetObject("CommConnect.Enabled"), Boolean)
        Me.CommConnect.Index = 0
        Me.CommConnect.Shortcut = CType(resources.GetObject("CommConnect.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CommConnect.ShowShortcut = CType(resources.GetObject("CommConnect.ShowShortcut"), Boolean)
        Me.CommConnect.Text = resources.GetString("CommConnect.Text")
        Me.CommConnect.Visible = CType(resources.GetObject("CommConnect.Visible"), Boolean)
        '
        'CommDisconnect
        '
        Me.CommDisconnect.Enabled = CType(resources.GetObject("CommDisconnect.Enabled"), Boolean)
        Me.CommDisconnect.Index = 1
        Me.CommDisconnect.Shortcut = CType(resources.GetObject("CommDisconnect.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CommDisconnect.ShowShortcut = CType(resources.GetObject("CommDisconnect.ShowShortcut"), Boolean)
        Me.CommDisconnect.Text = resources.GetString("CommDisconnect.Text")
        Me.CommDisconnect.Visible = CType(resources.GetObject("CommDisconnect.Visible"), Boolean)
        '
        'MenuItem4
        '
        Me.MenuItem4.Enabled = CType(resources.GetObject("MenuItem4.Enabled"), Boolean)
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Shortcut = CType(resources.GetObject("MenuItem4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem4.ShowShortcut = CType(resources.GetObject("MenuItem4.ShowShortcut"), Boolean)
        Me.MenuItem4.Text = resources.GetString("MenuItem4.Text")
        Me.MenuItem4.Visible = CType(resources.GetObject("MenuItem4.Visible"), Boolean)
        '
        'CommExit
        '
        Me.CommExit.Enabled = CType(resources.GetObject("CommExit.Enabled"), Boolean)
        Me.CommExit.Index = 3
        Me.CommExit.Shortcut = CType(resources.GetObject("CommExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.CommExit.ShowShortcut = CType(resources.GetObject("CommExit.ShowShortcut"), Boolean)
        Me.CommExit.Text = resources.GetString("CommExit.Text")
        Me.CommExit.Visible = CType(resources.GetObject("CommExit.Visible"), Boolean)
        '
        'ToolBar1
        '
        Me.ToolBar1.AccessibleDescription = resources.GetString("ToolBar1.AccessibleDescription")
        Me.ToolBar1.AccessibleName = resources.GetString("ToolBar1.AccessibleName")
        Me.ToolBar1.Anchor = CType(resources.GetObject("ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar1.Appearance = CType(resources.GetObject("ToolBar1.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar1.AutoSize = CType(resources.GetObject("ToolBar1.AutoSize"), Boolean)
        Me.ToolBar1.BackgroundImage = CType(resources.GetObject("ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4})
        Me.ToolBar1.ButtonSize = CType(resources.GetObject("ToolBar1.ButtonSize"), System.Drawing.Size)
        Me.ToolBar1.Dock = CType(resources.GetObject("ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar1.DropDownArrows = CType(resources.GetObject("ToolBar1.DropDownArrows"), Boolean)
        Me.ToolBar1.Enabled = CType(resources.GetObject("ToolBar1.Enabled"), Boolean)
        Me.ToolBar1.Font = CType(resources.GetObject("ToolBar1.Font"), System.Drawing.Font)
        Me.ToolBar1.ImageList = Me.imlTB
        Me.ToolBar1.ImeMode = CType(resources.GetObject("ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar1.Location = CType(resources.GetObject("ToolBar1.Location"), System.Drawing.Point)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.RightToLeft = CType(resources.GetObject("ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar1.ShowToolTips = CType(resources.GetObject("ToolBar1.ShowToolTips"), Boolean)
        Me.ToolBar1.Size = CType(resources.GetObject("ToolBar1.Size"), System.Drawing.Size)
        Me.ToolBar1.TabIndex = CType(resources.GetObject("ToolBar1.TabIndex"), Integer)
        Me.ToolBar1.TextAlign = CType(resources.GetObject("ToolBar1.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBar1.Visible = CType(resources.GetObject("ToolBar1.Visible"), Boolean)
        Me.ToolBar1.Wrappable = CType(resources.GetObject("ToolBar1.Wrappable"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = CType(resources.GetObject("ToolBarButton2.Enabled"), Boolean)
        Me.ToolBarButton2.ImageIndex = CType(resources.GetObject("ToolBarButton2.ImageIndex"), Integer)
        Me.ToolBarButton2.Text = resources.GetString("ToolBarButton2.Text")
        Me.ToolBarButton2.ToolTipText = resources.GetString("ToolBarButton2.ToolTipText")
        Me.ToolBarButton2.Visible = CType(resources.GetObject("ToolBarButton2.Visible"), Boolean)
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = CType(resources.GetObject("ToolBarButton3.Enabled"), Boolean)
        Me.ToolBarButton3.ImageIndex = CType(resources.GetObject("ToolBarButton3.ImageIndex"), Integer)
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton3.Text = resources.GetString("ToolBarButton3.Text")
        Me.ToolBarButton3.ToolTipText = resources.GetString("ToolBarButton3.ToolTipText")
        Me.ToolBarButton3.Visible = CType(resources.GetObject("ToolBarButton3.Visible"), Boolean)
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = CType(resources.GetObject("ToolBarButton4.Enabled"), Boolean)
        Me.ToolBarButton4.ImageIndex = CType(resources.GetObject("ToolBarButton4.ImageIndex"), Integer)
        Me.ToolBarButton4.Text = resources.GetString("ToolBarButton4.Text")
        Me.ToolBarButton4.ToolTipText = resources.GetString("ToolBarButton4.ToolTipText")
        Me.ToolBarButton4.Visible = CType(resources.GetObject("ToolBarButton4.Visible"), Boolean)
        '
        'imlTB
        '
        Me.imlTB.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imlTB.ImageSize = CType(resources.GetObject("imlTB.ImageSize"), System.Drawing.Size)
        Me.imlTB.ImageStream = CType(resources.GetObject("imlTB.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTB.TransparentColor = System.Drawing.Color.Transparent
        '
        'sbr
        '
        Me.sbr.AccessibleDescription = resources.GetString("sbr.AccessibleDescription")
        Me.sbr.AccessibleName = resources.GetString("sbr.AccessibleName")
        Me.sbr.Anchor = CType(resources.GetObject("sbr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.sbr.BackgroundImage = CType(resources.GetObject("sbr.BackgroundImage"), System.Drawing.Image)
        Me.sbr.Dock = CType(resources.GetObject("sbr.Dock"), System.Windows.Forms.DockStyle)
        Me.sbr.Enabled = CType(resources.GetObject("sbr.Enabled"), Boolean)
        Me.sbr.Font = CType(resources.GetObject("sbr.Font"), System.Drawing.Font)
        Me.sbr.ImeMode = CType(resources.GetObject("sbr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.sbr.Location = CType(resources.GetObject("sbr.Location"), System.Drawing.Point)
        Me.sbr.Name = "sbr"
        Me.sbr.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpComNo, Me.sbpSettings, Me.sbpStatus})
        Me.sbr.RightToLeft = CType(resources.GetObject("sbr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.sbr.ShowPanels = True
        Me.sbr.Size = CType(resources.GetObject("sbr.Size"), System.Drawing.Size)
        Me.sbr.TabIndex = CType(resources.GetObject("sbr.TabIndex"), Integer)
        Me.sbr.Text = resources.GetString("sbr.Text")
        Me.sbr.Visible = CType(resources.GetObject("sbr.Visible"), Boolean)
        '
        'sbpComNo
        '
        Me.sbpComNo.Alignment = CType(resources.GetObject("sbpComNo.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpComNo.Icon = CType(resources.GetObject("sbpComNo.Icon"), System.Drawing.Icon)
        Me.sbpComNo.MinWidth = CType(resources.GetObject("sbpComNo.MinWidth"), Integer)
        Me.sbpComNo.Text = resources.GetString("sbpComNo.Text")
        Me.sbpComNo.ToolTipText = resources.GetString("sbpComNo.ToolTipText")
        Me.sbpComNo.Width = CType(resources.GetObject("sbpComNo.Width"), Integer)
        '
        'sbpSettings
        '
        Me.sbpSettings.Alignment = CType(resources.GetObject("sbpSettings.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpSettings.Icon = CType(resources.GetObject("sbpSettings.Icon"), System.Drawing.Icon)
        Me.sbpSettings.MinWidth = CType(resources.GetObject("sbpSettings.MinWidth"), Integer)
        Me.sbpSettings.Text = resources.GetString("sbpSettings.Text")
        Me.sbpSettings.ToolTipText = resources.GetString("sbpSettings.ToolTipText")
        Me.sbpSettings.Width = CType(resources.GetObject("sbpSettings.Width"), Integer)
        '
        'sbpStatus
        '
        Me.sbpStatus.Alignment = CType(resources.GetObject("sbpStatus.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpStatus.Icon = CType(resources.GetObject("sbpStatus.Icon"), System.Drawing.Icon)
        Me.sbpStatus.MinWidth = CType(resources.GetObject("sbpStatus.MinWidth"), Integer)
        Me.sbpStatus.Text = resources.GetString("sbpStatus.Text")
        Me.sbpStatus.ToolTipText = resources.GetString("sbpStatus.ToolTipText")
        Me.sbpStatus.Width = CType(resources.GetObject("sbpStatus.Width"), Integer)
        '
        'tmrRead
        '
        Me.tmrRead.Interval = 200
        '
        'TextBox1
        '
        Me.TextBox1.AccessibleDescription = resources.GetString("TextBox1.AccessibleDescription")
        Me.TextBox1.AccessibleName = resources.GetString("TextBox1.AccessibleName")
        Me.TextBox1.Anchor = CType(resources.GetObject("TextBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.AutoSize = CType(resources.GetObject("TextBox1.AutoSize"), Boolean)
        Me.TextBox1.BackgroundImage = CType(resources.GetObject("TextBox1.BackgroundImage"), System.Drawing.Image)
        Me.TextBox1.Dock = CType(resources.GetObject("TextBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBox1.Enabled = CType(resources.GetObject("TextBox1.Enabled"), Boolean)
        Me.TextBox1.Font = CType(resources.GetObject("TextBox1.Font"), System.Drawing.Font)
        Me.TextBox1.ImeMode = CType(resources.GetObject("TextBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.Point)
        Me.TextBox1.MaxLength = CType(resources.GetObject("TextBox1.MaxLength"), Integer)
        Me.TextBox1.Multiline = CType(resources.GetObject("TextBox1.Multiline"), Boolean)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = CType(resources.GetObject("TextBox1.PasswordChar"), Char)
        Me.TextBox1.RightToLeft = CType(resources.GetObject("TextBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBox1.ScrollBars = CType(resources.GetObject("TextBox1.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBox1.Size = CType(resources.GetObject("TextBox1.Size"), System.Drawing.Size)
        Me.TextBox1.TabIndex = CType(resources.GetObject("TextBox1.TabIndex"), Integer)
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = CType(resources.GetObject("TextBox1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBox1.Visible = CType(resources.GetObject("TextBox1.Visible"), Boolean)
        Me.TextBox1.WordWrap = CType(resources.GetObject("TextBox1.WordWrap"), Boolean)
        '
        'SendButton
        '
        Me.SendButton.AccessibleDescription = resources.GetString("SendButton.AccessibleDescription")
        Me.SendButton.AccessibleName = resources.GetString("SendButton.AccessibleName")
        Me.SendButton.Anchor = CType(resources.GetObject("SendButton.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SendButton.BackColor = System.Drawing.SystemColors.Control
        Me.SendButton.BackgroundImage = CType(resources.GetObject("SendButton.BackgroundImage"), System.Drawing.Image)
        Me.SendButton.Dock = CType(resources.GetObject("SendButton.Dock"), System.Windows.Forms.DockStyle)
        Me.SendButton.Enabled = CType(resources.GetObject("SendButton.Enabled"), Boolean)
        Me.SendButton.FlatStyle = CType(resources.GetObject("SendButton.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.SendButton.Font = CType(resources.GetObject("SendButton.Font"), System.Drawing.Font)
        Me.SendButton.Image = CType(resources.GetObject("SendButton.Image"), System.Drawing.Image)
        Me.SendButton.ImageAlign = CType(resources.GetObject("SendButton.ImageAlign"), System.Drawing.ContentAlignment)
        Me.SendButton.ImageIndex = CType(resources.GetObject("SendButton.ImageIndex"), Integer)
        Me.SendButton.ImeMode = CType(resources.GetObject("SendButton.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SendButton.Location = CType(resources.GetObject("SendButton.Location"), System.Drawing.Point)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.RightToLeft = CType(resources.GetObject("SendButton.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SendButton.Size = CType(resources.GetObject("SendButton.Size"), System.Drawing.Size)
        Me.SendButton.TabIndex = CType(resources.GetObject("SendButton.TabIndex"), Integer)
        Me.SendButton.Text = resources.GetString("SendButton.Text")
        Me.SendButton.TextAlign = CType(resources.GetObject("SendButton.TextAlign"), System.Drawing.ContentAlignment)
        Me.SendButton.Visible = CType(resources.GetObject("SendButton.Visible"), Boolean)
        '
        'TextBox2
        '
        Me.TextBox2.AccessibleDescription = resources.GetString("TextBox2.AccessibleDescription")
        Me.TextBox2.AccessibleName = resources.GetString("TextBox2.AccessibleName")
        Me.TextBox2.Anchor = CType(resources.GetObject("TextBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.AutoSize = CType(resources.GetObject("TextBox2.AutoSize"), Boolean)
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.TextBox2.BackgroundImage = CType(resources.GetObject("TextBox2.BackgroundImage"), System.Drawing.Image)
        Me.TextBox2.CausesValidation = False
        Me.TextBox2.Dock = CType(resources.GetObject("TextBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBox2.Enabled = CType(resources.GetObject("TextBox2.Enabled"), Boolean)
        Me.TextBox2.Font = CType(resources.GetObject("TextBox2.Font"), System.Drawing.Font)
        Me.TextBox2.ImeMode = CType(resources.GetObject("TextBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.Point)
        Me.TextBox2.MaxLength = CType(resources.GetObject("TextBox2.MaxLength"), Integer)
        Me.TextBox2.Multiline = CType(resources.GetObject("TextBox2.Multiline"), Boolean)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = CType(resources.GetObject("TextBox2.PasswordChar"), Char)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.RightToLeft = CType(resources.GetObject("TextBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBox2.ScrollBars = CType(resources.GetObject("TextBox2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBox2.Size = CType(resources.GetObject("TextBox2.Size"), System.Drawing.Size)
        Me.TextBox2.TabIndex = CType(resources.GetObject("TextBox2.TabIndex"), Integer)
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        Me.TextBox2.TextAlign = CType(resources.GetObject("TextBox2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBox2.Visible = CType(resources.GetObject("TextBox2.Visible"), Boolean)
        Me.TextBox2.WordWrap = CType(resources.GetObject("TextBox2.WordWrap"), Boolean)
        '
        'TimeDriveButton
        '
        Me.TimeDriveButton.AccessibleDescription = resources.GetString("TimeDriveButton.AccessibleDescription")
        Me.TimeDriveButton.AccessibleName = resources.GetString("TimeDriveButton.AccessibleName")
        Me.TimeDriveButton.Anchor = CType(resources.GetObject("TimeDriveButton.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TimeDriveButton.BackColor = System.Drawing.SystemColors.Control
        Me.TimeDriveButton.BackgroundImage = CType(resources.GetObject("TimeDriveButton.BackgroundImage"), System.Drawing.Image)
        Me.TimeDriveButton.Dock = CType(resources.GetObject("TimeDriveButton.Dock"), System.Windows.Forms.DockStyle)
        Me.TimeDriveButton.Enabled = CType(resources.GetObject("TimeDriveButton.Enabled"), Boolean)
        Me.TimeDriveButton.FlatStyle = CType(resources.GetObject("TimeDriveButton.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.TimeDriveButton.Font = CType(resources.GetObject("TimeDriveButton.Font"), System.Drawing.Font)
        Me.TimeDriveButton.Image = CType(resources.GetObject("TimeDriveButton.Image"), System.Drawing.Image)
        Me.TimeDriveButton.ImageAlign = CType(resources.GetObject("TimeDriveButton.ImageAlign"), System.Drawing.ContentAlignment)
        Me.TimeDriveButton.ImageIndex = CType(resources.GetObject("TimeDriveButton.ImageIndex"), Integer)
        Me.TimeDriveButton.ImeMode = CType(resources.GetObject("TimeDriveButton.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TimeDriveButton.Location = CType(resources.GetObject("TimeDriveButton.Location"), System.Drawing.Point)
        Me.TimeDriveButton.Name = "TimeDriveButton"
        Me.TimeDriveButton.RightToLeft = CType(resources.GetObject("TimeDriveButton.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TimeDriveButton.Size = CType(resources.GetObject("TimeDriveButton.Size"), System.Drawing.Size)
        Me.TimeDriveButton.TabIndex = CType(resources.GetObject("TimeDriveButton.TabIndex"), Integer)
        Me.TimeDriveButton.Text = resources.GetString("TimeDriveButton.Text")
        Me.TimeDriveButton.TextAlign = CType(resources.GetObject("TimeDriveButton.TextAlign"), System.Drawing.ContentAlignment)
        Me.TimeDriveButton.Visible = CType(resources.GetObject("TimeDriveButton.Visible"), Boolean)
        '
        'SetParms
        '
        Me.SetParms.AccessibleDescription = resources.GetString("SetParms.AccessibleDescription")
        Me.SetParms.AccessibleName = resources.GetString("SetParms.AccessibleName")
        Me.SetParms.Anchor = CType(resources.GetObject("SetParms.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SetParms.BackColor = System.Drawing.SystemColors.Control
        Me.SetParms.BackgroundImage = CType(resources.GetObject("SetParms.BackgroundImage"), System.Drawing.Image)
        Me.SetParms.Dock = CType(resources.GetObject("SetParms.Dock"), System.Windows.Forms.DockStyle)
        Me.SetParms.Enabled = CType(resources.GetObject("SetParms.Enabled"), Boolean)
        Me.SetParms.FlatStyle = CType(resources.GetObject("SetParms.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.SetParms.Font = CType(resources.GetObject("SetParms.Font"), System.Drawing.Font)
        Me.SetParms.Image = CType(resources.GetObject("SetParms.Image"), System.Drawing.Image)
        Me.SetParms.ImageAlign = CType(resources.GetObject("SetParms.ImageAlign"), System.Drawing.ContentAlignment)
        Me.SetParms.ImageIndex = CType(resources.GetObject("SetParms.ImageIndex"), Integer)
        Me.SetParms.ImeMode = CType(resources.GetObject("SetParms.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SetParms.Location = CType(resources.GetObject("SetParms.Location"), System.Drawing.Point)
        Me.SetParms.Name = "SetParms"
        Me.SetParms.RightToLeft = CType(resources.GetObject("SetParms.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SetParms.Size = CType(resources.GetObject("SetParms.Size"), System.Drawing.Size)
        Me.SetParms.TabIndex = CType(resources.GetObject("SetParms.TabIndex"), Integer)
        Me.SetParms.Text = resources.GetString("SetParms.Text")
        Me.SetParms.TextAlign = CType(resources.GetObject("SetParms.TextAlign"), System.Drawing.ContentAlignment)
        Me.SetParms.Visible = CType(resources.GetObject("SetParms.Visible"), Boolean)
        '
        'CommForm
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.SetParms)
        Me.Controls.Add(Me.TimeDriveButton)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.SendButton)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.sbr)
        Me.Controls.Add(Me.ToolBar1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "CommForm"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.sbpComNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
