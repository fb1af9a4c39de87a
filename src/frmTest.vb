Public Class frmTest
	Public Sub New()
		Me.InitializeComponent()
	End Sub
	Public Sub TmrProgTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Me.progress.Value < 100 Then
			Me.progress.Value += 1
		End If
	End Sub
	' Ends the current test; the test's own loop then reads its result.
	Public Sub TmrMainTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.tmrMain.Enabled = False
		tmrE = True
	End Sub
	Public Sub BtnStopClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		testStop()
	End Sub
End Class
