' Keeps settings as add elements with key and value attributes in an XML file at
' ConfigurationProvider.Location, found through the Me.XPath prefix. Every call loads the file
' again, so nothing is cached between reads and writes. Reads pass stored values through the base
' Decrypt, and writes apply Decrypt, Encrypt or no change per call, with the two-argument
' overloads using no change. Each method that does the work wraps any failure with
' CreateException, naming this class and the method.
Imports System.IO
Imports System.Xml

Namespace Configuration.Providers

    Public Class RALTENORConfigProviderXml
        Inherits RALTENORConfigProvider

        Private Const CLASS_NAME As String = "RALTENORConfigProviderXml"

        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        ''' Get a setting from XMl file
        ''' </summary>
        Public Overrides Function GetSetting(ByVal key As String, ByVal DefaultValue As String) As String
            Dim strXPath As String
            Dim dom As XmlDocument = Nothing
            Dim oNode As XmlNode = Nothing
            Dim strReturn As String = String.Empty

            strReturn = DefaultValue

            Try
                dom = New XmlDocument
                ' Without a resolver, loading does not fetch external DTDs or entities that the
                ' file references.
                dom.XmlResolver = Nothing
                dom.Load(ConfigurationProvider.Location)
                ' The prefix is joined straight to the step, so it needs a trailing separator;
                ' prefix /settings/ and key Port give /settings/add[@key='Port'], and
                ' SelectSingleNode takes the first match if a key repeats.
                strXPath = String.Format(Me.XPath & "add[@key='{0}']", key)
                oNode = dom.SelectSingleNode(strXPath)

                If Not (oNode Is Nothing) Then
                    ' An add element with no value attribute makes Attributes return Nothing, so
                    ' this line throws and the Catch below wraps it.
                    strReturn = oNode.Attributes("value").Value
                End If
                'ENCRYPT-DECRYPT the stored value; DefaultValue is returned as given
                If (strReturn <> "") AndAlso Not (oNode Is Nothing) Then
                    ' Only a non-empty value from a found element reaches Decrypt; an empty value
                    ' attribute comes back as an empty string, not as DefaultValue.
                    strReturn = Decrypt(strReturn)
                End If
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderXml.GetSetting() Method", CLASS_NAME, "GetSetting")
            End Try
            Return strReturn
        End Function
        ''' <summary>
        ''' Get all settings as key/value pairs that are defined in XML file
        ''' </summary>
        Public Overrides Function GetAllSettings() As DataSet
            Dim ds As New DataSet
            Dim dr As DataRow
            Dim intCtr As Integer
            Dim strKey As String
            Dim strValue As String
            Dim strXMLFileText As String
            Dim dom As XmlDocument
            Dim ndList As XmlNodeList

            Try
                strXMLFileText = File.ReadAllText(ConfigurationProvider.Location)
                dom = New XmlDocument
                dom.XmlResolver = Nothing
                dom.PreserveWhitespace = True
                dom.LoadXml(strXMLFileText)

                ' This query adds its own slash, unlike the single-key lookups; with a prefix that
                ' ends in a slash it becomes a // step, which matches add elements at any depth
                ' under the prefix.
                ndList = dom.SelectNodes(Me.XPath & "/add")

                ' With no matching elements, the method returns the DataSet created at its
                ' declaration, which has no tables rather than an empty settings table.
                If (ndList.Count > 0) Then
                    'run setup for data set
                    ds = MyBase.BuildAllSettingsDataSet()

                    For intCtr = 0 To (ndList.Count - 1)
                        'Get the Key and Value
                        strKey = ndList.Item(intCtr).Attributes("key").Value.Trim
                        ' Keys and values are trimmed, and every value, even an empty one, goes
                        ' through Decrypt, unlike GetSetting; a missing key or value attribute
                        ' throws and is wrapped by the Catch.
                        strValue = ndList.Item(intCtr).Attributes("value").Value.Trim
                        'Create an Empty Row
                        dr = ds.Tables(0).NewRow
                        dr("Key") = strKey
                        dr("Value") = Decrypt(strValue)
                        'Add the Row to the DataSet
                        ds.Tables(0).Rows.Add(dr)
                    Next
                End If
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderXml.GetAllSettings() Method", CLASS_NAME, "GetAllSettings")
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

            Try
                dom = New XmlDocument
                dom.XmlResolver = Nothing
                dom.Load(ConfigurationProvider.Location)

                strXPath = String.Format(Me.XPath & "add[@key='{0}']", Key)
                oNode = dom.SelectSingleNode(strXPath)

                ' An unknown key leaves the document unchanged, but it is still saved back over
                ' the file.
                If Not (oNode Is Nothing) Then
                    ' Decrypt stores the plain form of an encrypted input, Encrypt stores the
                    ' encrypted form, and NoEncryption stores Value as given.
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
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderXml.SaveSetting() Method", CLASS_NAME, "SaveSetting")
            End Try
        End Sub

        ''' <summary>
        ''' Save a single setting to the file
        ''' </summary>
        Public Overrides Sub SaveSetting(ByVal Key As String, ByVal Value As String)
            ' Callers that give no option have Value written unchanged.
            SaveSetting(Key, Value, RALTENORConfigCrypto.NoEncryption)
        End Sub

        ''' <summary>
        ''' Save all settings to XML file
        ''' </summary>
        ''' <param name="ds">Settings to save</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet, ByVal ApplyCrypto As RALTENORConfigProvider.RALTENORConfigCrypto)
            Dim dr As DataRow
            Dim strKey As String
            Dim strValue As String
            Dim strXPath As String
            Dim dom As XmlDocument = Nothing
            Dim oNode As XmlNode = Nothing

            Try
                'Saves buildAllSettingDataSet with given data
                dom = New XmlDocument
                dom.XmlResolver = Nothing
                dom.Load(ConfigurationProvider.Location)

                ' All rows are applied to one loaded document and written with a single Save, so a
                ' failure inside the loop leaves the file as it was.
                For Each dr In ds.Tables(0).Rows
                    strKey = dr("Key").ToString
                    ' DBNull cells become empty strings through ToString; rows whose key has no
                    ' matching element are skipped and never added.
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
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderXml.SaveAllSettings() Method", CLASS_NAME, "SaveAllSettings")
            End Try
        End Sub
        ''' <summary>
        ''' Save all settings to XML file
        ''' </summary>
        ''' <param name="ds">Settings to save</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet)
            SaveAllSettings(ds, RALTENORConfigCrypto.NoEncryption)
        End Sub

    End Class

End Namespace
