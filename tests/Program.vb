<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program, started once by its own Sub Main on a thread of its own. Tests act on its window
' on that thread, and answer its dialogs from a timer there, as a user would.
Module Program
	Private window As MainForm
	Private marshal As Windows.Forms.Control
	Private failure As Exception
	Private ReadOnly answers As New Queue(Of Answer)

	Public Class Answer
		Public Button, Typed, Message As String
		Public Done As Boolean
	End Class

	Function Main() As MainForm
		If window Is Nothing Then
			' An exception on the program's thread fails the test that caused it, where Windows
			' Forms would show a dialog that no one answers.
			Dim ui As New Thread(Sub()
				AddHandler Application.ThreadException, Sub(sender, e) failure = e.Exception
				' Mono's MainForm.Invoke runs on the caller's thread, so calls go through a
				' control whose handle is made here.
				marshal = New Windows.Forms.Control()
				marshal.CreateControl()
				Dim answering As New Windows.Forms.Timer With {.Interval = 200}
				AddHandler answering.Tick, AddressOf AnswerDialog
				answering.Start()
				novabench2.My.MyApplication.Main(New String() {})
			End Sub)
			ui.SetApartmentState(ApartmentState.STA)
			ui.IsBackground = True
			ui.Start()
			Do Until window IsNot Nothing AndAlso window.Visible
				Thread.Sleep(100)
				window = Application.OpenForms.OfType(Of MainForm)().FirstOrDefault()
			Loop
		End If
		Return window
	End Function

	' Runs an action on the program's own thread and waits for it; the dialogs it was to meet
	' have been met by then.
	Sub OnUi(ByVal action As Action)
		Try
			Main()
			marshal.Invoke(action)
		Finally
			SyncLock answers
				answers.Clear()
			End SyncLock
		End Try
		If failure IsNot Nothing Then
			Dim thrown As Exception = failure
			failure = Nothing
			Throw New Exception("On the program's thread", thrown)
		End If
	End Sub

	' Clicks a menu item by its path of texts, such as "Tests", "Run All Tests".
	Sub Menu(ByVal ParamArray path As String())
		OnUi(Sub()
			Dim items As ToolStripItemCollection = Main().MainMenuStrip.Items
			Dim item As ToolStripMenuItem = Nothing
			For Each text As String In path
				item = items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text.Replace("&", "") = text)
				items = item.DropDownItems
			Next
			item.PerformClick()
		End Sub)
	End Sub

	Function Control(Of T As Windows.Forms.Control)(ByVal parent As Windows.Forms.Control, ByVal name As String) As T
		Return CType(parent.Controls.Find(name, True)(0), T)
	End Function

	' The next dialog that shows this button gets it clicked, after typed goes into its file name
	' box or picks its folder.
	Function Expect(ByVal button As String, Optional ByVal typed As String = Nothing) As Answer
		Dim answer As New Answer With {.Button = button, .Typed = typed}
		SyncLock answers
			answers.Enqueue(answer)
		End SyncLock
		Return answer
	End Function

	Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
		Dim answer As Answer
		SyncLock answers
			If answers.Count = 0 Then Exit Sub
			answer = answers.Peek()
		End SyncLock
		For Each dialog As Form In Application.OpenForms.OfType(Of Form)().ToList()
			Dim button As Button = dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answer.Button)
			If dialog.Visible AndAlso button IsNot Nothing AndAlso Not TypeOf dialog Is frmTest Then
				SyncLock answers
					answers.Dequeue()
				End SyncLock
				Dim text As Reflection.FieldInfo = dialog.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
				answer.Message = If(text IsNot Nothing, CStr(text.GetValue(dialog)), String.Join(vbLf, dialog.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
				If answer.Typed IsNot Nothing Then
					For Each box As ComboBox In dialog.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
						box.Text = answer.Typed
					Next
					For Each tree As TreeView In dialog.Controls.OfType(Of TreeView)()
						tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = answer.Typed)
					Next
				End If
				button.PerformClick()
				answer.Done = True
				Exit Sub
			End If
		Next
	End Sub
End Module
