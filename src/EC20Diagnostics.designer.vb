Partial Class EC20Diagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EC20Diagnostics))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetectCOMPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartCommToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinishCommToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataLoggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartLoggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinishLoggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsingTheMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMinorRev = New System.Windows.Forms.TextBox()
        Me.txtMajorRev = New System.Windows.Forms.TextBox()
        Me.txtPartNum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGensetModel = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OilPressure = New System.Windows.Forms.TextBox()
        Me.OilPressBAR = New System.Windows.Forms.TextBox()
        Me.pwmDuty = New System.Windows.Forms.TextBox()
        Me.mag_pickup = New System.Windows.Forms.TextBox()
        Me.AirTemperatureF = New System.Windows.Forms.TextBox()
        Me.CoolantTempF = New System.Windows.Forms.TextBox()
        Me.AirTemperature = New System.Windows.Forms.TextBox()
        Me.EngineTemperature = New System.Windows.Forms.TextBox()
        Me.txtGeneratorFrequency = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Option24VDC = New System.Windows.Forms.RadioButton()
        Me.Option12VDC = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BatteryVoltage = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.FrequencyOption = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblVoltageFormat = New System.Windows.Forms.Label()
        Me.lblGeneratorType = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblPhaseCVoltageUnit = New System.Windows.Forms.Label()
        Me.lblPhaseBVoltageUnit = New System.Windows.Forms.Label()
        Me.lblPhaseAVoltageUnit = New System.Windows.Forms.Label()
        Me.lblPhaseCVoltage = New System.Windows.Forms.Label()
        Me.lblPhaseBVoltage = New System.Windows.Forms.Label()
        Me.lblPhaseAVoltage = New System.Windows.Forms.Label()
        Me.txtPhaseCVoltage = New System.Windows.Forms.TextBox()
        Me.txtPhaseBVoltage = New System.Windows.Forms.TextBox()
        Me.txtPhaseAVoltage = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LabelWarningState = New System.Windows.Forms.Label()
        Me.warningState = New System.Windows.Forms.TextBox()
        Me.FailureState = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtEngineHours = New System.Windows.Forms.TextBox()
        Me.GlowPlugState = New System.Windows.Forms.TextBox()
        Me.EngineState = New System.Windows.Forms.TextBox()
        Me.frameNMEA = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtRemote3NetAddress = New System.Windows.Forms.TextBox()
        Me.txtRemote2NetAddress = New System.Windows.Forms.TextBox()
        Me.txtRemote1NetAddress = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtECUNetAddress = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.btnRem3SerWrite = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtNewRem3SerialNum = New System.Windows.Forms.TextBox()
        Me.txtRemote3SerialNumber = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.btnRem2SerWrite = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtNewRem2SerialNum = New System.Windows.Forms.TextBox()
        Me.txtRemote2SerialNumber = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.btnRem1SerWrite = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtNewRem1SerialNum = New System.Windows.Forms.TextBox()
        Me.txtRemote1SerialNumber = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btnECUSerWrite = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtNewECUSerialNum = New System.Windows.Forms.TextBox()
        Me.txtECUSerialNumber = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnDevInstanceWrite = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtWriteDeviceInstance = New System.Windows.Forms.TextBox()
        Me.txtReadDeviceInstance = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtNetworkCommState = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frameNMEA2 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SaveCommonDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DataLogLabel = New System.Windows.Forms.Label()
        Me.CommLabel = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.CommTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.frameNMEA.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameNMEA2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CommunicationToolStripMenuItem, Me.DataLoggingToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(894, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'CommunicationToolStripMenuItem
        '
        Me.CommunicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetectCOMPortToolStripMenuItem, Me.StartCommToolStripMenuItem, Me.FinishCommToolStripMenuItem})
        Me.CommunicationToolStripMenuItem.Name = "CommunicationToolStripMenuItem"
        Me.CommunicationToolStripMenuItem.Size = New System.Drawing.Size(106, 20)
        Me.CommunicationToolStripMenuItem.Text = "Communication"
        '
        'DetectCOMPortToolStripMenuItem
        '
        Me.DetectCOMPortToolStripMenuItem.Name = "DetectCOMPortToolStripMenuItem"
        Me.DetectCOMPortToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DetectCOMPortToolStripMenuItem.Text = "Detect COM Port"
        '
        'StartCommToolStripMenuItem
        '
        Me.StartCommToolStripMenuItem.Name = "StartCommToolStripMenuItem"
        Me.StartCommToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.StartCommToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.StartCommToolStripMenuItem.Text = "Start Comm..."
        '
        'FinishCommToolStripMenuItem
        '
        Me.FinishCommToolStripMenuItem.Name = "FinishCommToolStripMenuItem"
        Me.FinishCommToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FinishCommToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FinishCommToolStripMenuItem.Text = "Finish Comm..."
        '
        'DataLoggingToolStripMenuItem
        '
        Me.DataLoggingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartLoggingToolStripMenuItem, Me.FinishLoggingToolStripMenuItem})
        Me.DataLoggingToolStripMenuItem.Name = "DataLoggingToolStripMenuItem"
        Me.DataLoggingToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.DataLoggingToolStripMenuItem.Text = "Data Logging"
        '
        'StartLoggingToolStripMenuItem
        '
        Me.StartLoggingToolStripMenuItem.Name = "StartLoggingToolStripMenuItem"
        Me.StartLoggingToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.StartLoggingToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.StartLoggingToolStripMenuItem.Text = "Start Logging..."
        '
        'FinishLoggingToolStripMenuItem
        '
        Me.FinishLoggingToolStripMenuItem.Name = "FinishLoggingToolStripMenuItem"
        Me.FinishLoggingToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.FinishLoggingToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FinishLoggingToolStripMenuItem.Text = "Finish Logging"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.UsingTheMonitorToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'UsingTheMonitorToolStripMenuItem
        '
        Me.UsingTheMonitorToolStripMenuItem.Name = "UsingTheMonitorToolStripMenuItem"
        Me.UsingTheMonitorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.UsingTheMonitorToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.UsingTheMonitorToolStripMenuItem.Text = "Using the Interface"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 677)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(894, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMinorRev)
        Me.GroupBox1.Controls.Add(Me.txtMajorRev)
        Me.GroupBox1.Controls.Add(Me.txtPartNum)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtGensetModel)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 90)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Genset Model"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "_"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(294, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "_"
        '
        'txtMinorRev
        '
        Me.txtMinorRev.Enabled = False
        Me.txtMinorRev.Location = New System.Drawing.Point(388, 56)
        Me.txtMinorRev.Name = "txtMinorRev"
        Me.txtMinorRev.Size = New System.Drawing.Size(50, 20)
        Me.txtMinorRev.TabIndex = 4
        Me.txtMinorRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMajorRev
        '
        Me.txtMajorRev.Enabled = False
        Me.txtMajorRev.Location = New System.Drawing.Point(314, 56)
        Me.txtMajorRev.Name = "txtMajorRev"
        Me.txtMajorRev.Size = New System.Drawing.Size(50, 20)
        Me.txtMajorRev.TabIndex = 3
        Me.txtMajorRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPartNum
        '
        Me.txtPartNum.Enabled = False
        Me.txtPartNum.Location = New System.Drawing.Point(215, 56)
        Me.txtPartNum.Name = "txtPartNum"
        Me.txtPartNum.Size = New System.Drawing.Size(75, 20)
        Me.txtPartNum.TabIndex = 2
        Me.txtPartNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Firmware Revision Number"
        '
        'txtGensetModel
        '
        Me.txtGensetModel.Enabled = False
        Me.txtGensetModel.Location = New System.Drawing.Point(22, 25)
        Me.txtGensetModel.Name = "txtGensetModel"
        Me.txtGensetModel.Size = New System.Drawing.Size(416, 20)
        Me.txtGensetModel.TabIndex = 0
        Me.txtGensetModel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.OilPressure)
        Me.GroupBox2.Controls.Add(Me.OilPressBAR)
        Me.GroupBox2.Controls.Add(Me.pwmDuty)
        Me.GroupBox2.Controls.Add(Me.mag_pickup)
        Me.GroupBox2.Controls.Add(Me.AirTemperatureF)
        Me.GroupBox2.Controls.Add(Me.CoolantTempF)
        Me.GroupBox2.Controls.Add(Me.AirTemperature)
        Me.GroupBox2.Controls.Add(Me.EngineTemperature)
        Me.GroupBox2.Controls.Add(Me.txtGeneratorFrequency)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 229)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(322, 152)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Engine Parameters"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(285, 121)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "PSI"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(286, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "BAR"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(181, 121)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "F"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(181, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "C"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(72, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "F"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(73, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "C"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(233, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Oil Pressure"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(126, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Coolant Temp."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Air Temp."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(286, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(234, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "PWM Duty"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(182, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "RPM"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(125, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Engine Speed"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(73, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Hz"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Gen. Frequency"
        '
        'OilPressure
        '
        Me.OilPressure.Enabled = False
        Me.OilPressure.Location = New System.Drawing.Point(233, 117)
        Me.OilPressure.Name = "OilPressure"
        Me.OilPressure.Size = New System.Drawing.Size(50, 20)
        Me.OilPressure.TabIndex = 8
        Me.OilPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OilPressBAR
        '
        Me.OilPressBAR.Enabled = False
        Me.OilPressBAR.Location = New System.Drawing.Point(233, 90)
        Me.OilPressBAR.Name = "OilPressBAR"
        Me.OilPressBAR.Size = New System.Drawing.Size(50, 20)
        Me.OilPressBAR.TabIndex = 7
        Me.OilPressBAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pwmDuty
        '
        Me.pwmDuty.Enabled = False
        Me.pwmDuty.Location = New System.Drawing.Point(233, 38)
        Me.pwmDuty.Name = "pwmDuty"
        Me.pwmDuty.Size = New System.Drawing.Size(50, 20)
        Me.pwmDuty.TabIndex = 6
        Me.pwmDuty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mag_pickup
        '
        Me.mag_pickup.Enabled = False
        Me.mag_pickup.Location = New System.Drawing.Point(128, 38)
        Me.mag_pickup.Name = "mag_pickup"
        Me.mag_pickup.Size = New System.Drawing.Size(50, 20)
        Me.mag_pickup.TabIndex = 5
        Me.mag_pickup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AirTemperatureF
        '
        Me.AirTemperatureF.Enabled = False
        Me.AirTemperatureF.Location = New System.Drawing.Point(19, 117)
        Me.AirTemperatureF.Name = "AirTemperatureF"
        Me.AirTemperatureF.Size = New System.Drawing.Size(50, 20)
        Me.AirTemperatureF.TabIndex = 4
        Me.AirTemperatureF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CoolantTempF
        '
        Me.CoolantTempF.Enabled = False
        Me.CoolantTempF.Location = New System.Drawing.Point(128, 117)
        Me.CoolantTempF.Name = "CoolantTempF"
        Me.CoolantTempF.Size = New System.Drawing.Size(50, 20)
        Me.CoolantTempF.TabIndex = 3
        Me.CoolantTempF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AirTemperature
        '
        Me.AirTemperature.Enabled = False
        Me.AirTemperature.Location = New System.Drawing.Point(19, 90)
        Me.AirTemperature.Name = "AirTemperature"
        Me.AirTemperature.Size = New System.Drawing.Size(50, 20)
        Me.AirTemperature.TabIndex = 2
        Me.AirTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EngineTemperature
        '
        Me.EngineTemperature.Enabled = False
        Me.EngineTemperature.Location = New System.Drawing.Point(128, 90)
        Me.EngineTemperature.Name = "EngineTemperature"
        Me.EngineTemperature.Size = New System.Drawing.Size(50, 20)
        Me.EngineTemperature.TabIndex = 1
        Me.EngineTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGeneratorFrequency
        '
        Me.txtGeneratorFrequency.Enabled = False
        Me.txtGeneratorFrequency.Location = New System.Drawing.Point(19, 38)
        Me.txtGeneratorFrequency.Name = "txtGeneratorFrequency"
        Me.txtGeneratorFrequency.Size = New System.Drawing.Size(50, 20)
        Me.txtGeneratorFrequency.TabIndex = 0
        Me.txtGeneratorFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Option24VDC)
        Me.GroupBox3.Controls.Add(Me.Option12VDC)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.BatteryVoltage)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Location = New System.Drawing.Point(353, 230)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(127, 152)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Battery Voltage"
        '
        'Option24VDC
        '
        Me.Option24VDC.AutoSize = True
        Me.Option24VDC.Enabled = False
        Me.Option24VDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option24VDC.Location = New System.Drawing.Point(16, 120)
        Me.Option24VDC.Name = "Option24VDC"
        Me.Option24VDC.Size = New System.Drawing.Size(92, 17)
        Me.Option24VDC.TabIndex = 5
        Me.Option24VDC.TabStop = True
        Me.Option24VDC.Text = "24 Volts DC"
        Me.Option24VDC.UseVisualStyleBackColor = True
        '
        'Option12VDC
        '
        Me.Option12VDC.AutoSize = True
        Me.Option12VDC.Enabled = False
        Me.Option12VDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option12VDC.Location = New System.Drawing.Point(16, 95)
        Me.Option12VDC.Name = "Option12VDC"
        Me.Option12VDC.Size = New System.Drawing.Size(92, 17)
        Me.Option12VDC.TabIndex = 4
        Me.Option12VDC.TabStop = True
        Me.Option12VDC.Text = "12 Volts DC"
        Me.Option12VDC.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Chocolate
        Me.Label23.Location = New System.Drawing.Point(9, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Select Battery Votage"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(69, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "vdc"
        '
        'BatteryVoltage
        '
        Me.BatteryVoltage.Enabled = False
        Me.BatteryVoltage.Location = New System.Drawing.Point(16, 41)
        Me.BatteryVoltage.Name = "BatteryVoltage"
        Me.BatteryVoltage.Size = New System.Drawing.Size(50, 20)
        Me.BatteryVoltage.TabIndex = 1
        Me.BatteryVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Voltage"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Command1)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 389)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(462, 278)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "AC Voltage Configuration"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Chocolate
        Me.Label26.Location = New System.Drawing.Point(241, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(197, 32)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "<---  Press this button to select the proper Generator Wiring Configuration."
        Me.Label26.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Chocolate
        Me.Label25.Location = New System.Drawing.Point(247, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(199, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "With the Engine Control in the Idle State:"
        Me.Label25.Visible = False
        '
        'Command1
        '
        Me.Command1.Enabled = False
        Me.Command1.Location = New System.Drawing.Point(26, 55)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(206, 23)
        Me.Command1.TabIndex = 3
        Me.Command1.Text = "A.C. Voltage Configuration Settings"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Chocolate
        Me.Label24.Location = New System.Drawing.Point(24, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(412, 16)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Start Communications to Enable A.C. Voltage Configuration"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.FrequencyOption)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.lblVoltageFormat)
        Me.GroupBox7.Controls.Add(Me.lblGeneratorType)
        Me.GroupBox7.Location = New System.Drawing.Point(22, 171)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(416, 95)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "AC Voltage Setup Information"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(226, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(22, 13)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Hz"
        '
        'FrequencyOption
        '
        Me.FrequencyOption.Enabled = False
        Me.FrequencyOption.Location = New System.Drawing.Point(172, 60)
        Me.FrequencyOption.Name = "FrequencyOption"
        Me.FrequencyOption.Size = New System.Drawing.Size(50, 20)
        Me.FrequencyOption.TabIndex = 3
        Me.FrequencyOption.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(21, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(142, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "AC Set Point Frequency"
        '
        'lblVoltageFormat
        '
        Me.lblVoltageFormat.AutoSize = True
        Me.lblVoltageFormat.ForeColor = System.Drawing.Color.Chocolate
        Me.lblVoltageFormat.Location = New System.Drawing.Point(21, 40)
        Me.lblVoltageFormat.Name = "lblVoltageFormat"
        Me.lblVoltageFormat.Size = New System.Drawing.Size(340, 13)
        Me.lblVoltageFormat.TabIndex = 1
        Me.lblVoltageFormat.Text = "Voltage Display Format:      Unknown.            Communications disabled"
        '
        'lblGeneratorType
        '
        Me.lblGeneratorType.AutoSize = True
        Me.lblGeneratorType.ForeColor = System.Drawing.Color.Chocolate
        Me.lblGeneratorType.Location = New System.Drawing.Point(21, 21)
        Me.lblGeneratorType.Name = "lblGeneratorType"
        Me.lblGeneratorType.Size = New System.Drawing.Size(344, 13)
        Me.lblGeneratorType.TabIndex = 0
        Me.lblGeneratorType.Text = "System Voltage:                  Unknown.            Communications disabled."
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblPhaseCVoltageUnit)
        Me.GroupBox6.Controls.Add(Me.lblPhaseBVoltageUnit)
        Me.GroupBox6.Controls.Add(Me.lblPhaseAVoltageUnit)
        Me.GroupBox6.Controls.Add(Me.lblPhaseCVoltage)
        Me.GroupBox6.Controls.Add(Me.lblPhaseBVoltage)
        Me.GroupBox6.Controls.Add(Me.lblPhaseAVoltage)
        Me.GroupBox6.Controls.Add(Me.txtPhaseCVoltage)
        Me.GroupBox6.Controls.Add(Me.txtPhaseBVoltage)
        Me.GroupBox6.Controls.Add(Me.txtPhaseAVoltage)
        Me.GroupBox6.Location = New System.Drawing.Point(22, 94)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(416, 70)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Generator AC Voltage"
        '
        'lblPhaseCVoltageUnit
        '
        Me.lblPhaseCVoltageUnit.AutoSize = True
        Me.lblPhaseCVoltageUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseCVoltageUnit.Location = New System.Drawing.Point(358, 39)
        Me.lblPhaseCVoltageUnit.Name = "lblPhaseCVoltageUnit"
        Me.lblPhaseCVoltageUnit.Size = New System.Drawing.Size(31, 13)
        Me.lblPhaseCVoltageUnit.TabIndex = 8
        Me.lblPhaseCVoltageUnit.Text = "VAC"
        '
        'lblPhaseBVoltageUnit
        '
        Me.lblPhaseBVoltageUnit.AutoSize = True
        Me.lblPhaseBVoltageUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseBVoltageUnit.Location = New System.Drawing.Point(226, 43)
        Me.lblPhaseBVoltageUnit.Name = "lblPhaseBVoltageUnit"
        Me.lblPhaseBVoltageUnit.Size = New System.Drawing.Size(31, 13)
        Me.lblPhaseBVoltageUnit.TabIndex = 7
        Me.lblPhaseBVoltageUnit.Text = "VAC"
        '
        'lblPhaseAVoltageUnit
        '
        Me.lblPhaseAVoltageUnit.AutoSize = True
        Me.lblPhaseAVoltageUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseAVoltageUnit.Location = New System.Drawing.Point(92, 39)
        Me.lblPhaseAVoltageUnit.Name = "lblPhaseAVoltageUnit"
        Me.lblPhaseAVoltageUnit.Size = New System.Drawing.Size(31, 13)
        Me.lblPhaseAVoltageUnit.TabIndex = 6
        Me.lblPhaseAVoltageUnit.Text = "VAC"
        '
        'lblPhaseCVoltage
        '
        Me.lblPhaseCVoltage.AutoSize = True
        Me.lblPhaseCVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseCVoltage.Location = New System.Drawing.Point(304, 19)
        Me.lblPhaseCVoltage.Name = "lblPhaseCVoltage"
        Me.lblPhaseCVoltage.Size = New System.Drawing.Size(54, 13)
        Me.lblPhaseCVoltage.TabIndex = 5
        Me.lblPhaseCVoltage.Text = "Phase C"
        '
        'lblPhaseBVoltage
        '
        Me.lblPhaseBVoltage.AutoSize = True
        Me.lblPhaseBVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseBVoltage.Location = New System.Drawing.Point(171, 19)
        Me.lblPhaseBVoltage.Name = "lblPhaseBVoltage"
        Me.lblPhaseBVoltage.Size = New System.Drawing.Size(54, 13)
        Me.lblPhaseBVoltage.TabIndex = 4
        Me.lblPhaseBVoltage.Text = "Phase B"
        '
        'lblPhaseAVoltage
        '
        Me.lblPhaseAVoltage.AutoSize = True
        Me.lblPhaseAVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhaseAVoltage.Location = New System.Drawing.Point(38, 19)
        Me.lblPhaseAVoltage.Name = "lblPhaseAVoltage"
        Me.lblPhaseAVoltage.Size = New System.Drawing.Size(54, 13)
        Me.lblPhaseAVoltage.TabIndex = 3
        Me.lblPhaseAVoltage.Text = "Phase A"
        '
        'txtPhaseCVoltage
        '
        Me.txtPhaseCVoltage.Enabled = False
        Me.txtPhaseCVoltage.Location = New System.Drawing.Point(305, 35)
        Me.txtPhaseCVoltage.Name = "txtPhaseCVoltage"
        Me.txtPhaseCVoltage.Size = New System.Drawing.Size(50, 20)
        Me.txtPhaseCVoltage.TabIndex = 2
        Me.txtPhaseCVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPhaseBVoltage
        '
        Me.txtPhaseBVoltage.Enabled = False
        Me.txtPhaseBVoltage.Location = New System.Drawing.Point(172, 35)
        Me.txtPhaseBVoltage.Name = "txtPhaseBVoltage"
        Me.txtPhaseBVoltage.Size = New System.Drawing.Size(50, 20)
        Me.txtPhaseBVoltage.TabIndex = 1
        Me.txtPhaseBVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPhaseAVoltage
        '
        Me.txtPhaseAVoltage.Enabled = False
        Me.txtPhaseAVoltage.Location = New System.Drawing.Point(39, 35)
        Me.txtPhaseAVoltage.Name = "txtPhaseAVoltage"
        Me.txtPhaseAVoltage.Size = New System.Drawing.Size(50, 20)
        Me.txtPhaseAVoltage.TabIndex = 0
        Me.txtPhaseAVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LabelWarningState)
        Me.GroupBox5.Controls.Add(Me.warningState)
        Me.GroupBox5.Controls.Add(Me.FailureState)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.txtEngineHours)
        Me.GroupBox5.Controls.Add(Me.GlowPlugState)
        Me.GroupBox5.Controls.Add(Me.EngineState)
        Me.GroupBox5.Location = New System.Drawing.Point(500, 98)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(376, 133)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Control States"
        '
        'LabelWarningState
        '
        Me.LabelWarningState.AutoSize = True
        Me.LabelWarningState.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWarningState.Location = New System.Drawing.Point(14, 102)
        Me.LabelWarningState.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelWarningState.Name = "LabelWarningState"
        Me.LabelWarningState.Size = New System.Drawing.Size(88, 13)
        Me.LabelWarningState.TabIndex = 41
        Me.LabelWarningState.Text = "Warning State"
        '
        'warningState
        '
        Me.warningState.Enabled = False
        Me.warningState.Location = New System.Drawing.Point(104, 100)
        Me.warningState.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.warningState.Name = "warningState"
        Me.warningState.Size = New System.Drawing.Size(258, 20)
        Me.warningState.TabIndex = 40
        Me.warningState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FailureState
        '
        Me.FailureState.Enabled = False
        Me.FailureState.Location = New System.Drawing.Point(103, 70)
        Me.FailureState.Name = "FailureState"
        Me.FailureState.Size = New System.Drawing.Size(259, 20)
        Me.FailureState.TabIndex = 7
        Me.FailureState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(34, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(69, 13)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Fault State"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(262, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(83, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Engine Hours"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(141, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(98, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Glow Plug State"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(22, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Engine State"
        '
        'txtEngineHours
        '
        Me.txtEngineHours.Enabled = False
        Me.txtEngineHours.Location = New System.Drawing.Point(262, 37)
        Me.txtEngineHours.Name = "txtEngineHours"
        Me.txtEngineHours.Size = New System.Drawing.Size(100, 20)
        Me.txtEngineHours.TabIndex = 2
        Me.txtEngineHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GlowPlugState
        '
        Me.GlowPlugState.Enabled = False
        Me.GlowPlugState.Location = New System.Drawing.Point(140, 37)
        Me.GlowPlugState.Name = "GlowPlugState"
        Me.GlowPlugState.Size = New System.Drawing.Size(100, 20)
        Me.GlowPlugState.TabIndex = 1
        Me.GlowPlugState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EngineState
        '
        Me.EngineState.Enabled = False
        Me.EngineState.Location = New System.Drawing.Point(21, 37)
        Me.EngineState.Name = "EngineState"
        Me.EngineState.Size = New System.Drawing.Size(100, 20)
        Me.EngineState.TabIndex = 0
        Me.EngineState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frameNMEA
        '
        Me.frameNMEA.Controls.Add(Me.Label27)
        Me.frameNMEA.Controls.Add(Me.txtRemote3NetAddress)
        Me.frameNMEA.Controls.Add(Me.txtRemote2NetAddress)
        Me.frameNMEA.Controls.Add(Me.txtRemote1NetAddress)
        Me.frameNMEA.Controls.Add(Me.Label53)
        Me.frameNMEA.Controls.Add(Me.Label52)
        Me.frameNMEA.Controls.Add(Me.Label51)
        Me.frameNMEA.Controls.Add(Me.txtECUNetAddress)
        Me.frameNMEA.Controls.Add(Me.Label50)
        Me.frameNMEA.Controls.Add(Me.btnRem3SerWrite)
        Me.frameNMEA.Controls.Add(Me.Label49)
        Me.frameNMEA.Controls.Add(Me.txtNewRem3SerialNum)
        Me.frameNMEA.Controls.Add(Me.txtRemote3SerialNumber)
        Me.frameNMEA.Controls.Add(Me.Label48)
        Me.frameNMEA.Controls.Add(Me.btnRem2SerWrite)
        Me.frameNMEA.Controls.Add(Me.Label47)
        Me.frameNMEA.Controls.Add(Me.txtNewRem2SerialNum)
        Me.frameNMEA.Controls.Add(Me.txtRemote2SerialNumber)
        Me.frameNMEA.Controls.Add(Me.Label46)
        Me.frameNMEA.Controls.Add(Me.btnRem1SerWrite)
        Me.frameNMEA.Controls.Add(Me.Label45)
        Me.frameNMEA.Controls.Add(Me.txtNewRem1SerialNum)
        Me.frameNMEA.Controls.Add(Me.txtRemote1SerialNumber)
        Me.frameNMEA.Controls.Add(Me.Label44)
        Me.frameNMEA.Controls.Add(Me.btnECUSerWrite)
        Me.frameNMEA.Controls.Add(Me.Label43)
        Me.frameNMEA.Controls.Add(Me.txtNewECUSerialNum)
        Me.frameNMEA.Controls.Add(Me.txtECUSerialNumber)
        Me.frameNMEA.Controls.Add(Me.Label42)
        Me.frameNMEA.Controls.Add(Me.btnDevInstanceWrite)
        Me.frameNMEA.Controls.Add(Me.Label41)
        Me.frameNMEA.Controls.Add(Me.txtWriteDeviceInstance)
        Me.frameNMEA.Controls.Add(Me.txtReadDeviceInstance)
        Me.frameNMEA.Controls.Add(Me.Label40)
        Me.frameNMEA.Controls.Add(Me.txtNetworkCommState)
        Me.frameNMEA.Controls.Add(Me.Label39)
        Me.frameNMEA.Location = New System.Drawing.Point(500, 240)
        Me.frameNMEA.Name = "frameNMEA"
        Me.frameNMEA.Size = New System.Drawing.Size(379, 428)
        Me.frameNMEA.TabIndex = 7
        Me.frameNMEA.TabStop = False
        Me.frameNMEA.Text = "NMEA 2000 Configuration"
        Me.frameNMEA.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Info
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.ForeColor = System.Drawing.Color.Chocolate
        Me.Label27.Location = New System.Drawing.Point(219, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Label27.Size = New System.Drawing.Size(143, 90)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "Caution: Any changes that you make in this area will effect the operation on the " & _
    "Network. Changes should only be made by qualified individuals."
        '
        'txtRemote3NetAddress
        '
        Me.txtRemote3NetAddress.Enabled = False
        Me.txtRemote3NetAddress.Location = New System.Drawing.Point(266, 370)
        Me.txtRemote3NetAddress.Name = "txtRemote3NetAddress"
        Me.txtRemote3NetAddress.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote3NetAddress.TabIndex = 34
        Me.txtRemote3NetAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemote2NetAddress
        '
        Me.txtRemote2NetAddress.Enabled = False
        Me.txtRemote2NetAddress.Location = New System.Drawing.Point(266, 295)
        Me.txtRemote2NetAddress.Name = "txtRemote2NetAddress"
        Me.txtRemote2NetAddress.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote2NetAddress.TabIndex = 33
        Me.txtRemote2NetAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemote1NetAddress
        '
        Me.txtRemote1NetAddress.Enabled = False
        Me.txtRemote1NetAddress.Location = New System.Drawing.Point(266, 225)
        Me.txtRemote1NetAddress.Name = "txtRemote1NetAddress"
        Me.txtRemote1NetAddress.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote1NetAddress.TabIndex = 32
        Me.txtRemote1NetAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(262, 340)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(111, 27)
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "Remote #3 Network Address"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(262, 265)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(111, 27)
        Me.Label52.TabIndex = 30
        Me.Label52.Text = "Remote #2 Network Address"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(262, 195)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(111, 27)
        Me.Label51.TabIndex = 29
        Me.Label51.Text = "Remote #1 Network Address"
        '
        'txtECUNetAddress
        '
        Me.txtECUNetAddress.Enabled = False
        Me.txtECUNetAddress.Location = New System.Drawing.Point(266, 154)
        Me.txtECUNetAddress.Name = "txtECUNetAddress"
        Me.txtECUNetAddress.Size = New System.Drawing.Size(50, 20)
        Me.txtECUNetAddress.TabIndex = 28
        Me.txtECUNetAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(262, 124)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(111, 27)
        Me.Label50.TabIndex = 27
        Me.Label50.Text = "ECU               Network Address"
        '
        'btnRem3SerWrite
        '
        Me.btnRem3SerWrite.Location = New System.Drawing.Point(87, 393)
        Me.btnRem3SerWrite.Name = "btnRem3SerWrite"
        Me.btnRem3SerWrite.Size = New System.Drawing.Size(114, 23)
        Me.btnRem3SerWrite.TabIndex = 26
        Me.btnRem3SerWrite.Text = "Write New Number"
        Me.btnRem3SerWrite.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Chocolate
        Me.Label49.Location = New System.Drawing.Point(74, 374)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(75, 13)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "<--- Read Only"
        '
        'txtNewRem3SerialNum
        '
        Me.txtNewRem3SerialNum.Enabled = False
        Me.txtNewRem3SerialNum.Location = New System.Drawing.Point(20, 395)
        Me.txtNewRem3SerialNum.Name = "txtNewRem3SerialNum"
        Me.txtNewRem3SerialNum.Size = New System.Drawing.Size(50, 20)
        Me.txtNewRem3SerialNum.TabIndex = 24
        Me.txtNewRem3SerialNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemote3SerialNumber
        '
        Me.txtRemote3SerialNumber.Enabled = False
        Me.txtRemote3SerialNumber.Location = New System.Drawing.Point(20, 370)
        Me.txtRemote3SerialNumber.Name = "txtRemote3SerialNumber"
        Me.txtRemote3SerialNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote3SerialNumber.TabIndex = 23
        Me.txtRemote3SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(18, 350)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(152, 13)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "Remote #3 Serial Number"
        '
        'btnRem2SerWrite
        '
        Me.btnRem2SerWrite.Enabled = False
        Me.btnRem2SerWrite.Location = New System.Drawing.Point(87, 318)
        Me.btnRem2SerWrite.Name = "btnRem2SerWrite"
        Me.btnRem2SerWrite.Size = New System.Drawing.Size(114, 23)
        Me.btnRem2SerWrite.TabIndex = 21
        Me.btnRem2SerWrite.Text = "Write New Number"
        Me.btnRem2SerWrite.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Chocolate
        Me.Label47.Location = New System.Drawing.Point(74, 299)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(75, 13)
        Me.Label47.TabIndex = 20
        Me.Label47.Text = "<--- Read Only"
        '
        'txtNewRem2SerialNum
        '
        Me.txtNewRem2SerialNum.Enabled = False
        Me.txtNewRem2SerialNum.Location = New System.Drawing.Point(20, 320)
        Me.txtNewRem2SerialNum.Name = "txtNewRem2SerialNum"
        Me.txtNewRem2SerialNum.Size = New System.Drawing.Size(50, 20)
        Me.txtNewRem2SerialNum.TabIndex = 19
        Me.txtNewRem2SerialNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemote2SerialNumber
        '
        Me.txtRemote2SerialNumber.Enabled = False
        Me.txtRemote2SerialNumber.Location = New System.Drawing.Point(20, 295)
        Me.txtRemote2SerialNumber.Name = "txtRemote2SerialNumber"
        Me.txtRemote2SerialNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote2SerialNumber.TabIndex = 18
        Me.txtRemote2SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(18, 278)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(152, 13)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Remote #2 Serial Number"
        '
        'btnRem1SerWrite
        '
        Me.btnRem1SerWrite.Enabled = False
        Me.btnRem1SerWrite.Location = New System.Drawing.Point(87, 246)
        Me.btnRem1SerWrite.Name = "btnRem1SerWrite"
        Me.btnRem1SerWrite.Size = New System.Drawing.Size(114, 23)
        Me.btnRem1SerWrite.TabIndex = 16
        Me.btnRem1SerWrite.Text = "Write New Number"
        Me.btnRem1SerWrite.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Chocolate
        Me.Label45.Location = New System.Drawing.Point(74, 228)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 13)
        Me.Label45.TabIndex = 15
        Me.Label45.Text = "<--- Read Only"
        '
        'txtNewRem1SerialNum
        '
        Me.txtNewRem1SerialNum.Enabled = False
        Me.txtNewRem1SerialNum.Location = New System.Drawing.Point(20, 249)
        Me.txtNewRem1SerialNum.Name = "txtNewRem1SerialNum"
        Me.txtNewRem1SerialNum.Size = New System.Drawing.Size(50, 20)
        Me.txtNewRem1SerialNum.TabIndex = 14
        Me.txtNewRem1SerialNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemote1SerialNumber
        '
        Me.txtRemote1SerialNumber.Enabled = False
        Me.txtRemote1SerialNumber.Location = New System.Drawing.Point(20, 225)
        Me.txtRemote1SerialNumber.Name = "txtRemote1SerialNumber"
        Me.txtRemote1SerialNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtRemote1SerialNumber.TabIndex = 13
        Me.txtRemote1SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(18, 207)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(152, 13)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "Remote #1 Serial Number"
        '
        'btnECUSerWrite
        '
        Me.btnECUSerWrite.Enabled = False
        Me.btnECUSerWrite.Location = New System.Drawing.Point(87, 176)
        Me.btnECUSerWrite.Name = "btnECUSerWrite"
        Me.btnECUSerWrite.Size = New System.Drawing.Size(114, 23)
        Me.btnECUSerWrite.TabIndex = 11
        Me.btnECUSerWrite.Text = "Write New Number"
        Me.btnECUSerWrite.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Chocolate
        Me.Label43.Location = New System.Drawing.Point(76, 158)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(75, 13)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "<--- Read Only"
        '
        'txtNewECUSerialNum
        '
        Me.txtNewECUSerialNum.Enabled = False
        Me.txtNewECUSerialNum.Location = New System.Drawing.Point(20, 178)
        Me.txtNewECUSerialNum.Name = "txtNewECUSerialNum"
        Me.txtNewECUSerialNum.Size = New System.Drawing.Size(50, 20)
        Me.txtNewECUSerialNum.TabIndex = 9
        Me.txtNewECUSerialNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtECUSerialNumber
        '
        Me.txtECUSerialNumber.Enabled = False
        Me.txtECUSerialNumber.Location = New System.Drawing.Point(20, 154)
        Me.txtECUSerialNumber.Name = "txtECUSerialNumber"
        Me.txtECUSerialNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtECUSerialNumber.TabIndex = 8
        Me.txtECUSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(18, 137)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(115, 13)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "ECU Serial Number"
        '
        'btnDevInstanceWrite
        '
        Me.btnDevInstanceWrite.Enabled = False
        Me.btnDevInstanceWrite.Location = New System.Drawing.Point(87, 106)
        Me.btnDevInstanceWrite.Name = "btnDevInstanceWrite"
        Me.btnDevInstanceWrite.Size = New System.Drawing.Size(114, 23)
        Me.btnDevInstanceWrite.TabIndex = 6
        Me.btnDevInstanceWrite.Text = "Write New Number"
        Me.btnDevInstanceWrite.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Chocolate
        Me.Label41.Location = New System.Drawing.Point(76, 85)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(75, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "<--- Read Only"
        '
        'txtWriteDeviceInstance
        '
        Me.txtWriteDeviceInstance.Enabled = False
        Me.txtWriteDeviceInstance.Location = New System.Drawing.Point(20, 108)
        Me.txtWriteDeviceInstance.Name = "txtWriteDeviceInstance"
        Me.txtWriteDeviceInstance.Size = New System.Drawing.Size(50, 20)
        Me.txtWriteDeviceInstance.TabIndex = 4
        Me.txtWriteDeviceInstance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReadDeviceInstance
        '
        Me.txtReadDeviceInstance.Enabled = False
        Me.txtReadDeviceInstance.Location = New System.Drawing.Point(20, 83)
        Me.txtReadDeviceInstance.Name = "txtReadDeviceInstance"
        Me.txtReadDeviceInstance.Size = New System.Drawing.Size(50, 20)
        Me.txtReadDeviceInstance.TabIndex = 3
        Me.txtReadDeviceInstance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(18, 66)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(129, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "ECU Device Instance"
        '
        'txtNetworkCommState
        '
        Me.txtNetworkCommState.Enabled = False
        Me.txtNetworkCommState.Location = New System.Drawing.Point(20, 39)
        Me.txtNetworkCommState.Name = "txtNetworkCommState"
        Me.txtNetworkCommState.Size = New System.Drawing.Size(181, 20)
        Me.txtNetworkCommState.TabIndex = 1
        Me.txtNetworkCommState.Text = "  "
        Me.txtNetworkCommState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(18, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(183, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Network Communications State"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(502, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PictureBox1.Size = New System.Drawing.Size(258, 62)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(762, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 36)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "D-NET"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(860, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "TM"
        '
        'frameNMEA2
        '
        Me.frameNMEA2.Controls.Add(Me.Label28)
        Me.frameNMEA2.Location = New System.Drawing.Point(500, 238)
        Me.frameNMEA2.Name = "frameNMEA2"
        Me.frameNMEA2.Size = New System.Drawing.Size(379, 428)
        Me.frameNMEA2.TabIndex = 36
        Me.frameNMEA2.TabStop = False
        Me.frameNMEA2.Text = "NMEA 2000 Configuration"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Info
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Chocolate
        Me.Label28.Location = New System.Drawing.Point(81, 167)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.Label28.Size = New System.Drawing.Size(216, 73)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "This panel will only display information pertaining to gensets configured for NME" & _
    "A 2000."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.ListBox1)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.DataLogLabel)
        Me.GroupBox8.Controls.Add(Me.CommLabel)
        Me.GroupBox8.Location = New System.Drawing.Point(18, 30)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(462, 93)
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Communication Status"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(366, 21)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(84, 56)
        Me.ListBox1.TabIndex = 19
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Info
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.ForeColor = System.Drawing.Color.Chocolate
        Me.Label30.Location = New System.Drawing.Point(174, 33)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(182, 50)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "If no Com port number appears in the box, go to Communication and Click On Detec" & _
    "t COM Port."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(221, 14)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(116, 15)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Active COM Ports"
        '
        'DataLogLabel
        '
        Me.DataLogLabel.BackColor = System.Drawing.SystemColors.Window
        Me.DataLogLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataLogLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataLogLabel.Location = New System.Drawing.Point(13, 55)
        Me.DataLogLabel.Name = "DataLogLabel"
        Me.DataLogLabel.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.DataLogLabel.Size = New System.Drawing.Size(150, 20)
        Me.DataLogLabel.TabIndex = 14
        Me.DataLogLabel.Text = "DATA LOGGING"
        Me.DataLogLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CommLabel
        '
        Me.CommLabel.BackColor = System.Drawing.SystemColors.Window
        Me.CommLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CommLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommLabel.Location = New System.Drawing.Point(14, 24)
        Me.CommLabel.Name = "CommLabel"
        Me.CommLabel.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CommLabel.Size = New System.Drawing.Size(150, 20)
        Me.CommLabel.TabIndex = 13
        Me.CommLabel.Text = "COMMUNICATION"
        Me.CommLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 38400
        Me.SerialPort1.ReceivedBytesThreshold = 6
        '
        'CommTimer
        '
        Me.CommTimer.Interval = 100
        '
        'EC20Diagnostics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 699)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.frameNMEA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.frameNMEA2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "EC20Diagnostics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "EC20 Diagnostics Part #54392_A_9"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.frameNMEA.ResumeLayout(False)
        Me.frameNMEA.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameNMEA2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
