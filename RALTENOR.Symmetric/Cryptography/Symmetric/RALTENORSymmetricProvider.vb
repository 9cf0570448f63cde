Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Imports RALTENOR.Cryptography.Configuration

Namespace Cryptography.Symmetric
    ''' <summary>
    ''' Wraps one SymmetricAlgorithm supplied by a subclass constructor and keeps the last plain and
    ''' Base64 cipher text in fields, so the parameterless Encrypt and Decrypt work on whatever
    ''' those properties hold.
    ''' </summary>
    Public Class RALTENORSymmetricProvider
        Const CLASS_NAME As String = "RALTENORSymmetricProvider"
        Private mConfig As RALTENORSymmetricConfigProvider
        Private mstrOriginalString As String
        Private mstrEncryptedString As String
        Private msym As SymmetricAlgorithm

        Public Property ConfigurationProvider() As RALTENORSymmetricConfigProvider
            Get
                Return mConfig
            End Get
            Set(ByVal Value As RALTENORSymmetricConfigProvider)
                mConfig = Value
            End Set
        End Property

        ''' <summary>
        ''' Must be set before Key, IV, Encrypt, Decrypt or GenerateKey are used, since each reads
        ''' msym without a null check.
        ''' </summary>
        Public Property SymmetricObject() As SymmetricAlgorithm
            Get
                Return msym
            End Get
            Set(ByVal Value As SymmetricAlgorithm)
                msym = Value
            End Set
        End Property

        Public Property OriginalString() As String
            Get
                Return mstrOriginalString
            End Get
            Set(ByVal Value As String)
                mstrOriginalString = Value
            End Set
        End Property

        Public Property EncryptedString() As String
            Get
                Return mstrEncryptedString
            End Get
            Set(ByVal Value As String)
                mstrEncryptedString = Value
            End Set
        End Property

        ''' <summary>
        ''' Key length must suit the algorithm, e.g. 8 bytes for DES; the algorithm rejects other
        ''' sizes, and reading it before any set returns a randomly generated key.
        ''' </summary>
        Public Property Key() As Byte()
            Get
                Return msym.Key
            End Get
            Set(ByVal Value As Byte())
                msym.Key = Value
            End Set
        End Property

        ''' <summary>
        ''' Base64 form of Key; a 16-byte key becomes 24 characters ending in "==", and invalid
        ''' Base64 input throws FormatException.
        ''' </summary>
        Public Property KeyString() As String
            Get
                Return Convert.ToBase64String(Me.Key)
            End Get
            Set(ByVal Value As String)
                Me.Key = Convert.FromBase64String(Value)
            End Set
        End Property

        Public Property IV() As Byte()
            Get
                Return msym.IV
            End Get
            Set(ByVal Value As Byte())
                msym.IV = Value
            End Set
        End Property

        Public Property IVString() As String
            Get
                Return Convert.ToBase64String(Me.IV)
            End Get
            Set(ByVal Value As String)
                Me.IV = Convert.FromBase64String(Value)
            End Set
        End Property

        ''' <summary>
        ''' Turns OriginalString into UTF-8 bytes, pushes them through an encryptor built from the
        ''' current Key and IV, and Base64-encodes the result into EncryptedString; with an 8-byte
        ''' block and the default PKCS7 padding, "hello" (5 bytes) becomes 8 cipher bytes, i.e. 12
        ''' Base64 characters.
        ''' </summary>
        Public Overridable Function Encrypt() As String
            Dim inputBuffer() As Byte
            Dim transform As ICryptoTransform = Nothing
            Dim memStream As MemoryStream = Nothing
            Dim cryptStream As CryptoStream = Nothing
            Try
                transform = msym.CreateEncryptor(msym.Key, _
                                                 msym.IV)
                ' A Nothing OriginalString makes GetBytes throw, which the Catch wraps like any
                ' other failure.
                inputBuffer = Encoding.UTF8.GetBytes(mstrOriginalString)

                memStream = New MemoryStream
                cryptStream = New CryptoStream( _
                                    memStream, _
                                    transform, _
                                    CryptoStreamMode.Write)
                cryptStream.Write(inputBuffer, 0, inputBuffer.Length)
                ' Pads and writes the last block so memStream holds the complete cipher text
                ' before ToArray.
                cryptStream.FlushFinalBlock()
                cryptStream.Close()

                ' ToArray still works after Close has closed memStream through the CryptoStream.
                mstrEncryptedString = Convert.ToBase64String(memStream.ToArray())
                memStream.Close()
            Catch ex As Exception
                Dim symEx As RALTENORSymmetricException
                symEx = CreateException(ex, _
                    "Exception in RALTENORSymmetricProvider.Encrypt Method", _
                    CLASS_NAME, _
                    "Encrypt")
                Throw symEx
            Finally
                ' These Dispose calls cover the path where an exception skipped the Close calls
                ' above.
                If cryptStream Is Nothing = False Then cryptStream.Dispose()
                If memStream Is Nothing = False Then memStream.Dispose()
            End Try
            Return mstrEncryptedString
        End Function

        ''' <summary>
        ''' The argument is kept in OriginalString, so it stays readable after encryption.
        ''' </summary>
        Public Overridable Function Encrypt(ByVal OriginalString As String) As String
            mstrOriginalString = OriginalString
            Return Encrypt()
        End Function

        ''' <summary>
        ''' Reverses Encrypt: Base64-decodes EncryptedString, writes it through a decryptor built
        ''' from the current Key and IV and reads the bytes back as UTF-8 into OriginalString; Key
        ''' and IV must equal those used for encryption.
        ''' </summary>
        Public Overridable Function Decrypt() As String
            Dim inputBuffer() As Byte
            Dim transform As ICryptoTransform = Nothing
            Dim memStream As MemoryStream = Nothing
            Dim cryptStream As CryptoStream = Nothing
            Try
                transform = msym.CreateDecryptor(msym.Key, _
                                                 msym.IV)
                ' Text that is not valid Base64 throws FormatException here and leaves as a
                ' RALTENORSymmetricException.
                inputBuffer = Convert.FromBase64String(mstrEncryptedString)

                memStream = New MemoryStream
                cryptStream = New CryptoStream(memStream, _
                            transform, _
                            CryptoStreamMode.Write)
                cryptStream.Write(inputBuffer, 0, inputBuffer.Length)
                ' Cipher text that is not whole blocks or carries invalid padding fails here with
                ' a CryptographicException.
                cryptStream.FlushFinalBlock()
                cryptStream.Close()

                mstrOriginalString = Encoding.UTF8.GetString(memStream.ToArray())
                memStream.Close()
            Catch ex As Exception
                Dim symEx As RALTENORSymmetricException
                symEx = CreateException(ex, _
                        "Exception in RALTENORSymmetricProvider.Decrypt Method", _
                        CLASS_NAME, _
                        "Decrypt")
                Throw symEx
            Finally
                If cryptStream Is Nothing = False Then cryptStream.Dispose()
                If memStream Is Nothing = False Then memStream.Dispose()
            End Try
            Return mstrOriginalString
        End Function

        Public Overridable Function Decrypt(ByVal EncryptedString As String) As String
            mstrEncryptedString = EncryptedString
            Return Decrypt()
        End Function

        ''' <summary>
        ''' Replaces the algorithm's key with a new random one; text encrypted under the previous
        ''' key can only be decrypted if that key was saved first.
        ''' </summary>
        Public Overridable Function GenerateKey() As String
            msym.GenerateKey()
            Return Convert.ToBase64String(msym.Key)
        End Function

        Public Overridable Function GenerateIV() As String
            msym.GenerateIV()
            Return Convert.ToBase64String(msym.IV)
        End Function

        ''' <summary>
        ''' Setting Provider to Me also copies this instance's ConfigurationProvider into the
        ''' exception when one is set, so manager-created providers report their config entry.
        ''' </summary>
        Public Function CreateException(ByVal ex As Exception, _
                           ByVal Msg As String, _
                           ByVal ClassName As String, _
                           ByVal MethodName As String) As RALTENORSymmetricException
            Dim symEx As New RALTENORSymmetricException(Msg, ex)
            symEx.ClassName = ClassName
            symEx.MethodName = MethodName
            symEx.Provider = Me
            Return symEx
        End Function

    End Class

End Namespace
