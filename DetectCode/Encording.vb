Namespace DetectCode

	''' <summary>
	''' リストファイルの文字コードを判定する
	''' </summary>
	Public Class Encording

		''' <summary>
		''' バイト列の文字コードを返す。判定できない時(空、ASCIIのみ)はNothing
		''' </summary>
		Public Shared Function GetCode(ByVal bytes As Byte()) As System.Text.Encoding
			Dim len As Integer = bytes.Length

			' BOM
			If len >= 3 AndAlso bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
				' EF BB BF is the UTF-8 byte order mark; the BOM checks run before any content
				' scan, so a marked file is never scored.
				Return System.Text.Encoding.UTF8
			End If
			' FF FE marks little-endian UTF-16 and FE FF (next check) big-endian; each needs at
			' least two bytes.
			If len >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
				Return System.Text.Encoding.Unicode
			End If
			If len >= 2 AndAlso bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
				Return System.Text.Encoding.BigEndianUnicode
			End If

			' ISO-2022-JP(エスケープシーケンス ESC $ / ESC ( )、8bit文字の有無
			Dim has8bit As Boolean = False
			' The scan does not stop at the first 8-bit byte: an ESC followed by "$" or "(" later
			' in the array still returns code page 50220, and only when at least two bytes follow
			' the ESC.
			For i As Integer = 0 To len - 1
				If bytes(i) >= &H80 Then
					has8bit = True
				ElseIf bytes(i) = &H1B AndAlso i + 2 < len AndAlso (bytes(i + 1) = &H24 OrElse bytes(i + 1) = &H28) Then
					Return System.Text.Encoding.GetEncoding(50220)
				End If
			Next
			' No escape and no byte at or above 0x80, which includes an empty array, leaves
			' nothing to tell apart, so Nothing is returned.
			If Not has8bit Then Return Nothing

			' BOMなしの8bit文字: 並びが合う文字コードのうち、マルチバイト文字として読める数が多いもの
			Dim utf8 As Integer = CountUTF8(bytes)
			' Valid UTF-8 wins outright; since an 8-bit byte exists here, a valid result always
			' counts at least one multibyte character.
			If utf8 >= 0 Then Return System.Text.Encoding.UTF8
			Dim sjis As Integer = CountSJIS(bytes)
			Dim euc As Integer = CountEUC(bytes)
			If sjis < 0 AndAlso euc < 0 Then Return Nothing
			' A -1 loses to any valid count, and a tie goes to 932: sjis=-1, euc=3 gives 51932;
			' sjis=2, euc=2 gives 932.
			If euc > sjis Then Return System.Text.Encoding.GetEncoding(51932)
			Return System.Text.Encoding.GetEncoding(932)
		End Function

		' 以下、並びが合わなければ-1、合えばマルチバイト文字の数を返す
		Private Shared Function CountUTF8(ByVal b As Byte()) As Integer
			Dim cnt As Integer = 0
			Dim i As Integer = 0
			Do While i < b.Length
				Dim follow As Integer
				' Lead bytes C2-DF take one continuation byte, E0-EF two, F0-F4 three; 80-C1 and
				' F5-FF reject the array.
				If b(i) < &H80 Then
					follow = 0
				ElseIf b(i) >= &HC2 AndAlso b(i) <= &HDF Then
					follow = 1
				ElseIf b(i) >= &HE0 AndAlso b(i) <= &HEF Then
					follow = 2
				ElseIf b(i) >= &HF0 AndAlso b(i) <= &HF4 Then
					follow = 3
				Else
					Return -1
				End If
				' A sequence cut off at the end rejects the array; for example, a final E3 81 has
				' i+2 equal to the length.
				If i + follow >= b.Length Then Return -1
				For j As Integer = 1 To follow
					If b(i + j) < &H80 OrElse b(i + j) > &HBF Then Return -1
				Next
				If follow > 0 Then cnt += 1
				i += follow + 1
			Loop
			Return cnt
		End Function

		Private Shared Function CountSJIS(ByVal b As Byte()) As Integer
			Dim cnt As Integer = 0
			Dim i As Integer = 0
			Do While i < b.Length
				' ASCII and the single-byte range A1-DF advance one byte and are not counted.
				If b(i) < &H80 OrElse (b(i) >= &HA1 AndAlso b(i) <= &HDF) Then
					i += 1
				ElseIf (b(i) >= &H81 AndAlso b(i) <= &H9F) OrElse (b(i) >= &HE0 AndAlso b(i) <= &HFC) Then
					' A lead byte in 81-9F or E0-FC needs a trail in 40-FC other than 7F; a lead
					' as the last byte rejects the array.
					If i + 1 >= b.Length OrElse b(i + 1) < &H40 OrElse b(i + 1) = &H7F OrElse b(i + 1) > &HFC Then Return -1
					cnt += 1
					i += 2
				Else
					Return -1
				End If
			Loop
			Return cnt
		End Function

		Private Shared Function CountEUC(ByVal b As Byte()) As Integer
			Dim cnt As Integer = 0
			Dim i As Integer = 0
			Do While i < b.Length
				Dim size As Integer
				If b(i) < &H80 Then
					size = 1
				ElseIf b(i) = &H8E Then
					size = 2
				ElseIf b(i) = &H8F Then
					size = 3
				ElseIf b(i) >= &HA1 AndAlso b(i) <= &HFE Then
					size = 2
				Else
					Return -1
				End If
				If i + size > b.Length Then Return -1
				For j As Integer = 1 To size - 1
					If b(i + j) < &HA1 OrElse b(i + j) > &HFE Then Return -1
				Next
				If size > 1 Then cnt += 1
				i += size
			Loop
			Return cnt
		End Function

	End Class

End Namespace
