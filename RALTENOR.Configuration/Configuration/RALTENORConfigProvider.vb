Imports RALTENOR.Cryptography.KeyManagement
Imports RALTENOR.Cryptography.Symmetric

Namespace Configuration
    ''' <summary>
    ''' The Configuration Provider is responsible for providing all access
    ''' into the underlying configuration settings.
    ''' </summary>
    ''' <remarks>
    ''' Why use a provider model? If you design your application with a provider architecture, 
    ''' you can change out the underlying data source any time you want with very little changes 
    ''' to the upstream code. This allows the programmer to be flexible depending on the application's 
    ''' requirements.
    ''' <para>The point to remember with a provider architecture is to always add another layer of abstraction 
    ''' between the developers and the underlying tools they are using. Everyone knows that business needs, 
    ''' challenges, and opportunities are forever changing and your code must be flexible to meet those demands. 
    ''' Does your company have a product that uses a Microsoft SQL 2000 Database as the underlying configuration 
    ''' source now - sure. Is there a possibility that you'll want to migrate to an XML file, a setting in your Active 
    ''' Directory, or an entry in the new 64-bit Windows OS replacing the registry called "The Shed"? Possibly! If 
    ''' so a provider model lets you migrate tomorrow with minimal impact to the upstream programmers and users.</para>
    ''' 
    ''' </remarks>
    Public MustInherit Class RALTENORConfigProvider
        ''' <summary>
        ''' This value is passed to SaveSetting to say whether the value is encrypted, decrypted or
        ''' left as is.
        ''' </summary>
        Public Enum RALTENORConfigCrypto
            NoEncryption
            Encrypt
            Decrypt
        End Enum

#Region " Private and Protected Variables "
        Private mConfig As Configuration.RALTENORConfigConfigProvider = Nothing
        Private mAttributes As System.Collections.Specialized.NameValueCollection = Nothing
        ''' <summary>
        ''' These flags guard InitCryptoObject. The symmetric and key management objects are built
        ''' once per instance, until ResetProvider clears them.
        ''' </summary>
        Private mboolCryptoCreated As Boolean = False
        Private mboolUseCrypto As Boolean = False
        Private mSymmetric As RALTENORSymmetricProvider = Nothing
        Private mKeyMgmt As RALTENORKeyMgmtProvider = Nothing
        ''' <summary>
        ''' This is the default XPath. The XPath setter keeps the same form, with a leading and a
        ''' trailing slash.
        ''' </summary>
        Private mstrXPath As String = "/configuration/appSettings/"
#End Region

#Region " Constructors "
        Public Sub New()

        End Sub
#End Region

#Region " Public Methods "
        ''' <summary>
        ''' Provider needs to give me a way to get and save setting collectively.
        ''' </summary>
        ''' <returns>DataSet</returns>
        ''' <remarks>
        ''' This routine will be used when we want to show the configuration 
        ''' settings i.e Editing a config file.
        ''' </remarks>
        Public MustOverride Function GetAllSettings() As DataSet

        ''' <summary>
        ''' The provider needs to give me a way to get a setting from 'somewhere'
        ''' </summary>
        ''' <param name="Key">String</param>
        ''' <param name="DefaultValue">String</param>
        ''' <returns>String</returns>
        Public MustOverride Function GetSetting(ByVal Key As String, ByVal DefaultValue As String) As String

        ''' <summary>
        ''' Provider needs to give me a way to save setting to 'somewhere'
        ''' </summary>
        ''' <param name="Key">String</param>
        ''' <param name="Value">String</param>
        ''' <param name="ApplyCrypto">RALTENORConfigCrypto</param>
        ''' <remarks>
        ''' This routine expects the config provider to deal 
        ''' with the crypto. If you don't want to use cryptography    
        '''  then just pass RALTENORConfigCrypto.NoEncryption.
        ''' </remarks>
        Public MustOverride Sub SaveSetting(ByVal Key As String, ByVal Value As String, ByVal ApplyCrypto As RALTENORConfigCrypto)

        ''' <summary>
        ''' Provider needs to give me a way to save setting to 'somewhere'
        ''' </summary>
        ''' <param name="Key">String</param>
        ''' <param name="Value">String</param>
        Public MustOverride Sub SaveSetting(ByVal Key As String, ByVal Value As String)

        ''' <summary>
        ''' Provider needs to give me a way to save setting collectively.
        ''' </summary>
        ''' <param name="ds">DataSet</param>
        ''' <param name="ApplyCrypto">RALTENORConfigCrypto</param>
        ''' <remarks>
        ''' This routine will be used when we want to save the configuration 
        ''' settings i.e Editing a config file.
        ''' </remarks>
        Public MustOverride Sub SaveAllSettings(ByVal ds As DataSet, ByVal ApplyCrypto As RALTENORConfigCrypto)

        ''' <summary>
        ''' Provider needs to give me a way to save setting collectively.
        ''' </summary>
        ''' <param name="ds">DataSet</param>
        ''' <remarks>
        ''' This routine will be used when we want to save the configuration 
        ''' settings i.e Editing a config file.
        ''' </remarks>
        Public MustOverride Sub SaveAllSettings(ByVal ds As DataSet)
#End Region

#Region "Public Properties"
        Public Property ConfigurationProvider() As Configuration.RALTENORConfigConfigProvider
            Get
                Return mConfig
            End Get
            Set(ByVal Value As Configuration.RALTENORConfigConfigProvider)
                ' InitProvider sets this. GetProvider reads its ProviderName to match the cached
                ' default, and NorlaVikException reads it for its report.
                mConfig = Value
            End Set
        End Property

        ''' <summary>
        ''' Open interface to allow for injecting any KeyMgmtProvider.
        ''' </summary>
        ''' <value>RALTENORKeyMgmtProvider</value>
        ''' <returns>RALTENORKeyMgmtProvider</returns>
        ''' <remarks>Open interface to allow for injecting any KeyMgmtProvider.</remarks>
        Public Property KeyMgmtProvider() As RALTENORKeyMgmtProvider
            Get
                Return mKeyMgmt
            End Get
            Set(ByVal value As RALTENORKeyMgmtProvider)
                ' A provider injected here is used by SymmetricKeyLoad instead of the one named in
                ' the config file. Keys load only once per instance, so it must be set before the
                ' first Encrypt or Decrypt.
                mKeyMgmt = value
            End Set
        End Property

        ''' <summary>
        ''' InitProvider sets this from the section's SymmetricProvider attribute. When False,
        ''' Encrypt and Decrypt return their input unchanged.
        ''' </summary>
        Public Property UseCrypto() As Boolean
            Get
                Return mboolUseCrypto
            End Get
            Set(ByVal Value As Boolean)
                mboolUseCrypto = Value
            End Set
        End Property
        ''' <summary>
        ''' The XPath is used to look up the correct values based on the domains.
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>The XPath comprises of the domain and the elements</remarks>
        Public Property XPath() As String
            Get
                Return mstrXPath
            End Get
            Set(ByVal Value As String)
                ' Value must not be Nothing. Backslashes are converted before slashes are added,
                ' so " configuration\appSettings\ " becomes "/configuration/appSettings/".
                mstrXPath = Value.Trim.Replace("\", "/")
                If Not mstrXPath.StartsWith("/") Then
                    mstrXPath = "/" & mstrXPath
                End If
                If Not mstrXPath.EndsWith("/") Then
                    mstrXPath = mstrXPath & "/"
                End If
            End Set
        End Property

        ''' <summary>
        ''' Extends the Configuration Provider by re-instantiating after being setup by the manager.
        ''' </summary>
        ''' <value>NameValueCollection</value>
        ''' <returns>NameValueCollection</returns>
        ''' <remarks>
        ''' The RALTENORConfigManager loads the provider name, type,
        ''' and assembly into this provider. We use this for the 
        ''' navigation into the config provider settings.
        ''' </remarks>
        Public Property Attributes() As System.Collections.Specialized.NameValueCollection
            Get
                Return mAttributes
            End Get
            Set(ByVal Value As System.Collections.Specialized.NameValueCollection)
                mAttributes = Value
            End Set
        End Property
        ''' <summary>
        ''' Clears the attributes and the cryptography objects so they are created again when next needed.
        ''' </summary>
        Public Overridable Sub ResetProvider()
            ' After a reset UseCrypto is False, so it must be set again before values are
            ' encrypted. The crypto objects, including an injected KeyMgmtProvider, are fetched
            ' from the manager again on next use.
            mAttributes = Nothing
            mSymmetric = Nothing
            mKeyMgmt = Nothing
            mboolCryptoCreated = False
            mboolUseCrypto = False
        End Sub
#End Region

#Region "Protected Methods"
        ''' <summary>
        ''' Builds up the shell of the AllSettings DataSet
        ''' </summary>
        ''' <returns>DataSet</returns>
        Protected Overridable Function BuildAllSettingsDataSet() As DataSet
            ' Returns one table with two string columns, Key and Value, and no rows.
            Dim dc As DataColumn
            Dim ds As New DataSet
            Dim dt As New DataTable
            dc = New DataColumn("Key", System.Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Value", System.Type.GetType("System.String"))
            dt.Columns.Add(dc)
            ds.Tables.Add(dt)
            Return ds
        End Function

#End Region

#Region " Public Overloaded GetSetting Methods "
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns an integer.
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">int</param>
        ''' <returns>Integer</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As Integer) As Integer
            ' The default is passed to the string overload as text, and the returned text is
            ' parsed. Text that TryParse rejects, such as "abc", "" or "3000000000" (above
            ' Integer.MaxValue), yields DefaultValue; "42" yields 42.
            Dim ReturnValue As Integer
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not Integer.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns a date/time.
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">DateTime</param>
        ''' <returns>DateTime</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As DateTime) As DateTime
            ' DefaultValue.ToString and DateTime.TryParse both use the current culture. A stored
            ' date must be in that culture's format, or DefaultValue comes back.
            Dim ReturnValue As DateTime
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not DateTime.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns a decimal.
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">Decimal</param>
        ''' <returns>Decimal</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As Decimal) As Decimal
            ' Decimal.TryParse uses the current culture, so "1,5" and "1.5" may parse differently.
            ' Rejected text yields DefaultValue.
            Dim ReturnValue As Decimal
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not Decimal.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns a 64-bit Integer (Long).
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">Long</param>
        ''' <returns>Long</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As Long) As Long
            ' Text outside the Long range fails to parse and yields DefaultValue.
            Dim ReturnValue As Long
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not Long.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns a 16-bit Integer (short).
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">Short</param>
        ''' <returns>Short</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As Short) As Short
            ' Only -32768 to 32767 parse, so "40000" yields DefaultValue.
            Dim ReturnValue As Short
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not Short.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function
        ''' <summary>
        ''' Overloaded version of the GetSetting which returns a Boolean.
        ''' </summary>
        ''' <param name="key">String</param>
        ''' <param name="DefaultValue">Boolean</param>
        ''' <returns>Boolean</returns>
        ''' <remarks>Parses the suggested Return value to return the correct type.</remarks>
        Public Overridable Function GetSetting(ByVal key As String, ByVal DefaultValue As Boolean) As Boolean
            ' Boolean.TryParse accepts "True" or "False" in any letter case. "1", "yes" and ""
            ' yield DefaultValue.
            Dim ReturnValue As Boolean
            Dim rVal As String = GetSetting(key, DefaultValue.ToString)
            If Not Boolean.TryParse(rVal, ReturnValue) Then ReturnValue = DefaultValue
            Return ReturnValue
        End Function

#End Region

#Region "Encryption Methods"
        ''' <summary>
        ''' Initialize the crypto object.
        ''' </summary>
        Protected Overridable Sub InitCryptoObject()
            ' This runs only when crypto is on and the objects have not been built yet, or the key
            ' did not load the last time. The
            ' symmetric provider is the one named by the section's SymmetricProvider attribute.
            If mboolUseCrypto AndAlso Not mboolCryptoCreated Then
                Me.mSymmetric = RALTENORSymmetricManager.GetProvider(RALTENORConfigManager.ConfigurationProviders.SymmetricProvider)
                Me.SymmetricKeyLoad()
                mboolCryptoCreated = True
            End If
        End Sub

        Protected Overridable Sub SymmetricKeyLoad()
            ' A KeyMgmtProvider injected through the property is kept. Otherwise the one named in
            ' the section is fetched.
            If mKeyMgmt Is Nothing Then
                mKeyMgmt = RALTENORKeyMgmtManager.GetProvider(RALTENORConfigManager.ConfigurationProviders.KeyMgmtProvider)
            End If
            ' Read loads the key material that the next two lines copy into the symmetric
            ' provider.
            mKeyMgmt.Read()
            mSymmetric.KeyString = mKeyMgmt.PublicKey
            mSymmetric.IVString = mKeyMgmt.PrivateKey
        End Sub

        ''' <summary>
        ''' Decrypts the value.
        ''' </summary>
        ''' <param name="Value">String</param>
        ''' <returns>String</returns>
        Public Overridable Function Decrypt(ByVal Value As String) As String
            Dim strValue As String = Value

            'Decrypt if crypto is used
            If mboolUseCrypto Then
                InitCryptoObject()
                Try
                    strValue = mSymmetric.Decrypt(Value)
                Catch
                    strValue = Value
                End Try
            End If
            Return strValue
        End Function
        ''' <summary>
        ''' Encrypts the value.
        ''' </summary>
        ''' <param name="Value">String</param>
        ''' <returns>String</returns>
        Public Overridable Function Encrypt(ByVal Value As String) As String
            Dim strValue As String = Value

            'Encrypt if crypto is used
            If mboolUseCrypto Then
                InitCryptoObject()
                strValue = mSymmetric.Encrypt(Value)
            End If
            Return strValue
        End Function
#End Region

#Region "Create NorlaVikException"
        Protected Overridable Function CreateException(ByVal ex As Exception, ByVal Msg As String, _
               ByVal ClassName As String, _
               ByVal MethodName As String) As NorlaVikException

            Dim appEx As New NorlaVikException(Msg, ex)
            appEx.ClassName = ClassName
            appEx.MethodName = MethodName
            'Patch this Provider into the Exception
            appEx.Provider = Me
            Return appEx

        End Function
#End Region

    End Class
End Namespace
