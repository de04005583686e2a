Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SHAKE3D.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 追加(&amp;A)....
        '''</summary>
        Friend ReadOnly Property AddFileButton_Text() As String
            Get
                Return ResourceManager.GetString("AddFileButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ファイル追加(&amp;A)....
        '''</summary>
        Friend ReadOnly Property AddFileToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("AddFileToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 解析(&amp;A)....
        '''</summary>
        Friend ReadOnly Property AnalyzeToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("AnalyzeToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to クリア&amp;...
        '''</summary>
        Friend ReadOnly Property ClearButton_Text() As String
            Get
                Return ResourceManager.GetString("ClearButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ファイル名.
        '''</summary>
        Friend ReadOnly Property ColFile_Text() As String
            Get
                Return ResourceManager.GetString("ColFile_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ...
        '''</summary>
        Friend ReadOnly Property ColResult_Text() As String
            Get
                Return ResourceManager.GetString("ColResult_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &amp;検出した外角から構造ベクトルを作成する
        '''</summary>
        Friend ReadOnly Property DelButton_Text() As String
            Get
                Return ResourceManager.GetString("DelButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &amp;構造ベクトルをテキスト出力する
        '''</summary>
        Friend ReadOnly Property EndButton_Text() As String
            Get
                Return ResourceManager.GetString("EndButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 終了(&amp;X).
        '''</summary>
        Friend ReadOnly Property EndToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("EndToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to English.
        '''</summary>
        Friend ReadOnly Property EnglishToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("EnglishToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ファイル(&amp;F).
        '''</summary>
        Friend ReadOnly Property FileToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("FileToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to このメニュー項目を使用して、実行を中止します。.
        '''</summary>
        Friend ReadOnly Property frmTextRunning() As String
            Get
                Return ResourceManager.GetString("frmTextRunning", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ヘルプ(&amp;H).
        '''</summary>
        Friend ReadOnly Property HelpToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("HelpToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Japanese.
        '''</summary>
        Friend ReadOnly Property jaJPToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("jaJPToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 言語設定.
        '''</summary>
        Friend ReadOnly Property LanguageToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("LanguageToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to メニューバー.
        '''</summary>
        Friend ReadOnly Property MenuStrip1_Text() As String
            Get
                Return ResourceManager.GetString("MenuStrip1_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ダイアログを、閉じることはできません.
        '''</summary>
        Friend ReadOnly Property msgCancelRun() As String
            Get
                Return ResourceManager.GetString("msgCancelRun", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 実行中
        '''</summary>
        Friend ReadOnly Property msgRun() As String
            Get
                Return ResourceManager.GetString("msgRun", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to リストに出力(&amp;O)....
        '''</summary>
        Friend ReadOnly Property OutListToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("OutListToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 雨量ファイル一覧.
        '''</summary>
        Friend ReadOnly Property ReadListButton_Text() As String
            Get
                Return ResourceManager.GetString("ReadListButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 実行(&amp;R).
        '''</summary>
        Friend ReadOnly Property RunButton_Text() As String
            Get
                Return ResourceManager.GetString("RunButton_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 実行(&amp;R).
        '''</summary>
        Friend ReadOnly Property RunToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("RunToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 読込(&amp;L)....
        '''</summary>
        Friend ReadOnly Property SelectListToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("SelectListToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 構造ベクトル作成.
        '''</summary>
        Friend ReadOnly Property strAppTitle() As String
            Get
                Return ResourceManager.GetString("strAppTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to-.
        '''</summary>
        Friend ReadOnly Property strFileFilter() As String
            Get
                Return ResourceManager.GetString("strFileFilter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up the localized name of the developer.
        '''</summary>
        Friend ReadOnly Property strFENSABEX() As String
            Get
                Return ResourceManager.GetString("strFENSABEX", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to *.*|*.*.
        '''</summary>
        Friend ReadOnly Property strMSFileFilter() As String
            Get
                Return ResourceManager.GetString("strMSFileFilter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to リストファイルを指定して下さい.
        '''</summary>
        Friend ReadOnly Property strOpenListFileTitle() As String
            Get
                Return ResourceManager.GetString("strOpenListFileTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to メッセージファイルを指定して下さい.
        '''</summary>
        Friend ReadOnly Property strOpenMSFileTitle() As String
            Get
                Return ResourceManager.GetString("strOpenMSFileTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rerun 再実行.
        '''</summary>
        Friend ReadOnly Property strRerun() As String
            Get
                Return ResourceManager.GetString("strRerun", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Run 実行.
        '''</summary>
        Friend ReadOnly Property strRun() As String
            Get
                Return ResourceManager.GetString("strRun", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to *.*.
        '''</summary>
        Friend ReadOnly Property strSaveListFileFilter() As String
            Get
                Return ResourceManager.GetString("strSaveListFileFilter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ファイル名をつけて保存.
        '''</summary>
        Friend ReadOnly Property strSaveListFileTitle() As String
            Get
                Return ResourceManager.GetString("strSaveListFileTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Application Version is .
        '''</summary>
        Friend ReadOnly Property strVerIs() As String
            Get
                Return ResourceManager.GetString("strVerIs", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 実行中.
        '''</summary>
        Friend ReadOnly Property txtRunning() As String
            Get
                Return ResourceManager.GetString("txtRunning", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to -.
        '''</summary>
        Friend ReadOnly Property txtRunningFileName() As String
            Get
                Return ResourceManager.GetString("txtRunningFileName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to バージョン情報(&amp;V).
        '''</summary>
        Friend ReadOnly Property VerToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("VerToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
