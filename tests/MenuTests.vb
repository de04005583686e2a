''' <summary>
''' Checks the menu commands on a form opened behind the licence check: the language items swap the
''' checked mark, the thread's UI culture and the control texts; the version item opens the About
''' box; and the End button and the Exit item both close the form. Each test closes the form it
''' opens.
''' </summary>
Public Class MenuTests

	<Fact>
	Public Sub LanguageMenuSwitchesTheTextsBetweenJapaneseAndEnglish()
		Dim form = OpenBehindCheck()
		' English is the checked language when the form opens.
		Assert.True(form.EnglishToolStripMenuItem.Checked)

		form.jaJPToolStripMenuItem.PerformClick()
		Assert.Equal("ja-JP", Threading.Thread.CurrentThread.CurrentUICulture.Name)
		Assert.True(form.jaJPToolStripMenuItem.Checked AndAlso Not form.EnglishToolStripMenuItem.Checked)
		Assert.Equal({"ファイル(&F)", "ファイル名", "追加(&A)...", "実行(&R)"},
					 {form.FileToolStripMenuItem.Text, form.InputFileListView.Columns(0).Text, form.AddFileButton.Text, form.RunButton.Text})

		form.EnglishToolStripMenuItem.PerformClick()
		Assert.True(form.EnglishToolStripMenuItem.Checked AndAlso Not form.jaJPToolStripMenuItem.Checked)
		Assert.Equal({"&File", "File", "&Add...", "&Run"},
					 {form.FileToolStripMenuItem.Text, form.InputFileListView.Columns(0).Text, form.AddFileButton.Text, form.RunButton.Text})
		form.Close()
	End Sub

	<Fact>
	Public Sub VersionMenuShowsAboutWithTitleVersionCopyrightAndDeveloper()
		Dim form = OpenBehindCheck()
		Dim caption As String = Nothing, text As String = Nothing
		' The About box is modal, so its caption and description are read in the handler before OK
		' closes it.
		Answer(Sub(f)
				   caption = f.Text
				   text = CType(f, About).TextBoxDescription.Text
				   CType(f, About).OKButton.PerformClick()
			   End Sub)
		form.VerToolStripMenuItem.PerformClick()
		Assert.Equal("About SHAKE3D", caption)
		Assert.Contains("SHAKE3D Batch Analysis", text)
		Assert.Contains("Version 1.0.0.0", text)
		Assert.Contains("Copyright (C) FENSABEX", text)
		Assert.Contains("FENSABEX" & vbCrLf, text)
		form.Close()
	End Sub

	<Fact>
	Public Sub EndButtonAndExitMenuCloseTheForm()
		' The same steps run once per way of closing, each on a fresh form; OpenBehindCheck
		' cancels only the first close, so this click closes the form.
		For Each click As Action(Of SHAKE3DForm) In {Sub(f As SHAKE3DForm) f.EndButton.PerformClick(), Sub(f As SHAKE3DForm) f.EndToolStripMenuItem.PerformClick()}
			Dim form = OpenBehindCheck()
			Dim closed As Boolean = False
			AddHandler form.FormClosed, Sub() closed = True
			click(form)
			Assert.True(closed)
		Next
	End Sub

End Class
