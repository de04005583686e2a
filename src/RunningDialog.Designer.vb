<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RunningDialog
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RunningDialog))
        Me.EffectTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LabelRunning = New System.Windows.Forms.Label()
        Me.TextFileName = New System.Windows.Forms.TextBox()
        Me.LabelFileName = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelRunning
        '
        resources.ApplyResources(Me.LabelRunning, "LabelRunning")
        Me.LabelRunning.Name = "LabelRunning"
        '
        'TextFileName
        '
        resources.ApplyResources(Me.TextFileName, "TextFileName")
        Me.TextFileName.Name = "TextFileName"
        Me.TextFileName.ReadOnly = True
        '
        'LabelFileName
        '
        resources.ApplyResources(Me.LabelFileName, "LabelFileName")
        Me.LabelFileName.Name = "LabelFileName"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'RunningDialog
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.LabelRunning)
        Me.Controls.Add(Me.TextFileName)
        Me.Controls.Add(Me.LabelFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RunningDialog"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EffectTimer As System.Windows.Forms.Timer
    Friend WithEvents LabelRunning As System.Windows.Forms.Label
    Friend WithEvents TextFileName As System.Windows.Forms.TextBox
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
