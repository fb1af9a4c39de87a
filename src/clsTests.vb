' The benchmark workers. modTests runs each on its own thread until a test's timer sets tmrE.
Public Class clsTests
	Public Shared Sub runFloat()
		Dim watch As Stopwatch = Stopwatch.StartNew()
		Dim ops As Long = 0
		Dim x As Double = 1.5
		Do Until tmrE
			' One pass, a multiply and an add, counts as one operation.
			For i As Integer = 1 To 10000
				x = x * 0.999999 + 0.000001
			Next
			ops += 10000
			FloatsDone = CInt(ops / watch.Elapsed.TotalSeconds)
		Loop
	End Sub
	Public Shared Sub runInt()
		Dim watch As Stopwatch = Stopwatch.StartNew()
		Dim ops As Long = 0
		Dim n As Integer = 1
		Do Until tmrE
			' One pass, a multiply and an add, counts as one operation; the And keeps n small.
			For i As Integer = 1 To 10000
				n = (n * 3 + i) And &HFFFFF
			Next
			ops += 10000
			IntsDone = CInt(ops / watch.Elapsed.TotalSeconds)
		Loop
	End Sub
	Public Shared Sub runMD5()
		md5time = 0
		Do Until tmrE
			MD5Hash(CStr(md5time))
			md5time += 1
		Loop
	End Sub
	Public Shared Sub runWrite()
		Dim block(1048575) As Byte
		Dim fs As New IO.FileStream(foldsel, IO.FileMode.Create, IO.FileAccess.Write)
		Do Until tmrE
			fs.Write(block, 0, block.Length)
			' Through to the drive, not only to the system's cache.
			fs.Flush(True)
		Loop
		fs.Close()
		wDel = True
	End Sub
End Class
