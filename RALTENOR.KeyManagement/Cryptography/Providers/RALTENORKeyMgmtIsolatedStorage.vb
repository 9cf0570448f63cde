Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Text
Imports System.Security.Permissions

Namespace Cryptography.Providers
	''' <summary>
	''' Keeps each key in a file in the current user's domain-scoped isolated store. The file name
	''' is built from the configured location.
	''' </summary>
	Public Class RALTENORKeyMgmtIsolatedStorage
		Inherits RALTENOR.Cryptography.KeyManagement.RALTENORKeyMgmtProvider
		'-----------------------------------------------------------------------------
		'	Class:	RALTENORKeyMgmtIsolatedStorage
		'	Desc: 	This class implements the RALTENORKeyMgmtProvider
		'			interface for storing key information in Isolated Storage.
		'-----------------------------------------------------------------------------
#Region " Class Data "
		Private Const CLASS_NAME As String = "RALTENORKeyMgmtIsolatedStorage"
		Protected mstrFileName As String = String.Empty
#End Region

#Region "SetFileName "
		''' <summary>
		''' Only the file name part of the path is used, so locations in different folders with the
		''' same name share one store file. Dots become "e9f" and the result is reversed. For
		''' example, "key.xml" gives "keye9fxml", then "lmxf9eyek". Read and write both go through
		''' here, so any change must keep the two matching.
		''' </summary>
		Protected Overridable Sub SetFileName(ByVal FileName As String)
			Dim strFileName As String

			strFileName = Path.GetFileName(FileName)
			strFileName = strFileName.Replace(".", "e9f")
			strFileName = RALTENOR.Common.RALTENORString.ReverseString(strFileName)
			mstrFileName = strFileName
		End Sub
#End Region
#Region " ReadAllLines "
		''' <summary>
		''' Returns the whole file as one string. Any failure comes back as an
		''' RALTENORKeyMgmtException, including a missing file under FileMode.Open.
		''' </summary>
		Protected Overridable Function ReadAllLines(ByVal FileName As String) As String
			Dim ISFile As IsolatedStorageFile = Nothing
			Dim ISStream As IsolatedStorageFileStream = Nothing
			Dim oStreamReader As StreamReader = Nothing
			Dim strKey As String = String.Empty

			'Build a filename for the isolated storage file
			SetFileName(FileName)

			'Work with the Iso file storage objects
			Try
				'the user store
				ISFile = IsolatedStorageFile.GetUserStoreForDomain()

				ISStream = New IsolatedStorageFileStream(mstrFileName, FileMode.Open, ISFile)
				oStreamReader = New StreamReader(ISStream, System.Text.Encoding.UTF8)
				strKey = oStreamReader.ReadToEnd()

			Catch ex As Exception
				Dim keyEx As RALTENOR.RALTENORKeyMgmtException
				keyEx = CreateException(ex, "Exception in RALTENORKeyMgmtIsolatedStorage.ReadAllLines", CLASS_NAME, "SymmetricKeysExtract")
				Throw keyEx

			Finally
				If Not (oStreamReader Is Nothing) Then
					oStreamReader.Close()
					oStreamReader.Dispose()
				End If
				If Not (ISFile Is Nothing) Then
					ISFile.Close()
					ISFile.Dispose()
				End If
				If Not (ISStream Is Nothing) Then
					ISStream.Close()
					ISStream.Dispose()
				End If
			End Try

			Return strKey
		End Function

#End Region

#Region " WriteAllText "
		Protected Overridable Sub WriteAllText(ByVal FileName As String, ByVal Value As String)
			Dim ISFile As IsolatedStorageFile = Nothing
			Dim ISStream As IsolatedStorageFileStream = Nothing
			Dim oStreamWriter As StreamWriter = Nothing

			'Build a filename for the isolated storage file
			SetFileName(FileName)

			'Work with the Iso file storage objects
			Try
				'the user store
				ISFile = IsolatedStorageFile.GetUserStoreForDomain()

				' FileMode.Create truncates an existing file, so a shorter key leaves no old bytes
				' behind.
				ISStream = New IsolatedStorageFileStream(mstrFileName, FileMode.Create, ISFile)
				oStreamWriter = New StreamWriter(ISStream, System.Text.Encoding.UTF8)
				oStreamWriter.Write(Value)

			Catch ex As Exception
				Dim keyEx As RALTENOR.RALTENORKeyMgmtException
				keyEx = CreateException(ex, "Exception in RALTENORKeyMgmtIsolatedStorage.ReadAllLines", CLASS_NAME, "SymmetricKeysExtract")
				Throw keyEx

			Finally
				' Closing the writer flushes its buffer; without it the text may never reach the
				' file.
				If Not (oStreamWriter Is Nothing) Then
					oStreamWriter.Close()
					oStreamWriter.Dispose()
				End If
				If Not (ISFile Is Nothing) Then
					ISFile.Close()
					ISFile.Dispose()
				End If
				If Not (ISStream Is Nothing) Then
					ISStream.Close()
					ISStream.Dispose()
				End If
			End Try
		End Sub

#End Region

#Region " Read "
		''' <summary>
		''' Returns the private key text only. A leading "&lt;" in the stored private text marks
		''' both entries as plaintext, and decryption is skipped.
		''' </summary>
		Public Overrides Function Read() As String
			Dim strPublicKey As String = String.Empty
			Dim strPrivateKey As String = String.Empty

			Try
				Select Case KeyType
					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.RSA
						strPublicKey = ReadAllLines(ConfigurationProvider.PublicLocation)
						strPrivateKey = ReadAllLines(ConfigurationProvider.PrivateLocation)
						'If the key was stored in plaintext, set the encrypt flag to false
						If strPrivateKey.StartsWith("<") Then EncryptKeyInfo = False

						If EncryptKeyInfo Then
							strPublicKey = DecryptAllText(strPublicKey)
							strPrivateKey = DecryptAllText(strPrivateKey)
						End If

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = ReadAllLines(ConfigurationProvider.PrivateLocation)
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
		''' <summary>
		''' For RSA the public file is written first. If writing the private file fails, the new
		''' public key is left beside the old private one.
		''' </summary>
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

						WriteAllText(ConfigurationProvider.PublicLocation, strPublicKey)
						WriteAllText(ConfigurationProvider.PrivateLocation, strPrivateKey)

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = BuildKeyText()

						'See if we should encrypt the key info
						If EncryptKeyInfo Then
							strPrivateKey = EncryptAllText(strPrivateKey)
						End If

						WriteAllText(ConfigurationProvider.PrivateLocation, strPrivateKey)

				End Select
			Catch ex As Exception
				Throw ex
			End Try

		End Sub
#End Region
	End Class

End Namespace
