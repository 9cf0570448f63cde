Imports RALTENOR.Cryptography.Configuration
Imports RALTENOR.Common

Namespace Cryptography.Symmetric
    Public Class RALTENORSymmetricManager
        ''' <summary>
        ''' Name passed to ConfigurationManager.GetSection; the config file must register a section
        ''' under exactly this name or GetProvidersCollection throws.
        ''' </summary>
        Const SECTION_NAME As String = "RALTENORSymmetricProviders"
        ''' <summary>
        ''' Shared cached default provider, filled lazily by the Provider getter and by
        ''' GetDefaultProvider, and cleared by Reset.
        ''' </summary>
        Private Shared mdefProvider As RALTENORSymmetricProvider = Nothing
        Private Shared mConfig As RALTENORSymmetricConfigProvider = Nothing
        ''' <summary>
        ''' Shared provider collection, overwritten on every call to GetProvidersCollection, so a
        ''' value assigned through ConfigurationProviders lasts only until the next lookup.
        ''' </summary>
        Private Shared mConfigs As RALTENORSymmetricConfigProviders = Nothing

        Public Shared Property Provider() As RALTENORSymmetricProvider
            Get
                ' The first read builds the default from config; if no entry matches the
                ' configured default name this stays Nothing and the next read tries again.
                If mdefProvider Is Nothing Then
                    mdefProvider = GetDefaultProvider()
                End If
                Return mdefProvider
            End Get
            Set(ByVal Value As RALTENORSymmetricProvider)
                mdefProvider = Value
            End Set
        End Property

        Public Shared Property ConfigurationProvider() As RALTENORSymmetricConfigProvider
            Get
                Return mConfig
            End Get
            Set(ByVal Value As RALTENORSymmetricConfigProvider)
                mConfig = Value
            End Set
        End Property

        Public Shared Property ConfigurationProviders() As RALTENORSymmetricConfigProviders
            Get
                Return mConfigs
            End Get
            Set(ByVal Value As RALTENORSymmetricConfigProviders)
                mConfigs = Value
            End Set
        End Property

        Public Shared Sub Reset()
            ' resets all member variables to null so the provider
            ' code reparses the config file if required
            mdefProvider = Nothing
            mConfig = Nothing
            mConfigs = Nothing
        End Sub

        ''' <summary>
        ''' Returns a DataSet holding one table with a single ProviderName column and one row per
        ''' configured entry, in collection order; a missing or empty section throws from
        ''' GetProvidersCollection.
        ''' </summary>
        Public Shared Function GetProviderNames() As Data.DataSet
            Dim dttProviders As New Data.DataTable
            Dim dtsProviders As New Data.DataSet
            Dim drProvider As Data.DataRow
            Dim cp As RALTENORSymmetricConfigProvider

            mConfigs = GetProvidersCollection()

            dttProviders.Columns.Add(New Data.DataColumn("ProviderName"))
            For Each cp In mConfigs
                drProvider = dttProviders.NewRow
                drProvider("ProviderName") = cp.ProviderName
                dttProviders.Rows.Add(drProvider)
            Next
            dtsProviders.Tables.Add(dttProviders)
            Return dtsProviders
        End Function

        Public Shared Function GetDefaultProviderName() As String
            Dim strDefaultProvider As String = String.Empty
            ' Exceptions from GetProvidersCollection pass through, so a missing section throws
            ' here instead of returning an empty name.
            mConfigs = GetProvidersCollection()
            If Not mConfigs Is Nothing Then
                strDefaultProvider = mConfigs.DefaultProvider
            End If
            Return strDefaultProvider
        End Function

        Private Shared Function GetDefaultProvider() As RALTENORSymmetricProvider
            Dim cp As RALTENORSymmetricConfigProvider
            mConfigs = GetProvidersCollection()
            If Not mConfigs Is Nothing Then
                ' A blank or whitespace default name falls through to the first entry; a named
                ' default that matches no entry leaves Nothing from GetProvider.
                If mConfigs.DefaultProvider.Trim <> "" Then
                    ' mdefProvider is still Nothing when this runs from the Provider getter, so
                    ' GetProvider searches the collection rather than returning the cache.
                    mdefProvider = GetProvider(mConfigs.DefaultProvider)
                Else
                    ' use the first provider in the collection
                    For Each cp In mConfigs
                        mdefProvider = InitProvider(cp)
                        Exit For
                    Next
                End If
            End If
            Return mdefProvider
        End Function

        ''' <summary>
        ''' Matches names case-insensitively, e.g. "DES" and "Des" both become "des"; only the
        ''' cached default is reused, any other match yields a fresh instance per call, and an
        ''' unknown name returns Nothing.
        ''' </summary>
        Public Shared Function GetProvider(ByVal ProviderName As String) As RALTENORSymmetricProvider
            Dim prov As RALTENORSymmetricProvider = Nothing
            Dim cp As RALTENORSymmetricConfigProvider

            ' if our Default Provider has the same name, return it instead
            If Not mdefProvider Is Nothing AndAlso Not mdefProvider.ConfigurationProvider Is Nothing Then
                If mdefProvider.ConfigurationProvider.ProviderName.ToLower = _
                  ProviderName.ToLower Then
                    prov = mdefProvider
                End If
            End If

            ' if we havent found the provider, search for it
            If prov Is Nothing Then
                ' Return pointer to ProviderName from Configuration File.
                mConfigs = GetProvidersCollection()
                If Not mConfigs Is Nothing Then
                    For Each cp In mConfigs
                        If cp.ProviderName.ToLower = ProviderName.ToLower Then
                            prov = InitProvider(cp)
                            Exit For
                        End If
                    Next
                End If
            End If
            Return prov
        End Function

        ''' <summary>
        ''' Reads the section on each call and stores its collection in mConfigs; throws
        ''' RALTENORApplicationException when the section is absent or has zero entries.
        ''' </summary>
        Public Shared Function GetProvidersCollection() As RALTENORSymmetricConfigProviders
            Dim oSection As RALTENORSymmetricSectionHandler
            Dim obj As Object = System.Configuration.ConfigurationManager.GetSection(SECTION_NAME)
            If Not obj Is Nothing Then
                oSection = CType(obj, RALTENORSymmetricSectionHandler)

                If Not oSection Is Nothing Then
                    mConfigs = oSection.ConfigProviders
                    If mConfigs.Count = 0 Then
                        Throw New RALTENORApplicationException("Can't find Section (RALTENORSymmetricProviders) within the Config File.")
                    End If
                End If
            Else
                Throw New RALTENORApplicationException("Can't find Config File or Section (RALTENORSymmetricProviders) within the Config File.")
            End If
            Return mConfigs
        End Function

        ''' <summary>
        ''' Loads cp.Assembly by assembly name, creates cp.Type inside it and tags the new instance
        ''' with cp, returning a new provider on each call.
        ''' </summary>
        Public Shared Function InitProvider(ByVal cp As RALTENORSymmetricConfigProvider) As RALTENORSymmetricProvider
            ' Methods used to load the Provider Class dynamically at runtime
            Dim asm As Reflection.Assembly
            Dim prov As RALTENORSymmetricProvider = Nothing
            Dim symEx As RALTENORSymmetricException
            'Load Assembly from the Config Provider Record
            Try
                asm = Reflection.Assembly.Load(cp.Assembly)
                ' Create Class as Object and Return it
                prov = CType(asm.CreateInstance(cp.Type), RALTENORSymmetricProvider)
                ' If CreateInstance finds no such type it returns Nothing and this line throws, so
                ' an unknown type name is caught below like a missing assembly; a type not derived
                ' from RALTENORSymmetricProvider fails the cast above instead.
                prov.ConfigurationProvider = cp
            Catch ex As Exception
                ' Bad Assembly Path
                symEx = CreateException(ex, _
                   "You are trying to use the provider '" & cp.Type & "' that you have not referenced " & _
                   "in this project, is not in the current directory, or is not in the Global Assembly Cache (GAC). " & _
                   "Make sure you have set a reference to this provider DLL, or placed it into the current " & _
                   "directory or the GAC, before you attempt to use it.", _
                   "RALTENORSymmetricManager", "InitProvider", cp)
                ' Every load, cast or type failure leaves as a RALTENORSymmetricException with the
                ' original as inner exception and cp attached.
                Throw symEx
            End Try
            Return prov
        End Function

        ''' <summary>
        ''' No provider instance exists on this path, so Provider stays Nothing and the config entry
        ''' is set directly, letting ToString print its name, assembly and type.
        ''' </summary>
        Private Shared Function CreateException(ByVal ex As Exception, _
               ByVal Msg As String, ByVal ClassName As String, _
               ByVal MethodName As String, ByVal Config As RALTENORSymmetricConfigProvider) As RALTENORSymmetricException
            Dim symEx As New RALTENORSymmetricException(Msg, ex)
            symEx.ClassName = ClassName
            symEx.MethodName = MethodName
            symEx.Provider = Nothing
            symEx.ConfigProvider = Config
            Return symEx
        End Function

    End Class

End Namespace
