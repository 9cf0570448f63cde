' Reads settings from the running application's appSettings collection, and writes changes by
' editing the XML file at ConfigurationProvider.Location directly. A single read passes the stored
' value through the base Decrypt, while the bulk read copies raw values into the DataSet built by
' the base. Writes load the whole file, find each add element by its key attribute under the
' Me.XPath prefix, set its value attribute according to the crypto option and save the file back.
Imports System.Configuration
Imports System.Xml

Namespace Configuration.Providers

    Public Class RALTENORConfigProviderAppSettings
        Inherits RALTENORConfigProvider

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Function GetSetting(ByVal key As String, ByVal DefaultValue As String) As String
            Dim strSetting As String

            ' An absent key gives Nothing, which tells a missing entry apart from one stored as an
            ' empty string; an empty stored value still passes through Decrypt.
            strSetting = ConfigurationManager.AppSettings(key)

            If strSetting Is Nothing Then
                Return DefaultValue
            End If

            ' Only a stored value goes through Decrypt; DefaultValue is returned as given.
            Return Decrypt(strSetting)

        End Function

        Public Overrides Function GetAllSettings() As DataSet
            Dim ds As New DataSet
            Dim dr As DataRow
            Dim intCtr As Integer
            Dim strKey As String
            Dim strValue As String

            Try
                ds = MyBase.BuildAllSettingsDataSet
                ' AllKeys and Item share one index, so each row pairs a key with its own value;
                ' values are copied as stored, without the Decrypt that GetSetting applies.
                For intCtr = 0 To (ConfigurationManager.AppSettings.Keys.Count - 1)
                    'Get the Key and Value
                    strKey = ConfigurationManager.AppSettings.AllKeys(intCtr)
                    strValue = ConfigurationManager.AppSettings.Item(intCtr)
                    'Create an Empty Row
                    dr = ds.Tables(0).NewRow
                    dr("Key") = strKey
                    dr("Value") = strValue
                    'Add the Row to the DataSet
                    ds.Tables(0).Rows.Add(dr)
                Next
            Catch ex As Exception
                Throw ex
            End Try

            Return ds
        End Function

        ''' <summary>
        ''' Save a single setting to the file
        ''' </summary>
        Public Overrides Sub SaveSetting(ByVal Key As String, ByVal Value As String, ByVal ApplyCrypto As RALTENORConfigProvider.RALTENORConfigCrypto)
            Dim strXPath As String
            Dim dom As XmlDocument = Nothing
            Dim oNode As XmlNode = Nothing

            dom = New XmlDocument
            ' Without a resolver, loading does not fetch external DTDs or entities that the file
            ' references.
            dom.XmlResolver = Nothing
            dom.Load(ConfigurationProvider.Location)
            ' The prefix is joined straight to the step, so it needs a trailing separator; prefix
            ' /configuration/appSettings/ and key Timeout give
            ' /configuration/appSettings/add[@key='Timeout'].
            strXPath = String.Format(Me.XPath & "add[@key='{0}']", Key)
            oNode = dom.SelectSingleNode(strXPath)

            ' An unknown key changes nothing, yet the file is still written back below; no new add
            ' element is created.
            If Not (oNode Is Nothing) Then
                ' Decrypt stores the plain form of an encrypted input, Encrypt stores the
                ' encrypted form, and NoEncryption stores Value unchanged.
                Select Case ApplyCrypto
                    Case RALTENORConfigCrypto.Decrypt
                        oNode.Attributes("value").Value = Decrypt(Value)
                    Case RALTENORConfigCrypto.Encrypt
                        oNode.Attributes("value").Value = Encrypt(Value)
                    Case RALTENORConfigCrypto.NoEncryption
                        oNode.Attributes("value").Value = Value
                End Select
            End If
            'Saving Settings
            dom.Save(ConfigurationProvider.Location)
        End Sub

        ''' <summary>
        ''' Save a single setting to the file
        ''' </summary>
        Public Overrides Sub SaveSetting(ByVal Key As String, ByVal Value As String)
            ' Without an option, the value is written exactly as given.
            SaveSetting(Key, Value, RALTENORConfigCrypto.NoEncryption)
        End Sub

        ''' <summary>
        ''' Save all settings to the file
        ''' </summary>
        ''' <param name="ds">Settings to save</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet, ByVal ApplyCrypto As RALTENORConfigProvider.RALTENORConfigCrypto)
            Dim dr As DataRow
            Dim strKey As String
            Dim strValue As String
            Dim strXPath As String
            Dim dom As XmlDocument = Nothing
            Dim oNode As XmlNode = Nothing

            'Saves buildAllSettingDataSet with given data
            dom = New XmlDocument
            dom.XmlResolver = Nothing
            dom.Load(ConfigurationProvider.Location)

            ' The file is loaded once and saved once for the whole batch, so a failure inside the
            ' loop leaves the file untouched.
            For Each dr In ds.Tables(0).Rows
                strKey = dr("Key").ToString
                ' A DBNull cell becomes an empty string through ToString, so it clears the stored
                ' value.
                strValue = dr("Value").ToString

                strXPath = String.Format(Me.XPath & "add[@key='{0}']", strKey)
                oNode = dom.SelectSingleNode(strXPath)
                If Not (oNode Is Nothing) Then
                    Select Case ApplyCrypto
                        Case RALTENORConfigCrypto.Decrypt
                            oNode.Attributes("value").Value = Decrypt(strValue)
                        Case RALTENORConfigCrypto.Encrypt
                            oNode.Attributes("value").Value = Encrypt(strValue)
                        Case RALTENORConfigCrypto.NoEncryption
                            oNode.Attributes("value").Value = strValue
                    End Select
                End If
            Next
            'Saving Settings
            dom.Save(ConfigurationProvider.Location)
        End Sub

        ''' <summary>
        ''' Save all settings to the file
        ''' </summary>
        ''' <param name="ds">Settings to save</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet)
            SaveAllSettings(ds, RALTENORConfigCrypto.NoEncryption)
        End Sub

    End Class

End Namespace
