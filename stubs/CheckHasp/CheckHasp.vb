' Stand-in for the hardware licence key (HASP) check, which this machine does not have.
' It is not the real check: no key is ever attached here, so CheckHasp always answers
' NoFind_Key, and nothing (setting, file, date, argument or test) makes it answer No_Error.
Namespace CheckHasp

	Public Class CheckHasp

		Public Enum CheckHaspError
			No_Error = 0
			Expired = 1
			NoFind_config = 2
			NoFind_Key = 7
		End Enum

		Public Enum fensabexBatchCode
			bshake3d
		End Enum

		Public Function CheckHasp(ByVal progNo As Integer, ByVal msize As Integer, ByVal code As String) As CheckHaspError
			Return CheckHaspError.NoFind_Key
		End Function

		Public Function HaspLogout() As Integer
			Return 0
		End Function

	End Class

End Namespace
