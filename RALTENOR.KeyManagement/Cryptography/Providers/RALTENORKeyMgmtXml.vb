Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Security.Permissions

Namespace Cryptography.Providers

	''' <summary>
	''' Locations are used as full file paths, unlike the isolated storage provider, which keeps
	''' only the file name.
	''' </summary>
	Public Class RALTENORKeyMgmtXml
		Inherits RALTENOR.Cryptography.KeyManagement.RALTENORKeyMgmtProvider
		'-----------------------------------------------------------------------------
		'	Class:	RALTENORKeyMgmtXml
		'	Desc: 	This class implements the RALTENORKeyMgmtProvider
		'			interface for storing key information in Xml files.
		'-----------------------------------------------------------------------------

#Region " Read "
		Public Overrides Function Read() As String
			Dim strPublicKey As String = String.Empty
			Dim strPrivateKey As String = String.Empty

			Try
				Select Case KeyType
					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.RSA
						' A missing file makes File.ReadAllText throw, and the exception is passed
						' on to the caller.
						strPublicKey = File.ReadAllText(ConfigurationProvider.PublicLocation, System.Text.Encoding.UTF8)
						strPrivateKey = File.ReadAllText(ConfigurationProvider.PrivateLocation, System.Text.Encoding.UTF8)
						'If the key was stored in plaintext, set the encrypt flag to false
						If strPrivateKey.StartsWith("<") Then EncryptKeyInfo = False

						' The plaintext test looks only at the first character of the private file
						' and decides for both files.
						If EncryptKeyInfo Then
							strPublicKey = DecryptAllText(strPublicKey)
							strPrivateKey = DecryptAllText(strPrivateKey)
						End If

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = File.ReadAllText(ConfigurationProvider.PrivateLocation, System.Text.Encoding.UTF8)
						'If the key was stored in plaintext, set the encrypt flag to false
						If strPrivateKey.StartsWith("<") Then EncryptKeyInfo = False

						If EncryptKeyInfo Then
							strPrivateKey = DecryptAllText(strPrivateKey)
						End If

				End Select

				'Now set the attributes
				SetKeyProperties(strPrivateKey)
			Catch ex As Exception
				Throw ex
			End Try

			Return strPrivateKey

		End Function
#End Region
#Region " Write "
		Public Overrides Sub Write()
			Try
				Dim strPrivateKey As String
				Dim strPublicKey As String

				Select Case KeyType
					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.RSA
						strPrivateKey = PrivateKey
						strPublicKey = PublicKey

						'See if we should encrypt the key info
						If EncryptKeyInfo Then
							strPrivateKey = EncryptAllText(strPrivateKey)
							strPublicKey = EncryptAllText(strPublicKey)
						End If

						' Encoding.UTF8 writes a byte-order mark. ReadAllText with the same
						' encoding removes it, so the "<" test in Read still sees the first
						' character. Public is written before private.
						File.WriteAllText(ConfigurationProvider.PublicLocation, strPublicKey, System.Text.Encoding.UTF8)
						File.WriteAllText(ConfigurationProvider.PrivateLocation, strPrivateKey, System.Text.Encoding.UTF8)

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = BuildKeyText()

						'See if we should encrypt the key info
						If EncryptKeyInfo Then
							strPrivateKey = EncryptAllText(strPrivateKey)
						End If

						File.WriteAllText(ConfigurationProvider.PrivateLocation, strPrivateKey, System.Text.Encoding.UTF8)

				End Select
			Catch ex As Exception
				Throw ex
			End Try
		End Sub
#End Region

	End Class

End Namespace
