''' <summary>
''' Main window of a hardware benchmark. At load it gathers processor, memory and graphics facts,
''' then starts whole or single tests and shows each result set in its own tab built at run time.
''' Result data lives in shared arrays indexed by a slot number, globTests, which grows when a tab
''' opens and shrinks only when the highest tab closes. Each tab keeps its slot in TabIndex so that
''' Save, Compare and Close find its data. Result files hold a marker line, then fourteen values
''' each followed by its checksum, read back by ShowResults in the order Save writes them.
''' </summary>
Public Class MainForm
	Public Sub New()
		Me.InitializeComponent()
		' Randomize seeds the Rnd generator once per process, so random draws made later differ
		' between runs.
		Randomize()
	End Sub
	Public Sub RunAllTestsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		testStart()
	End Sub
	Public Sub ExitToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		End
	End Sub
	Public Sub AboutNovaBenchToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		frmAbout.ShowDialog()
	End Sub
	Public Sub MainFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' prevent running twice
		If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
			' Counting processes by this program's name includes the current one, so more than one
			' means another copy is running, and End then stops this copy at once.
			MessageBox.Show("NovaBench is already running", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End
		End If
		' remove temperature control
		setTemp = False
		' The temperature tab exists in the form design but is removed here, and
		' CPUTemperaturesToolStripMenuItemClick inserts it again on demand. setTemp False records
		' that it is not shown.
		Me.tabControl.TabPages.Remove(Me.tabTemp)
		' Slot 0 never belongs to a results tab because ShowResults raises globTests before
		' filling a slot; the single-test menu items use slot 0 as scratch space.
		globTests = 0
		' Show results if file is clicked on in explorer
		Try
			Dim args As String()
			' The first argument is the program path, which ends in "exe" and so does not match.
			' Each matching argument opens its own results tab, and any exception raised while
			' opening them, including from ShowResults, is swallowed by the empty Catch.
			args = Environment.GetCommandLineArgs
			Dim argument As String
			For Each argument In args
				' This matches any argument ending in "nbr" in any case.
				If Strings.Right(argument, 3).ToLower = "nbr" Then
					ShowResults(argument)
				End If
			Next
		Catch
		End Try
		' get system info
		Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Processor")
		Dim mos As Management.ManagementObjectCollection = query.Get()
		' With several processors listed, each pass overwrites proctype, procspeed and the label,
		' so the last one wins. MaxClockSpeed is reported in MHz.
		For Each this_processor As Management.ManagementObject In mos
			Dim this_pname As String = CStr(this_processor.Item("Name"))
			Dim this_pspeed As String = CStr(this_processor.Item("MaxClockSpeed"))
			proctype = Trim(this_pname)
			procspeed = this_pspeed
			Me.lblVersion.Text = proctype & " @ " & this_pspeed & "MHz" & vbNewLine
		Next
		' TotalPhysicalMemory is in bytes, so dividing twice by 1024 gives MB, and Ceiling rounds
		' up. For example, 8,589,398,016 bytes is about 8191.49 MB and becomes 8192.
		Dim sysmem1 As String = Math.Ceiling(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024)
		sysmem = CInt(sysmem1)
		Me.lblVersion.Text &= sysmem1 & "MB System RAM"
		query = New System.Management.ManagementObjectSearcher("root\cimv2", "Select * From Win32_VideoController")
		mos = query.Get()
		Dim mocount As Integer = 0
		Dim this_gpuname As String
		For Each this_vccontroller As Management.ManagementObject In mos
			' Only the first video controller is shown and stored in gputype; mocount just counts
			' the others.
			If mocount = 0 Then
				this_gpuname = CStr(this_vccontroller.Item("Name"))
				gputype = this_gpuname.Replace(" (Microsoft Corporation)", "")
				Me.lblVersion.Text &= vbNewLine & gputype
			End If
			mocount = mocount + 1
		Next
	End Sub
	Public Sub NovaBenchOnlineToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			System.Diagnostics.Process.Start("http://scoresite.example/?ref=nb2")
		Catch
		End Try
	End Sub
	Public Sub btnStartClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		testStart()
	End Sub
	''' <summary>
	''' Builds a results tab for one slot. With a file path it takes a new slot, fills it from the
	''' file and names the tab after the file. With "newnb" it keeps the current slot and fills only
	''' the system fields from values gathered at load; the score and test averages are left as the
	''' slot already holds them. Either way it writes an HTML summary to temp&lt;slot&gt;.html in
	''' the program folder and shows it in an embedded browser.
	''' </summary>
	Public Sub ShowResults(ByVal file As String)
        Dim resTabName As String
		If file <> "newnb" Then ' if opening a result file
			' default variables
			globTests = globTests + 1
            ' ReDim Preserve grows all fourteen arrays to globTests + 1 entries and keeps the
            ' earlier slots, so every slot number stays valid in each array.
            ReDim Preserve FloatsAvg(globTests)
            ReDim Preserve IntsAvg(globTests)
            ReDim Preserve EncryptAvg(globTests)
            ReDim Preserve LinesAvg(globTests)
            ReDim Preserve ShapesAvg(globTests)
            ReDim Preserve WriteAvg(globTests)
            ReDim Preserve nscore(globTests)
            ReDim Preserve curOS(globTests)
            ReDim Preserve curMem(globTests)
            ReDim Preserve curProc(globTests)
            ReDim Preserve curSpeed(globTests)
            ReDim Preserve curDate(globTests)
            ReDim Preserve curGPU(globTests)
            ReDim Preserve curSpace(globTests)
			Dim sr As IO.StreamReader
			Dim lineno As Integer = 0
			' lines(28) holds 29 entries: one marker line and fourteen value/checksum pairs.
			' Reading stops after 29 lines, so extra lines are ignored, and a shorter file leaves
			' the later entries as Nothing.
			Dim lines(28) As String
			sr = IO.File.OpenText(file)
			While sr.Peek <> -1 And lineno < 29
				lines(lineno) = sr.ReadLine()
				lineno += 1
			End While
			sr.Close()
			' The first line must equal the checksum of the fixed marker string, which is the same
			' value Save writes first.
			If checksum("novabench2320") = lines(0) Then
				' Each odd line is a value and the line after it is its checksum, and all fourteen
				' pairs must match. VB's And does not short-circuit, so every checksum is computed
				' even after a mismatch.
				If checksum(lines(1)) = lines(2) And checksum(lines(3)) = lines(4) And checksum(lines(5)) = lines(6) And checksum(lines(7)) = lines(8) And checksum(lines(9)) = lines(10) And checksum(lines(11)) = lines(12) And checksum(lines(13)) = lines(14) And checksum(lines(15)) = lines(16) And checksum(lines(17)) = lines(18) And checksum(lines(19)) = lines(20) And checksum(lines(21)) = lines(22) And checksum(lines(23)) = lines(24) And checksum(lines(25)) = lines(26) And checksum(lines(27)) = lines(28) Then
					'complete valid
                    nscore(globTests) = CInt(lines(1))
                    curDate(globTests) = lines(3)
                    curOS(globTests) = lines(5)
                    curProc(globTests) = lines(7)
                    curSpeed(globTests) = CInt(lines(9))
                    curMem(globTests) = CInt(lines(11))
                    curGPU(globTests) = lines(13)
                    FloatsAvg(globTests) = CInt(lines(15))
                    IntsAvg(globTests) = CInt(lines(17))
                    EncryptAvg(globTests) = CInt(lines(19))
                    LinesAvg(globTests) = CInt(lines(21))
                    ShapesAvg(globTests) = CInt(lines(23))
                    curSpace(globTests) = CInt(lines(25))
                    WriteAvg(globTests) = CSng(lines(27))
                    resTabName = "Results - " & System.IO.Path.GetFileName(file)
				Else
					MessageBox.Show("Invalid File", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
					' Giving the slot back lets the next load reuse it, although the arrays stay
					' one entry larger.
					globTests = globTests - 1
					Exit Sub
				End If
			Else
				MessageBox.Show("Invalid File", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
				globTests = globTests - 1
				Exit Sub
			End If
		Else ' If new...
             ' This branch leaves globTests unchanged, so it fills whatever slot the caller left
             ' current. The Replace strips trademark symbols from that edition name.
             curOS(globTests) = My.Computer.Info.OSFullName.Replace("Microsoft® Windows Vista™", "Microsoft Windows Vista")
             curDate(globTests) = DateTime.Now
             curMem(globTests) = sysmem
             curProc(globTests) = proctype
             curSpeed(globTests) = CInt(procspeed)
             curGPU(globTests) = gputype
             ' Strings.Left of the system directory gives its drive root, such as "C:\". The
             ' result of totalSpace is divided by 1024, and the multiply and divide by 100000
             ' cancel out, leaving a round to a whole number.
             curSpace(globTests) = CInt(Math.Round(totalSpace(Strings.Left(Environment.SystemDirectory, 3)) / 1024 * 100000 / 100000, 0))
			resTabName = "Results - Unsaved"
		End If
		Dim newtab As System.Windows.Forms.TabPage = New TabPage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Try
			With newtab
				.Name = "tabResults"
				.Padding = New System.Windows.Forms.Padding(3)
				' TabIndex doubles as the slot number. Save, Compare and Close read it back to
				' index the arrays, so it must not be changed elsewhere.
				.TabIndex = globTests
				.Text = resTabName
				.UseVisualStyleBackColor = True
			End With
		Catch
		End Try
		Me.tabControl.Controls.Add(newtab)
        ' A tab closed below the highest slot keeps its slot, so the new tab's position need not
        ' be globTests.
        Me.tabControl.SelectedTab = newtab
		' add controls to new tab
		Dim resScore As Label = New Label()
		With resScore
            .Text = "Benchmark Score: " & nscore(globTests)
			.Font = New System.Drawing.Font("Microsoft Sans Serif", 15, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			.Location = New System.Drawing.Point(6, 10)
			.Name = "resScore"
			.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			.Size = New System.Drawing.Size(467, 36)
		End With
		Dim resWeb As WebBrowser = New WebBrowser()
		With resWeb
			.Location = New System.Drawing.Point(6, 53)
			.Name = "resWeb"
			.Size = New System.Drawing.Size(467, 261)
		End With
		Dim butSave As Button = New Button()
		With butSave
			.Location = New System.Drawing.Point(4, 320)
			.Name = "butSave"
			.Size = New System.Drawing.Size(235, 32)
			.Text = "Save"
			.UseVisualStyleBackColor = True
		End With
		Dim butClose As Button = New Button()
		With butClose
			.Location = New System.Drawing.Point(238, 320)
			.Name = "butClose"
			.Size = New System.Drawing.Size(235, 32)
			.Text = "Close"
			.UseVisualStyleBackColor = True
		End With
		Dim picCompare As PictureBox = New PictureBox()
		With picCompare
			' The compare icon reuses the picNet image from the form's resources, so that resource
			' must exist.
			.Image = CType(resources.GetObject("picNet.Image"), System.Drawing.Image)
			.Location = New System.Drawing.Point(69, 363)
			.Name = "picCompare"
			.Size = New System.Drawing.Size(32, 32)
			.TabStop = False
		End With
		Dim butCompare As Button = New Button()
		With butCompare
			.Location = New System.Drawing.Point(107, 363)
			.Name = "butCompare"
			.Size = New System.Drawing.Size(301, 32)
			.Text = "Compare These Results Online"
			.UseVisualStyleBackColor = True
		End With
		newtab.Controls.Add(resScore)
		newtab.Controls.Add(resWeb)
		newtab.Controls.Add(butSave)
		newtab.Controls.Add(butClose)
		newtab.Controls.Add(butCompare)
		newtab.Controls.Add(picCompare)
		' These handlers are shared by all results tabs and act on the selected tab, which is the
		' one whose button was clicked.
		AddHandler butSave.Click, AddressOf butSaveClick
		AddHandler butCompare.Click, AddressOf butCompareClick
		AddHandler butClose.Click, AddressOf butCloseClick
		' create temp files
		If IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "temp" & globTests & ".html") Then
			Kill(System.AppDomain.CurrentDomain.BaseDirectory & "temp" & globTests & ".html")
		End If
		Dim tw As IO.TextWriter = IO.File.AppendText(System.AppDomain.CurrentDomain.BaseDirectory & "temp" & globTests & ".html")
		tw.WriteLine("<html><head><title>NovaBench Test Results</title></head>")
		tw.WriteLine("<body style='font-family:Verdana;font-size:11px'>")
        tw.WriteLine("<strong>NovaBench Score: " & nscore(globTests) & "</strong><br/><br/>")
        ' Text fields, which may come from a loaded file, are HTML-encoded; numeric fields are
        ' written as they are.
        tw.WriteLine(System.Net.WebUtility.HtmlEncode(curDate(globTests)) & "<br/>")
        tw.WriteLine(System.Net.WebUtility.HtmlEncode(curOS(globTests)) & "<br/>")
        tw.WriteLine(System.Net.WebUtility.HtmlEncode(curProc(globTests)) & " @ " & curSpeed(globTests) & " MHz</br>")
        tw.WriteLine("Graphics Card: " & System.Net.WebUtility.HtmlEncode(curGPU(globTests)) & "</br>")
        ' The RAM score uses integer division, for example 4096 \ 25 = 163.
        tw.WriteLine("<strong>" & curMem(globTests) & " MB System RAM (Score: " & curMem(globTests) \ 25 & ")</strong></br>")
        ' The CPU score divides the sum of the three averages by 90000 times the sum's digit
        ' count. For example, a sum of 123456789 has 9 digits, so 123456789 \ 810000 = 152.
        tw.WriteLine("<br/><strong>CPU Tests (Score: " & (IntsAvg(globTests) + FloatsAvg(globTests) + EncryptAvg(globTests)) \ ((IntsAvg(globTests) + FloatsAvg(globTests) + EncryptAvg(globTests)).ToString.Length * 90000) & ")</strong><br/><br/>")
        tw.WriteLine("- Floating Point Operations/Second: " & FloatsAvg(globTests) & "<br/>")
        tw.WriteLine("- Integer Operations/Second: " & IntsAvg(globTests) & "<br/>")
        tw.WriteLine("- MD5 Hashes Generated/Second: " & EncryptAvg(globTests) & "<br/>")
        ' The graphics score works the same way with 125 per digit: a sum of 4567 has 4 digits, so
        ' 4567 \ 500 = 9.
        tw.WriteLine("<br/><strong>Graphics Tests (Score: " & (LinesAvg(globTests) + ShapesAvg(globTests)) \ ((LinesAvg(globTests) + ShapesAvg(globTests)).ToString.Length * 125) & ")</strong><br/><br/>")
        tw.WriteLine("- Random Lines Drawn/Second: " & LinesAvg(globTests) & "<br/>")
        tw.WriteLine("- Random Shapes Drawn/Second: " & ShapesAvg(globTests) & "<br/>")
        ' The \ operator binds tighter than +, so only the capacity is divided. For example, 50.4
        ' MB/s and 465 GB give 50.4 + 31 = 81.4, which rounds to 81.
        tw.WriteLine("<br/><strong>Hardware Tests (Score: " & Math.Round(CDbl(WriteAvg(globTests) + curSpace(globTests) \ 15), 0) & ")</strong><br/><br/>")
        tw.WriteLine("- Primary Partition Capacity: " & curSpace(globTests) & " GB<br/>")
        tw.WriteLine("- Drive Write Speed: " & WriteAvg(globTests) & " MB/s")
		tw.WriteLine("</body></html>")
		tw.Close()
        resWeb.Navigate("file://" & System.AppDomain.CurrentDomain.BaseDirectory & "temp" & globTests & ".html")
	End Sub
	Public Sub butSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		SaveResultsToolStripMenuItemClick(sender, e)
	End Sub
	''' <summary>
	''' A tab still titled "Results - Unsaved" asks before closing; any other title closes at once.
	''' The title is the only record of whether a tab has been saved.
	''' </summary>
	Public Sub butCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Me.tabControl.SelectedTab.Text = "Results - Unsaved" Then
			Dim mChoice As Integer
			mChoice = MessageBox.Show("Close unsaved results?", "NovaBench", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			If mChoice = Windows.Forms.DialogResult.Yes Then
				CloseTab(Me.tabControl.SelectedTab)
			End If
		Else
			CloseTab(Me.tabControl.SelectedTab)
		End If
	End Sub
	' Removes a results or Temperature tab. Its slot, kept in its TabIndex, is given back only
	' when it is the highest, so that no open tab holds the next result's slot. The arrays keep
	' their size.
	Private Sub CloseTab(ByVal page As TabPage)
		' For example, with slots 1, 2 and 3 open, closing 3 sets globTests to 2. Closing 2 first
		' leaves globTests at 3, so slot 2 is not taken by a later file load.
		If page.TabIndex = globTests Then globTests = globTests - 1
		' Under Mono a tab page that holds the focus cannot be removed while selected.
		Me.tabControl.Focus()
		Me.tabControl.TabPages.Remove(page)
		' After removal the last remaining tab is selected.
		Me.tabControl.SelectedIndex = Me.tabControl.TabCount - 1
	End Sub
	Public Sub butCompareClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Text fields go through encode before being placed in the URL, while numbers are appended
		' directly. A failure to start the browser is ignored.
		Try
            ' TabIndex was set to globTests when the tab was built, so it picks this tab's slot.
            ' Each value is paired with its checksum in the query.
            System.Diagnostics.Process.Start("http://scoresite.example/scores.php?os=" & encode(curOS(Me.tabControl.SelectedTab.TabIndex)) & "&osc=" & checksum(curOS(Me.tabControl.SelectedTab.TabIndex)) & "&pn=" & encode(curProc(Me.tabControl.SelectedTab.TabIndex)) & "&pnc=" & checksum(curProc(Me.tabControl.SelectedTab.TabIndex)) & "&ps=" & curSpeed(Me.tabControl.SelectedTab.TabIndex) & "&psc=" & checksum(curSpeed(Me.tabControl.SelectedTab.TabIndex)) & "&g=" & encode(curGPU(Me.tabControl.SelectedTab.TabIndex)) & "&gc=" & checksum(curGPU(Me.tabControl.SelectedTab.TabIndex)) & "&r=" & CStr(curMem(Me.tabControl.SelectedTab.TabIndex)) & "&rc=" & checksum(curMem(Me.tabControl.SelectedTab.TabIndex)) & "&bs=" & nscore(Me.tabControl.SelectedTab.TabIndex) & "&bsc=" & checksum(nscore(Me.tabControl.SelectedTab.TabIndex)) & "&hd=" & curSpace(Me.tabControl.SelectedTab.TabIndex) & "&hdc=" & checksum(curSpace(Me.tabControl.SelectedTab.TabIndex)))
		Catch
		End Try
	End Sub
	''' <summary>
	''' Each single-test item runs one test between testPrep and testEnd and stores the result in
	''' slot 0. It shows the result only if flagStop is still False afterwards, so a stopped test
	''' shows nothing.
	''' </summary>
	Public Sub FloatingPointOperationsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		flagStop = False
		testPrep()
		FloatsAvg(0) = testFloats
		testEnd()
		If flagStop = False Then
			MessageBox.Show(FloatsAvg(0).ToString & " Floating Point Operations/Second", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
	Public Sub IntegerOperationsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		flagStop = False
		testPrep()
		IntsAvg(0) = testInt
		testEnd()
		If flagStop = False Then
			MessageBox.Show(IntsAvg(0).ToString & " Integer Operations/Second", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
	''' <summary>
	''' Follows the same pattern, using slot 0 of EncryptAvg.
	''' </summary>
	Public Sub StringEncryptionToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		flagStop = False
		testPrep()
		EncryptAvg(0) = testMD5
		testEnd()
		If flagStop = False Then
            MessageBox.Show(EncryptAvg(0).ToString & " MD5 Hashes Generated/Second", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
	Public Sub RandomLinesTestToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		flagStop = False
		testPrep()
		LinesAvg(0) = testLines
		testEnd()
		If flagStop = False Then
			MessageBox.Show(LinesAvg(0).ToString & " Lines Drawn/Second", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
	''' <summary>
	''' Follows the same pattern, using slot 0 of ShapesAvg.
	''' </summary>
	Public Sub RandomShapesTestToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		flagStop = False
		testPrep()
		ShapesAvg(0) = testShapes
		testEnd()
		If flagStop = False Then
			MessageBox.Show(ShapesAvg(0).ToString & " Shapes Drawn/Second", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
	Public Sub WriteSpeedTestToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.fldrOpen.Description = "Select a location to write test file"
		' Cancel or an empty path skips the test.
		If Me.fldrOpen.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Me.fldrOpen.SelectedPath <> "" Then
			flagStop = False
			testPrep()
			' foldsel holds the path of the test file, delete.me in the chosen folder, and is set
			' before testWrite runs.
			foldsel = Me.fldrOpen.SelectedPath & "\delete.me"
			WriteAvg(0) = testWrite()
			testEnd()
			If flagStop = False Then
				MessageBox.Show(WriteAvg(0).ToString & " MB/Second Write Speed", "Test Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		End If
	End Sub
	''' <summary>
	''' setTemp is True while the temperature tab is shown and its timer is running.
	''' </summary>
	Public setTemp As Boolean
	Public Sub CPUTemperaturesToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' setTemp keeps the tab from being inserted twice. It takes the position after the last
		' result tab and a slot, kept in its TabIndex as for result tabs, until closed.
		If setTemp = False Then
			globTests = globTests + 1
			' The temperature tab takes a slot only so that CloseTab can give it back like a
			' results tab; no array entry is written for it.
			Me.tabTemp.TabIndex = globTests
            Me.tabControl.TabPages.Insert(Me.tabControl.TabCount, Me.tabTemp)
            Me.tabControl.SelectedTab = Me.tabTemp
			Me.tmrTemps.Enabled = True
			setTemp = True
		End If
	End Sub
	''' <summary>
	''' Each tick reads every thermal zone, so with several zones the label shows the last one read.
	''' CurrentTemperature is in tenths of a kelvin: 3012 \ 10 = 301, and 301 minus 273.15 gives
	''' 27.85 °C, or 82.13 °F.
	''' </summary>
	Public Sub TmrTempsTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim search = New Management.ManagementObjectSearcher("root\WMI", "SELECT * FROM MSAcpi_ThermalZoneTemperature")
			Dim info As Management.ManagementObject
			For Each info In search.Get()
                If Me.radioCel.Checked Then
                    Me.resTemps.Text = "Current Temperature: " & info("CurrentTemperature") \ 10 - 273.15 & " °C"
                ElseIf Me.radioFah.Checked Then
                    Me.resTemps.Text = "Current Temperature: " & ((info("CurrentTemperature") \ 10 - 273.15) * 9 / 5) + 32 & " °F"
                Else
                    Me.resTemps.Text = "Current Temperature: " & info("CurrentTemperature") \ 10 & " °K"
                End If
			Next
		Catch ex As Management.ManagementException
			' Only ManagementException is caught here, and its message replaces the reading; other
			' exceptions propagate.
			Me.resTemps.Text = "An error occurred while querying for temperature data: " & ex.Message
		End Try
	End Sub
	''' <summary>
	''' The flag is cleared and the timer stopped before the tab is removed, so no tick writes to a
	''' removed tab and the menu can insert the tab again.
	''' </summary>
	Public Sub BtnTempCClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		setTemp = False
		Me.tmrTemps.Enabled = False
		CloseTab(Me.tabTemp)
	End Sub
	''' <summary>
	''' Saves only a tab titled as unsaved. The score and test averages come from the tab's slot,
	''' while the date, OS, processor, speed, RAM, GPU and capacity are taken fresh from this
	''' machine at save time. Once saved, the title changes, so a second Save on that tab does
	''' nothing.
	''' </summary>
	Public Sub SaveResultsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Me.tabControl.SelectedTab.Text = "Results - Unsaved" Then
			If Me.saveFile.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Me.saveFile.FileName <> "" Then
                If IO.File.Exists(Me.saveFile.FileName) Then
                    ' An existing file is removed so AppendText writes into an empty file instead
                    ' of extending the old one.
                    Kill(Me.saveFile.FileName)
                End If
				Dim tw As IO.TextWriter = IO.File.AppendText(Me.saveFile.FileName)
                tw.WriteLine(checksum("novabench2320"))
                tw.WriteLine(nscore(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(nscore(Me.tabControl.SelectedTab.TabIndex)))
                ' The date is held in one string so the written value and its checksum are built
                ' from the same text.
                Dim saveDate As String = DateTime.Now
                tw.WriteLine(saveDate)
                tw.WriteLine(checksum(saveDate))
                tw.WriteLine(My.Computer.Info.OSFullName)
                tw.WriteLine(checksum(My.Computer.Info.OSFullName))
                tw.WriteLine(proctype)
                tw.WriteLine(checksum(proctype))
                tw.WriteLine(procspeed)
                tw.WriteLine(checksum(procspeed))
                tw.WriteLine(sysmem)
                tw.WriteLine(checksum(sysmem))
                tw.WriteLine(gputype)
                tw.WriteLine(checksum(gputype))
                tw.WriteLine(FloatsAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(FloatsAvg(Me.tabControl.SelectedTab.TabIndex)))
                tw.WriteLine(IntsAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(IntsAvg(Me.tabControl.SelectedTab.TabIndex)))
                tw.WriteLine(EncryptAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(EncryptAvg(Me.tabControl.SelectedTab.TabIndex)))
                tw.WriteLine(LinesAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(LinesAvg(Me.tabControl.SelectedTab.TabIndex)))
                tw.WriteLine(ShapesAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(ShapesAvg(Me.tabControl.SelectedTab.TabIndex)))
				' The capacity uses the same formula as curSpace in ShowResults, computed twice:
				' once for the value and once for its checksum.
				tw.WriteLine(Math.Round(totalSpace(Strings.Left(Environment.SystemDirectory, 3)) / 1024 * 100000 / 100000, 0))
				tw.WriteLine(checksum(Math.Round(totalSpace(Strings.Left(Environment.SystemDirectory, 3)) / 1024 * 100000 / 100000, 0)))
                tw.WriteLine(WriteAvg(Me.tabControl.SelectedTab.TabIndex))
                tw.WriteLine(checksum(WriteAvg(Me.tabControl.SelectedTab.TabIndex)))
				tw.Close()
				Me.tabControl.SelectedTab.Text = "Results - " & System.IO.Path.GetFileName(Me.saveFile.FileName)
			End If
		End If
	End Sub
	Public Sub OpenResultsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' A cancelled dialog or an empty name loads nothing. Otherwise the file gets a new slot
		' and its own tab.
		If Me.openFile.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Me.openFile.FileName <> "" Then
			ShowResults(Me.openFile.FileName)
		End If
	End Sub
	Public Sub InternetSpeedTestToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			System.Diagnostics.Process.Start("http://scoresite.example/netspeed.php")
		Catch
		End Try
	End Sub
	Public Sub DeviceManagerToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			' Starts msinfo32, the system information tool, and shows an error box if it cannot
			' start.
			System.Diagnostics.Process.Start("msinfo32")
		Catch
			MessageBox.Show("Cannot Launch System Information", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	Public Sub HelpContentsToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			' Any exception from opening help.chm is reported as a missing help file.
			Help.ShowHelp(Me, "help.chm")
		Catch
			MessageBox.Show("Help file not found", "Error")
		End Try
	End Sub
End Class
