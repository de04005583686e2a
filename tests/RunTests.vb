Public Class RunTests

	Private Shared Function Results(ByVal form As SHAKE3DForm) As String()
		Return form.InputFileListView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
	End Function

	<Fact>
	Public Sub RunShowsEachRowsResultAndTheFinalMessage()
		Dim form = OpenWithRows(MakeFiles(("a.ms3", "x"), ("b c.ms3", "x"), ("empty.ms3", "")))
		Dim texts = Answer(OK)
		form.RunToolStripMenuItem.PerformClick()
		Assert.Equal({"OK", "OK", "Error"}, Results(form))
		Assert.Equal({"The run has finished."}, texts)
		Assert.Equal("Re&run", form.RunButton.Text)
		Assert.Equal("Re&run", form.RunToolStripMenuItem.Text)
		form.Close()
	End Sub

	<Fact>
	Public Sub CancelStopsTheRunAtTheCurrentRowAndTheNextRunWorks()
		Dim files = MakeFiles(("a.ms3", "x"), ("b.ms3", "x"), ("c.ms3", "x"))
		Dim form = OpenWithRows(files)
		Answer(OK)
		form.RunButton.PerformClick()
		Assert.Equal({"OK", "OK", "OK"}, Results(form))

		' b.ms3 becomes a named pipe: the solver waits on it until the test writes to it, so the
		' RunningDialog is still open when Cancel is clicked.
		Dim b = files(1)
		IO.File.Delete(b)
		Process.Start("mkfifo", """" & b & """").WaitForExit()
		Dim cancelled As RunningDialog = Nothing
		Dim timer As New Timer With {.Interval = 200}
		AddHandler timer.Tick,
			Sub()
				For Each dlg In Application.OpenForms.OfType(Of RunningDialog).Where(Function(d) d.Visible AndAlso d.TextFileName.Text = b).ToArray()
					timer.Stop()
					cancelled = dlg
					dlg.Cancel_Button.PerformClick()
				Next
			End Sub
		timer.Start()
		Dim texts = Answer(OK)
		form.RunButton.PerformClick()
		Assert.Equal({"The run was cancelled."}, texts)
		Assert.Equal({"OK", "", ""}, Results(form))

		' The solver that was left waiting ends (its dialog's worker then clears runFileName), and
		' the cancelled run keeps its status; then run again.
		IO.File.WriteAllText(b, "x")
		Dim sw = Stopwatch.StartNew()
		Do While cancelled.runFileName IsNot Nothing AndAlso sw.ElapsedMilliseconds < 20000
			Threading.Thread.Sleep(100)
		Loop
		Application.DoEvents()
		Assert.Equal(200, solvRtn)
		IO.File.Delete(b)
		IO.File.WriteAllText(b, "x")
		Answer(OK)
		form.RunButton.PerformClick()
		Assert.Equal({"OK", "OK", "OK"}, Results(form))
		form.Close()
	End Sub

End Class
