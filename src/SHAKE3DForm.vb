' Runs a batch of input files through a modal running dialog, after a key check at load. Files
' enter the list view either one at a time through OpenFiles or from a list file. RunButton_Click
' takes them back out, shows RunningDialog once per file, and writes the shared solvRtn code into
' each row's result column. Shared state such as InputDataFiles, ListFile, RunFiles, isList and
' solvRtn lives outside this class. ChangeButtonEnabled keeps the add, delete, clear and run
' controls in line with whether the list is empty, and the run menu item mirrors the run button's
' state and text.
Imports System.IO
Imports System.Threading

Public Class SHAKE3DForm

	' CheckHaspのインスタンス作成
	Dim chk As New CheckHasp.CheckHasp
	''' <summary>
	''' progNo and msize are passed unchanged, with the batch code, to chk.CheckHasp in the Load
	''' handler.
	''' </summary>
	Const progNo As Integer = 11
	Const msize As Integer = 8

	''' <summary>
	''' フォームを閉じた時の処理であるFormClosedイベントハンドラ
	''' </summary>
	Private Sub SHAKE3DForm_FormClosed(
			ByVal sender As System.Object,
			ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Any logout exception is swallowed, so a failing logout cannot interrupt closing the
		' form.
		Try
			Dim ret As Integer = chk.HaspLogout()
		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' フォームの初期化
	''' </summary>
	Private Sub SHAKE3DForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' サービス検証
		Dim msgtxt As String = ""
		Dim ret As CheckHasp.CheckHasp.CheckHaspError

		ret = chk.CheckHasp(progNo, msize, CheckHasp.CheckHasp.fensabexBatchCode.bshake3d.ToString())

		' Only Expired and NoFind_config get their own message; every other non-success code is
		' reported as key not found.
		Select Case ret
			Case CheckHasp.CheckHasp.CheckHaspError.No_Error
			Case CheckHasp.CheckHasp.CheckHaspError.Expired
				msgtxt = "Key has expired."
			Case CheckHasp.CheckHasp.CheckHaspError.NoFind_config
				msgtxt = "ConfigFile Not Found."
			Case Else
				msgtxt = "Key Not Found."
		End Select

		If ret <> CheckHasp.CheckHasp.CheckHaspError.No_Error Then
			' The message ends with ret's hash code in parentheses, for example "Key has expired.
			' (n)".
			MessageBox.Show(msgtxt & Space(1) & "(" & ret.GetHashCode & ")",
							AppTitle,
							MessageBoxButtons.OK,
							MessageBoxIcon.Error)
			' Close does not return from this method, so the setup below still runs before the
			' form goes away.
			Me.Close()
		End If

		Me.Text = AppTitle

		'入力ファイルのリストビューの初期化
		InitializeListView(InputFileListView)
		' Passing 1 disables delete, clear, run and list output and enables both add buttons,
		' because the list starts empty.
		ChangeButtonEnabled(False, 1)

		'言語のチェック
		Dim lang As String = System.Threading.Thread.CurrentThread.CurrentUICulture.Name
		' Only the exact name ja-JP selects Japanese; any other name, such as ja or en-GB, checks
		' the English item.
		If lang = "ja-JP" Then
			EnglishToolStripMenuItem.Checked = False
			jaJPToolStripMenuItem.Checked = True
		Else
			EnglishToolStripMenuItem.Checked = True
			jaJPToolStripMenuItem.Checked = False
		End If
	End Sub

	''' <summary>
	''' ファイルを追加ボタンClickイベントハンドラ
	''' </summary>
	Private Sub AddFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFileButton.Click

		isList = False
		' OpenFiles receives isList = False and fills InputDataFiles; the list view is touched
		' only when it returns True.
		If OpenFiles(isList, InputDataFiles) Then
			AddItemsToListView(InputFileListView, InputDataFiles)
			' 配列クリア
			Array.Clear(InputDataFiles, 0, InputDataFiles.Length)
			' Without the second argument the add buttons keep their state, so more files can
			' still be added to a non-empty list.
			ChangeButtonEnabled(True)
		End If
	End Sub

	''' <summary>
	''' ファイルを追加メニューClickイベントハンドラ
	''' </summary>
	Private Sub AddFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFileToolStripMenuItem.Click
		AddFileButton_Click(sender, e)
	End Sub

	''' <summary>
	''' リストを読み込むボタンClickイベントハンドラ
	''' </summary>
	Private Sub ReadListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadListButton.Click

		isList = True
		If OpenFiles(isList, ListFile) Then
			' Only the first selected list file is read, and its entries replace InputDataFiles.
			InputDataFiles = GetItemsFromListFile(ListFile(0))
			AddItemsToListView(InputFileListView, InputDataFiles)
			Array.Clear(ListFile, 0, ListFile.Length)
			ChangeButtonEnabled(True)
		End If
	End Sub

	''' <summary>
	''' リストを読み込むメニューClickイベントハンドラ
	''' </summary>
	Private Sub SelectListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectListToolStripMenuItem.Click
		ReadListButton_Click(sender, e)
	End Sub

	''' <summary>
	''' 選択削除ボタンClickイベントハンドラ
	''' </summary>
	Private Sub DelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelButton.Click
		With InputFileListView
			For Each item As ListViewItem In .SelectedItems
				.Items.Remove(item)
			Next

			' Once the last row is gone, the controls return to the empty-list state set at load.
			If .Items.Count = 0 Then
				ChangeButtonEnabled(False, 1)
			End If
		End With
	End Sub

	''' <summary>
	''' クリアボタンClickイベントハンドラ
	''' </summary>
	Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
		InputFileListView.Items.Clear()
		ChangeButtonEnabled(False, 1)
	End Sub

	''' <summary>
	''' 実行ボタンClickイベントハンドラ
	''' </summary>
	Private Sub RunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click

		ClearResult(InputFileListView)
		RunFiles = GetItemsFromListView(InputFileListView)

		Dim buf As String
		For i As Integer = 0 To UBound(RunFiles)

			' solvRtn is preset to 255 before each dialog, so if nothing changes it while the
			' dialog is shown, the batch stops with the not-found message.
			solvRtn = 255

			'runFileNameに実行するファイル名を入れる
			With My.Forms.RunningDialog
				.runFileName = RunFiles(i)
				.ShowDialog()
			End With
			If My.Forms.RunningDialog.DialogResult <> DialogResult.None Then
				My.Forms.RunningDialog.Close()
			End If

			buf = Nothing
			' Codes 255 and 200 abort the whole batch: later files are not run and the completion
			' message is skipped. Code 0, code 500 and any other code only label the row, and the
			' loop continues.
			Select Case solvRtn
				Case 0
					buf = "OK"
				Case 255
					MessageBox.Show("HASP Not Found.", AppTitle, MessageBoxButtons.OK, MessageBoxIcon.None)
					GoTo RunEnd
				Case 200
					'中止ボタンが押された時
					MessageBox.Show(My.Resources.msgCancelRun, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.None)
					GoTo RunEnd
				Case 500
					buf = "File Not Found"
				Case Else
					buf = "Error"
			End Select
			' Column 1 is the result column, so RunFiles(i) has to come from row i for the label
			' to land on the right file.
			InputFileListView.Items(i).SubItems(1).Text = buf
		Next

		MessageBox.Show(My.Resources.msgRun, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

RunEnd:
		Array.Clear(RunFiles, 0, RunFiles.Length)
		' The completed path and the aborted paths both end here; txtRunButton(1) replaces the
		' caption that ChangeButtonEnabled set from txtRunButton(0).
		RunButton.Text = txtRunButton(1)

	End Sub

	''' <summary>
	''' 実行メニューClickイベントハンドラ
	''' </summary>
	Private Sub RunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunToolStripMenuItem.Click
		RunButton_Click(sender, e)
	End Sub

	''' <summary>
	''' リストファイルを出力メニューClickイベントハンドラ
	''' </summary>
	Private Sub OutListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutListToolStripMenuItem.Click
		OutputListFile(InputFileListView)
	End Sub

	''' <summary>
	''' 終了ボタンClickイベントハンドラ
	''' </summary>
	Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
		Me.Close()
	End Sub

	''' <summary>
	''' 終了メニューClickイベントハンドラ
	''' </summary>
	Private Sub EndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndToolStripMenuItem.Click
		Me.Close()
	End Sub

	''' <summary>
	''' 英語設定のメニューClickイベントハンドラ
	''' </summary>
	Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click

		EnglishToolStripMenuItem.Checked = True
		jaJPToolStripMenuItem.Checked = False

		' ChangeUICulture switches the culture used for resource lookups, so SetText can then
		' reload every visible caption from My.Resources.
		My.Application.ChangeUICulture("en-US")
		SetText()
	End Sub

	''' <summary>
	''' 日本語設定のメニューClickイベントハンドラ
	''' </summary>
	Private Sub jaJPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jaJPToolStripMenuItem.Click

		EnglishToolStripMenuItem.Checked = False
		jaJPToolStripMenuItem.Checked = True

		My.Application.ChangeUICulture("ja-JP")
		SetText()
	End Sub

	''' <summary>
	''' 言語変更後にテキストを設定し直す
	''' </summary>
	Private Sub SetText()

		'メニュー
		FileToolStripMenuItem.Text = My.Resources.FileToolStripMenuItem_Text
		AddFileToolStripMenuItem.Text = My.Resources.AddFileToolStripMenuItem_Text
		SelectListToolStripMenuItem.Text = My.Resources.SelectListToolStripMenuItem_Text
		OutListToolStripMenuItem.Text = My.Resources.OutListToolStripMenuItem_Text
		EndToolStripMenuItem.Text = My.Resources.EndToolStripMenuItem_Text
		AnalyzeToolStripMenuItem.Text = My.Resources.AnalyzeToolStripMenuItem_Text
		RunToolStripMenuItem.Text = My.Resources.RunToolStripMenuItem_Text
		LanguageToolStripMenuItem.Text = My.Resources.LanguageToolStripMenuItem_Text
		EnglishToolStripMenuItem.Text = My.Resources.EnglishToolStripMenuItem_Text
		jaJPToolStripMenuItem.Text = My.Resources.jaJPToolStripMenuItem_Text
		HelpToolStripMenuItem.Text = My.Resources.HelpToolStripMenuItem_Text
		VerToolStripMenuItem.Text = My.Resources.VerToolStripMenuItem_Text

		'リストビュー
		With InputFileListView
			.Columns(0).Text = My.Resources.ColFile_Text
			.Columns(1).Text = My.Resources.ColResult_Text
		End With

		'ボタン
		AddFileButton.Text = My.Resources.AddFileButton_Text
		ReadListButton.Text = My.Resources.ReadListButton_Text
		DelButton.Text = My.Resources.DelButton_Text
		ClearButton.Text = My.Resources.ClearButton_Text
		' Setting this caption also updates the run menu item through RunButton_TextChanged.
		RunButton.Text = My.Resources.RunButton_Text
		EndButton.Text = My.Resources.EndButton_Text

	End Sub

	''' <summary>
	''' バージョンメニューClickイベントハンドラ
	''' </summary>
	Private Sub VerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerToolStripMenuItem.Click
		About.ShowDialog()
	End Sub

	''' <summary>
	''' ボタンの有効・無効を切り替える
	''' </summary>
	Private Sub ChangeButtonEnabled(ByVal bln As Boolean, Optional ByVal addButtons As Byte = 0)

		' When addButtons is nonzero, the add buttons are set to the opposite of bln; with the default
		' 0 they are left as they are.
		If addButtons <> 0 Then
			ReadListButton.Enabled = Not bln
			AddFileButton.Enabled = Not bln
		End If

		DelButton.Enabled = bln
		ClearButton.Enabled = bln
		RunButton.Enabled = bln
		' Every call resets the run button caption to txtRunButton(0), which the TextChanged
		' handler copies to the run menu.
		RunButton.Text = txtRunButton(0)
		OutListToolStripMenuItem.Enabled = bln
	End Sub

	''' <summary>
	''' 実行メニューを実行ボタンと同期
	''' </summary>
	Private Sub RunButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunButton.EnabledChanged
		' Keeps the menu item disabled whenever the button is, including in the empty-list state.
		RunToolStripMenuItem.Enabled = RunButton.Enabled
	End Sub

	''' <summary>
	''' 実行メニューのテキストを実行ボタンと同期
	''' </summary>
	Private Sub RunButton_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunButton.TextChanged
		RunToolStripMenuItem.Text = RunButton.Text
	End Sub

End Class
