Imports Microsoft.Win32

Namespace Cryptography.Providers
	''' <summary>
	''' Reads and writes key text as registry values under the configured locations, on the local or
	''' a remote machine. The value names are those held in PUBLIC_KEY and PRIVATE_KEY.
	''' </summary>
	Public Class RALTENORKeyMgmtRegistry
		Inherits RALTENOR.Cryptography.KeyManagement.RALTENORKeyMgmtProvider
		'-----------------------------------------------------------------------------
		'	Class:	RALTENORKeyMgmtRegistry
		'	Desc: 	This class implements the RALTENORKeyMgmtProvider
		'			interface for retrieveing Key information from the Windows Registry
		'-----------------------------------------------------------------------------

#Region " Class Data And Properties"
		Private mstrHive As String = String.Empty
		Private mHive As Microsoft.Win32.RegistryHive
		Private mstrRemoteMachine As String = String.Empty

		''' <summary>
		''' Read and Write overwrite this from Attributes("Hive") before use, so a value set here is
		''' lost on those calls.
		''' </summary>
		Public Property HiveString() As String
			Get
				Return mstrHive
			End Get
			Set(ByVal Value As String)
				mstrHive = Value
			End Set
		End Property

		Public Property Hive() As Microsoft.Win32.RegistryHive
			Get
				Return mHive
			End Get
			Set(ByVal Value As Microsoft.Win32.RegistryHive)
				mHive = Value
			End Set
		End Property

		''' <summary>
		''' Likewise replaced from Attributes("RemoteMachine") on every Read and Write.
		''' </summary>
		Public Property RemoteMachine() As String
			Get
				Return mstrRemoteMachine
			End Get
			Set(ByVal Value As String)
				mstrRemoteMachine = Value
			End Set
		End Property

#End Region

#Region " Class Implementation "

#Region " Read "
		Public Overrides Function Read() As String
			Dim strPublicKey As String = String.Empty
			Dim strPrivateKey As String = String.Empty
			Dim oRegistry As RALTENOR.Common.RALTENORRegistry = New RALTENOR.Common.RALTENORRegistry()

			Try
				'Init the Attributes
				InitAttributes()

				'Set the target machine and the hive we will be writing to
				oRegistry.RemoteMachine = mstrRemoteMachine
				' The hive comes from the name string converted by RALTENORRegistry; the Hive
				' property is not consulted.
				oRegistry.Hive = oRegistry.StringToRALTENORHive(mstrHive)

				Select Case KeyType
					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.RSA
						strPublicKey = oRegistry.Read(ConfigurationProvider.PublicLocation, PUBLIC_KEY)
						strPrivateKey = oRegistry.Read(ConfigurationProvider.PrivateLocation, PRIVATE_KEY)
						'If the key was stored in plaintext, set the encrypt flag to false
						If strPrivateKey.StartsWith("<") Then EncryptKeyInfo = False
						' A leading "<" means the private value was saved unencrypted, and that
						' single test also decides for the public value.
						If EncryptKeyInfo Then
							strPublicKey = DecryptAllText(strPublicKey)
							strPrivateKey = DecryptAllText(strPrivateKey)
						End If

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = oRegistry.Read(ConfigurationProvider.PrivateLocation, PRIVATE_KEY)
						'If the key was stored in plaintext, set the encrypt flag to false
						If strPrivateKey.StartsWith("<") Then EncryptKeyInfo = False
						If EncryptKeyInfo Then
							strPrivateKey = DecryptAllText(strPrivateKey)
						End If

				End Select

				'Set the attributes
				SetKeyProperties(strPrivateKey)

			Catch ex As Exception
				Throw ex
			End Try

			Return strPrivateKey

		End Function
#End Region
#Region " Write "
		Public Overrides Sub Write()
			Dim oRegistry As RALTENOR.Common.RALTENORRegistry = New RALTENOR.Common.RALTENORRegistry()

			Try
				'Init the Attributes
				InitAttributes()

				'Set the target machine and the hive we will be writing to
				oRegistry.RemoteMachine = mstrRemoteMachine
				oRegistry.Hive = oRegistry.StringToRALTENORHive(mstrHive)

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

						' Public is saved before private, so a failed second save leaves the pair
						' mismatched.
						oRegistry.Save(ConfigurationProvider.PublicLocation, PUBLIC_KEY, strPublicKey)
						oRegistry.Save(ConfigurationProvider.PrivateLocation, PRIVATE_KEY, strPrivateKey)

					Case RALTENOR.Cryptography.KeyManagement.RALTENORCryptoKeyTypeEnum.Symmetric
						strPrivateKey = BuildKeyText()

						'See if we should encrypt the key info
						If EncryptKeyInfo Then
							strPrivateKey = EncryptAllText(strPrivateKey)
						End If

						oRegistry.Save(ConfigurationProvider.PrivateLocation, PRIVATE_KEY, strPrivateKey)

				End Select
			Catch ex As Exception
				Throw ex
			End Try

		End Sub
#End Region

#Region " Helper Methods "
		''' <summary>
		''' Both attributes must be present. If one is missing there is nothing to call ToString on,
		''' and Read or Write throws.
		''' </summary>
		Private Sub InitAttributes()

			'Set the target machine and the hive we will be reading from
			mstrHive = Me.Attributes("Hive").ToString
			mstrRemoteMachine = Me.Attributes("RemoteMachine").ToString

		End Sub

#End Region

#End Region

	End Class
End Namespace
