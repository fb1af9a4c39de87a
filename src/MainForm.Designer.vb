Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be
	''' disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.tabStart = New System.Windows.Forms.TabPage()
        Me.picNet = New System.Windows.Forms.PictureBox()
        Me.picComp = New System.Windows.Forms.PictureBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tabTemp = New System.Windows.Forms.TabPage()
        Me.btnTempC = New System.Windows.Forms.Button()
        Me.radioKel = New System.Windows.Forms.RadioButton()
        Me.radioFah = New System.Windows.Forms.RadioButton()
        Me.radioCel = New System.Windows.Forms.RadioButton()
        Me.resTemps = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.statusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.menuStrip = New System.Windows.Forms.MenuStrip()
        Me.fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.openResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.saveResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.testsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.runAllTestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cPUTestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.floatingPointOperationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.integerOperationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.md5hashingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dGraphicsTestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.randomLinesTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.randomShapesTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.preferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.writeSpeedTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cPUTemperaturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.otherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.deviceManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.internetSpeedTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.helpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.helpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.novaBenchOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.aboutNovaBenchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.richTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.propertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.propertyGrid2 = New System.Windows.Forms.PropertyGrid()
        Me.tmrTemps = New System.Windows.Forms.Timer(Me.components)
        Me.label1 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.button2 = New System.Windows.Forms.Button()
        Me.pictureBox2 = New System.Windows.Forms.PictureBox()
        Me.fldrOpen = New System.Windows.Forms.FolderBrowserDialog()
        Me.saveFile = New System.Windows.Forms.SaveFileDialog()
        Me.openFile = New System.Windows.Forms.OpenFileDialog()
        Me.tabControl.SuspendLayout()
        Me.tabStart.SuspendLayout()
        CType(Me.picNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTemp.SuspendLayout()
        Me.statusStrip.SuspendLayout()
        Me.menuStrip.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.tabStart)
        Me.tabControl.Controls.Add(Me.tabTemp)
        Me.tabControl.Location = New System.Drawing.Point(12, 32)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(487, 440)
        Me.tabControl.TabIndex = 0
        '
        'tabStart
        '
        Me.tabStart.Controls.Add(Me.picNet)
        Me.tabStart.Controls.Add(Me.picComp)
        Me.tabStart.Controls.Add(Me.lblVersion)
        Me.tabStart.Controls.Add(Me.btnStart)
        Me.tabStart.Controls.Add(Me.picLogo)
        Me.tabStart.Location = New System.Drawing.Point(4, 22)
        Me.tabStart.Name = "tabStart"
        Me.tabStart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStart.Size = New System.Drawing.Size(479, 414)
        Me.tabStart.TabIndex = 0
        Me.tabStart.Text = "NovaBench"
        Me.tabStart.UseVisualStyleBackColor = True
        '
        'picNet
        '
        Me.picNet.Image = CType(resources.GetObject("picNet.Image"), System.Drawing.Image)
        Me.picNet.Location = New System.Drawing.Point(6, 397)
        Me.picNet.Name = "picNet"
        Me.picNet.Size = New System.Drawing.Size(10, 10)
        Me.picNet.TabIndex = 3
        Me.picNet.TabStop = False
        Me.picNet.Visible = False
        '
        'picComp
        '
        Me.picComp.Image = CType(resources.GetObject("picComp.Image"), System.Drawing.Image)
        Me.picComp.Location = New System.Drawing.Point(50, 359)
        Me.picComp.Name = "picComp"
        Me.picComp.Size = New System.Drawing.Size(32, 32)
        Me.picComp.TabIndex = 3
        Me.picComp.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(88, 355)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(385, 42)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "sysinfo"
        '
        'btnStart
        '
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(49, 297)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(377, 43)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "Start Benchmark Tests"
        Me.btnStart.UseVisualStyleBackColor = True
        AddHandler Me.btnStart.Click, AddressOf Me.btnStartClick
        '
        'picLogo
        '
        Me.picLogo.BackgroundImage = CType(resources.GetObject("picLogo.BackgroundImage"), System.Drawing.Image)
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLogo.Location = New System.Drawing.Point(6, 6)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(467, 285)
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'tabTemp
        '
        Me.tabTemp.Controls.Add(Me.btnTempC)
        Me.tabTemp.Controls.Add(Me.radioKel)
        Me.tabTemp.Controls.Add(Me.radioFah)
        Me.tabTemp.Controls.Add(Me.radioCel)
        Me.tabTemp.Controls.Add(Me.resTemps)
        Me.tabTemp.Controls.Add(Me.label3)
        Me.tabTemp.Location = New System.Drawing.Point(4, 22)
        Me.tabTemp.Name = "tabTemp"
        Me.tabTemp.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTemp.Size = New System.Drawing.Size(479, 414)
        Me.tabTemp.TabIndex = 1
        Me.tabTemp.Text = "Temperature"
        Me.tabTemp.UseVisualStyleBackColor = True
        '
        'btnTempC
        '
        Me.btnTempC.Location = New System.Drawing.Point(39, 176)
        Me.btnTempC.Name = "btnTempC"
        Me.btnTempC.Size = New System.Drawing.Size(402, 33)
        Me.btnTempC.TabIndex = 5
        Me.btnTempC.Text = "Close Tab"
        Me.btnTempC.UseVisualStyleBackColor = True
        AddHandler Me.btnTempC.Click, AddressOf Me.BtnTempCClick
        '
        'radioKel
        '
        Me.radioKel.Location = New System.Drawing.Point(186, 137)
        Me.radioKel.Name = "radioKel"
        Me.radioKel.Size = New System.Drawing.Size(113, 16)
        Me.radioKel.TabIndex = 4
        Me.radioKel.Text = "Kelvin"
        Me.radioKel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radioKel.UseVisualStyleBackColor = True
        '
        'radioFah
        '
        Me.radioFah.Location = New System.Drawing.Point(186, 115)
        Me.radioFah.Name = "radioFah"
        Me.radioFah.Size = New System.Drawing.Size(113, 16)
        Me.radioFah.TabIndex = 3
        Me.radioFah.Text = "Fahrenheit"
        Me.radioFah.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radioFah.UseVisualStyleBackColor = True
        '
        'radioCel
        '
        Me.radioCel.Checked = True
        Me.radioCel.Location = New System.Drawing.Point(186, 94)
        Me.radioCel.Name = "radioCel"
        Me.radioCel.Size = New System.Drawing.Size(113, 15)
        Me.radioCel.TabIndex = 2
        Me.radioCel.TabStop = True
        Me.radioCel.Text = "Celsius"
        Me.radioCel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radioCel.UseVisualStyleBackColor = True
        '
        'resTemps
        '
        Me.resTemps.Location = New System.Drawing.Point(6, 35)
        Me.resTemps.Name = "resTemps"
        Me.resTemps.Size = New System.Drawing.Size(467, 46)
        Me.resTemps.TabIndex = 1
        Me.resTemps.Text = "Loading"
        Me.resTemps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(6, 14)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(467, 21)
        Me.label3.TabIndex = 0
        Me.label3.Text = "System Temperature"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'statusStrip
        '
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.statusStrip.Location = New System.Drawing.Point(0, 479)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.Size = New System.Drawing.Size(511, 22)
        Me.statusStrip.SizingGrip = False
        Me.statusStrip.TabIndex = 1
        Me.statusStrip.Text = "status"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.StatusLabel.Text = "Ready"
        '
        'menuStrip
        '
        Me.menuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileToolStripMenuItem, Me.testsToolStripMenuItem, Me.helpToolStripMenuItem})
        Me.menuStrip.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip.Name = "menuStrip"
        Me.menuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.menuStrip.Size = New System.Drawing.Size(511, 24)
        Me.menuStrip.TabIndex = 2
        Me.menuStrip.Text = "menu"
        '
        'fileToolStripMenuItem
        '
        Me.fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.openResultsToolStripMenuItem, Me.saveResultsToolStripMenuItem, Me.toolStripSeparator2, Me.exitToolStripMenuItem})
        Me.fileToolStripMenuItem.Name = "fileToolStripMenuItem"
        Me.fileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.fileToolStripMenuItem.Text = "&File"
        '
        'openResultsToolStripMenuItem
        '
        Me.openResultsToolStripMenuItem.Image = CType(resources.GetObject("openResultsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.openResultsToolStripMenuItem.Name = "openResultsToolStripMenuItem"
        Me.openResultsToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.openResultsToolStripMenuItem.Text = "&Open Results"
        AddHandler Me.openResultsToolStripMenuItem.Click, AddressOf Me.OpenResultsToolStripMenuItemClick
        '
        'saveResultsToolStripMenuItem
        '
        Me.saveResultsToolStripMenuItem.Image = CType(resources.GetObject("saveResultsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.saveResultsToolStripMenuItem.Name = "saveResultsToolStripMenuItem"
        Me.saveResultsToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.saveResultsToolStripMenuItem.Text = "&Save Results"
        AddHandler Me.saveResultsToolStripMenuItem.Click, AddressOf Me.SaveResultsToolStripMenuItemClick
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(135, 6)
        '
        'exitToolStripMenuItem
        '
        Me.exitToolStripMenuItem.Image = CType(resources.GetObject("exitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
        Me.exitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.exitToolStripMenuItem.Text = "&Exit"
        AddHandler Me.exitToolStripMenuItem.Click, AddressOf Me.ExitToolStripMenuItemClick
        '
        'testsToolStripMenuItem
        '
        Me.testsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.runAllTestsToolStripMenuItem, Me.toolStripSeparator3, Me.cPUTestsToolStripMenuItem, Me.dGraphicsTestsToolStripMenuItem, Me.preferencesToolStripMenuItem, Me.otherToolStripMenuItem})
        Me.testsToolStripMenuItem.Name = "testsToolStripMenuItem"
        Me.testsToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.testsToolStripMenuItem.Text = "&Tests"
        '
        'runAllTestsToolStripMenuItem
        '
        Me.runAllTestsToolStripMenuItem.Image = CType(resources.GetObject("runAllTestsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.runAllTestsToolStripMenuItem.Name = "runAllTestsToolStripMenuItem"
        Me.runAllTestsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.runAllTestsToolStripMenuItem.Text = "&Run All Tests"
        AddHandler Me.runAllTestsToolStripMenuItem.Click, AddressOf Me.RunAllTestsToolStripMenuItemClick
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(157, 6)
        '
        'cPUTestsToolStripMenuItem
        '
        Me.cPUTestsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.floatingPointOperationsToolStripMenuItem, Me.integerOperationsToolStripMenuItem, Me.md5hashingToolStripMenuItem})
        Me.cPUTestsToolStripMenuItem.Name = "cPUTestsToolStripMenuItem"
        Me.cPUTestsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.cPUTestsToolStripMenuItem.Text = "&CPU Tests"
        '
        'floatingPointOperationsToolStripMenuItem
        '
        Me.floatingPointOperationsToolStripMenuItem.Name = "floatingPointOperationsToolStripMenuItem"
        Me.floatingPointOperationsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.floatingPointOperationsToolStripMenuItem.Text = "Floating Point Operations"
        AddHandler Me.floatingPointOperationsToolStripMenuItem.Click, AddressOf Me.FloatingPointOperationsToolStripMenuItemClick
        '
        'integerOperationsToolStripMenuItem
        '
        Me.integerOperationsToolStripMenuItem.Name = "integerOperationsToolStripMenuItem"
        Me.integerOperationsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.integerOperationsToolStripMenuItem.Text = "Integer Operations"
        AddHandler Me.integerOperationsToolStripMenuItem.Click, AddressOf Me.IntegerOperationsToolStripMenuItemClick
        '
        'md5hashingToolStripMenuItem
        '
        Me.md5hashingToolStripMenuItem.Name = "md5hashingToolStripMenuItem"
        Me.md5hashingToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.md5hashingToolStripMenuItem.Text = "MD5 Hashing"
        AddHandler Me.md5hashingToolStripMenuItem.Click, AddressOf Me.StringEncryptionToolStripMenuItemClick
        '
        'dGraphicsTestsToolStripMenuItem
        '
        Me.dGraphicsTestsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.randomLinesTestToolStripMenuItem, Me.randomShapesTestToolStripMenuItem})
        Me.dGraphicsTestsToolStripMenuItem.Name = "dGraphicsTestsToolStripMenuItem"
        Me.dGraphicsTestsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.dGraphicsTestsToolStripMenuItem.Text = "&2D Graphics Tests"
        '
        'randomLinesTestToolStripMenuItem
        '
        Me.randomLinesTestToolStripMenuItem.Name = "randomLinesTestToolStripMenuItem"
        Me.randomLinesTestToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.randomLinesTestToolStripMenuItem.Text = "Random Lines Test"
        AddHandler Me.randomLinesTestToolStripMenuItem.Click, AddressOf Me.RandomLinesTestToolStripMenuItemClick
        '
        'randomShapesTestToolStripMenuItem
        '
        Me.randomShapesTestToolStripMenuItem.Name = "randomShapesTestToolStripMenuItem"
        Me.randomShapesTestToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.randomShapesTestToolStripMenuItem.Text = "Random Shapes Test"
        AddHandler Me.randomShapesTestToolStripMenuItem.Click, AddressOf Me.RandomShapesTestToolStripMenuItemClick
        '
        'preferencesToolStripMenuItem
        '
        Me.preferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.writeSpeedTestToolStripMenuItem, Me.cPUTemperaturesToolStripMenuItem})
        Me.preferencesToolStripMenuItem.Name = "preferencesToolStripMenuItem"
        Me.preferencesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.preferencesToolStripMenuItem.Text = "Hardware Tests"
        '
        'writeSpeedTestToolStripMenuItem
        '
        Me.writeSpeedTestToolStripMenuItem.Name = "writeSpeedTestToolStripMenuItem"
        Me.writeSpeedTestToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.writeSpeedTestToolStripMenuItem.Text = "HDD Write Speed Test"
        AddHandler Me.writeSpeedTestToolStripMenuItem.Click, AddressOf Me.WriteSpeedTestToolStripMenuItemClick
        '
        'cPUTemperaturesToolStripMenuItem
        '
        Me.cPUTemperaturesToolStripMenuItem.Name = "cPUTemperaturesToolStripMenuItem"
        Me.cPUTemperaturesToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.cPUTemperaturesToolStripMenuItem.Text = "CPU Temperature"
        AddHandler Me.cPUTemperaturesToolStripMenuItem.Click, AddressOf Me.CPUTemperaturesToolStripMenuItemClick
        '
        'otherToolStripMenuItem
        '
        Me.otherToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.deviceManagerToolStripMenuItem, Me.internetSpeedTestToolStripMenuItem})
        Me.otherToolStripMenuItem.Name = "otherToolStripMenuItem"
        Me.otherToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.otherToolStripMenuItem.Text = "Other"
        '
        'deviceManagerToolStripMenuItem
        '
        Me.deviceManagerToolStripMenuItem.Name = "deviceManagerToolStripMenuItem"
        Me.deviceManagerToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.deviceManagerToolStripMenuItem.Text = "System Information"
        AddHandler Me.deviceManagerToolStripMenuItem.Click, AddressOf Me.DeviceManagerToolStripMenuItemClick
        '
        'internetSpeedTestToolStripMenuItem
        '
        Me.internetSpeedTestToolStripMenuItem.Name = "internetSpeedTestToolStripMenuItem"
        Me.internetSpeedTestToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.internetSpeedTestToolStripMenuItem.Text = "Internet Speed Test"
        AddHandler Me.internetSpeedTestToolStripMenuItem.Click, AddressOf Me.InternetSpeedTestToolStripMenuItemClick
        '
        'helpToolStripMenuItem
        '
        Me.helpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.helpContentsToolStripMenuItem, Me.novaBenchOnlineToolStripMenuItem, Me.toolStripSeparator6, Me.aboutNovaBenchToolStripMenuItem})
        Me.helpToolStripMenuItem.Name = "helpToolStripMenuItem"
        Me.helpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.helpToolStripMenuItem.Text = "&Help"
        '
        'helpContentsToolStripMenuItem
        '
        Me.helpContentsToolStripMenuItem.Image = CType(resources.GetObject("helpContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.helpContentsToolStripMenuItem.Name = "helpContentsToolStripMenuItem"
        Me.helpContentsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.helpContentsToolStripMenuItem.Text = "Help &Contents"
        AddHandler Me.helpContentsToolStripMenuItem.Click, AddressOf Me.HelpContentsToolStripMenuItemClick
        '
        'novaBenchOnlineToolStripMenuItem
        '
        Me.novaBenchOnlineToolStripMenuItem.Name = "novaBenchOnlineToolStripMenuItem"
        Me.novaBenchOnlineToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.novaBenchOnlineToolStripMenuItem.Text = "NovaBench &Online"
        AddHandler Me.novaBenchOnlineToolStripMenuItem.Click, AddressOf Me.NovaBenchOnlineToolStripMenuItemClick
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(158, 6)
        '
        'aboutNovaBenchToolStripMenuItem
        '
        Me.aboutNovaBenchToolStripMenuItem.Name = "aboutNovaBenchToolStripMenuItem"
        Me.aboutNovaBenchToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.aboutNovaBenchToolStripMenuItem.Text = "&About NovaBench"
        AddHandler Me.aboutNovaBenchToolStripMenuItem.Click, AddressOf Me.AboutNovaBenchToolStripMenuItemClick
        '
        'richTextBox1
        '
        Me.richTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.richTextBox1.Name = "richTextBox1"
        Me.richTextBox1.Size = New System.Drawing.Size(100, 96)
        Me.richTextBox1.TabIndex = 0
        Me.richTextBox1.Text = ""
        '
        'propertyGrid1
        '
        Me.propertyGrid1.Location = New System.Drawing.Point(0, 0)
        Me.propertyGrid1.Name = "propertyGrid1"
        Me.propertyGrid1.Size = New System.Drawing.Size(130, 130)
        Me.propertyGrid1.TabIndex = 0
        '
        'propertyGrid2
        '
        Me.propertyGrid2.Location = New System.Drawing.Point(0, 0)
        Me.propertyGrid2.Name = "propertyGrid2"
        Me.propertyGrid2.Size = New System.Drawing.Size(130, 130)
        Me.propertyGrid2.TabIndex = 0
        '
        'tmrTemps
        '
        Me.tmrTemps.Interval = 1000
        AddHandler Me.tmrTemps.Tick, AddressOf Me.TmrTempsTick
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(310, 383)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(115, 14)
        Me.label1.TabIndex = 5
        Me.label1.Text = "version"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(310, 354)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(115, 26)
        Me.button1.TabIndex = 4
        Me.button1.Text = "More System Info"
        Me.button1.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(50, 359)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.pictureBox1.TabIndex = 3
        Me.pictureBox1.TabStop = False
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(88, 354)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(216, 43)
        Me.label2.TabIndex = 2
        Me.label2.Text = "sysinfo"
        '
        'button2
        '
        Me.button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button2.Location = New System.Drawing.Point(49, 297)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(377, 43)
        Me.button2.TabIndex = 1
        Me.button2.Text = "Start Benchmark Tests"
        Me.button2.UseVisualStyleBackColor = True
        '
        'pictureBox2
        '
        Me.pictureBox2.Image = CType(resources.GetObject("pictureBox2.Image"), System.Drawing.Image)
        Me.pictureBox2.Location = New System.Drawing.Point(69, 10)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(339, 274)
        Me.pictureBox2.TabIndex = 0
        Me.pictureBox2.TabStop = False
        '
        'saveFile
        '
        Me.saveFile.DefaultExt = "nbr"
        Me.saveFile.Filter = "NovaBench Result (.nbr)|*.nbr"
        '
        'openFile
        '
        Me.openFile.DefaultExt = "nbr"
        Me.openFile.Filter = "NovaBench Result (.nbr)|*.nbr"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 501)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.menuStrip)
        Me.Controls.Add(Me.tabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.menuStrip
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NovaBench 2"
        AddHandler Load, AddressOf Me.MainFormLoad
        Me.tabControl.ResumeLayout(False)
        Me.tabStart.ResumeLayout(False)
        CType(Me.picNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTemp.ResumeLayout(False)
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        Me.menuStrip.ResumeLayout(False)
        Me.menuStrip.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Private picNet As System.Windows.Forms.PictureBox
	Private internetSpeedTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private deviceManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private otherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private openFile As System.Windows.Forms.OpenFileDialog
	Private saveFile As System.Windows.Forms.SaveFileDialog
	Private md5hashingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private statusStrip As System.Windows.Forms.StatusStrip
	Private fldrOpen As System.Windows.Forms.FolderBrowserDialog
	Private btnTempC As System.Windows.Forms.Button
	Private radioKel As System.Windows.Forms.RadioButton
	Private radioCel As System.Windows.Forms.RadioButton
	Private resTemps As System.Windows.Forms.Label
	Private pictureBox2 As System.Windows.Forms.PictureBox
	Private button2 As System.Windows.Forms.Button
	Private label2 As System.Windows.Forms.Label
	Private pictureBox1 As System.Windows.Forms.PictureBox
	Private button1 As System.Windows.Forms.Button
	Private label1 As System.Windows.Forms.Label
	Private label3 As System.Windows.Forms.Label
	Private radioFah As System.Windows.Forms.RadioButton
	Private tabTemp As System.Windows.Forms.TabPage
	Public tmrTemps As System.Windows.Forms.Timer
	Private cPUTemperaturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private picLogo As System.Windows.Forms.PictureBox
	Private picComp As System.Windows.Forms.PictureBox
	Private writeSpeedTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private randomShapesTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private randomLinesTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private integerOperationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private floatingPointOperationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private propertyGrid2 As System.Windows.Forms.PropertyGrid
	Private propertyGrid1 As System.Windows.Forms.PropertyGrid
	Private btnStart As System.Windows.Forms.Button
	Private lblVersion As System.Windows.Forms.Label
	Private richTextBox1 As System.Windows.Forms.RichTextBox
	Private tabStart As System.Windows.Forms.TabPage
	Private menuStrip As System.Windows.Forms.MenuStrip
    Public StatusLabel As System.Windows.Forms.ToolStripStatusLabel
	Private aboutNovaBenchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Private novaBenchOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private helpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private helpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private preferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private dGraphicsTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private cPUTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Private runAllTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private testsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Private saveResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private openResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public tabControl As System.Windows.Forms.TabControl
End Class
