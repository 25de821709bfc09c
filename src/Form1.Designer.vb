<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    Friend WithEvents DepthLabel As System.Windows.Forms.Label
    Friend WithEvents DepthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LineSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents LineSpeedBox As System.Windows.Forms.TextBox
    Friend WithEvents TensionUnitsLabel As System.Windows.Forms.Label
    Friend WithEvents TensionLabel As System.Windows.Forms.Label
    Friend WithEvents AxSlider As AxcstSlider.AxSlider
    Friend WithEvents TensionBox As System.Windows.Forms.TextBox
    Friend WithEvents TensionLabel2 As System.Windows.Forms.Label
    Friend WithEvents AxSlider2 As AxcstSlider.AxSlider
    Friend WithEvents TensionBox2 As System.Windows.Forms.TextBox
    Friend WithEvents MinorMarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MajorMarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MajorMarkDisabledLabel As System.Windows.Forms.Label
    Friend WithEvents DoubleMarkButton As System.Windows.Forms.Button
    Friend WithEvents GainLabel As System.Windows.Forms.Label
    Friend WithEvents Min As System.Windows.Forms.Label
    Friend WithEvents AxSlider1 As AxcstSlider.AxSlider
    Friend WithEvents Max As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DisplayTrigger As Hoistman_Display.DisplayTrigger
    Friend WithEvents LampGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LampZero As Hoistman_Display.OvalButton
    Friend WithEvents LampFive As Hoistman_Display.OvalButton
    Friend WithEvents LampTen As Hoistman_Display.OvalButton
    Friend WithEvents LampFifteen As Hoistman_Display.OvalButton
    Friend WithEvents LampTwenty As Hoistman_Display.OvalButton
    Friend WithEvents LampTwentyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampThirty As Hoistman_Display.OvalButton
    Friend WithEvents LampThirtyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampForty As Hoistman_Display.OvalButton
    Friend WithEvents LampFortyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampFifty As Hoistman_Display.OvalButton
    Friend WithEvents LampFiftyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampSixty As Hoistman_Display.OvalButton
    Friend WithEvents LampSixtyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampSeventy As Hoistman_Display.OvalButton
    Friend WithEvents LampSeventyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampEighty As Hoistman_Display.OvalButton
    Friend WithEvents LampEightyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampNinety As Hoistman_Display.OvalButton
    Friend WithEvents LampNinetyFive As Hoistman_Display.OvalButton
    Friend WithEvents LampGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OvalButton1 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton2 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton3 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton4 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton5 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton6 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton7 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton8 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton9 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton10 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton11 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton12 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton13 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton14 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton15 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton16 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton17 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton18 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton19 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton20 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton21 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton22 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton23 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton24 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton25 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton26 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton27 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton28 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton29 As Hoistman_Display.OvalButton
    Friend WithEvents OvalButton30 As Hoistman_Display.OvalButton
    Friend WithEvents LampGroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LampMinorBigTop As Hoistman_Display.OvalButton
    Friend WithEvents LampMinorBigBottom As Hoistman_Display.OvalButton
    Friend WithEvents LampMajorBig As Hoistman_Display.OvalButton
    Friend WithEvents MenuButton As System.Windows.Forms.Button
    Friend WithEvents MarkResetButton As System.Windows.Forms.Button
    Friend WithEvents TimeDriveTimer As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.DepthLabel = New System.Windows.Forms.Label
        Me.DepthTextBox = New System.Windows.Forms.TextBox
        Me.LineSpeedLabel = New System.Windows.Forms.Label
        Me.LineSpeedBox = New System.Windows.Forms.TextBox
        Me.TensionUnitsLabel = New System.Windows.Forms.Label
        Me.TensionLabel = New System.Windows.Forms.Label
        Me.AxSlider = New AxcstSlider.AxSlider
        Me.TensionBox = New System.Windows.Forms.TextBox
        Me.TensionLabel2 = New System.Windows.Forms.Label
        Me.AxSlider2 = New AxcstSlider.AxSlider
        Me.TensionBox2 = New System.Windows.Forms.TextBox
        Me.MinorMarkTextBox = New System.Windows.Forms.TextBox
        Me.MajorMarkTextBox = New System.Windows.Forms.TextBox
        Me.MajorMarkDisabledLabel = New System.Windows.Forms.Label
        Me.DoubleMarkButton = New System.Windows.Forms.Button
        Me.GainLabel = New System.Windows.Forms.Label
        Me.Min = New System.Windows.Forms.Label
        Me.AxSlider1 = New AxcstSlider.AxSlider
        Me.Max = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.DisplayTrigger = New Hoistman_Display.DisplayTrigger
        Me.LampGroupBox = New System.Windows.Forms.GroupBox
        Me.LampZero = New Hoistman_Display.OvalButton
        Me.LampFive = New Hoistman_Display.OvalButton
        Me.LampTen = New Hoistman_Display.OvalButton
        Me.LampFifteen = New Hoistman_Display.OvalButton
        Me.LampTwenty = New Hoistman_Display.OvalButton
        Me.LampTwentyFive = New Hoistman_Display.OvalButton
        Me.LampThirty = New Hoistman_Display.OvalButton
        Me.LampThirtyFive = New Hoistman_Display.OvalButton
        Me.LampForty = New Hoistman_Display.OvalButton
        Me.LampFortyFive = New Hoistman_Display.OvalButton
        Me.LampFifty = New Hoistman_Display.OvalButton
        Me.LampFiftyFive = New Hoistman_Display.OvalButton
        Me.LampSixty = New Hoistman_Display.OvalButton
        Me.LampSixtyFive = New Hoistman_Display.OvalButton
        Me.LampSeventy = New Hoistman_Display.OvalButton
        Me.LampSeventyFive = New Hoistman_Display.OvalButton
        Me.LampEighty = New Hoistman_Display.OvalButton
        Me.LampEightyFive = New Hoistman_Display.OvalButton
        Me.LampNinety = New Hoistman_Display.OvalButton
        Me.LampNinetyFive = New Hoistman_Display.OvalButton
        Me.LampGroupBox2 = New System.Windows.Forms.GroupBox
        Me.OvalButton1 = New Hoistman_Display.OvalButton
        Me.OvalButton2 = New Hoistman_Display.OvalButton
        Me.OvalButton3 = New Hoistman_Display.OvalButton
        Me.OvalButton4 = New Hoistman_Display.OvalButton
        Me.OvalButton5 = New Hoistman_Display.OvalButton
        Me.OvalButton6 = New Hoistman_Display.OvalButton
        Me.OvalButton7 = New Hoistman_Display.OvalButton
        Me.OvalButton8 = New Hoistman_Display.OvalButton
        Me.OvalButton9 = New Hoistman_Display.OvalButton
        Me.OvalButton10 = New Hoistman_Display.OvalButton
        Me.OvalButton11 = New Hoistman_Display.OvalButton
        Me.OvalButton12 = New Hoistman_Display.OvalButton
        Me.OvalButton13 = New Hoistman_Display.OvalButton
        Me.OvalButton14 = New Hoistman_Display.OvalButton
        Me.OvalButton15 = New Hoistman_Display.OvalButton
        Me.OvalButton16 = New Hoistman_Display.OvalButton
        Me.OvalButton17 = New Hoistman_Display.OvalButton
        Me.OvalButton18 = New Hoistman_Display.OvalButton
        Me.OvalButton19 = New Hoistman_Display.OvalButton
        Me.OvalButton20 = New Hoistman_Display.OvalButton
        Me.OvalButton21 = New Hoistman_Display.OvalButton
        Me.OvalButton22 = New Hoistman_Display.OvalButton
        Me.OvalButton23 = New Hoistman_Display.OvalButton
        Me.OvalButton24 = New Hoistman_Display.OvalButton
        Me.OvalButton25 = New Hoistman_Display.OvalButton
        Me.OvalButton26 = New Hoistman_Display.OvalButton
        Me.OvalButton27 = New Hoistman_Display.OvalButton
        Me.OvalButton28 = New Hoistman_Display.OvalButton
        Me.OvalButton29 = New Hoistman_Display.OvalButton
        Me.OvalButton30 = New Hoistman_Display.OvalButton
        Me.LampGroupBox3 = New System.Windows.Forms.GroupBox
        Me.LampMinorBigTop = New Hoistman_Display.OvalButton
        Me.LampMinorBigBottom = New Hoistman_Display.OvalButton
        Me.LampMajorBig = New Hoistman_Display.OvalButton
        Me.MenuButton = New System.Windows.Forms.Button
        Me.MarkResetButton = New System.Windows.Forms.Button
        Me.TimeDriveTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxSlider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LampGroupBox.SuspendLayout()
        Me.LampGroupBox2.SuspendLayout()
        Me.LampGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'DepthLabel
        '
        Me.DepthLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthLabel.Location = New System.Drawing.Point(16, 16)
        Me.DepthLabel.Name = "DepthLabel"
        Me.DepthLabel.Size = New System.Drawing.Size(360, 24)
        Me.DepthLabel.Text = "MARK DEPTH (feet)"
        '
        'DepthTextBox
        '
        Me.DepthTextBox.Font = New System.Drawing.Font("Arial Black", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepthTextBox.Location = New System.Drawing.Point(16, 44)
        Me.DepthTextBox.Name = "DepthTextBox"
        Me.DepthTextBox.ReadOnly = True
        Me.DepthTextBox.Size = New System.Drawing.Size(360, 44)
        Me.DepthTextBox.Text = "0"
        Me.DepthTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LineSpeedLabel
        '
        Me.LineSpeedLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineSpeedLabel.Location = New System.Drawing.Point(400, 16)
        Me.LineSpeedLabel.Name = "LineSpeedLabel"
        Me.LineSpeedLabel.Size = New System.Drawing.Size(280, 24)
        Me.LineSpeedLabel.Text = "SPEED  (fpm)"
        '
        'LineSpeedBox
        '
        Me.LineSpeedBox.Font = New System.Drawing.Font("Arial Black", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineSpeedBox.Location = New System.Drawing.Point(400, 44)
        Me.LineSpeedBox.Name = "LineSpeedBox"
        Me.LineSpeedBox.ReadOnly = True
        Me.LineSpeedBox.Size = New System.Drawing.Size(280, 44)
        Me.LineSpeedBox.Text = "0"
        Me.LineSpeedBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TensionUnitsLabel
        '
        Me.TensionUnitsLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionUnitsLabel.Location = New System.Drawing.Point(16, 104)
        Me.TensionUnitsLabel.Name = "TensionUnitsLabel"
        Me.TensionUnitsLabel.Size = New System.Drawing.Size(360, 24)
        Me.TensionUnitsLabel.Text = "TENSION BAR (X1000 Lbs)"
        '
        'TensionLabel
        '
        Me.TensionLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionLabel.ForeColor = System.Drawing.Color.Red
        Me.TensionLabel.Location = New System.Drawing.Point(400, 104)
        Me.TensionLabel.Name = "TensionLabel"
        Me.TensionLabel.Size = New System.Drawing.Size(280, 24)
        Me.TensionLabel.Text = "Tension 1 Disabled"
        '
        'AxSlider
        '
        Me.AxSlider.Location = New System.Drawing.Point(16, 132)
        Me.AxSlider.Name = "AxSlider"
        Me.AxSlider.Size = New System.Drawing.Size(520, 72)
        Me.AxSlider.TabStop = False
        '
        'TensionBox
        '
        Me.TensionBox.Font = New System.Drawing.Font("Arial Black", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionBox.ForeColor = System.Drawing.Color.Green
        Me.TensionBox.Location = New System.Drawing.Point(552, 144)
        Me.TensionBox.Name = "TensionBox"
        Me.TensionBox.ReadOnly = True
        Me.TensionBox.Size = New System.Drawing.Size(128, 44)
        Me.TensionBox.Text = "0"
        Me.TensionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TensionLabel2
        '
        Me.TensionLabel2.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionLabel2.ForeColor = System.Drawing.Color.Red
        Me.TensionLabel2.Location = New System.Drawing.Point(400, 212)
        Me.TensionLabel2.Name = "TensionLabel2"
        Me.TensionLabel2.Size = New System.Drawing.Size(280, 24)
        Me.TensionLabel2.Text = "Tension 2 Disabled"
        '
        'AxSlider2
        '
        Me.AxSlider2.Location = New System.Drawing.Point(16, 240)
        Me.AxSlider2.Name = "AxSlider2"
        Me.AxSlider2.Size = New System.Drawing.Size(520, 72)
        Me.AxSlider2.TabStop = False
        '
        'TensionBox2
        '
        Me.TensionBox2.Font = New System.Drawing.Font("Arial Black", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TensionBox2.ForeColor = System.Drawing.Color.Green
        Me.TensionBox2.Location = New System.Drawing.Point(552, 252)
        Me.TensionBox2.Name = "TensionBox2"
        Me.TensionBox2.ReadOnly = True
        Me.TensionBox2.Size = New System.Drawing.Size(128, 44)
        Me.TensionBox2.Text = "0"
        Me.TensionBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MinorMarkTextBox
        '
        Me.MinorMarkTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinorMarkTextBox.Location = New System.Drawing.Point(16, 328)
        Me.MinorMarkTextBox.Name = "MinorMarkTextBox"
        Me.MinorMarkTextBox.ReadOnly = True
        Me.MinorMarkTextBox.Size = New System.Drawing.Size(160, 30)
        '
        'MajorMarkTextBox
        '
        Me.MajorMarkTextBox.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MajorMarkTextBox.Location = New System.Drawing.Point(192, 328)
        Me.MajorMarkTextBox.Name = "MajorMarkTextBox"
        Me.MajorMarkTextBox.ReadOnly = True
        Me.MajorMarkTextBox.Size = New System.Drawing.Size(160, 30)
        '
        'MajorMarkDisabledLabel
        '
        Me.MajorMarkDisabledLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MajorMarkDisabledLabel.ForeColor = System.Drawing.Color.Red
        Me.MajorMarkDisabledLabel.Location = New System.Drawing.Point(368, 332)
        Me.MajorMarkDisabledLabel.Name = "MajorMarkDisabledLabel"
        Me.MajorMarkDisabledLabel.Size = New System.Drawing.Size(312, 24)
        Me.MajorMarkDisabledLabel.Text = "MAJOR MARKS DISABLED"
        Me.MajorMarkDisabledLabel.Visible = False
        '
        'DoubleMarkButton
        '
        Me.DoubleMarkButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DoubleMarkButton.Location = New System.Drawing.Point(560, 380)
        Me.DoubleMarkButton.Name = "DoubleMarkButton"
        Me.DoubleMarkButton.Size = New System.Drawing.Size(120, 48)
        Me.DoubleMarkButton.Text = "Double Mark"
        Me.DoubleMarkButton.Visible = False
        '
        'GainLabel
        '
        Me.GainLabel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GainLabel.Location = New System.Drawing.Point(16, 440)
        Me.GainLabel.Name = "GainLabel"
        Me.GainLabel.Size = New System.Drawing.Size(120, 24)
        Me.GainLabel.Text = "GAIN"
        Me.GainLabel.Visible = False
        '
        'Min
        '
        Me.Min.Location = New System.Drawing.Point(136, 444)
        Me.Min.Name = "Min"
        Me.Min.Size = New System.Drawing.Size(40, 20)
        Me.Min.Text = "Min"
        Me.Min.Visible = False
        '
        'AxSlider1
        '
        Me.AxSlider1.Location = New System.Drawing.Point(176, 432)
        Me.AxSlider1.Name = "AxSlider1"
        Me.AxSlider1.Size = New System.Drawing.Size(320, 48)
        Me.AxSlider1.TabStop = False
        Me.AxSlider1.Visible = False
        '
        'Max
        '
        Me.Max.Location = New System.Drawing.Point(504, 444)
        Me.Max.Name = "Max"
        Me.Max.Size = New System.Drawing.Size(40, 20)
        Me.Max.Text = "Max"
        Me.Max.Visible = False
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(16, 488)
        Me.HScrollBar1.Maximum = 4095
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(480, 17)
        Me.HScrollBar1.Value = 800
        Me.HScrollBar1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(504, 488)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.Text = "800"
        Me.Label2.Visible = False
        '
        'DisplayTrigger
        '
        Me.DisplayTrigger.Location = New System.Drawing.Point(16, 512)
        Me.DisplayTrigger.Name = "DisplayTrigger"
        Me.DisplayTrigger.NewTriggerValue = 800
        Me.DisplayTrigger.Size = New System.Drawing.Size(480, 24)
        Me.DisplayTrigger.Visible = False
        '
        'LampGroupBox
        '
        Me.LampGroupBox.Controls.Add(Me.LampZero)
        Me.LampGroupBox.Controls.Add(Me.LampFive)
        Me.LampGroupBox.Controls.Add(Me.LampTen)
        Me.LampGroupBox.Controls.Add(Me.LampFifteen)
        Me.LampGroupBox.Controls.Add(Me.LampTwenty)
        Me.LampGroupBox.Controls.Add(Me.LampTwentyFive)
        Me.LampGroupBox.Controls.Add(Me.LampThirty)
        Me.LampGroupBox.Controls.Add(Me.LampThirtyFive)
        Me.LampGroupBox.Controls.Add(Me.LampForty)
        Me.LampGroupBox.Controls.Add(Me.LampFortyFive)
        Me.LampGroupBox.Controls.Add(Me.LampFifty)
        Me.LampGroupBox.Controls.Add(Me.LampFiftyFive)
        Me.LampGroupBox.Controls.Add(Me.LampSixty)
        Me.LampGroupBox.Controls.Add(Me.LampSixtyFive)
        Me.LampGroupBox.Controls.Add(Me.LampSeventy)
        Me.LampGroupBox.Controls.Add(Me.LampSeventyFive)
        Me.LampGroupBox.Controls.Add(Me.LampEighty)
        Me.LampGroupBox.Controls.Add(Me.LampEightyFive)
        Me.LampGroupBox.Controls.Add(Me.LampNinety)
        Me.LampGroupBox.Controls.Add(Me.LampNinetyFive)
        Me.LampGroupBox.Location = New System.Drawing.Point(16, 380)
        Me.LampGroupBox.Name = "LampGroupBox"
        Me.LampGroupBox.Size = New System.Drawing.Size(260, 48)
        Me.LampGroupBox.Text = ""
        Me.LampGroupBox.Visible = False
        '
        'LampZero
        '
        Me.LampZero.Location = New System.Drawing.Point(4, 20)
        Me.LampZero.Name = "LampZero"
        Me.LampZero.Size = New System.Drawing.Size(10, 20)
        '
        'LampFive
        '
        Me.LampFive.Location = New System.Drawing.Point(16, 20)
        Me.LampFive.Name = "LampFive"
        Me.LampFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampTen
        '
        Me.LampTen.Location = New System.Drawing.Point(28, 20)
        Me.LampTen.Name = "LampTen"
        Me.LampTen.Size = New System.Drawing.Size(10, 20)
        '
        'LampFifteen
        '
        Me.LampFifteen.Location = New System.Drawing.Point(40, 20)
        Me.LampFifteen.Name = "LampFifteen"
        Me.LampFifteen.Size = New System.Drawing.Size(10, 20)
        '
        'LampTwenty
        '
        Me.LampTwenty.Location = New System.Drawing.Point(52, 20)
        Me.LampTwenty.Name = "LampTwenty"
        Me.LampTwenty.Size = New System.Drawing.Size(10, 20)
        '
        'LampTwentyFive
        '
        Me.LampTwentyFive.Location = New System.Drawing.Point(64, 20)
        Me.LampTwentyFive.Name = "LampTwentyFive"
        Me.LampTwentyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampThirty
        '
        Me.LampThirty.Location = New System.Drawing.Point(76, 20)
        Me.LampThirty.Name = "LampThirty"
        Me.LampThirty.Size = New System.Drawing.Size(10, 20)
        '
        'LampThirtyFive
        '
        Me.LampThirtyFive.Location = New System.Drawing.Point(88, 20)
        Me.LampThirtyFive.Name = "LampThirtyFive"
        Me.LampThirtyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampForty
        '
        Me.LampForty.Location = New System.Drawing.Point(100, 20)
        Me.LampForty.Name = "LampForty"
        Me.LampForty.Size = New System.Drawing.Size(10, 20)
        '
        'LampFortyFive
        '
        Me.LampFortyFive.Location = New System.Drawing.Point(112, 20)
        Me.LampFortyFive.Name = "LampFortyFive"
        Me.LampFortyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampFifty
        '
        Me.LampFifty.Location = New System.Drawing.Point(124, 20)
        Me.LampFifty.Name = "LampFifty"
        Me.LampFifty.Size = New System.Drawing.Size(10, 20)
        '
        'LampFiftyFive
        '
        Me.LampFiftyFive.Location = New System.Drawing.Point(136, 20)
        Me.LampFiftyFive.Name = "LampFiftyFive"
        Me.LampFiftyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampSixty
        '
        Me.LampSixty.Location = New System.Drawing.Point(148, 20)
        Me.LampSixty.Name = "LampSixty"
        Me.LampSixty.Size = New System.Drawing.Size(10, 20)
        '
        'LampSixtyFive
        '
        Me.LampSixtyFive.Location = New System.Drawing.Point(160, 20)
        Me.LampSixtyFive.Name = "LampSixtyFive"
        Me.LampSixtyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampSeventy
        '
        Me.LampSeventy.Location = New System.Drawing.Point(172, 20)
        Me.LampSeventy.Name = "LampSeventy"
        Me.LampSeventy.Size = New System.Drawing.Size(10, 20)
        '
        'LampSeventyFive
        '
        Me.LampSeventyFive.Location = New System.Drawing.Point(184, 20)
        Me.LampSeventyFive.Name = "LampSeventyFive"
        Me.LampSeventyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampEighty
        '
        Me.LampEighty.Location = New System.Drawing.Point(196, 20)
        Me.LampEighty.Name = "LampEighty"
        Me.LampEighty.Size = New System.Drawing.Size(10, 20)
        '
        'LampEightyFive
        '
        Me.LampEightyFive.Location = New System.Drawing.Point(208, 20)
        Me.LampEightyFive.Name = "LampEightyFive"
        Me.LampEightyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampNinety
        '
        Me.LampNinety.Location = New System.Drawing.Point(220, 20)
        Me.LampNinety.Name = "LampNinety"
        Me.LampNinety.Size = New System.Drawing.Size(10, 20)
        '
        'LampNinetyFive
        '
        Me.LampNinetyFive.Location = New System.Drawing.Point(232, 20)
        Me.LampNinetyFive.Name = "LampNinetyFive"
        Me.LampNinetyFive.Size = New System.Drawing.Size(10, 20)
        '
        'LampGroupBox2
        '
        Me.LampGroupBox2.Controls.Add(Me.OvalButton1)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton2)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton3)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton4)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton5)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton6)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton7)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton8)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton9)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton10)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton11)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton12)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton13)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton14)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton15)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton16)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton17)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton18)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton19)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton20)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton21)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton22)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton23)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton24)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton25)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton26)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton27)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton28)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton29)
        Me.LampGroupBox2.Controls.Add(Me.OvalButton30)
        Me.LampGroupBox2.Location = New System.Drawing.Point(284, 380)
        Me.LampGroupBox2.Name = "LampGroupBox2"
        Me.LampGroupBox2.Size = New System.Drawing.Size(372, 48)
        Me.LampGroupBox2.Text = ""
        Me.LampGroupBox2.Visible = False
        '
        'OvalButton1
        '
        Me.OvalButton1.Location = New System.Drawing.Point(4, 20)
        Me.OvalButton1.Name = "OvalButton1"
        Me.OvalButton1.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton2
        '
        Me.OvalButton2.Location = New System.Drawing.Point(16, 20)
        Me.OvalButton2.Name = "OvalButton2"
        Me.OvalButton2.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton3
        '
        Me.OvalButton3.Location = New System.Drawing.Point(28, 20)
        Me.OvalButton3.Name = "OvalButton3"
        Me.OvalButton3.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton4
        '
        Me.OvalButton4.Location = New System.Drawing.Point(40, 20)
        Me.OvalButton4.Name = "OvalButton4"
        Me.OvalButton4.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton5
        '
        Me.OvalButton5.Location = New System.Drawing.Point(52, 20)
        Me.OvalButton5.Name = "OvalButton5"
        Me.OvalButton5.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton6
        '
        Me.OvalButton6.Location = New System.Drawing.Point(64, 20)
        Me.OvalButton6.Name = "OvalButton6"
        Me.OvalButton6.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton7
        '
        Me.OvalButton7.Location = New System.Drawing.Point(76, 20)
        Me.OvalButton7.Name = "OvalButton7"
        Me.OvalButton7.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton8
        '
        Me.OvalButton8.Location = New System.Drawing.Point(88, 20)
        Me.OvalButton8.Name = "OvalButton8"
        Me.OvalButton8.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton9
        '
        Me.OvalButton9.Location = New System.Drawing.Point(100, 20)
        Me.OvalButton9.Name = "OvalButton9"
        Me.OvalButton9.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton10
        '
        Me.OvalButton10.Location = New System.Drawing.Point(112, 20)
        Me.OvalButton10.Name = "OvalButton10"
        Me.OvalButton10.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton11
        '
        Me.OvalButton11.Location = New System.Drawing.Point(124, 20)
        Me.OvalButton11.Name = "OvalButton11"
        Me.OvalButton11.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton12
        '
        Me.OvalButton12.Location = New System.Drawing.Point(136, 20)
        Me.OvalButton12.Name = "OvalButton12"
        Me.OvalButton12.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton13
        '
        Me.OvalButton13.Location = New System.Drawing.Point(148, 20)
        Me.OvalButton13.Name = "OvalButton13"
        Me.OvalButton13.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton14
        '
        Me.OvalButton14.Location = New System.Drawing.Point(160, 20)
        Me.OvalButton14.Name = "OvalButton14"
        Me.OvalButton14.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton15
        '
        Me.OvalButton15.Location = New System.Drawing.Point(172, 20)
        Me.OvalButton15.Name = "OvalButton15"
        Me.OvalButton15.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton16
        '
        Me.OvalButton16.Location = New System.Drawing.Point(184, 20)
        Me.OvalButton16.Name = "OvalButton16"
        Me.OvalButton16.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton17
        '
        Me.OvalButton17.Location = New System.Drawing.Point(196, 20)
        Me.OvalButton17.Name = "OvalButton17"
        Me.OvalButton17.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton18
        '
        Me.OvalButton18.Location = New System.Drawing.Point(208, 20)
        Me.OvalButton18.Name = "OvalButton18"
        Me.OvalButton18.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton19
        '
        Me.OvalButton19.Location = New System.Drawing.Point(220, 20)
        Me.OvalButton19.Name = "OvalButton19"
        Me.OvalButton19.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton20
        '
        Me.OvalButton20.Location = New System.Drawing.Point(232, 20)
        Me.OvalButton20.Name = "OvalButton20"
        Me.OvalButton20.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton21
        '
        Me.OvalButton21.Location = New System.Drawing.Point(244, 20)
        Me.OvalButton21.Name = "OvalButton21"
        Me.OvalButton21.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton22
        '
        Me.OvalButton22.Location = New System.Drawing.Point(256, 20)
        Me.OvalButton22.Name = "OvalButton22"
        Me.OvalButton22.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton23
        '
        Me.OvalButton23.Location = New System.Drawing.Point(268, 20)
        Me.OvalButton23.Name = "OvalButton23"
        Me.OvalButton23.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton24
        '
        Me.OvalButton24.Location = New System.Drawing.Point(280, 20)
        Me.OvalButton24.Name = "OvalButton24"
        Me.OvalButton24.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton25
        '
        Me.OvalButton25.Location = New System.Drawing.Point(292, 20)
        Me.OvalButton25.Name = "OvalButton25"
        Me.OvalButton25.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton26
        '
        Me.OvalButton26.Location = New System.Drawing.Point(304, 20)
        Me.OvalButton26.Name = "OvalButton26"
        Me.OvalButton26.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton27
        '
        Me.OvalButton27.Location = New System.Drawing.Point(316, 20)
        Me.OvalButton27.Name = "OvalButton27"
        Me.OvalButton27.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton28
        '
        Me.OvalButton28.Location = New System.Drawing.Point(328, 20)
        Me.OvalButton28.Name = "OvalButton28"
        Me.OvalButton28.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton29
        '
        Me.OvalButton29.Location = New System.Drawing.Point(340, 20)
        Me.OvalButton29.Name = "OvalButton29"
        Me.OvalButton29.Size = New System.Drawing.Size(10, 20)
        '
        'OvalButton30
        '
        Me.OvalButton30.Location = New System.Drawing.Point(352, 20)
        Me.OvalButton30.Name = "OvalButton30"
        Me.OvalButton30.Size = New System.Drawing.Size(10, 20)
        '
        'LampGroupBox3
        '
        Me.LampGroupBox3.Controls.Add(Me.LampMinorBigTop)
        Me.LampGroupBox3.Controls.Add(Me.LampMinorBigBottom)
        Me.LampGroupBox3.Controls.Add(Me.LampMajorBig)
        Me.LampGroupBox3.Location = New System.Drawing.Point(16, 380)
        Me.LampGroupBox3.Name = "LampGroupBox3"
        Me.LampGroupBox3.Size = New System.Drawing.Size(120, 48)
        Me.LampGroupBox3.Text = ""
        Me.LampGroupBox3.Visible = False
        '
        'LampMinorBigTop
        '
        Me.LampMinorBigTop.Location = New System.Drawing.Point(4, 16)
        Me.LampMinorBigTop.Name = "LampMinorBigTop"
        Me.LampMinorBigTop.Size = New System.Drawing.Size(32, 28)
        '
        'LampMinorBigBottom
        '
        Me.LampMinorBigBottom.Location = New System.Drawing.Point(40, 16)
        Me.LampMinorBigBottom.Name = "LampMinorBigBottom"
        Me.LampMinorBigBottom.Size = New System.Drawing.Size(32, 28)
        '
        'LampMajorBig
        '
        Me.LampMajorBig.Location = New System.Drawing.Point(76, 16)
        Me.LampMajorBig.Name = "LampMajorBig"
        Me.LampMajorBig.Size = New System.Drawing.Size(32, 28)
        '
        'MenuButton
        '
        Me.MenuButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MenuButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuButton.Location = New System.Drawing.Point(16, 544)
        Me.MenuButton.Name = "MenuButton"
        Me.MenuButton.Size = New System.Drawing.Size(136, 56)
        Me.MenuButton.Text = "Menu"
        '
        'MarkResetButton
        '
        Me.MarkResetButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MarkResetButton.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkResetButton.Location = New System.Drawing.Point(168, 544)
        Me.MarkResetButton.Name = "MarkResetButton"
        Me.MarkResetButton.Size = New System.Drawing.Size(136, 56)
        Me.MarkResetButton.Text = "Mark Reset"
        '
        'TimeDriveTimer
        '
        Me.TimeDriveTimer.Enabled = True
        Me.TimeDriveTimer.Interval = 240
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(696, 616)
        Me.Controls.Add(Me.MarkResetButton)
        Me.Controls.Add(Me.MenuButton)
        Me.Controls.Add(Me.LampGroupBox3)
        Me.Controls.Add(Me.LampGroupBox2)
        Me.Controls.Add(Me.LampGroupBox)
        Me.Controls.Add(Me.DisplayTrigger)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.Max)
        Me.Controls.Add(Me.AxSlider1)
        Me.Controls.Add(Me.Min)
        Me.Controls.Add(Me.GainLabel)
        Me.Controls.Add(Me.DoubleMarkButton)
        Me.Controls.Add(Me.MajorMarkDisabledLabel)
        Me.Controls.Add(Me.MajorMarkTextBox)
        Me.Controls.Add(Me.MinorMarkTextBox)
        Me.Controls.Add(Me.TensionBox2)
        Me.Controls.Add(Me.AxSlider2)
        Me.Controls.Add(Me.TensionLabel2)
        Me.Controls.Add(Me.TensionBox)
        Me.Controls.Add(Me.AxSlider)
        Me.Controls.Add(Me.TensionLabel)
        Me.Controls.Add(Me.TensionUnitsLabel)
        Me.Controls.Add(Me.LineSpeedBox)
        Me.Controls.Add(Me.LineSpeedLabel)
        Me.Controls.Add(Me.DepthTextBox)
        Me.Controls.Add(Me.DepthLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hoistman Display"
        CType(Me.AxSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LampGroupBox.ResumeLayout(False)
        Me.LampGroupBox2.ResumeLayout(False)
        Me.LampGroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
