Imports System.Security.Cryptography

Namespace Cryptography.Providers
    Public Class RALTENORSymmetricRijndael
        Inherits RALTENOR.Cryptography.Symmetric.RALTENORSymmetricProvider

        Public Sub New()
            ' Base class key, IV, encrypt and decrypt calls all run on this managed Rijndael
            ' instance.
            MyBase.SymmetricObject = _
                   New RijndaelManaged
        End Sub

    End Class

End Namespace
