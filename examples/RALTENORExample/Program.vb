Imports RALTENOR.Configuration
Imports RALTENOR.Cryptography.KeyManagement
Imports RALTENOR.Cryptography.Symmetric

''' <summary>
''' Writes a new symmetric key through the configured key-management provider, saves the value
''' given on the command line encrypted through the configured settings provider, and prints the
''' stored text and the value read back.
''' </summary>
Module Program

    Sub Main(ByVal args() As String)
        Dim sym As RALTENORSymmetricProvider = RALTENORSymmetricManager.Provider
        Dim keys As RALTENORKeyMgmtProvider = RALTENORKeyMgmtManager.Provider
        keys.KeyType = RALTENORCryptoKeyTypeEnum.Symmetric
        keys.PublicKey = sym.GenerateKey()
        keys.PrivateKey = sym.GenerateIV()
        keys.Write()

        Dim settings As RALTENORConfigProvider = RALTENORConfigManager.Provider
        settings.SaveSetting("Secret", args(0), RALTENORConfigProvider.RALTENORConfigCrypto.Encrypt)
        settings.UseCrypto = False
        Console.WriteLine("Stored: " & settings.GetSetting("Secret", ""))
        settings.UseCrypto = True
        Console.WriteLine("Read:   " & settings.GetSetting("Secret", ""))
    End Sub

End Module
