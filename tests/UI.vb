' Test helpers: answer the modal windows (message boxes, file dialogs) that the program opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module UI

	''' <summary>
	''' Each window that opens modally and waits for the user (a message box, a file dialog; not the
	''' RunningDialog, which closes by itself) is handed, in turn, to the next handler, which
	''' answers it. Returns the list that the message boxes' texts are added to.
	''' </summary>
	Friend Function Answer(ParamArray handlers() As Action(Of Form)) As List(Of String)
		Dim texts As New List(Of String)
		Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form))
		Dim queue As New Queue(Of Action(Of Form))(handlers)
		Dim timer As New Timer With {.Interval = 200}
		AddHandler timer.Tick,
			Sub()
				For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
					If known.Contains(f) OrElse Not f.Modal OrElse TypeOf f Is RunningDialog Then Continue For
					known.Add(f)
					Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
					If field IsNot Nothing Then texts.Add(CStr(field.GetValue(f)))
					Dim handler = queue.Dequeue()
					If queue.Count = 0 Then timer.Stop()
					handler(f)
					Return
				Next
			End Sub
		timer.Start()
		Return texts
	End Function

	''' <summary>
	''' Opens the main form as the program does; the licence refusal is answered and the close that
	''' follows it is cancelled, so that the tests go on behind the check with Load's setup done.
	''' </summary>
	Friend Function OpenBehindCheck() As SHAKE3DForm
		Dim form As New SHAKE3DForm
		Dim refused As Boolean = False
		AddHandler form.FormClosing,
			Sub(s, e)
				e.Cancel = Not refused
				refused = True
			End Sub
		Answer(OK)
		form.Show()
		Application.DoEvents()
		Return form
	End Function

	''' <summary>Opens the main form behind the check with the files added by the Add button.</summary>
	Friend Function OpenWithRows(ParamArray paths() As String) As SHAKE3DForm
		Dim form = OpenBehindCheck()
		Answer(Choose(paths))
		form.AddFileButton.PerformClick()
		Return form
	End Function

	''' <summary>Writes the files (name, content) into a new folder and returns their paths.</summary>
	Friend Function MakeFiles(ParamArray files() As (Name As String, Content As String)) As String()
		Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
		Return files.Select(Function(f)
								IO.File.WriteAllText(IO.Path.Combine(dir, f.Name), f.Content)
								Return IO.Path.Combine(dir, f.Name)
							End Function).ToArray()
	End Function

	''' <summary>Closes a message box with OK.</summary>
	Friend ReadOnly OK As Action(Of Form) = Sub(f) f.Close()

	''' <summary>Types the paths into a file dialog's name box and accepts, as a user does.</summary>
	Friend Function Choose(ParamArray paths() As String) As Action(Of Form)
		Return Sub(f)
				   Dim names As String = If(paths.Length = 1, paths(0), String.Join(" ", paths.Select(Function(p) """" & p & """")))
				   Dim boxes As New List(Of Control) From {f}
				   Dim i As Integer = 0
				   Do While i < boxes.Count
					   boxes.AddRange(boxes(i).Controls.Cast(Of Control))
					   i += 1
				   Loop
				   boxes.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = names
				   CType(f.AcceptButton, Button).PerformClick()
			   End Sub
	End Function

End Module
