Option Explicit On
Option Strict On

Imports System.Security.Cryptography

Namespace Cryptography.KeyManagement

    ''' <summary>
    ''' Holds one RSA key, loaded from the XML that RSA.ToXmlString writes.
    ''' </summary>
    Public Class PDSARSA

        Private mrsa As RSACryptoServiceProvider

        Public ReadOnly Property RSAObject() As RSACryptoServiceProvider
            Get
                Return mrsa
            End Get
        End Property

        Public Sub Init()
            mrsa = New RSACryptoServiceProvider()
        End Sub

        ''' <summary>
        ''' The XML must hold the private parameters as well.
        ''' </summary>
        Public Sub SetPrivateKey(ByVal KeyXml As String)
            mrsa.FromXmlString(KeyXml)
        End Sub

        Public Sub SetPublicKey(ByVal KeyXml As String)
            mrsa.FromXmlString(KeyXml)
        End Sub

    End Class

End Namespace
