' Stand-in for the 3D analysis solver ms3slv.exe, an outside program that is not rebuilt here.
' It only reads the input file named on its command line and answers with the exit code:
' 0 when the file was read, 500 when it is not there, 1 when it cannot be used (empty).
Module ms3slv

	Function Main(ByVal args As String()) As Integer
		Dim inputFile As String = args(0)
		If Not System.IO.File.Exists(inputFile) Then Return 500
		If System.IO.File.ReadAllText(inputFile).Trim() = "" Then Return 1
		Return 0
	End Function

End Module
