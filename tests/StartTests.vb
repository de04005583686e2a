''' <summary>
''' Opening the form directly shows the licence message "Key Not Found. (7)" and then the form
''' closes.
''' </summary>
Public Class StartTests

	<Fact>
	Public Sub LicenceRefusalShowsKeyNotFoundAndCloses()
		Dim form As New SHAKE3DForm
		Dim closed As Boolean = False
		AddHandler form.FormClosed, Sub() closed = True
		Dim texts = Answer(OK)
		form.Show()
		Application.DoEvents()
		Assert.Equal({"Key Not Found. (7)"}, texts)
		Assert.True(closed)
	End Sub

End Class
