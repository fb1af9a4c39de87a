' The window the lines and shapes tests draw on; their points stay within 550 x 400.
Public Class frmGfx
	Inherits System.Windows.Forms.Form
	Public Sub New()
		Me.ClientSize = New System.Drawing.Size(550, 400)
		Me.ControlBox = False
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "NovaBench - Graphics Test"
	End Sub
End Class
