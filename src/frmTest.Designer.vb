Partial Class frmTest
	Inherits System.Windows.Forms.Form
	
	Private components As System.ComponentModel.IContainer
	
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblCurrent = New System.Windows.Forms.Label()
		Me.progress = New System.Windows.Forms.ProgressBar()
		Me.btnStop = New System.Windows.Forms.Button()
		Me.tmrProg = New System.Windows.Forms.Timer(Me.components)
		Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
		Me.SuspendLayout()
		'
		'lblCurrent
		'
		Me.lblCurrent.Location = New System.Drawing.Point(12, 9)
		Me.lblCurrent.Name = "lblCurrent"
		Me.lblCurrent.Size = New System.Drawing.Size(360, 23)
		Me.lblCurrent.TabIndex = 0
		Me.lblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'progress
		'
		Me.progress.Location = New System.Drawing.Point(12, 35)
		Me.progress.Name = "progress"
		Me.progress.Size = New System.Drawing.Size(360, 23)
		Me.progress.TabIndex = 1
		'
		'btnStop
		'
		Me.btnStop.Location = New System.Drawing.Point(147, 67)
		Me.btnStop.Name = "btnStop"
		Me.btnStop.Size = New System.Drawing.Size(90, 27)
		Me.btnStop.TabIndex = 2
		Me.btnStop.Text = "Stop"
		Me.btnStop.UseVisualStyleBackColor = True
		AddHandler Me.btnStop.Click, AddressOf Me.BtnStopClick
		'
		'tmrProg
		'
		AddHandler Me.tmrProg.Tick, AddressOf Me.TmrProgTick
		'
		'tmrMain
		'
		AddHandler Me.tmrMain.Tick, AddressOf Me.TmrMainTick
		'
		'frmTest
		'
		Me.ClientSize = New System.Drawing.Size(384, 104)
		Me.Controls.Add(Me.lblCurrent)
		Me.Controls.Add(Me.progress)
		Me.Controls.Add(Me.btnStop)
		Me.ControlBox = False
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmTest"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "NovaBench - Running Tests"
		Me.ResumeLayout(False)
	End Sub
	Public lblCurrent As System.Windows.Forms.Label
	Public progress As System.Windows.Forms.ProgressBar
	Public btnStop As System.Windows.Forms.Button
	Public tmrProg As System.Windows.Forms.Timer
	Public tmrMain As System.Windows.Forms.Timer
End Class
