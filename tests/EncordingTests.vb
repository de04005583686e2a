Imports System.Text
Imports DetectCode

Public Class EncordingTests

	<Fact>
	Public Sub GetCodeTellsEachEncodingAndNothingWhenItCannotTell()
		' The kanji make every Japanese encoding of this text contain 8-bit bytes, and the 50220
		' encoder emits escape sequences for them.
		Dim text As String = "C:\解析\入力データ.ms3"
		Dim utf8 As Byte() = Encoding.UTF8.GetBytes(text)
		Assert.Equal(65001, Encording.GetCode(Encoding.UTF8.GetPreamble().Concat(utf8).ToArray()).CodePage)
		Assert.Equal(1200, Encording.GetCode(Encoding.Unicode.GetPreamble().Concat(Encoding.Unicode.GetBytes(text)).ToArray()).CodePage)
		Assert.Equal(1201, Encording.GetCode(Encoding.BigEndianUnicode.GetPreamble().Concat(Encoding.BigEndianUnicode.GetBytes(text)).ToArray()).CodePage)
		Assert.Equal(50220, Encording.GetCode(Encoding.GetEncoding(50220).GetBytes(text)).CodePage)
		Assert.Equal(932, Encording.GetCode(Encoding.GetEncoding(932).GetBytes(text)).CodePage)
		Assert.Equal(51932, Encording.GetCode(Encoding.GetEncoding(51932).GetBytes(text)).CodePage)
		' Without the preamble the same bytes reach the UTF-8 scan instead of the BOM check.
		Assert.Equal(65001, Encording.GetCode(utf8).CodePage)
		' Empty and ASCII-only input stop at the 8-bit check and give Nothing.
		Assert.Null(Encording.GetCode({}))
		Assert.Null(Encording.GetCode(Encoding.ASCII.GetBytes("C:\data\a.ms3")))
	End Sub

End Class
