Imports System.Threading

Public Class RunningDialog
    '実行中(Form表示時に実行開始)
    Friend runFileName As String
    Private cnt As Integer = 0

    Private Sub RunningDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' タイトルの設定
        Me.Text = String.Format(My.Resources.frmTextRunning, My.Application.Info.Title)
        LabelFileName.Text = My.Resources.txtRunningFileName
        TextFileName.Text = runFileName
        LabelRunning.Text = My.Resources.txtRunning
        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor
        Cancel_Button.Cursor = Cursors.Arrow

        ' 単発でイベント処理開始
        With EffectTimer
            .Interval = 1000
            .Start()
        End With

        Dim RunTimer As Threading.Timer  ' State,Period をNothing(C#でnull)にすることができるのはオブジェクト。Coutinueする。
        ' Due time 0 and period Infinite run RunTimerTick once, on a thread-pool thread, so the
        ' solver runs without blocking the UI thread; the state is the UI thread's context.
        RunTimer = New Threading.Timer(AddressOf Me.RunTimerTick, SynchronizationContext.Current, 0, Threading.Timeout.Infinite)

    End Sub
    Private Sub EffectTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffectTimer.Tick
        With LabelRunning
            Select Case cnt
                ' At one tick per second, after ten ticks the label resets, so at most ten "..."
                ' are appended.
                Case 10
                    .Text = My.Resources.txtRunning
                    cnt = 0
                Case Else
                    .Text &= txtDot
                    cnt += 1
            End Select
        End With
        Me.Refresh()
    End Sub
    Private Sub RunTimerTick(ByVal state As Object)

        Dim rtn As Integer
        Try
            rtn = RunProgram(CallSolverExe, runFileName, ProcessWindowStyle.Hidden, True)
        Catch ex As Exception
            ' -10 is recorded when RunProgram throws.
            rtn = -10
        End Try
        runFileName = Nothing

        ' On the UI thread, and only while the dialog is still open (not cancelled), the result is
        ' recorded and setting DialogResult closes the modal dialog.
        CType(state, SynchronizationContext).Post(
            Sub()
                If Me.DialogResult <> System.Windows.Forms.DialogResult.None Then Return
                solvRtn = rtn
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End Sub, Nothing)
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Kills every process with the solver's file name, not only the one started here.
        For Each prs As System.Diagnostics.Process In System.Diagnostics.Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(CallSolverExe))
            prs.Kill()
        Next
        EffectTimer.Stop()
        solvRtn = 200
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
