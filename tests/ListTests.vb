Imports System.Text

Public Class ListTests

	''' <summary>
	''' The empty-list state: adding and reading stay enabled, while delete, clear, run and list
	''' output are disabled.
	''' </summary>
	Private Shared Sub AssertEmptyListState(ByVal form As SHAKE3DForm)
		Assert.Empty(form.InputFileListView.Items)
		Assert.True(form.AddFileButton.Enabled AndAlso form.ReadListButton.Enabled)
		Assert.False(form.DelButton.Enabled OrElse form.ClearButton.Enabled OrElse form.RunButton.Enabled OrElse form.OutListToolStripMenuItem.Enabled)
	End Sub

	<Fact>
	Public Sub AddFilesAddsRowsAndEnablesTheListControls()
		Dim files = MakeFiles(("a.ms3", "x"), ("b.ms3", "x"))
		Dim form = OpenBehindCheck()

		Dim dialogs As New List(Of String)
		' The first dialog is cancelled and only its caption is recorded, so the list must stay
		' empty.
		Answer(Sub(f)
				   dialogs.Add(f.Text)
				   f.CancelButton.PerformClick()
			   End Sub)
		form.AddFileToolStripMenuItem.PerformClick()
		AssertEmptyListState(form)
		Assert.Equal({"SHAKE3D Batch Analysis - Add input files"}, dialogs)

		' Choose quotes each of the two paths and joins them with a space in the dialog's name
		' box.
		Answer(Choose(files))
		form.AddFileButton.PerformClick()
		Assert.Equal(files, GetItemsFromListView(form.InputFileListView))
		' The second column, where a run's result goes, starts blank for every added row.
		Assert.All(form.InputFileListView.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal("", i.SubItems(1).Text))
		Assert.True(form.AddFileButton.Enabled AndAlso form.ReadListButton.Enabled AndAlso form.DelButton.Enabled AndAlso
					form.ClearButton.Enabled AndAlso form.RunButton.Enabled AndAlso form.OutListToolStripMenuItem.Enabled)
		form.Close()
	End Sub

	<Fact>
	Public Sub ReadListReadsAShiftJisListSkippingBlankLinesAndTrimming()
		Dim list = MakeFiles(("入力.lst", ""))(0)
		' The list is written in code page 932 with padded paths, an empty line and a spaces-only
		' line; only the two trimmed paths may appear.
		IO.File.WriteAllText(list, "  C:\解析\地盤1.ms3  " & vbCrLf & vbCrLf & "   " & vbCrLf & "C:\解析\地盤2.ms3" & vbCrLf, Encoding.GetEncoding(932))
		Dim form = OpenBehindCheck()
		Answer(Choose(list))
		form.SelectListToolStripMenuItem.PerformClick()
		Assert.Equal({"C:\解析\地盤1.ms3", "C:\解析\地盤2.ms3"}, GetItemsFromListView(form.InputFileListView))
		Assert.True(form.RunButton.Enabled)
		form.Close()
	End Sub

	<Fact>
	Public Sub DeleteRemovesTheSelectedRowsAndTheLastOneResetsTheControls()
		Dim files = MakeFiles(("a.ms3", "x"), ("b.ms3", "x"), ("c.ms3", "x"))
		Dim form = OpenWithRows(files)

		' Rows 0 and 2 are selected together, so one Delete click removes both and leaves b.
		form.InputFileListView.Items(0).Selected = True
		form.InputFileListView.Items(2).Selected = True
		form.DelButton.PerformClick()
		Assert.Equal({files(1)}, GetItemsFromListView(form.InputFileListView))
		Assert.True(form.DelButton.Enabled)

		' Deleting the only remaining row must return every control to the empty-list state.
		form.InputFileListView.Items(0).Selected = True
		form.DelButton.PerformClick()
		AssertEmptyListState(form)
		form.Close()
	End Sub

	<Fact>
	Public Sub ClearEmptiesTheList()
		Dim form = OpenWithRows(MakeFiles(("a.ms3", "x"), ("b.ms3", "x")))
		form.ClearButton.PerformClick()
		AssertEmptyListState(form)
		form.Close()
	End Sub

	<Fact>
	Public Sub OutputListWritesThePathsAndTheFileReadsBack()
		' The space in "b c.ms3" checks that the output and read-back keep a path with a space as
		' one line.
		Dim files = MakeFiles(("a.ms3", "x"), ("b c.ms3", "x"))
		Dim list = IO.Path.Combine(IO.Path.GetDirectoryName(files(0)), "out.lst")
		Dim form = OpenWithRows(files)
		Answer(Choose(list))
		form.OutListToolStripMenuItem.PerformClick()
		Assert.Equal(files, IO.File.ReadAllLines(list))

		form.ClearButton.PerformClick()
		Answer(Choose(list))
		' The read uses the button instead of the menu item, and must reproduce the written paths
		' in order.
		form.ReadListButton.PerformClick()
		Assert.Equal(files, GetItemsFromListView(form.InputFileListView))
		form.Close()
	End Sub

End Class
