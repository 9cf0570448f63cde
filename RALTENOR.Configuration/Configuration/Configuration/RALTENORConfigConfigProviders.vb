' Reads the provider section's add elements into a collection keyed by provider name, and holds
' section attributes naming the default, key management and symmetric providers.
' RALTENORConfigManager reads DefaultProvider to choose a provider. RALTENORConfigProvider reads
' KeyMgmtProvider and SymmetricProvider to build its crypto objects. InitProvider turns crypto on
' only when SymmetricProvider is not blank.
Imports System.Configuration

Namespace Configuration.Configuration
    ''' <summary>
    ''' Represents a collection of Provider configuration settings.
    ''' </summary>
    Public Class RALTENORConfigConfigProviders
        Inherits ConfigurationElementCollection

#Region " Private Variables "
        Private mstrKeyMgmtProvider As String = String.Empty
        Private mstrSymmetricProvider As String = String.Empty
#End Region

        ''' <summary>
        ''' Default provider name.
        ''' </summary>
        <ConfigurationPropertyAttribute("defaultProvider", IsRequired:=False)> _
        Public Property DefaultProvider() As String
            Get
                Return Me("defaultProvider").ToString
            End Get
            Set(ByVal value As String)
                Me("defaultProvider") = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("KeyMgmtProvider", IsRequired:=False)> _
        Public Property KeyMgmtProvider() As String
            Get
                ' The first non-empty read is cached in the field, so a value set in code wins
                ' over the config attribute and is never written back to it.
                If mstrKeyMgmtProvider = String.Empty Then
                    mstrKeyMgmtProvider = Me("KeyMgmtProvider").ToString
                End If
                Return mstrKeyMgmtProvider
            End Get
            Set(ByVal value As String)
                mstrKeyMgmtProvider = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("SymmetricProvider", IsRequired:=False)> _
        Public Property SymmetricProvider() As String
            Get
                ' Same caching as KeyMgmtProvider; setting an empty string makes the next read
                ' fall back to the config attribute.
                If mstrSymmetricProvider = String.Empty Then
                    mstrSymmetricProvider = Me("SymmetricProvider").ToString
                End If
                Return mstrSymmetricProvider
            End Get
            Set(ByVal value As String)
                mstrSymmetricProvider = value
            End Set
        End Property

        ''' <summary>
        ''' Called for each add element read from the section; that element keeps its extra
        ''' attributes itself.
        ''' </summary>
        Protected Overloads Overrides Function CreateNewElement() As System.Configuration.ConfigurationElement
            Return New RALTENORConfigConfigProvider
        End Function
        Protected Overloads Overrides Function GetElementKey(ByVal element As System.Configuration.ConfigurationElement) As Object
            ' The key is providerName, the attribute marked IsKey.
            Return CType(element, RALTENORConfigConfigProvider).ProviderName
        End Function

        Public Overrides ReadOnly Property CollectionType() As System.Configuration.ConfigurationElementCollectionType
            Get
                Return ConfigurationElementCollectionType.BasicMap
            End Get
        End Property
        Protected Overrides ReadOnly Property ElementName() As String
            Get
                Return "add"
            End Get
        End Property

        Protected Overrides ReadOnly Property ThrowOnDuplicate() As Boolean
            Get
                ' False means a repeated providerName raises no error here.
                Return False
            End Get
        End Property
    End Class
End Namespace
