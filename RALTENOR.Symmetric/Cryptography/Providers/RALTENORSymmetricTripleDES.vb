Imports System.Security.Cryptography

Namespace Cryptography.Providers
    Public Class RALTENORSymmetricTripleDES
        Inherits RALTENOR.Cryptography.Symmetric.RALTENORSymmetricProvider

        Public Sub New()
            ' Base class key, IV, encrypt and decrypt calls all act on this TripleDES algorithm
            ' instance, set at construction.
            MyBase.SymmetricObject = _
                   New TripleDESCryptoServiceProvider
        End Sub

    End Class

End Namespace
