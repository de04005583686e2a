<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SHAKE3DForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SHAKE3DForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.EndButton = New System.Windows.Forms.Button()
        Me.RunButton = New System.Windows.Forms.Button()
        Me.InputFileListView = New System.Windows.Forms.ListView()
        Me.ColFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.AddFileButton = New System.Windows.Forms.Button()
        Me.ReadListButton = New System.Windows.Forms.Button()
        Me.DelButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OutListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalyzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.jaJPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.EndButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RunButton, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'EndButton
        '
        resources.ApplyResources(Me.EndButton, "EndButton")
        Me.EndButton.Name = "EndButton"
        '
        'RunButton
        '
        resources.ApplyResources(Me.RunButton, "RunButton")
        Me.RunButton.Name = "RunButton"
        '
        'InputFileListView
        '
        resources.ApplyResources(Me.InputFileListView, "InputFileListView")
        Me.InputFileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColFile, Me.ColResult})
        Me.InputFileListView.GridLines = True
        Me.InputFileListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.InputFileListView.Name = "InputFileListView"
        Me.InputFileListView.UseCompatibleStateImageBehavior = False
        Me.InputFileListView.View = System.Windows.Forms.View.Details
        '
        'ColFile
        '
        resources.ApplyResources(Me.ColFile, "ColFile")
        '
        'ColResult
        '
        resources.ApplyResources(Me.ColResult, "ColResult")
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.AddFileButton, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ReadListButton, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DelButton, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ClearButton, 3, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'AddFileButton
        '
        resources.ApplyResources(Me.AddFileButton, "AddFileButton")
        Me.AddFileButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AddFileButton.Name = "AddFileButton"
        '
        'ReadListButton
        '
        resources.ApplyResources(Me.ReadListButton, "ReadListButton")
        Me.ReadListButton.Name = "ReadListButton"
        '
        'DelButton
        '
        resources.ApplyResources(Me.DelButton, "DelButton")
        Me.DelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DelButton.Name = "DelButton"
        '
        'ClearButton
        '
        resources.ApplyResources(Me.ClearButton, "ClearButton")
        Me.ClearButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClearButton.Name = "ClearButton"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AnalyzeToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.HelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFileToolStripMenuItem, Me.SelectListToolStripMenuItem, Me.ToolStripSeparator1, Me.OutListToolStripMenuItem, Me.ToolStripSeparator2, Me.EndToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'AddFileToolStripMenuItem
        '
        Me.AddFileToolStripMenuItem.Name = "AddFileToolStripMenuItem"
        resources.ApplyResources(Me.AddFileToolStripMenuItem, "AddFileToolStripMenuItem")
        '
        'SelectListToolStripMenuItem
        '
        Me.SelectListToolStripMenuItem.Name = "SelectListToolStripMenuItem"
        resources.ApplyResources(Me.SelectListToolStripMenuItem, "SelectListToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'OutListToolStripMenuItem
        '
        Me.OutListToolStripMenuItem.Name = "OutListToolStripMenuItem"
        resources.ApplyResources(Me.OutListToolStripMenuItem, "OutListToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'EndToolStripMenuItem
        '
        Me.EndToolStripMenuItem.Name = "EndToolStripMenuItem"
        resources.ApplyResources(Me.EndToolStripMenuItem, "EndToolStripMenuItem")
        '
        'AnalyzeToolStripMenuItem
        '
        Me.AnalyzeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunToolStripMenuItem})
        Me.AnalyzeToolStripMenuItem.Name = "AnalyzeToolStripMenuItem"
        resources.ApplyResources(Me.AnalyzeToolStripMenuItem, "AnalyzeToolStripMenuItem")
        '
        'RunToolStripMenuItem
        '
        Me.RunToolStripMenuItem.Name = "RunToolStripMenuItem"
        resources.ApplyResources(Me.RunToolStripMenuItem, "RunToolStripMenuItem")
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.jaJPToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        '
        'jaJPToolStripMenuItem
        '
        Me.jaJPToolStripMenuItem.Name = "jaJPToolStripMenuItem"
        resources.ApplyResources(Me.jaJPToolStripMenuItem, "jaJPToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'VerToolStripMenuItem
        '
        Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
        resources.ApplyResources(Me.VerToolStripMenuItem, "VerToolStripMenuItem")
        '
        'SHAKE3DForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.InputFileListView)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "SHAKE3DForm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RunButton As System.Windows.Forms.Button
    Friend WithEvents InputFileListView As System.Windows.Forms.ListView
    Friend WithEvents ColFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AddFileButton As System.Windows.Forms.Button
    Friend WithEvents ReadListButton As System.Windows.Forms.Button
    Friend WithEvents EndButton As System.Windows.Forms.Button
    Friend WithEvents DelButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OutListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalyzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jaJPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
