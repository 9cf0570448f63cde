' Selects which key kind the storage providers read and write.
Namespace Cryptography.KeyManagement

	Public Enum RALTENORCryptoKeyTypeEnum
		''' <summary>
		''' Symmetric keys use only the private location.
		''' </summary>
		Symmetric = 0
		''' <summary>
		''' RSA keys store public and private text in separate locations.
		''' </summary>
		RSA = 1
	End Enum

End Namespace
