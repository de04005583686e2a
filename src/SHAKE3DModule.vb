' Holds the shared settings and helpers for a form that queues input files in a two-column
' ListView and runs an external solver on them. File names come from an open dialog or from a list
' file, and they are added to column 0 while column 1 holds each run's result. RunProgram starts a
' process and waits for it to finish, then returns its exit code. OutputListFile writes the queue
' to a file in the line format that GetItemsFromListFile reads back.
Imports System.IO
Imports DetectCode

Friend Module SHAKE3DModule
	Friend Const AppName As String = "microSHAKE/3D"
	Friend AppTitle As String = My.Resources.strAppTitle
	Friend Sp1 As String = Space(1)
	Friend txtRunButton() As String = {My.Resources.strRun, My.Resources.strRerun}
	Friend CallSolverExe As String = Path.Combine(My.Application.Info.DirectoryPath, "ms3slv.exe")
	Friend Const MS3Ext As String = ".ms3"
	Friend Const txtDot As String = "..."
	Friend InputDataFiles() As String
	Friend ListFile() As String
	Friend isList As Boolean

	Friend solvRtn As Integer
	Friend RunFiles() As String

	''' <summary>
	''' The two-element array gives each item a second subitem, which ClearResult relies on. The
	''' same array is reused, and ListViewItem takes its text values when it is built.
	''' </summary>
	Friend Sub AddItemsToListView(ByRef lv As ListView, ByVal items() As String)
		Dim sitems(1) As String
		For i = 0 To UBound(items)
			sitems(0) = items(i)
			lv.Items.Add(New ListViewItem(sitems))
		Next
	End Sub
	''' <summary>
	''' This blanks only column 1, so the queued file names stay in place for a rerun.
	''' </summary>
	Friend Sub ClearResult(ByRef lv As ListView)
		If lv.Items.Count = 0 Then Exit Sub
		With lv
			For i = 0 To .Items.Count - 1
				.Items(i).SubItems(1).Text = Nothing
			Next
		End With
	End Sub
	''' <summary>
	''' The whole file is read into memory and the bytes are handed to Encording.GetCode. For an
	''' empty file the bounds 0 to -1 give a zero-length array.
	''' </summary>
	Friend Function GetEncording(ByVal file As String) As System.Text.Encoding
		Dim myfs As New System.IO.FileStream(file, System.IO.FileMode.Open, System.IO.FileAccess.Read)
		Dim myfileBytes(myfs.Length - 1) As Byte

		myfs.Read(myfileBytes, 0, myfileBytes.Length)
		myfs.Close()
		Return Encording.GetCode(myfileBytes)
	End Function
	Friend Function GetItemsFromListFile(ByVal listfile As String) As String()
		Dim lns() As String
		Dim items() As String
		Dim buff As String
		Dim code As System.Text.Encoding

		' If no encoding is detected, ReadAllLines falls back to its default encoding.
		code = GetEncording(listfile)
		If Not IsNothing(code) Then
			lns = IO.File.ReadAllLines(listfile, code)
		Else
			lns = IO.File.ReadAllLines(listfile)
		End If
		' Blank lines are skipped and each entry is trimmed. If every line is blank, the result is
		' a one-element array whose only entry is Nothing.
		ReDim items(0)
		Dim l As Integer = 0
		For Each buff In lns
			If Trim(buff) = Nothing Then Continue For
			ReDim Preserve items(l)
			items(l) = Trim(buff)
			l += 1
		Next
		Return items
	End Function
	Friend Function GetItemsFromListView(ByVal lv As ListView) As String()
		Dim items(lv.Items.Count - 1) As String
		For i = 0 To lv.Items.Count - 1
			items(i) = lv.Items(i).SubItems(0).Text
		Next
		Return items
	End Function
	Friend Sub InitializeListView(ByRef lv As ListView)

		With lv
			If 0 < .Items.Count Then .Items.Clear()
			.Columns(1).Width = 65
			' Column 1 is fixed at 65 pixels and column 0 takes the rest of the client width, so
			' with a width of 400 it becomes 335.
			.Columns(0).Width = .ClientSize.Width - .Columns(1).Width
		End With
	End Sub
	''' <summary>
	''' The filenames argument is set, and True is returned, only when the dialog closes with OK.
	''' With isList set, one list file is picked; otherwise several .ms3 files can be picked.
	''' </summary>
	Friend Function OpenFiles(ByVal isList As Boolean, ByRef filenames() As String) As Boolean
		Dim rtn As Boolean = False
		Dim dlg As New OpenFileDialog
		Dim ext As String
		With dlg
			.FileName = Nothing
			If Not isList Then
				ext = "*.ms3"
				.Title = String.Format(My.Resources.strOpenMSFileTitle, AppTitle)
				.Filter = String.Format(My.Resources.strMSFileFilter, AppName, ext)
				.FilterIndex = 1
				.Multiselect = True
			ElseIf isList = True Then
				.Title = String.Format(My.Resources.strOpenListFileTitle, AppTitle)
				.Filter = My.Resources.strFileFilter
				.FilterIndex = 1
				.Multiselect = False
			End If
			.CheckFileExists = True
			Select Case .ShowDialog()
				Case DialogResult.OK
					filenames = .FileNames
					rtn = True
				Case DialogResult.Cancel
			End Select
		End With
		dlg.Dispose()
		Return rtn
	End Function
	Friend Function OutputListFile(ByVal lv As ListView) As Boolean
		Dim rtn As Boolean = False
		Dim dlg As New SaveFileDialog
		Dim ext As String
		Dim outp As String()
		Dim i As Integer

		With dlg
			.FileName = Nothing
			.Title = String.Format(My.Resources.strSaveListFileTitle, AppName)
			ext = "*.lst"
			.Filter = String.Format(My.Resources.strSaveListFileFilter, AppName, ext)
			.FilterIndex = 1
			.OverwritePrompt = True
			Select Case .ShowDialog()
				Case DialogResult.OK
					ReDim outp(lv.Items.Count - 1)
					For i = 0 To lv.Items.Count - 1
						outp(i) = lv.Items(i).SubItems(0).Text
					Next
					' Column 0 is written one name per line, the format GetItemsFromListFile
					' parses.
					File.WriteAllLines(.FileName, outp)
					Array.Clear(outp, 0, outp.Length)
					rtn = True
				Case DialogResult.Cancel
			End Select
		End With
		dlg.Dispose()
		Return rtn
	End Function
	Friend Function RunProgram( _
								ByVal exeName As String, _
								ByVal strArg As String, _
								ByVal winStyle As ProcessWindowStyle, _
								ByVal isSolv As Boolean) As Integer

		With New Process
			Dim ret As Integer
			.StartInfo.FileName = exeName
			If Not isSolv Then
				With .StartInfo
					.Arguments = strArg
					.WindowStyle = winStyle
				End With
				.Start()
			ElseIf isSolv = True Then
				With .StartInfo
					.UseShellExecute = False
					.CreateNoWindow = True
					.WorkingDirectory = System.IO.Path.GetDirectoryName(strArg)
					' Quoted, so that a path with spaces reaches the solver as one argument.
					.Arguments = """" & strArg & """"
				End With
				.Start()
			End If
			Do While Not .WaitForExit(System.Int32.MaxValue)
				If .HasExited Then Exit Do
				ret = .ExitCode
			Loop
			' The exit code is read before the Process is disposed, which releases its handle.
			ret = .ExitCode
			.Dispose()
			Return ret
		End With
	End Function

End Module
