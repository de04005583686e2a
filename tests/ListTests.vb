Imports System.Text

Public Class ListTests

	Private ReadOnly dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName

	' 入力ファイルを作る
	Private Function MakeFiles(ParamArray names() As String) As String()
		Dim paths = names.Select(Function(n) IO.Path.Combine(dir, n)).ToArray()
		For Each p In paths
			IO.File.WriteAllText(p, "x")
		Next
		Return paths
	End Function

	Private Shared Sub AssertEmptyListState(ByVal form As SHAKE3DForm)
		Assert.Empty(form.InputFileListView.Items)
		Assert.True(form.AddFileButton.Enabled AndAlso form.ReadListButton.Enabled)
		Assert.False(form.DelButton.Enabled OrElse form.ClearButton.Enabled OrElse form.RunButton.Enabled OrElse form.OutListToolStripMenuItem.Enabled)
	End Sub

	<Fact>
	Public Sub AddFilesAddsRowsAndEnablesTheListControls()
		Dim files = MakeFiles("a.ms3", "b.ms3")
		Dim form = OpenBehindCheck()

		Dim dialogs As New List(Of String)
		Answer(Sub(f)
				   dialogs.Add(f.Text)
				   f.CancelButton.PerformClick()
			   End Sub)
		form.AddFileToolStripMenuItem.PerformClick()
		AssertEmptyListState(form)
		Assert.Equal({"SHAKE3D Batch Analysis - Add input files"}, dialogs)

		Answer(Choose(files))
		form.AddFileButton.PerformClick()
		Assert.Equal(files, GetItemsFromListView(form.InputFileListView))
		Assert.All(form.InputFileListView.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal("", i.SubItems(1).Text))
		Assert.True(form.AddFileButton.Enabled AndAlso form.ReadListButton.Enabled AndAlso form.DelButton.Enabled AndAlso
					form.ClearButton.Enabled AndAlso form.RunButton.Enabled AndAlso form.OutListToolStripMenuItem.Enabled)
		form.Close()
	End Sub

	<Fact>
	Public Sub ReadListReadsAShiftJisListSkippingBlankLinesAndTrimming()
		Dim list = IO.Path.Combine(dir, "入力.lst")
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
		Dim files = MakeFiles("a.ms3", "b.ms3", "c.ms3")
		Dim form = OpenBehindCheck()
		Answer(Choose(files))
		form.AddFileButton.PerformClick()

		form.InputFileListView.Items(0).Selected = True
		form.InputFileListView.Items(2).Selected = True
		form.DelButton.PerformClick()
		Assert.Equal({files(1)}, GetItemsFromListView(form.InputFileListView))
		Assert.True(form.DelButton.Enabled)

		form.InputFileListView.Items(0).Selected = True
		form.DelButton.PerformClick()
		AssertEmptyListState(form)
		form.Close()
	End Sub

	<Fact>
	Public Sub ClearEmptiesTheList()
		Dim files = MakeFiles("a.ms3", "b.ms3")
		Dim form = OpenBehindCheck()
		Answer(Choose(files))
		form.AddFileButton.PerformClick()
		form.ClearButton.PerformClick()
		AssertEmptyListState(form)
		form.Close()
	End Sub

	<Fact>
	Public Sub OutputListWritesThePathsAndTheFileReadsBack()
		Dim files = MakeFiles("a.ms3", "b c.ms3")
		Dim list = IO.Path.Combine(dir, "out.lst")
		Dim form = OpenBehindCheck()
		Answer(Choose(files))
		form.AddFileButton.PerformClick()
		Answer(Choose(list))
		form.OutListToolStripMenuItem.PerformClick()
		Assert.Equal(files, IO.File.ReadAllLines(list))

		form.ClearButton.PerformClick()
		Answer(Choose(list))
		form.ReadListButton.PerformClick()
		Assert.Equal(files, GetItemsFromListView(form.InputFileListView))
		form.Close()
	End Sub

End Class
