''' <summary>
''' Checks the Help menu: About must show the assembly title and version and close on OK, and Help
''' Contents must hand help.chm to the viewer. MONO_HELP_VIEWER points at a shell script that
''' records its working folder and first argument, which the test reads back.
''' </summary>
Public Class HelpTests
	<Fact>
	Public Sub AboutShowsTitleAndVersionAndOkClosesIt()
		Dim about As Answer = Expect("OK")
		Menu("Help", "About NovaBench")
		Dim program As Reflection.Assembly = GetType(MainForm).Assembly
		Dim title As String = program.GetCustomAttributes(GetType(Reflection.AssemblyTitleAttribute), False).Cast(Of Reflection.AssemblyTitleAttribute)().First().Title
		Assert.Equal(title & vbLf & "Version " & program.GetName().Version.ToString, about.Message)
		Assert.True(about.Done)
	End Sub

	<Fact>
	Public Sub HelpContentsOpensHelpChmInTheViewer()
		' A viewer that writes down the folder it starts in and what it is asked to show.
		Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
		Directory.CreateDirectory(folder)
		Dim viewer As String = Path.Combine(folder, "viewer")
		' printf writes two lines to the file named shown: the working folder first, then the file
		' the viewer was asked to open.
		File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "printf '%s\n%s' ""$PWD"" ""$1"" > """ & folder & "/shown""" & vbLf)
		Process.Start("chmod", "+x " & viewer).WaitForExit()
		Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
		Menu("Help", "Help Contents")
		Dim shown As String = Path.Combine(folder, "shown")
		' Waits up to about five seconds (50 tries of 100 ms) for the viewer process to write its
		' file.
		For i As Integer = 1 To 50
			If File.Exists(shown) Then Exit For
			Thread.Sleep(100)
		Next
		Dim lines As String() = File.ReadAllLines(shown)
		Assert.Equal("help.chm", lines(1))
		' A compiled help file starts with ITSF.
		Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(lines(0), lines(1))), 0, 4))
	End Sub
End Class
