Imports System.Configuration

Namespace Configuration
    ''' <summary>
    ''' Manager Responsible for loading up the proper configuration provider.
    ''' </summary>
    ''' <remarks>
    ''' Responsible for loading up the proper configuration provider.
    ''' </remarks>
    Public Class RALTENORConfigManager

#Region " Private Variables "
        ''' <summary>
        ''' The config file section must use this name. GetProvidersCollection throws when the
        ''' section is absent.
        ''' </summary>
        Private Const SECTION_NAME As String = "NorlaVikProviders"
        ''' <summary>
        ''' This state is shared across the application domain. One default provider instance serves
        ''' every caller until Reset or the Provider setter replaces it.
        ''' </summary>
        Private Shared mdefProvider As RALTENORConfigProvider = Nothing
        Private Shared mConfig As Configuration.RALTENORConfigConfigProvider = Nothing
        Private Shared mConfigs As Configuration.RALTENORConfigConfigProviders = Nothing
#End Region

        ''' <summary>
        ''' Instantiated a RALTENORConfigProvider from the config file.
        ''' </summary>
        ''' <value>RALTENORConfigProvider</value>
        ''' <returns>RALTENORConfigProvider</returns>
        Public Shared Property Provider() As RALTENORConfigProvider
            Get
                ' The provider is created lazily on first read. If the lookup yields Nothing,
                ' nothing is cached and the lookup runs again on the next read.
                If mdefProvider Is Nothing Then
                    mdefProvider = GetDefaultProvider()
                End If
                Return mdefProvider
            End Get
            Set(ByVal Value As RALTENORConfigProvider)
                mdefProvider = Value
            End Set
        End Property
        ''' <summary>
        ''' Configuration provider from the config file.
        ''' </summary>
        ''' <value>RALTENORConfigConfigProvider</value>
        ''' <returns>RALTENORConfigConfigProvider</returns>
        ''' <remarks>Configuration provider from the config file.</remarks>
        Public Shared Property ConfigurationProvider() As Configuration.RALTENORConfigConfigProvider
            Get
                Return mConfig
            End Get
            Set(ByVal Value As Configuration.RALTENORConfigConfigProvider)
                mConfig = Value
            End Set
        End Property
        ''' <summary>
        ''' Configuration providers from the config file NorlaVikProviders section.
        ''' </summary>
        ''' <value>RALTENORConfigConfigProviders</value>
        ''' <returns>RALTENORConfigConfigProviders</returns>
        ''' <remarks>Configuration providers from the config file NorlaVikProviders section.</remarks>
        Public Shared Property ConfigurationProviders() As Configuration.RALTENORConfigConfigProviders
            Get
                Return mConfigs
            End Get
            Set(ByVal Value As Configuration.RALTENORConfigConfigProviders)
                mConfigs = Value
            End Set
        End Property

        ''' <summary>
        ''' Resets the singleton providers forcing a re read from the config file.
        ''' </summary>
        Public Shared Sub Reset()
            ' This only clears the cached references. The next Provider read loads the section
            ' again and builds a new instance.
            mdefProvider = Nothing
            mConfig = Nothing
            mConfigs = Nothing
        End Sub

        ''' <summary>
        ''' Returns a collection that contains all provider names.
        ''' </summary>
        ''' <returns>DataSet</returns>
        Public Shared Function GetProviderNames() As DataSet
            Dim row As DataRow
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim p As Configuration.RALTENORConfigConfigProvider
            ' This throws instead of returning an empty table when the section is missing or lists
            ' no providers.
            mConfigs = GetProvidersCollection()
            dt.Columns.Add(New DataColumn("ProviderName"))
            For Each p In mConfigs
                row = dt.NewRow()
                row("ProviderName") = p.ProviderName
                dt.Rows.Add(row)
            Next
            ds.Tables.Add(dt)
            Return ds
        End Function
        ''' <summary>
        ''' Gets the name of the DefaultProvider as defined in the config file.
        ''' </summary>
        ''' <returns>String</returns>
        Public Shared Function GetDefaultProviderName() As String
            Dim strName As String = String.Empty
            mConfigs = GetProvidersCollection()
            If mConfigs IsNot Nothing Then
                strName = mConfigs.DefaultProvider
            End If
            Return strName
        End Function

        ''' <summary>
        ''' Gets the default provider as defined in the config file.
        ''' </summary>
        ''' <returns>RALTENORConfigProvider</returns>
        ''' <remarks>
        ''' Responsible for creating the provider and setting Config to the RALTENORConfigConfigProvider 
        ''' provider as defined in the config file.
        ''' </remarks>
        Private Shared Function GetDefaultProvider() As RALTENORConfigProvider
            ' This also refreshes mConfigs, which InitProvider reads for the SymmetricProvider
            ' setting.
            mConfigs = GetProvidersCollection()
            If mConfigs IsNot Nothing Then
                ' A named default that matches no entry leaves the result Nothing. There is no
                ' fallback to the first entry in that case.
                If mConfigs.DefaultProvider.Trim() <> "" Then
                    mdefProvider = GetProvider(mConfigs.DefaultProvider)
                Else    'No default specified, just return first
                    'In this case, there is only one provider defined in the config file. The first is default
                    For Each cp As Configuration.RALTENORConfigConfigProvider In mConfigs
                        mdefProvider = InitProvider(cp)
                        Exit For
                    Next
                End If
            End If
            Return mdefProvider
        End Function

        ''' <summary>
        ''' Gets the provider specified.
        ''' </summary>
        ''' <param name="ProviderName">String</param>
        ''' <returns>RALTENORConfigProvider</returns>
        Public Shared Function GetProvider(ByVal ProviderName As String) As RALTENORConfigProvider
            Dim pProvider As RALTENORConfigProvider = Nothing

            'Check to see if default is pointing to same provider name
            If mdefProvider IsNot Nothing AndAlso mdefProvider.ConfigurationProvider IsNot Nothing Then
                ' Names compare case-insensitively, so "Main" and "MAIN" find the same entry. A
                ' match with the cached default returns that same instance instead of creating a
                ' new one.
                If mdefProvider.ConfigurationProvider.ProviderName.ToLower() = ProviderName.ToLower() Then
                    pProvider = mdefProvider
                End If
            End If

            'Is provider same as default?
            If pProvider Is Nothing Then
                'No so loop through config providers
                mConfigs = GetProvidersCollection()
                If mConfigs IsNot Nothing Then
                    ' A name other than the cached default gets a new instance from InitProvider
                    ' on every call. If no entry matches, the function returns Nothing.
                    For Each cp As Configuration.RALTENORConfigConfigProvider In mConfigs
                        If cp.ProviderName.ToLower() = ProviderName.ToLower() Then
                            'Found the provider - go ahead and try to init the provider
                            pProvider = InitProvider(cp)
                            Exit For
                        End If
                    Next
                End If
            End If
            Return pProvider
        End Function

        ''' <summary>
        ''' Gets the RALTENORConfigConfigProviders in the NorlaVikProviders section of the config file.
        ''' </summary>
        ''' <returns>RALTENORConfigConfigProviders</returns>
        Public Shared Function GetProvidersCollection() As Configuration.RALTENORConfigConfigProviders
            'Get the section
            Dim oSection As Configuration.RALTENORConfigSectionHandler
            Dim oConfig As Object = ConfigurationManager.GetSection(SECTION_NAME)
            'Make sure we have a section
            If Not oConfig Is Nothing Then
                oSection = CType(oConfig, Configuration.RALTENORConfigSectionHandler)
                If oSection IsNot Nothing Then
                    'get the collection
                    mConfigs = oSection.ConfigProviders
                    ' A section that exists but lists no providers is treated the same as a
                    ' missing one.
                    If mConfigs.Count = 0 Then
                        Throw New RALTENOR.Common.RALTENORApplicationException("Can't find Section (NorlaVikProviders) within the Config File.")
                    End If
                End If
            Else
                Throw New RALTENOR.Common.RALTENORApplicationException("Can't find Config File or Section (NorlaVikProviders) within the Config File.")
            End If
            Return mConfigs
        End Function

        ''' <summary>
        ''' Initializes the provider as specified by RALTENORConfigConfigProvider name
        ''' </summary>
        ''' <param name="cp">RALTENORConfigConfigProvider</param>
        ''' <returns>RALTENORConfigProvider</returns>
        Public Shared Function InitProvider(ByVal cp As Configuration.RALTENORConfigConfigProvider) As RALTENORConfigProvider
            Dim assem As System.Reflection.Assembly
            Dim prov As RALTENORConfigProvider = Nothing

            Try
                'Load Provider Assembly
                assem = System.Reflection.Assembly.Load(cp.Assembly)
                ' CreateInstance returns Nothing when the type is not found. The next line then
                ' throws and the Catch below wraps it. A type that does not inherit
                ' RALTENORConfigProvider fails the cast and is wrapped the same way.
                prov = CType(assem.CreateInstance(cp.Type), RALTENORConfigProvider)
                prov.ConfigurationProvider = cp
                ' The provider gets the config element's own collection of extra attributes, not a
                ' copy.
                prov.Attributes = cp.ExtraAttributesCollection
                'Set the Cryptography Flag
                If ConfigurationProviders Is Nothing OrElse ConfigurationProviders.SymmetricProvider.Trim() = "" Then
                    prov.UseCrypto = False
                Else
                    prov.UseCrypto = True
                End If
            Catch ex As Exception
                ' Every failure in this block gets this same message. The original exception is
                ' kept as InnerException.
                Dim configEx As NorlaVikException = CreateException(ex, "You are trying to use the provider '" & _
                          cp.Type & "' that you have not referenced in this project, is not in the " & _
                          "current directory, or is not in the Global Assembly Cache (GAC). Make sure you have " & _
                          "set a reference to this provider DLL, or placed it into the current directory or the GAC, " & _
                          "before you attempt to use it.", _
                          "RALTENORConfigManager", "InitProvider", cp)
                Throw configEx
            End Try
            Return prov
        End Function

        Private Shared Function CreateException( _
                ByVal ex As Exception, _
                ByVal Msg As String, _
                ByVal ClassName As String, _
                ByVal MethodName As String, _
                ByVal Config As RALTENOR.Configuration.Configuration.RALTENORConfigConfigProvider) As NorlaVikException

            Dim appEx As New NorlaVikException(Msg, ex)
            appEx.ClassName = ClassName
            appEx.MethodName = MethodName
            ' No provider instance exists yet, so only the config entry is attached. ToString
            ' still reports its name, assembly, type and location.
            appEx.Provider = Nothing
            appEx.ConfigProvider = Config
            Return appEx
        End Function

    End Class
End Namespace
