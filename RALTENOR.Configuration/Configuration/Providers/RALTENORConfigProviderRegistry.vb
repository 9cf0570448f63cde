Imports System.Security
Imports Microsoft.Win32
Imports RALTENOR.Common

Namespace Configuration.Providers

    ''' <summary>
    ''' Provider that keeps settings as named values under the registry key at
    ''' ConfigurationProvider.Location. The hive and the remote machine come from the provider's
    ''' Hive and RemoteMachine attributes.
    ''' </summary>
    Public Class RALTENORConfigProviderRegistry
        Inherits RALTENORConfigProvider

        Private Const CLASS_NAME As String = "RALTENORConfigProviderRegistry"

        Private mHive As Microsoft.Win32.RegistryHive
        Private mReg As RALTENOR.Common.RALTENORRegistry
        Private mstrHive As String = String.Empty
        Private mstrRemoteMachine As String = String.Empty

        Public Sub New()
            MyBase.New()
            ' CreateRegistryObject takes its hive from the HiveAsString text, not from this
            ' property.
            mHive = RegistryHive.LocalMachine
        End Sub

        Public Property Hive() As RegistryHive
            Get
                Return mHive
            End Get
            Set(ByVal value As RegistryHive)
                mHive = value
            End Set
        End Property

        Public Property HiveAsString() As String
            Get
                Return mstrHive
            End Get
            Set(ByVal value As String)
                mstrHive = value
            End Set
        End Property
        ''' <summary>
        ''' Default is empty string (local machine)
        ''' </summary>
        Public Property RemoteMachine() As String
            Get
                Return mstrRemoteMachine
            End Get
            Set(ByVal value As String)
                mstrRemoteMachine = value
            End Set
        End Property
        ''' <summary>
        ''' Sets up the registry object with the correct Hive and mstrRemoteMachine values
        ''' </summary>
        Protected Sub CreateRegistryObject()
            mReg = New RALTENOR.Common.RALTENORRegistry
            ' The hive is parsed from the string; mHive is not used here.
            mReg.Hive = mReg.StringToRALTENORHive(mstrHive)
            mReg.RemoteMachine = mstrRemoteMachine
        End Sub
        ''' <summary>
        ''' Initialize class level variables from extra attributes
        ''' </summary>
        Protected Sub ReadExtraAttributes()
            ' Every public method calls this first. That overwrites any value assigned through
            ' HiveAsString or RemoteMachine before the registry object is built.
            mstrHive = Attributes("Hive")
            mstrRemoteMachine = Attributes("RemoteMachine")
        End Sub
        ''' <summary>
        ''' Read a setting from Registery
        ''' </summary>
        Public Overrides Function GetSetting(ByVal key As String, ByVal DefaultValue As String) As String
            Dim strReturn As String = String.Empty

            Try
                ' This order is required, because CreateRegistryObject copies the fields that
                ' ReadExtraAttributes fills.
                ReadExtraAttributes()
                CreateRegistryObject()
                strReturn = mReg.Read(ConfigurationProvider.Location, key, DefaultValue).ToString
            Catch ex As SecurityException
                Throw CreateException(ex, "Security Exception, You do not have permissions to open the registry key '" & ConfigurationProvider.Location & "\" & key & "'", CLASS_NAME, "GetSetting")
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderRegistry.GetSetting() Method", CLASS_NAME, "GetSetting")
            End Try
            ' Read hands back DefaultValue itself for an absent value, and that is returned as given.
            ' Decrypt runs outside the Try, so its exceptions reach the caller without being
            ' wrapped by CreateException.
            If strReturn Is DefaultValue Then Return DefaultValue
            Return MyBase.Decrypt(strReturn)
        End Function
        ''' <summary>
        ''' Gets all Settings From Registry
        ''' </summary>
        Public Overrides Function GetAllSettings() As DataSet
            Dim dr As DataRow
            Dim objKey As RegistryKey = Nothing
            Dim ds As New DataSet
            Dim strKey As String
            Dim strValue As String
            Dim keyValueName As String

            Try
                'reads the user-defined attributes from the ProviderElement
                ReadExtraAttributes()
                'creates the RALTENOR registry object to read the values
                CreateRegistryObject()

                objKey = mReg.OpenKey(ConfigurationProvider.Location)

                ' This exception is thrown inside the Try, so the general Catch wraps it a second
                ' time.
                If (objKey Is Nothing) Then
                    Throw CreateException(Nothing, "Attempt to open key '" & _
                                          ConfigurationProvider.Location & _
                                          "' has failed in the GetAllSettings Method", CLASS_NAME, "GetAllSettings")
                End If

                ds = MyBase.BuildAllSettingsDataSet()

                For Each keyValueName In objKey.GetValueNames
                    strKey = keyValueName
                    ' Every value is converted to text and trimmed. Values are not decrypted here.
                    strValue = objKey.GetValue(keyValueName).ToString.Trim
                    dr = ds.Tables(0).NewRow
                    dr("Key") = strKey
                    dr("Value") = strValue
                    ds.Tables(0).Rows.Add(dr)
                Next
            Catch ex As SecurityException
                Throw CreateException(ex, "Security Exception, You do not have permissions to open the registry key '" & ConfigurationProvider.Location & "'", CLASS_NAME, "GetAllSettings")
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderRegistry.GetAllSettings() Method", CLASS_NAME, "GetAllSettings")
            Finally
                ' The key is closed on every path, including after an exception.
                If (objKey IsNot Nothing) Then
                    objKey.Close()
                End If
            End Try

            Return ds
        End Function
        ''' <summary>
        ''' Saves a setting to the Windows Registry
        ''' </summary>
        ''' <param name="ApplyCrypto">RALTENORConfigProvider.Encrypt, RALTENORConfigProvider.Decrypt, RALTENORConfigProvider.RALTENORConfigCrypto.NoEncryption</param>
        Public Overrides Sub SaveSetting(ByVal Key As String, ByVal Value As String, ByVal ApplyCrypto As RALTENORConfigProvider.RALTENORConfigCrypto)
            Try
                ReadExtraAttributes()
                CreateRegistryObject()
                'saves value accordingly
                Select Case ApplyCrypto
                    Case RALTENORConfigCrypto.Decrypt
                        mReg.Save(ConfigurationProvider.Location, Key, Decrypt(Value))
                    Case RALTENORConfigCrypto.Encrypt
                        mReg.Save(ConfigurationProvider.Location, Key, Encrypt(Value))
                    Case RALTENORConfigCrypto.NoEncryption
                        mReg.Save(ConfigurationProvider.Location, Key, Value)
                End Select
            Catch ex As SecurityException
                Throw CreateException(ex, "Security Exception, You do not have permissions to open the registry key '" & _
                                      ConfigurationProvider.Location & "\" & _
                                      Key & "'", CLASS_NAME, "SaveSetting")
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderRegistry.SaveSetting() Method", CLASS_NAME, "SaveSetting")
            End Try
        End Sub
        ''' <summary>
        ''' Saves a setting to the Windows Registry
        ''' </summary>
        ''' <param name="Key">Name of value in the registry</param>
        ''' <param name="Value">Value to save</param>
        Public Overrides Sub SaveSetting(ByVal Key As String, ByVal Value As String)
            SaveSetting(Key, Value, RALTENORConfigCrypto.NoEncryption)
        End Sub
        ''' <summary>
        ''' Saves all settings to the registry
        ''' </summary>
        ''' <param name="ds">DataSet populated with data from the registry</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet, ByVal ApplyCrypto As RALTENORConfigProvider.RALTENORConfigCrypto)
            Dim objKey As RegistryKey = Nothing
            Dim strKey As String
            Dim strValue As String
            Dim dr As DataRow

            Try
                ReadExtraAttributes()
                'creates raltenor registry object to for saving the values
                CreateRegistryObject()

                objKey = mReg.OpenKey(ConfigurationProvider.Location)
                If (objKey Is Nothing) Then
                    Throw CreateException(Nothing, "Attempt to open key '" & _
                                          ConfigurationProvider.Location & _
                                          "' has failed in the SaveAllSettings Method", CLASS_NAME, "SaveAllSettings")
                End If

                For Each dr In ds.Tables(0).Rows
                    strKey = dr("Key").ToString
                    strValue = dr("Value").ToString

                    ' SetValue with a string creates a missing value as a string value, so unknown
                    ' keys are added here. The XML-based providers skip them instead.
                    Select Case ApplyCrypto
                        Case RALTENORConfigCrypto.Decrypt
                            objKey.SetValue(strKey, Decrypt(strValue))
                        Case RALTENORConfigCrypto.Encrypt
                            objKey.SetValue(strKey, Encrypt(strValue))
                        Case RALTENORConfigCrypto.NoEncryption
                            objKey.SetValue(strKey, strValue)
                    End Select
                Next
            Catch ex As SecurityException
                Throw CreateException(ex, "Security Exception, You do not have permissions to open the registry key '" & _
                                      ConfigurationProvider.Location & "'", CLASS_NAME, "SaveAllSettings")
            Catch ex As Exception
                Throw CreateException(ex, "Exception in RALTENORConfigProviderRegistry.SaveAllSettings() Method", CLASS_NAME, "SaveAllSettings")
            Finally
                If (objKey IsNot Nothing) Then
                    objKey.Close()
                End If
            End Try
            'no explicit save; changes are written as soon as they are changed
        End Sub
        ''' <summary>
        ''' Saves all settings to the registry
        ''' </summary>
        ''' <param name="ds">DataSet populated with data from the registry</param>
        Public Overrides Sub SaveAllSettings(ByVal ds As DataSet)
            SaveAllSettings(ds, RALTENORConfigCrypto.NoEncryption)
        End Sub

    End Class

End Namespace
