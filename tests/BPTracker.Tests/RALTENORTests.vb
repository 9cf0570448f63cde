Imports System.Security.Cryptography
Imports RALTENOR
Imports RALTENOR.Configuration
Imports RALTENOR.Cryptography.KeyManagement
Imports RALTENOR.Cryptography.Symmetric

Public Class RALTENORTests

    ''' <summary>
    ''' This is the one setting name the provider tests use. The Xml file is seeded with it holding
    ''' an empty value.
    ''' </summary>
    Private Const KEY As String = "RALTENORTest"

    ''' <summary>
    ''' The symmetric key is written before any provider is built. For Xml, the file is reset to a
    ''' single empty entry, so row 0 is always KEY.
    ''' </summary>
    Private Shared Function SettingsProvider(ByVal Name As String) As RALTENORConfigProvider
        EnsureSymmetricKey()
        If Name = "Xml" Then
            File.WriteAllText("TestSettings.xml", "<configuration><appSettings><add key=""" & KEY & """ value="""" /></appSettings></configuration>")
        End If
        Return RALTENORConfigManager.GetProvider(Name)
    End Function

    ''' <summary>
    ''' Mono reads a configuration file once per domain, so each read goes through a fresh domain.
    ''' </summary>
    Private Shared Function InFreshDomain(ByVal ConfigFile As String, ByVal Work As CrossAppDomainDelegate, ParamArray ByVal Data() As Object) As Object
        ' The new domain keeps the same base directory, so the same assemblies and key file are
        ' found, but it can be given a different configuration file.
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = ConfigFile}
        Dim domain As AppDomain = AppDomain.CreateDomain("Fresh", Nothing, setup)
        Try
            ' The callback takes no arguments, so its inputs and output travel through the "data"
            ' and "result" slots of the new domain.
            domain.SetData("data", Data)
            domain.DoCallBack(Work)
            Return domain.GetData("result")
        Finally
            ' The domain is unloaded even when the callback throws.
            AppDomain.Unload(domain)
        End Try
    End Function

    Private Shared Function ReadBack(ByVal Name As String, ByVal Decrypt As Boolean) As String
        ' The current configuration file is reread in a new domain, so the value comes from what
        ' was saved to disk.
        Return CStr(InFreshDomain(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, AddressOf ReadSetting, Name, Decrypt))
    End Function

    Private Shared Sub ReadSetting()
        Dim data() As Object = CType(AppDomain.CurrentDomain.GetData("data"), Object())
        Dim prov As RALTENORConfigProvider = RALTENORConfigManager.GetProvider(CStr(data(0)))
        ' With UseCrypto off the stored text comes back as-is; with it on, the value is decrypted.
        prov.UseCrypto = CBool(data(1))
        AppDomain.CurrentDomain.SetData("result", prov.GetSetting(KEY, ""))
    End Sub

    <Theory>
    <InlineData("AppSettings")>
    <InlineData("Xml")>
    <InlineData("Registry")>
    Public Sub SettingsProviderReadsPlainAndEncryptedValues(ByVal Name As String)
        Dim prov As RALTENORConfigProvider = SettingsProvider(Name)

        prov.SaveSetting(KEY, "plain " & Name)
        ' A value saved as plain text is expected back unchanged even when read with crypto on.
        Assert.Equal("plain " & Name, ReadBack(Name, True))

        prov.SaveSetting(KEY, "secret " & Name, RALTENORConfigProvider.RALTENORConfigCrypto.Encrypt)
        ' Without decryption the encrypted value must differ from the text that was saved.
        Assert.NotEqual("secret " & Name, ReadBack(Name, False))
        Assert.Equal("secret " & Name, ReadBack(Name, True))
    End Sub

    <Fact>
    Public Sub XmlProviderListsAndSavesAllSettingsAndParsesTypedValues()
        Dim prov As RALTENORConfigProvider = SettingsProvider("Xml")
        Dim ds As DataSet = prov.GetAllSettings()
        Assert.Equal(KEY, ds.Tables(0).Rows(0)("Key"))

        ' Editing the DataSet and saving it writes the value back to the file.
        ds.Tables(0).Rows(0)("Value") = "42"
        prov.SaveAllSettings(ds)
        ' With an Integer default, the stored "42" is parsed to 42.
        Assert.Equal(42, prov.GetSetting(KEY, 0))

        prov.SaveSetting(KEY, "abc")
        ' "abc" does not parse as an Integer, so the default 7 comes back. A missing key also
        ' returns its default.
        Assert.Equal(7, prov.GetSetting(KEY, 7))
        Assert.True(prov.GetSetting("NoSuchKey", True))
    End Sub

    <Fact>
    Public Sub ManagerNamesProvidersAndReportsAnUnknownType()
        Dim names = From r As DataRow In RALTENORConfigManager.GetProviderNames().Tables(0).Rows Select CStr(r("ProviderName"))
        ' "Unknown" is listed even though its type does not exist. The failure comes only when
        ' that provider is requested.
        Assert.Equal({"AppSettings", "Xml", "Registry", "Unknown"}, names.ToArray)
        Assert.Equal("AppSettings", RALTENORConfigManager.GetDefaultProviderName())

        Dim ex = Assert.Throws(Of NorlaVikException)(Function() RALTENORConfigManager.GetProvider("Unknown"))
        Assert.Contains("Provider Type: RALTENOR.Configuration.Providers.NoSuchProvider", ex.ToString)
        ' The exception records which method failed to build the provider.
        Assert.Equal("InitProvider", ex.MethodName)
    End Sub

    <Fact>
    Public Sub ManagersTakeProvidersMadeInCode()
        Try
            ' Resetting first means InitProvider works from the object built here, not from the
            ' configuration section.
            RALTENORKeyMgmtManager.Reset()
            Dim keys As New Cryptography.Configuration.RALTENORKeyMgmtConfigProvider With {.ProviderName = "InCode", .Type = "RALTENOR.Cryptography.Providers.RALTENORKeyMgmtNone", .Assembly = "RALTENOR.KeyManagement"}
            Assert.Equal("", RALTENORKeyMgmtManager.InitProvider(keys).AppName)
            RALTENORConfigManager.Reset()
            Dim settings As New Configuration.Configuration.RALTENORConfigConfigProvider With {.ProviderName = "InCode", .Type = "RALTENOR.Configuration.Providers.RALTENORConfigProviderXml", .Assembly = "RALTENOR.Configuration"}
            Assert.False(RALTENORConfigManager.InitProvider(settings).UseCrypto)

            ' Assigning Provider directly must not stop GetProvider from returning the providers
            ' named in the configuration.
            RALTENORSymmetricManager.Provider = New Cryptography.Providers.RALTENORSymmetricRijndael
            RALTENORKeyMgmtManager.Provider = New Cryptography.Providers.RALTENORKeyMgmtNone
            RALTENORConfigManager.Provider = New Configuration.Providers.RALTENORConfigProviderXml
            Assert.Equal("Rijndael", RALTENORSymmetricManager.GetProvider("Rijndael").ConfigurationProvider.ProviderName)
            Assert.Equal("KeyXml", RALTENORKeyMgmtManager.GetProvider("KeyXml").ConfigurationProvider.ProviderName)
            Assert.Equal("Xml", RALTENORConfigManager.GetProvider("Xml").ConfigurationProvider.ProviderName)
        Finally
            ' All three managers are reset even after a failed assertion, so the providers set
            ' here do not reach later tests.
            RALTENORSymmetricManager.Reset()
            RALTENORKeyMgmtManager.Reset()
            RALTENORConfigManager.Reset()
        End Try
    End Sub

    ''' <summary>
    ''' While the key file is away a default comes back as given and every use of the key fails;
    ''' once it is back the key loads.
    ''' </summary>
    <Fact>
    Public Sub UnreadableKeyFailsEachUseUntilItLoads()
        ' The provider is built, and the key ensured, before the key file is moved away.
        Dim prov As RALTENORConfigProvider = SettingsProvider("Xml")
        File.Move("TestKey.xml", "TestKey.away")
        Try
            For Each name As String In {"AppSettings", "Xml", "Registry"}
                ' A missing setting still returns its default, for every provider, even with no
                ' key available.
                Assert.Equal("7", SettingsProvider(name).GetSetting("NoSuchKey", "7"))
            Next
            Assert.Throws(Of NorlaVikException)(Sub() prov.SaveSetting(KEY, "secret", RALTENORConfigProvider.RALTENORConfigCrypto.Encrypt))
            ' The second attempt checks that the failure repeats on each use and is not only
            ' raised once.
            Assert.Throws(Of NorlaVikException)(Sub() prov.SaveSetting(KEY, "secret", RALTENORConfigProvider.RALTENORConfigCrypto.Encrypt))
        Finally
            ' The key file is put back in Finally so later tests still find it.
            File.Move("TestKey.away", "TestKey.xml")
        End Try
        prov.SaveSetting(KEY, "secret", RALTENORConfigProvider.RALTENORConfigCrypto.Encrypt)
        ' The same provider encrypts once the key is back, and a new domain decrypts the result.
        Assert.Equal("secret", ReadBack("Xml", True))
    End Sub

    <Fact>
    Public Sub MissingSectionRaisesApplicationException()
        Dim cfg As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NoSections.config")
        ' The configuration file has no sections at all, so the provider section cannot be found.
        File.WriteAllText(cfg, "<configuration />")
        Assert.Equal("RALTENORApplicationException: Can't find Config File or Section (NorlaVikProviders) within the Config File.",
                     InFreshDomain(cfg, AddressOf ReadWithoutSection))
    End Sub

    Private Shared Sub ReadWithoutSection()
        Try
            AppDomain.CurrentDomain.SetData("result", RALTENORConfigManager.Provider.ToString)
        Catch ex As Exception
            ' The exception's type name and message are recorded as one string for the test to
            ' compare.
            AppDomain.CurrentDomain.SetData("result", ex.GetType.Name & ": " & ex.Message)
        End Try
    End Sub

    <Theory>
    <InlineData("DES")>
    <InlineData("TripleDES")>
    <InlineData("RC2")>
    <InlineData("Rijndael")>
    Public Sub SymmetricProviderDecryptsWhatItEncrypted(ByVal Name As String)
        Dim sym As RALTENORSymmetricProvider = RALTENORSymmetricManager.GetProvider(Name)
        ' A fresh key and IV are generated, so each algorithm is tested on its own round trip.
        sym.GenerateKey()
        sym.GenerateIV()
        Dim encrypted As String = sym.Encrypt("Blood pressure 120/80")
        Assert.NotEqual("Blood pressure 120/80", encrypted)
        Assert.Equal("Blood pressure 120/80", sym.Decrypt(encrypted))

        ' "%%%" cannot be decrypted, and the exception names the provider that failed.
        Dim ex = Assert.Throws(Of RALTENORSymmetricException)(Function() sym.Decrypt("%%%"))
        Assert.Equal(Name, ex.ConfigProvider.ProviderName)
    End Sub

    <Theory>
    <InlineData("RSAXml", RALTENORCryptoKeyTypeEnum.Symmetric, True)>
    <InlineData("RSAXml", RALTENORCryptoKeyTypeEnum.RSA, False)>
    <InlineData("IsolatedStorage", RALTENORCryptoKeyTypeEnum.Symmetric, False)>
    <InlineData("IsolatedStorage", RALTENORCryptoKeyTypeEnum.RSA, True)>
    <InlineData("Registry", RALTENORCryptoKeyTypeEnum.Symmetric, True)>
    <InlineData("Registry", RALTENORCryptoKeyTypeEnum.RSA, False)>
    Public Sub KeyProviderReadsBackTheKeysItWrote(ByVal Name As String, ByVal KeyType As RALTENORCryptoKeyTypeEnum, ByVal Protect As Boolean)
        Dim writer As RALTENORKeyMgmtProvider = RALTENORKeyMgmtManager.GetProvider(Name)
        writer.KeyType = KeyType
        writer.EncryptKeyInfo = Protect
        If KeyType = RALTENORCryptoKeyTypeEnum.RSA Then
            ' A real 1024-bit RSA pair is exported as XML: with its private parameters for
            ' PrivateKey, and without them for PublicKey.
            Using rsa As New RSACryptoServiceProvider(1024)
                writer.PrivateKey = rsa.ToXmlString(True)
                writer.PublicKey = rsa.ToXmlString(False)
            End Using
        Else
            writer.PublicKey = "public key text"
            writer.PrivateKey = "private key text"
        End If
        writer.Write()

        Dim reader As RALTENORKeyMgmtProvider = RALTENORKeyMgmtManager.GetProvider(Name)
        ' Only the key type is set before Read, so the keys and EncryptKeyInfo must come from what
        ' Write stored.
        reader.KeyType = KeyType
        reader.Read()
        Assert.Equal(writer.PublicKey, reader.PublicKey)
        Assert.Equal(writer.PrivateKey, reader.PrivateKey)
        Assert.Equal(Protect, reader.EncryptKeyInfo)
        If Protect Then
            reader.AppName = "AnotherApp"
            ' Protected key info read under another AppName is expected to fail.
            Assert.ThrowsAny(Of Exception)(Function() reader.Read())
        End If
    End Sub

End Class
