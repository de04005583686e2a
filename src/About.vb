''' <summary>
''' Fills an About dialog on load from assembly information and resources, and closes it when OK is
''' clicked.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextBoxDescription.BorderStyle = System.Windows.Forms.BorderStyle.None

        'All propertiy must set in Assembly Information.
        'Dialog Title
        Dim AppTitle As String = ""
        ' An empty assembly title falls back to the assembly name without its extension, so
        ' "Tool.exe" gives "Tool".
        If My.Application.Info.Title = "" Then
            AppTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        Else
            AppTitle = My.Application.Info.Title
        End If
        ' The designer caption is used as a format string, so it must contain a {0} placeholder
        ' for the title.
        Me.Text = String.Format(Me.Text, AppTitle)

        'Read Text from Source
        Dim strAppTitle As String = My.Resources.strAppTitle
        Dim strAppDescription As String = String.Format(My.Resources.strVerIs, My.Application.Info.Version.ToString())
        Dim strAppCopyRight As String = My.Application.Info.Copyright
        ' Space(8) indents the developer and company lines by eight spaces.
        Dim strDeveloper As String = Space(8) + My.Resources.strFENSABEX
        Dim appInfoCmp As String = Nothing
        Dim Company As String = Space(8) + "(http://www.devcompany.example)"
        Me.TextBoxDescription.Text = strAppTitle + vbCrLf + appInfoCmp + vbCrLf + vbCrLf + strAppDescription + vbCrLf + vbCrLf + strAppCopyRight + vbCrLf + vbCrLf + vbCrLf + strDeveloper + vbCrLf + Company

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
