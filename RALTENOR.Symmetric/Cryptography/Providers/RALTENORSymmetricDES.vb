Imports System.Security.Cryptography

Namespace Cryptography.Providers
    Public Class RALTENORSymmetricDES
        Inherits RALTENOR.Cryptography.Symmetric.RALTENORSymmetricProvider

        Public Sub New()
            ' All key, IV, encrypt and decrypt calls of the base class act on this DES algorithm
            ' instance.
            MyBase.SymmetricObject = _
                   New DESCryptoServiceProvider
        End Sub

    End Class
End Namespace
