Option Explicit On
Option Strict On

#Region " Imports "

Imports System
Imports System.Data
Imports System.Configuration
Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Xml
Imports System.Text

Imports RALTENOR.Cryptography.Configuration

#End Region

Namespace Cryptography.KeyManagement

#Region " RALTENORKeyMgmtManager Class "

    ''' <summary>
    ''' RALTENORKeyMgmt wraps Key Management for 
    ''' the RALTENOR Cryptography classes
    ''' </summary>
    ''' <remarks>
    ''' <para>The RALTENOR Key Management classes have two parts: 1) Configuration classes 
    ''' that read the stored configuration object from the Configuration file, 
    ''' and 2) Providers that actually read and write a specific type of key 
    ''' information. These classes are used anytime the RALTENOR encryption classes 
    ''' (RALTENORSymmetric, PDSARSA, and PDSADSA) are used. These are the Provider 
    ''' and and ConfigurationProvider classes.</para>
    ''' </remarks>
    ''' <example>
    ''' To read a key, you can use the Key Management code as follows:
    ''' <code>
    ''' Dim dsaObj As PDSADSA
    ''' Dim strKeys As String = RALTENORKeyMgmtManager.Provider.Read()
    ''' dsaObj = new PDSADSA
    ''' dsaObj.Init
    ''' dsaObj.SetKeyProperties(strKeys)
    ''' BufferSig = dsaObj.CreateSignature(Buffer)
    ''' </code>
    '''</example>
    Public Class RALTENORKeyMgmtManager


        #Region " Class Level Member Variables "

        ''' <summary>
        ''' Must match the name under which the section is registered in the configSections element
        ''' of the configuration file.
        ''' </summary>
        Private Const SECTION_NAME As String = "RALTENORKeyMgmtProviders"

        ''' <summary>
        ''' Shared cache of the default provider. It is loaded on first use of Provider and cleared
        ''' by Reset.
        ''' </summary>
        Private Shared mdefProvider As RALTENORKeyMgmtProvider = Nothing
        Private Shared mConfig As RALTENORKeyMgmtConfigProvider = Nothing
        Private Shared mConfigs As RALTENORKeyMgmtConfigProviders = Nothing

        #End Region

        #Region " Public Properties "

        ''' <summary>
        ''' Get the default provider specified in the Configuration File
        ''' </summary>
        Public Shared Property Provider() As RALTENORKeyMgmtProvider

            Get

                ' The first read builds the default provider from configuration. Later reads
                ' return the same instance until Reset runs or the setter replaces it.
                If mdefProvider Is Nothing Then
                    mdefProvider = GetDefaultProvider()
                End If ' mdefProvider Is Nothing

                Return mdefProvider

            End Get

            Set(ByVal Value As RALTENORKeyMgmtProvider)

                mdefProvider = Value

            End Set

        End Property

        ''' <summary>
        ''' A single provider instance of RALTENORKeyMgmtConfigProvider.
        ''' This is returned when you access the default or get a
        ''' provider by Name.
        ''' </summary>
        Public Shared Property ConfigurationProvider() As RALTENORKeyMgmtConfigProvider

            Get

                Return mConfig

            End Get
            Set(ByVal Value As RALTENORKeyMgmtConfigProvider)

                mConfig = Value

            End Set

        End Property

        ''' <summary>
        ''' A collection of Provider definitions from the Config File.
        ''' This collection is returned when you call the 
        ''' GetProvidersCollection method.
        ''' </summary>
        Public Shared Property ConfigurationProviders() As RALTENORKeyMgmtConfigProviders

            Get

                Return mConfigs

            End Get
            Set(ByVal Value As RALTENORKeyMgmtConfigProviders)

                mConfigs = Value

            End Set

        End Property

        #End Region

        #Region " Public Methods "

        ''' <summary>
        ''' Reset all shared object-level variables so the collection can be reloaded from the Config File
        ''' </summary>
        Public Shared Sub Reset()

            ' Reset all module level variables so they are reloaded from the Config File
            mdefProvider = Nothing
            ' Each call to GetProvidersCollection also reassigns mConfigs, so clearing it here
            ' matters mainly to callers that read ConfigurationProviders directly.
            mConfig = Nothing
            mConfigs = Nothing

        End Sub ' Reset

        ''' <summary>
        ''' Get the Provider Names from the configuration file.
        ''' </summary>
        ''' <returns>The provider names as a DataSet.</returns>
        ''' <remarks>The Default provider is the one that is actually
        ''' read from the configuration file.
        ''' </remarks>
        Public Shared Function GetProviderNames() As DataSet

            Dim dr As DataRow
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim prov As RALTENORKeyMgmtConfigProvider

            ' Get the Providers Collection
            mConfigs = GetProvidersCollection()

            ' Create the Table and Columns
            dt.Columns.Add(New DataColumn("ProviderName"))

            ' For each Provider in the collection, add name to table
            For Each prov In mConfigs

                ' Adds one row per configured provider, in the order the collection enumerates
                ' them. GetProvidersCollection throws before this point when none are configured,
                ' so the table is never empty.
                dr = dt.NewRow
                dr("ProviderName") = prov.ProviderName
                dt.Rows.Add(dr)

            Next

            ' Add Table to DataSet, then return
            ds.Tables.Add(dt)

            Return ds

        End Function

        ''' <summary>
        ''' Get the Name of the Default Provider
        ''' </summary>
        ''' <returns>String</returns>
        Public Shared Function GetDefaultProviderName() As String

            Dim strName As String = String.Empty

            ' GetProvidersCollection throws rather than returning an empty collection, so this
            ' returns whatever the collection reports as its default name.
            mConfigs = GetProvidersCollection()

            If Not mConfigs Is Nothing Then
                strName = mConfigs.DefaultProvider
            End If ' mConfigs Is Nothing

            Return strName

        End Function ' GetDefaultProviderName

        ''' <summary>
        ''' Get the default provider specified in the Configuration File
        ''' </summary>
        Private Shared Function GetDefaultProvider() As RALTENORKeyMgmtProvider

            Dim prov As RALTENORKeyMgmtConfigProvider

            mConfigs = GetProvidersCollection()

            If Not mConfigs Is Nothing Then

                ' A blank or whitespace-only default name falls back to the first provider in the
                ' collection.
                If mConfigs.DefaultProvider.Trim() <> "" Then
                    mdefProvider = GetProvider(mConfigs.DefaultProvider)
                Else
                    ' Make the first one the default if no default specified
                    For Each prov In mConfigs
                        ' An empty collection has already caused GetProvidersCollection to throw,
                        ' so this loop runs at least once.
                        mdefProvider = RALTENORKeyMgmtManager.InitProvider(prov)
                        Exit For
                    Next
                End If ' strDefault.Trim() <> ""

            End If ' Not mConfigs Is Nothing

            Return mdefProvider
        End Function

        ''' <summary>
        ''' Get a Provider by specifying the provider's name as specified 
        ''' in the Configuration file.
        ''' </summary>
        ''' <param name="ProviderName">Name of the provider</param>
        ''' <returns>RALTENORKeyMgmtProvider Object</returns>
        ''' <remarks>This can be used to get objects other than the Default Provider
        ''' </remarks>
        Public Shared Function GetProvider(ByVal ProviderName As String) As RALTENORKeyMgmtProvider

            Dim prov As RALTENORKeyMgmtConfigProvider
            Dim provReturned As RALTENORKeyMgmtProvider = Nothing

            ' First check if the Module level provider has already been instantiated,
            ' and if it matches the one asked for simply return the pointer to avoid
            ' re-instantiation.
            If Not mdefProvider Is Nothing AndAlso Not mdefProvider.ConfigurationProvider Is Nothing Then
                ' Names are compared case-insensitively, here and in the loop below. A match with
                ' the cached default returns that instance instead of loading the assembly again.
                If mdefProvider.ConfigurationProvider.ProviderName.ToLower() = ProviderName.ToLower() Then
                    provReturned = mdefProvider
                End If
            End If ' Not mdefProvider Is Nothing

            If provReturned Is Nothing Then

                ' Get the Providers collection and pointer to Requested provider
                mConfigs = GetProvidersCollection()

                If Not mConfigs Is Nothing Then

                    For Each prov In mConfigs
                        ' Returns Nothing when no configured provider has this name.
                        If prov.ProviderName.ToLower() = ProviderName.ToLower() Then
                            provReturned = RALTENORKeyMgmtManager.InitProvider(prov)
                            Exit For
                        End If ' prov.ProviderName = strProvider.ToLower()
                    Next

                End If ' Not mConfigs Is Nothing

            End If ' provReturned Is Nothing

            ' Providers other than the cached default are built fresh on every call and are not
            ' cached.
            Return provReturned

        End Function ' GetProvider

        ''' <summary>
        ''' Get a Collection object containing all of the provider 
        ''' information stored in the Config File. 
        ''' </summary>
        ''' <returns>A RALTENORKeyMgmtConfigProviders collection</returns>
        Public Shared Function GetProvidersCollection() As RALTENORKeyMgmtConfigProviders

            ' Get the Configuration Section for our Providers
            Dim objSection As Object = System.Configuration.ConfigurationManager.GetSection(SECTION_NAME)

            If Not objSection Is Nothing Then

                ' DirectCast throws InvalidCastException if the section is registered with a
                ' handler type other than RALTENORKeyMgmtSectionHandler.
                Dim hand As RALTENORKeyMgmtSectionHandler = DirectCast(objSection, RALTENORKeyMgmtSectionHandler)

                If Not hand Is Nothing Then
                    mConfigs = hand.ConfigProviders

                    ' A section that exists but lists no providers is reported as an error, just
                    ' as a missing section is.
                    If mConfigs.Count = 0 Then
                        Throw New Common.RALTENORApplicationException("Can't find Section (" & SECTION_NAME & _
                                                                  ") within the Config File.")
                    End If ' mConfigs.Count() = 0
                End If ' Not hand Is Nothing

            Else

                Throw New Common.RALTENORApplicationException("Can't find Config File or Section (" & SECTION_NAME & _
                                                          ") within the Config File.")
            End If ' objSection Is Nothing

            Return mConfigs

        End Function ' GetProvidersCollection

        ''' <summary>
        '''     Sets up the provider passed to it and return
        '''     the RALTENORKeyMgmtProvider. This can be used
        '''     to instantiate a provider in code without using
        '''     a configuration section.
        ''' </summary>
        ''' <returns>
        ''' A configured provider. 
        ''' </returns>
        ''' <param name="cp">A Configuration provider</param>
        Public Shared Function InitProvider(ByVal cp As RALTENORKeyMgmtConfigProvider) As RALTENORKeyMgmtProvider

            Dim assem As [Assembly]
            Dim prov As RALTENORKeyMgmtProvider = Nothing

            Try
                ' Assembly.Load takes an assembly name, not a file path. CreateInstance returns
                ' Nothing for an unknown type name, and the cast fails for a type not derived from
                ' RALTENORKeyMgmtProvider. In both cases the failure lands in the Catch below.
                assem = [Assembly].Load(cp.Assembly)

                ' Retrieve the Provider type 
                prov = CType(assem.CreateInstance(cp.Type), RALTENORKeyMgmtProvider)

                ' Now initialize based on properties in Configuration
                prov.ConfigurationProvider = cp
                If Not mConfigs Is Nothing Then prov.AppName = mConfigs.AppName
                ' The provider shares the element's extra attribute collection rather than holding
                ' a copy.
                prov.Attributes = cp.ExtraAttributesCollection
            Catch ex As Exception
                ' Every failure in the Try, whatever its cause, is rethrown with this message and
                ' the original exception as InnerException. cp is attached so the exception text
                ' lists the configured assembly and type.
                Dim keyEx As RALTENORKeyMgmtException
                keyEx = CreateException(ex, "You are trying to use the provider '" & cp.Type & _
                    "' that you have not referenced in this project, is not " & _
                    "in the current directory, or is not in the Global Assembly Cache (GAC). Make " & _
                    "sure you have set a reference to this provider DLL, " & _
                    "or placed it into the current directory or the GAC, before you attempt " & _
                    "to use it.", "RALTENORConfigManager", "InitProvider", cp)
                Throw keyEx
            End Try

            Return prov

        End Function ' InitProvider

        #End Region

        #Region " Private Methods "

        Private Shared Function CreateException(ByVal ex As Exception, _
                                                ByVal Msg As String, _
                                                ByVal ClassName As String, _
                                                ByVal MethodName As String, _
                                                ByVal Config As RALTENORKeyMgmtConfigProvider) As RALTENORKeyMgmtException

            Dim keyEx As New RALTENORKeyMgmtException(Msg, ex)

            ' Fill with information about this class and this method
            keyEx.ClassName = ClassName
            keyEx.MethodName = MethodName
            ' No provider exists yet at this point, so the configuration element is attached
            ' directly for ToString to list.
            keyEx.Provider = Nothing
            keyEx.ConfigProvider = Config

            Return keyEx

        End Function

        #End Region

    End Class ' RALTENORKeyMgmtManager

#End Region

#Region " RALTENORKeyMgmtProvider Class "

    ''' <summary>
    ''' Base class for key management providers.
    ''' </summary>
    ''' <remarks>
    ''' The base class that reads key information for an application. 
    ''' This information can be read from a Certificate, a Config File, 
    ''' an XML file, a database, or any other store of key information. 
    ''' </remarks>
    Public MustInherit Class RALTENORKeyMgmtProvider


        #Region " Class Level Member Variables "

        Private Const CLASS_NAME As String = "RALTENORKeyMgmtProvider"

        Protected Const PUBLIC_KEY As String = "Public"
        Protected Const PRIVATE_KEY As String = "Private"

        Private mConfig As RALTENORKeyMgmtConfigProvider
        Private mstrAppName As String = String.Empty
        Private mAttributes As NameValueCollection = Nothing
        ''' <summary>
        ''' One instance per provider, set up in the constructor; setting AppName sets its Entropy
        ''' again. EncryptAllText and
        ''' DecryptAllText both use it, so text is decrypted with the same Entropy and DataStore
        ''' settings it was encrypted with.
        ''' </summary>
        Private mdp As PDSADPAPI

        Private mstrPublicKey As String = String.Empty
        Private mstrPrivateKey As String = String.Empty

        Private mstrPublicKeyEncrypted As String = String.Empty
        Private mstrPrivateKeyEncrypted As String = String.Empty

        ''' <summary>
        ''' These defaults match the layout SymmetricKeyBuilder writes, so its output reads back
        ''' through SymmetricKeysExtract. Changing one side requires changing the other.
        ''' </summary>
        Private mstrPublicxPath As String = "/RALTENORKeys/RALTENORKey/Public"
        Private mstrPrivatexPath As String = "/RALTENORKeys/RALTENORKey/Private"

        Private mboolEncryptKeyInfo As Boolean = True
        ''' <summary>
        ''' SetKeyProperties and BuildKeyText branch on this value. It stays at the enum's default
        ''' until it is set.
        ''' </summary>
        Private mKeyType As RALTENORCryptoKeyTypeEnum

        #End Region

        #Region " Constructor "

        Public Sub New()

            mdp = New PDSADPAPI()

            ' Make sure salt entropy is based on App Name
            mdp.Entropy = Common.RALTENORString.ReverseString(AppName & "1991")
            mdp.DataStore = PDSADPAPI.DataStoreEnum.AllUsers

        End Sub 'New

        #End Region

        #Region " Public Properties "

        Public Property ConfigurationProvider() As RALTENORKeyMgmtConfigProvider

            Get

                Return mConfig

            End Get
            Set(ByVal Value As RALTENORKeyMgmtConfigProvider)

                mConfig = Value

            End Set

        End Property

        Public Property AppName() As String

            Get

                Return mstrAppName

            End Get
            Set(ByVal Value As String)

                mstrAppName = Value
                mdp.Entropy = Common.RALTENORString.ReverseString(Value & "1991")

            End Set

        End Property

        Public Property Attributes() As NameValueCollection

            Get

                Return mAttributes

            End Get
            Set(ByVal Value As NameValueCollection)

                mAttributes = Value

            End Set

        End Property ' Attributes

        Public Property PublicKey() As String

            Get

                Return mstrPublicKey

            End Get
            Set(ByVal Value As String)

                mstrPublicKey = Value

            End Set

        End Property ' PublicKey

        Public Property PrivateKey() As String

            Get

                Return mstrPrivateKey

            End Get
            Set(ByVal Value As String)

                mstrPrivateKey = Value

            End Set

        End Property ' PrivateKey

        Public Property PublicKeyEncrypted() As String

            Get

                Return mstrPublicKeyEncrypted

            End Get
            Set(ByVal Value As String)

                mstrPublicKeyEncrypted = Value

            End Set

        End Property ' PublicKeyEncrypted

        Public Property PrivateKeyEncrypted() As String

            Get

                Return mstrPrivateKeyEncrypted

            End Get
            Set(ByVal Value As String)

                mstrPrivateKeyEncrypted = Value

            End Set

        End Property ' PrivateKeyEncrypted

        Public Property EncryptKeyInfo() As Boolean

            Get

                Return mboolEncryptKeyInfo

            End Get
            Set(ByVal Value As Boolean)

                mboolEncryptKeyInfo = Value

            End Set

        End Property ' EncryptKeyInfo

        Public Property KeyType() As RALTENORCryptoKeyTypeEnum

            Get

                Return mKeyType

            End Get
            Set(ByVal Value As RALTENORCryptoKeyTypeEnum)

                mKeyType = Value

            End Set

        End Property ' KeyType

        ''' <summary>
        ''' This determines where to look for the Public Key
        ''' </summary>
        Public Property PublicxPath() As String

            Get

                Return mstrPublicxPath

            End Get
            Set(ByVal Value As String)

                mstrPublicxPath = Value

            End Set

        End Property ' PublicxPath

        ''' <summary>
        ''' This determines where to look for the Private Key
        ''' </summary>
        Public Property PrivatexPath() As String

            Get

                Return mstrPrivatexPath

            End Get
            Set(ByVal Value As String)

                mstrPrivatexPath = Value

            End Set

        End Property ' PrivatexPath

        #End Region

        #Region " Public Methods "

        #Region " SetKeyProperties "

        ''' <summary>
        ''' Sets properties in the provider based on the
        ''' incoming string.
        ''' </summary>
        ''' <param name="Value">XML text</param>
        Protected Overridable Sub SetKeyProperties(ByVal Value As String)

            ' Key types other than RSA and Symmetric leave PublicKey and PrivateKey unchanged.
            Select Case KeyType

                Case RALTENORCryptoKeyTypeEnum.RSA

                    RSAKeysExtract(Value)

                Case RALTENORCryptoKeyTypeEnum.Symmetric

                    SymmetricKeysExtract(Value)

            End Select

        End Sub ' SetKeyProperties

        #End Region

        #Region " BuildKeyText "

        ''' <summary>
        ''' Take the internal properties and build a string of
        ''' XML.
        ''' </summary>
        Protected Overridable Function BuildKeyText() As String

            Dim strKeyXML As String = String.Empty

            Select Case mKeyType

                Case RALTENORCryptoKeyTypeEnum.RSA

                    ' The XML from ToXmlString(True) also carries the public parameters, so this
                    ' one string restores both halves of the key.
                    strKeyXML = mstrPrivateKey

                Case RALTENORCryptoKeyTypeEnum.Symmetric

                    ' Any other key type produces an empty string.
                    strKeyXML = SymmetricKeyBuilder()

            End Select

            Return strKeyXML

        End Function ' BuildKeyText

        #End Region

        #Region " RSA Keys Extract "

        ''' <summary>
        ''' Extract the public and private keys from the stored
        ''' RSA key value.
        ''' </summary>
        Protected Overridable Sub RSAKeysExtract(ByVal Value As String)

            Dim rsa As New PDSARSA()

            ' Create an instance of the RSA so we can read in the private
            ' key and grab the public from that.
            rsa.Init()

            ' PrivateKey and PublicKey below are both read from this one RSA object, so the pair
            ' always matches.
            rsa.SetPrivateKey(Value)
            rsa.SetPublicKey(Value)

            ' Get just the private key part
            PrivateKey = rsa.RSAObject.ToXmlString(True)

            ' Get just the public key part
            PublicKey = rsa.RSAObject.ToXmlString(False)

        End Sub ' RSAKeysExtract

        #End Region

        #Region " Symmetric "

        ''' <summary>
        ''' Parse the incoming value to get the public and private
        ''' keys from an XML string.
        ''' </summary>
        Protected Overridable Sub SymmetricKeysExtract(ByVal Value As String)

            Try

                ' Malformed XML throws from the InnerXml assignment and is rethrown below with
                ' this provider attached.
                Dim xmlDoc As New XmlDocument()
                Dim node As XmlNode

                ' Do not resolve external entities
                xmlDoc.XmlResolver = Nothing

                ' Load the Inner XML structure
                xmlDoc.InnerXml = Value

                ' A missing node leaves the matching property at its previous value rather than
                ' clearing it.
                node = xmlDoc.SelectSingleNode(PublicxPath)

                If Not node Is Nothing Then
                    PublicKey = node.InnerText
                End If ' Not node Is Nothing

                node = xmlDoc.SelectSingleNode(PrivatexPath)

                If Not node Is Nothing Then
                    PrivateKey = node.InnerText
                End If ' Not node Is Nothing

            Catch ex As Exception

                Dim keyEx As RALTENORKeyMgmtException
                keyEx = CreateException(ex, "Exception in RALTENORKeyMgmtProvider.SymmetricKeysExtract", _
                                     CLASS_NAME, "SymmetricKeysExtract")
                Throw keyEx

            End Try

        End Sub ' SymmetricKeysExtract

        ''' <summary>
        ''' Builds an XML string from the public and private key values.
        ''' </summary>
        ''' <returns>Returns a string</returns>
        Protected Overridable Function SymmetricKeyBuilder() As String

            Dim sb As New StringBuilder(1024)

            ' The element names and nesting must stay in step with PublicxPath and PrivatexPath.
            sb.Append("<RALTENORKeys>")
            sb.Append("<RALTENORKey>")

            sb.Append("<Public>")
            sb.Append(mstrPublicKey)
            sb.Append("</Public>")

            sb.Append("<Private>")
            sb.Append(mstrPrivateKey)
            sb.Append("</Private>")

            sb.Append("</RALTENORKey>")
            sb.Append("</RALTENORKeys>")

            Return sb.ToString()

        End Function ' SymmetricKeyBuilder

        #End Region

        #Region " Decrypt All Text "

        ''' <summary>
        ''' Use the salt entropy and decrypt the string that was
        ''' retrieved from the XML file.
        ''' </summary>
        ''' <param name="Value">Value to be decrypted.</param>
        ''' <returns>The decrypted string.</returns>
        Protected Overridable Function DecryptAllText(ByVal Value As String) As String

            Dim strDecrypt As String = String.Empty

            Try

                ' Any failure is rethrown as RALTENORKeyMgmtException, with the original exception
                ' as InnerException.
                strDecrypt = mdp.Decrypt(Value)

            Catch ex As Exception
                Dim keyEx As RALTENORKeyMgmtException
                keyEx = CreateException(ex, "Exception in RALTENORKeyMgmtProvider.DecryptAllText", CLASS_NAME, "DecryptAllText")
                Throw keyEx
            End Try

            Return strDecrypt

        End Function ' DecryptAllText

        #End Region

        #Region " Encrypt All Text "

        ''' <summary>
        ''' Use the Salt Entropy and encrypt the string supplied
        ''' </summary>
        ''' <param name="Value">Text to be encrypted.</param>
        ''' <returns>The encrypted string.</returns>
        Protected Overridable Function EncryptAllText(ByVal Value As String) As String

            Dim strEncrypt As String = String.Empty

            Try

                strEncrypt = mdp.Encrypt(Value)

            Catch ex As Exception
                Dim keyEx As RALTENORKeyMgmtException
                keyEx = CreateException(ex, "Exception in RALTENORKeyMgmtProvider.EncryptAllText", CLASS_NAME, "EncryptAllText")
                Throw keyEx
            End Try

            Return strEncrypt

        End Function ' EncryptAllText

        #End Region


        #End Region

        #Region " MustOverride Functions "

        Public MustOverride Function Read() As String

        Public MustOverride Sub Write()

        #End Region

        #Region " Private Functions "

        Protected Overridable Function CreateException(ByVal ex As Exception, _
                                                     ByVal Msg As String, _
                                                     ByVal ClassName As String, _
                                                     ByVal MethodName As String) As RALTENORKeyMgmtException

            Dim keyEx As New RALTENORKeyMgmtException(Msg, ex)

            ' Fill with information about this class and this method
            keyEx.ClassName = ClassName
            keyEx.MethodName = MethodName
            ' Assigning Me also copies this provider's ConfigurationProvider into the exception
            ' through the Provider setter. ToString then lists the provider details, the
            ' application name and the extra attributes.
            keyEx.Provider = Me

            Return keyEx

        End Function

        #End Region

    End Class ' RALTENORKeyMgmtProvider

#End Region

End Namespace ' RALTENOR.Cryptography.KeyManagement
