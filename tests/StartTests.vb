''' <summary>
''' Checks the start tab against this Linux machine and that the CPU Temperature tab opens and
''' closes. The expected CPU line is built from /proc/cpuinfo, and RAM is rounded up to whole
''' megabytes.
''' </summary>
Public Class StartTests
	<Fact>
	Public Sub StartTabShowsThisMachine()
		Dim text As String = Nothing
		OnUi(Sub() text = Control(Of Label)(Main(), "lblVersion").Text)
		Dim model As String = File.ReadAllLines("/proc/cpuinfo").First(Function(l) l.StartsWith("model name")).Split(":"c)(1).Trim
		' Rounds up: 8,589,000,000 bytes is about 8191.1 MB and must show as 8192MB.
		Dim ramMB As Long = CLng(Math.Ceiling(New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory / 1024 / 1024))
		Assert.Matches("^" & System.Text.RegularExpressions.Regex.Escape(model) & " @ [1-9][0-9]*MHz\r?\n" & ramMB & "MB System RAM", text)
	End Sub

	<Fact>
	Public Sub CpuTemperatureAddsItsTabAndCloseTabRemovesIt()
		Dim tabs As TabControl = Main().tabControl
		Dim before As Integer = 0
		OnUi(Sub() before = tabs.TabCount)
		Menu("Tests", "Hardware Tests", "CPU Temperature")
		OnUi(Sub()
			Assert.Equal(before + 1, tabs.TabCount)
			Assert.Equal("Temperature", tabs.SelectedTab.Text)
			Dim closeTab As Button = Control(Of Button)(tabs.SelectedTab, "btnTempC")
			closeTab.Focus()
			closeTab.PerformClick()
			Assert.Equal(before, tabs.TabCount)
			Assert.DoesNotContain(tabs.TabPages.Cast(Of TabPage)(), Function(t) t.Text = "Temperature")
		End Sub)
	End Sub
End Class
