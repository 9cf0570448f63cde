Namespace Cryptography.Providers

	''' <summary>
	''' Stores nothing: Read always returns an empty string and Write returns at once.
	''' </summary>
	Public Class RALTENORKeyMgmtNone
		Inherits RALTENOR.Cryptography.KeyManagement.RALTENORKeyMgmtProvider
		'-----------------------------------------------------------------------------
		'	Class:	RALTENORKeyMgmtNone
		'	Desc: 	This class implements the RALTENORKeyMgmtProvider
		'			interface for the None provider.  
		'-----------------------------------------------------------------------------

		Public Overrides Function Read() As String
			Return ("")
		End Function

		Public Overrides Sub Write()
			Return
		End Sub

	End Class
End Namespace
