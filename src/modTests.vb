' Runs one benchmark pass and stores its results. testStart adds a slot for the run, warns the
' user, prepares the UI, then calls the floating point, integer, MD5, lines, shapes and disk write
' tests in series, skipping each once flagStop is set. Each timed test arms fTest's timers, then
' either starts a background thread or runs its own drawing loop. It pumps Application.DoEvents
' until tmrE (wDel for the write test) turns True, then reads a shared counter. On a completed run
' the results are combined into nscore and shown; on a cancelled or aborted run globTests is
' decremented, so the next run reuses that index.
Imports System.Threading
Imports System.IO

Module modTests
    'Global testing vars
    Public globTests As Integer
    Public tmrE As Boolean
    Public wDel As Boolean
    Public FloatsDone As Integer
    Public IntsDone As Integer
    Public md5time As Integer
    Public flagStop As Boolean

    'Storage space for test values
    Public FloatsAvg(1) As Integer
    Public IntsAvg(1) As Integer
    Public EncryptAvg(1) As Integer
    Public LinesAvg(1) As Integer
    Public ShapesAvg(1) As Integer
    Public WriteAvg(1) As Single
    Public nscore(1) As Integer
    Public curOS(1) As String
    Public curDate(1) As String
    Public curMem(1) As Integer
    Public curProc(1) As String
    Public curSpeed(1) As Integer
    Public curGPU(1) As String
    Public curSpace(1) As Integer

    'Main test window / Graphics window
    Dim fTest As New frmTest
    Dim fGfx As New frmGfx

    'Start test sequence
    Public Sub testStart()
        ' Must come before the ReDims so the new index exists before any test writes to it.
        globTests += 1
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
        flagStop = False

        ' Test file path in My Documents. testWrite checks free space on foldsel cut after its
        ' last backslash, so "...\Documents\delete.me" becomes "...\Documents\", and it deletes
        ' the file afterwards.
        foldsel = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\delete.me"
        Dim msgR As Integer = MessageBox.Show("For accurate results, please close all other programs before continuing", "NovaBench", _
        MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        ' On Cancel the slot taken above is given back, as for an aborted run.
        If msgR = Windows.Forms.DialogResult.Cancel Then
            globTests -= 1
            Exit Sub
        End If
        testPrep()

        'In series, run each test
        If flagStop = False Then FloatsAvg(globTests) = testFloats()
        If flagStop = False Then IntsAvg(globTests) = testInt()
        If flagStop = False Then EncryptAvg(globTests) = testMD5()
        If flagStop = False Then LinesAvg(globTests) = testLines()
        If flagStop = False Then ShapesAvg(globTests) = testShapes()
        If flagStop = False Then WriteAvg(globTests) = testWrite()

        'End testing sequence & hide
        testEnd()

        ' Score example: Ints+Floats+Encrypt = 1234567 has 7 digits, so the CPU part is 1234567 \
        ' 630000 = 1. Memory 4096 \ 25 adds 163. totalSpace in MB /1024 gives GB, so 500 GB \ 15
        ' adds 33. Lines+Shapes = 3000 has 4 digits, so 3000 \ 500 adds 6.
        If flagStop = False Then
            'Calculate Novascore and display Results form
            nscore(globTests) = ((IntsAvg(globTests) + FloatsAvg(globTests) + EncryptAvg(globTests)) \ (IntsAvg(globTests) + FloatsAvg(globTests) + EncryptAvg(globTests)).ToString.Length * 90000) _
            + (sysmem \ 25) + WriteAvg(globTests) + (Math.Round(totalSpace(Left(System.Environment.SystemDirectory, 3)) / 1024 * 100000 / 100000, 0) \ 15) + ((LinesAvg(globTests) + ShapesAvg(globTests)) \ ((LinesAvg(globTests) + ShapesAvg(globTests)).ToString.Length * 125))
            MainForm.ShowResults("newnb")
        Else
            ' Gives back the index taken at the start; the stale slot values are overwritten by
            ' the next run.
            globTests -= 1
        End If
    End Sub

    ''' <summary>
    ''' flagStop makes testStart skip the remaining tests and ends the drawing loops. testEnd runs
    ''' here and runs again when testStart finishes.
    ''' </summary>
    Public Sub testStop()
        flagStop = True
        fGfx.Hide()
        testEnd()
        MessageBox.Show("Test Aborted by User")
    End Sub

    ''' <summary>
    ''' Blocks closing MainForm and pauses tmrTemps while tests run; testEnd undoes both.
    ''' </summary>
    Public Sub testPrep()
        fTest.Cursor = Cursors.WaitCursor
        MainForm.Cursor = Cursors.WaitCursor
        MainForm.ControlBox = False
        MainForm.tmrTemps.Enabled = False
        fTest.btnStop.Cursor = Cursors.AppStarting
        fTest.Show()
    End Sub

    Public Sub testEnd()
        fTest.Hide()
        MainForm.Cursor = Cursors.Arrow
        MainForm.StatusLabel.Text = "Ready"
        MainForm.ControlBox = True
        ' tmrTemps is only resumed if MainForm.setTemp is True, so a timer that was off before the
        ' test stays off.
        If MainForm.setTemp = True Then
            MainForm.tmrTemps.Enabled = True
        End If
    End Sub

    Public Function testFloats() As Integer
        fTest.lblCurrent.Text = "Floating Point Operations (CPU Test)"
        MainForm.StatusLabel.Text = "Running: Floating point operations test..."
        fTest.progress.Value = 0
        fTest.tmrProg.Interval = 59
        fTest.tmrProg.Enabled = True
        fTest.tmrMain.Interval = 6000
        fTest.tmrMain.Enabled = True
        ' tmrE is reset before the thread starts so a True left over from an earlier test does not
        ' end this wait at once. The DoEvents loop keeps the stop button responsive.
        tmrE = False
        Dim RunF As Thread
        RunF = New Thread(AddressOf clsTests.runFloat)
        RunF.IsBackground = True
        RunF.Start()
        Do
            Application.DoEvents()
        Loop Until tmrE = True
        fTest.tmrProg.Enabled = False
        fTest.progress.Value = 100
        ' FloatsDone is read only after the wait ends, as the count the worker reached.
        testFloats = FloatsDone
    End Function

    Public Function testInt() As Integer
        fTest.lblCurrent.Text = "Integer Operations (CPU Test)"
        MainForm.StatusLabel.Text = "Running: Integer operations test..."
        fTest.progress.Value = 0
        fTest.tmrProg.Interval = 59
        fTest.tmrProg.Enabled = True
        fTest.tmrMain.Interval = 6000
        fTest.tmrMain.Enabled = True

        tmrE = False
        Dim RunI As Thread
        RunI = New Thread(AddressOf clsTests.runInt)
        RunI.IsBackground = True
        RunI.Start()

        Do
            Application.DoEvents()
        Loop Until tmrE = True

        fTest.tmrProg.Enabled = False
        fTest.progress.Value = 100

        ' Same pattern as testFloats, reading IntsDone.
        testInt = IntsDone
    End Function

    Public Function testMD5() As Integer
        fTest.progress.Value = 0
        fTest.lblCurrent.Text = "MD5 Hashing Speed (CPU Test)"
        MainForm.StatusLabel.Text = "Running: MD5 hashing test..."
        fTest.tmrProg.Interval = 19
        fTest.tmrProg.Enabled = True
        ' This wait is 2000 ms, not the 6000 ms of the other CPU tests.
        fTest.tmrMain.Interval = 2000
        fTest.tmrMain.Enabled = True
        tmrE = False
        Dim RunMD5 As Thread
        RunMD5 = New Thread(AddressOf clsTests.runMD5)
        RunMD5.IsBackground = True
        RunMD5.Start()

        Do
            Application.DoEvents()
        Loop Until tmrE = True

        fTest.tmrProg.Enabled = False
        fTest.progress.Value = 100

        ' CInt rounds half to even, so md5time 5001 gives 2500.5, which becomes 2500.
        testMD5 = CInt(md5time / 2)
    End Function

    ''' <summary>
    ''' Draws on fGfx's surface from the UI thread itself, with no worker thread.
    ''' </summary>
    Public Function testLines() As Double
        Dim canvas As System.Drawing.Graphics
        canvas = fGfx.CreateGraphics
        canvas.Clear(Color.White)
        Dim Iters As Integer = 0

        fGfx.Show()
        fTest.progress.Value = 0
        fTest.lblCurrent.Text = "Random Lines Test (Graphics Test)"
        MainForm.StatusLabel.Text = "Running: Random lines test..."
        fTest.tmrProg.Interval = 49
        fTest.tmrProg.Enabled = True
        fTest.tmrMain.Interval = 5000
        fTest.tmrMain.Enabled = True
        tmrE = False

        Do
            Application.DoEvents()
            Iters += 1
            ' Int(550 * Rnd()) yields 0 to 549 and Int(400 * Rnd()) yields 0 to 399, keeping
            ' endpoints inside a 550 by 400 area. Each pen is disposed on every pass.
            Dim myPen As Pen = New Pen(Color.FromArgb(Int(255 * Rnd()), Int(255 * Rnd()), Int(255 * Rnd())), 1)
            canvas.DrawLine(myPen, Int(550 * Rnd()), Int(400 * Rnd()), Int(550 * Rnd()), Int(400 * Rnd()))
            myPen.Dispose()
        Loop Until tmrE Or flagStop

        canvas.Dispose()
        fTest.progress.Value = 100
        fGfx.Hide()

        ' The iteration count divided by 5, matching the 5000 ms tmrMain interval. For example,
        ' 12000 lines gives 2400.
        testLines = Iters / 5
    End Function

    Public Function testShapes() As Double
        Dim canvas As System.Drawing.Graphics
        canvas = fGfx.CreateGraphics
        canvas.Clear(Color.White)
        Dim Iters As Integer = 0

        fGfx.Show()
        fTest.progress.Value = 0
        fTest.lblCurrent.Text = "Random Shapes Test (Graphics Test)"
        MainForm.StatusLabel.Text = "Running: Random shapes test..."
        fTest.tmrProg.Interval = 49
        fTest.tmrProg.Enabled = True
        fTest.tmrMain.Interval = 5000
        fTest.tmrMain.Enabled = True

        tmrE = False

        Do
            Application.DoEvents()
            Iters += 1
            Dim myBrush As SolidBrush = New SolidBrush(Color.FromArgb(Int(255 * Rnd()), Int(255 * Rnd()), Int(255 * Rnd())))
            ' Math.Round on Rnd() gives 0 or 1 (0.5 rounds to 0), choosing a rectangle or an
            ' ellipse. Its size is 0 to 549 by 0 to 399 from a random corner, so shapes may run
            ' past the area.
            If (Math.Round(Rnd())) = 0 Then
                canvas.FillRectangle(myBrush, Int(550 * Rnd()), Int(400 * Rnd()), Int(550 * Rnd()), Int(400 * Rnd()))
            Else
                canvas.FillEllipse(myBrush, Int(550 * Rnd()), Int(400 * Rnd()), Int(550 * Rnd()), Int(400 * Rnd()))
            End If
            myBrush.Dispose()
        Loop Until tmrE Or flagStop

        canvas.Dispose()
        fTest.progress.Value = 100
        fGfx.Hide()

        ' Same per-5000 ms scaling as testLines.
        testShapes = Iters / 5
    End Function

    Public Function testWrite() As Double
        ' Free space is in megabytes, in the test file's folder; a skipped test returns 0,
        ' adding nothing to the write part of the score.
        If freeSpace(Left(foldsel, InStrRev(foldsel, "\"))) < 150 Then
            MessageBox.Show("There is less than 150MB of free space on the drive of the test file." & ControlChars.NewLine & "Hard drive write test will be skipped. Please free up space and try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            testWrite = 0
            Exit Function
        End If

        fTest.progress.Value = 0
        fTest.lblCurrent.Text = "HDD Write Speed (Hardware Test)"
        MainForm.StatusLabel.Text = "Running: HDD write speed test..."
        fTest.tmrProg.Interval = 69
        fTest.tmrProg.Enabled = True
        fTest.tmrMain.Interval = 6000
        fTest.tmrMain.Enabled = True
        tmrE = False
        ' wDel, not tmrE, ends this wait, so it is reset here along with tmrE.
        wDel = False
        Dim RunW As Thread
        RunW = New Thread(AddressOf clsTests.runWrite)
        RunW.IsBackground = True
        RunW.Start()

        Do
            Application.DoEvents()
        Loop Until wDel = True
        fTest.tmrProg.Enabled = False

        Dim fInfo As New FileInfo(foldsel)
        ' Divides the file length by 6, matching the 6000 ms interval, then by 1048576 for MiB.
        ' For example, a 629145600 byte file gives 100.00.
        testWrite = CSng(Math.Round((fInfo.Length / 6) / 1048576 * 100000 / 100000, 2))
        fTest.progress.Value = 100

        ' The worker is aborted before the file is deleted with Kill.
        RunW.Abort()
        Kill(foldsel)

    End Function

End Module
