Option Explicit On
Option Strict On

Imports System.Text
Imports System.Security.Cryptography

Namespace Cryptography.KeyManagement

    ''' <summary>
    ''' Protects text with the data protection API (ProtectedData), salted with Entropy, for the
    ''' current user or for every user of the machine.
    ''' </summary>
    Public Class PDSADPAPI

        Public Enum DataStoreEnum
            CurrentUser
            AllUsers
        End Enum

        Private mstrEntropy As String = String.Empty
        Private mDataStore As DataStoreEnum = DataStoreEnum.CurrentUser

        Public Property Entropy() As String
            Get
                Return mstrEntropy
            End Get
            Set(ByVal Value As String)
                mstrEntropy = Value
            End Set
        End Property

        Public Property DataStore() As DataStoreEnum
            Get
                Return mDataStore
            End Get
            Set(ByVal Value As DataStoreEnum)
                mDataStore = Value
            End Set
        End Property

        Private Function Scope() As DataProtectionScope
            If mDataStore = DataStoreEnum.AllUsers Then
                Return DataProtectionScope.LocalMachine
            End If
            Return DataProtectionScope.CurrentUser
        End Function

        ''' <summary>
        ''' Returns the protected bytes of the UTF-8 text as Base64.
        ''' </summary>
        Public Function Encrypt(ByVal Value As String) As String
            Dim bytes() As Byte = ProtectedData.Protect(Encoding.UTF8.GetBytes(Value), Encoding.UTF8.GetBytes(mstrEntropy), Scope())
            Return Convert.ToBase64String(bytes)
        End Function

        Public Function Decrypt(ByVal Value As String) As String
            Dim bytes() As Byte = ProtectedData.Unprotect(Convert.FromBase64String(Value), Encoding.UTF8.GetBytes(mstrEntropy), Scope())
            Return Encoding.UTF8.GetString(bytes)
        End Function

    End Class

End Namespace
