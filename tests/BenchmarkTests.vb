''' <summary>
''' Drives the program's benchmark runs, results tabs and result files through its menus and
''' buttons, as a user would, on the one window that every test shares. Each test queues its dialog
''' answers with Expect before the click that raises those dialogs, because OnUi clears whatever
''' answers are left once its action returns. RunAll and UnsavedResults give the other tests a
''' finished run, whose figures are read back from the temp HTML file named after the results tab's
''' TabIndex. Tabs left by one test are seen by the next, so tests compare tab texts before and
''' after rather than absolute counts.
''' </summary>
Public Class BenchmarkTests
	''' <summary>
	''' Main() starts the program on first use and waits until its window is visible, so this field
	''' is ready before any test body runs.
	''' </summary>
	Private ReadOnly tabs As TabControl = Main().tabControl

	Private Function TabTexts() As String()
		Dim texts As String() = Nothing
		' The tab pages are read on the program's thread; Invoke waits, so the local is filled by
		' the time OnUi returns.
		OnUi(Sub() texts = tabs.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray())
		Return texts
	End Function

	' Runs all tests from the start tab's button, answering OK at the prompt.
	Private Sub RunAll()
		' Queued before the click, since OnUi clears leftover answers; Done then shows that a
		' dialog with an OK button was met.
		Dim prompt As Answer = Expect("OK")
		OnUi(Sub()
			tabs.SelectedIndex = 0
			Control(Of Button)(Main(), "btnStart").PerformClick()
		End Sub)
		Assert.True(prompt.Done)
	End Sub

	<Fact>
	Public Sub RunAllTestsShowsTheScoreAndWritesEveryFigure()
		RunAll()
		Dim score As String = Nothing
		Dim slot As Integer
		OnUi(Sub()
			Assert.Equal("Results - Unsaved", tabs.SelectedTab.Text)
			score = Control(Of Label)(tabs.SelectedTab, "resScore").Text
			' TabIndex names the run's temp file, so a results tab with TabIndex 3 is read from
			' temp3.html.
			slot = tabs.SelectedTab.TabIndex
		End Sub)
		Dim html As String = File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "temp" & slot & ".html")
		' Without a match, Groups(1).Value is empty and CInt throws, which fails the test.
		Dim total As Integer = CInt(Regex.Match(html, "NovaBench Score: (\d+)").Groups(1).Value)
		Assert.Equal("Benchmark Score: " & total, score)
		For Each figure As String In {"Floating Point Operations/Second", "Integer Operations/Second", "MD5 Hashes Generated/Second", "Random Lines Drawn/Second", "Random Shapes Drawn/Second", "Primary Partition Capacity", "Drive Write Speed"}
			' Each figure must start with a nonzero digit, so a test that counted nothing or left
			' its value blank fails.
			Assert.Matches("- " & figure & ": [1-9][0-9.]*", html)
		Next
		' The score is the sum of its RAM, CPU, graphics and hardware parts, each rounded.
		Dim parts As Integer = Regex.Matches(html, "Score: (\d+)\)").Cast(Of Match)().Sum(Function(m) CInt(m.Groups(1).Value))
		' Each part is rounded on its own before the total is taken, so a small drift is allowed:
		' parts of 120, 80, 45 and 30 sum to 275 and accept a total from 273 to 277.
		Assert.InRange(total, parts - 2, parts + 2)
	End Sub

	<Fact>
	Public Sub CancelAtThePromptRunsNothing()
		Dim before As String() = TabTexts()
		Dim prompt As Answer = Expect("Cancel")
		Menu("Tests", "Run All Tests")
		Assert.True(prompt.Done)
		Assert.Equal(before, TabTexts())
		' The next run still gets its tab.
		RunAll()
		' Exactly one tab, with the unsaved title, is added after the cancelled prompt.
		Assert.Equal(before.Concat({"Results - Unsaved"}), TabTexts())
	End Sub

	' Clicks Stop in the progress window two seconds from now.
	Private Function StopSoon() As System.Threading.Timer
		' The timer fires on a pool thread, so the click is posted to the program's thread. It
		' finds the visible progress window, which AnswerDialog never answers, and clicks Stop
		' once after 2000 ms; Timeout.Infinite means no repeat.
		Return New System.Threading.Timer(Sub() Main().BeginInvoke(Sub() Application.OpenForms.OfType(Of frmTest)().First(Function(f) f.Visible).btnStop.PerformClick()), Nothing, 2000, Timeout.Infinite)
	End Function

	<Fact>
	Public Sub StopEndsTheRunWithNoResults()
		Dim before As String() = TabTexts()
		Dim prompt As Answer = Expect("OK")
		' Answers are met in queue order: the first OK answers the start prompt, and the second
		' answers the abort message whose text is checked.
		Dim aborted As Answer = Expect("OK")
		Dim stopper As System.Threading.Timer = StopSoon()
		Menu("Tests", "Run All Tests")
		Assert.Equal("Test Aborted by User", aborted.Message)
		Assert.Equal(before, TabTexts())
	End Sub

	<Fact>
	Public Sub StoppedSingleTestLeavesTheNextRunItsTab()
		Dim before As String() = TabTexts()
		' A single test shows no start prompt, so only the abort message is queued.
		Dim aborted As Answer = Expect("OK")
		Dim stopper As System.Threading.Timer = StopSoon()
		Menu("Tests", "CPU Tests", "Floating Point Operations")
		Assert.Equal("Test Aborted by User", aborted.Message)
		RunAll()
		Assert.Equal(before.Concat({"Results - Unsaved"}), TabTexts())
		' The new results tab is selected and is the last one, so its index equals the earlier tab
		' count.
		OnUi(Sub() Assert.Equal(before.Length, tabs.SelectedIndex))
	End Sub

	<Theory>
	<InlineData("CPU Tests", "Floating Point Operations", "Floating Point Operations/Second")>
	<InlineData("CPU Tests", "Integer Operations", "Integer Operations/Second")>
	<InlineData("CPU Tests", "MD5 Hashing", "MD5 Hashes Generated/Second")>
	<InlineData("2D Graphics Tests", "Random Lines Test", "Lines Drawn/Second")>
	<InlineData("2D Graphics Tests", "Random Shapes Test", "Shapes Drawn/Second")>
	Public Sub SingleTestShowsItsFigure(ByVal group As String, ByVal test As String, ByVal figure As String)
		Dim result As Answer = Expect("OK")
		Menu("Tests", group, test)
		' A whole number with no leading zero, then the label, such as 48213 Lines Drawn/Second.
		Assert.Matches("^[1-9][0-9]* " & figure & "$", result.Message)
	End Sub

	<Fact>
	Public Sub WriteTestWritesInTheChosenFolderAndLeavesNoFile()
		Dim target As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "delete.me")
		Dim written As Boolean = False
		' Polled every 200 ms, because the file exists only while the test writes; the Or keeps
		' written true once it has been seen.
		Dim watch As New System.Threading.Timer(Sub() written = written Or File.Exists(target), Nothing, 0, 200)
		' Queued first, since AnswerDialog only looks at the head of the queue: the folder dialog
		' comes before the result message.
		Expect("OK", "Personal")
		Dim result As Answer = Expect("OK")
		Menu("Tests", "Hardware Tests", "HDD Write Speed Test")
		watch.Dispose()
		Assert.Matches("^[1-9][0-9.]* MB/Second Write Speed$", result.Message)
		Assert.True(written)
		' The write file must be gone once the result has been shown.
		Assert.False(File.Exists(target))
	End Sub

	' Selects an unsaved results tab, running all tests for one where there is none.
	Private Function UnsavedResults() As TabPage
		Dim page As TabPage = Nothing
		OnUi(Sub() page = tabs.TabPages.Cast(Of TabPage)().FirstOrDefault(Function(t) t.Text = "Results - Unsaved"))
		' Called outside the lambda, because RunAll queues answers and calls OnUi itself.
		If page Is Nothing Then RunAll()
		OnUi(Sub()
			page = tabs.TabPages.Cast(Of TabPage)().First(Function(t) t.Text = "Results - Unsaved")
			tabs.SelectedTab = page
		End Sub)
		Return page
	End Function

	' Selects the results tab and clicks its button, which takes the focus as a click does.
	Private Sub ClickOn(ByVal page As TabPage, ByVal button As String)
		OnUi(Sub()
			tabs.SelectedTab = page
			Dim target As Button = Control(Of Button)(page, button)
			target.Focus()
			target.PerformClick()
		End Sub)
	End Sub

	Private Function Figures(ByVal page As TabPage) As String
		Dim html As String = File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "temp" & page.TabIndex & ".html")
		' Keeps only score lines and lines starting with "- ", so two result files are compared on
		' their figures alone.
		Return String.Join(vbLf, html.Split(ControlChars.Lf).Where(Function(l) l.Contains("Score") OrElse l.StartsWith("- ")))
	End Function

	<Fact>
	Public Sub SavedResultsOpenWithTheSameFiguresAndAChangedFileIsRefused()
		Dim page As TabPage = UnsavedResults()
		' A GUID name keeps each run from meeting a file left over from an earlier run.
		Dim saved As String = Path.Combine(Path.GetTempPath(), "nb" & Guid.NewGuid.ToString("N") & ".nbr")
		Expect("Save", saved)
		ClickOn(page, "butSave")
		' The tab takes the file name without its folder.
		Assert.Equal("Results - " & Path.GetFileName(saved), page.Text)
		' Cancel in the save dialog of other results leaves the saved file and that tab as they were.
		Dim savedLines As String() = File.ReadAllLines(saved)
		RunAll()
		Dim other As TabPage = tabs.SelectedTab
		Expect("Cancel")
		ClickOn(other, "butSave")
		Assert.Equal("Results - Unsaved", other.Text)
		Assert.Equal(savedLines, File.ReadAllLines(saved))
		Expect("Open", saved)
		Menu("File", "Open Results")
		Dim opened As TabPage = tabs.SelectedTab
		' Opening makes a new tab rather than reselecting the saved one.
		Assert.NotSame(page, opened)
		Assert.Equal("Results - " & Path.GetFileName(saved), opened.Text)
		Assert.Equal(Control(Of Label)(page, "resScore").Text, Control(Of Label)(opened, "resScore").Text)
		Assert.Equal(Figures(page), Figures(opened))
		' One value changed, or the header changed: either no longer matches its checksum.
		Dim lines As String() = File.ReadAllLines(saved)
		For Each changed As Integer In {0, 15}
			' Each change starts from a fresh copy of the saved lines, so only one line differs at
			' a time.
			Dim copy As String() = CType(lines.Clone(), String())
			copy(changed) &= "1"
			' The index goes before the extension, so nbABC.nbr becomes nbABC15.nbr; the GUID part
			' holds no ".nbr", so only the extension is matched.
			Dim changedFile As String = saved.Replace(".nbr", changed & ".nbr")
			File.WriteAllLines(changedFile, copy)
			Expect("Open", changedFile)
			' The open answer is queued ahead of the OK for the refusal, the order in which the
			' dialogs appear.
			Dim refused As Answer = Expect("OK")
			Menu("File", "Open Results")
			Assert.Equal("Invalid File", refused.Message)
		Next
		' A refused file leaves no trace: the valid one still opens into a tab of its own.
		Expect("Open", saved)
		Menu("File", "Open Results")
		Dim again As TabPage = tabs.SelectedTab
		Assert.Equal(Figures(page), Figures(again))
		' Cancel in the open dialog opens nothing.
		Dim before As String() = TabTexts()
		Expect("Cancel")
		Menu("File", "Open Results")
		Assert.Equal(before, TabTexts())
		For Each results As TabPage In {again, opened, page}
			' No answer is queued, since these tabs hold saved or opened results and close without
			' the unsaved prompt.
			ClickOn(results, "butClose")
			Assert.DoesNotContain(results, tabs.TabPages.Cast(Of TabPage)())
		Next
	End Sub

	<Fact>
	Public Sub CloseAsksBeforeClosingUnsavedResults()
		Dim page As TabPage = UnsavedResults()
		Dim kept As Answer = Expect("No")
		ClickOn(page, "butClose")
		' The whole prompt text is compared, not just the presence of a dialog.
		Assert.Equal("Close unsaved results?", kept.Message)
		Assert.Contains(page, tabs.TabPages.Cast(Of TabPage)())
		' Results after the closed tab keep their figures when another run follows.
		RunAll()
		Dim later As TabPage = tabs.SelectedTab
		Dim laterFigures As String = Figures(later)
		Expect("Yes")
		ClickOn(page, "butClose")
		Assert.DoesNotContain(page, tabs.TabPages.Cast(Of TabPage)())
		' Closing an earlier tab keeps the later one selected.
		Assert.Same(later, tabs.SelectedTab)
		RunAll()
		' A new run must not write over the later tab's temp file after a tab before it has gone,
		' since these files are named by TabIndex.
		Assert.Equal(laterFigures, Figures(later))
	End Sub
End Class
