Imports System.Security.Cryptography

Namespace Cryptography.Providers
    Public Class RALTENORSymmetricRC2
        Inherits RALTENOR.Cryptography.Symmetric.RALTENORSymmetricProvider

        Public Sub New()
            ' Base class key, IV, encrypt and decrypt calls all act on this RC2 algorithm
            ' instance.
            MyBase.SymmetricObject = _
                   New RC2CryptoServiceProvider
        End Sub

    End Class

End Namespace
