Option Explicit On
Option Strict On

Imports System.Configuration

Namespace Cryptography.Configuration

    ''' <summary>
    ''' The provider entries of the RALTENORKeyMgmtProviders section, keyed by providerName, with
    ''' the default provider's name and the application name that every provider is given.
    ''' </summary>
    Public Class RALTENORKeyMgmtConfigProviders
        Inherits ConfigurationElementCollection

        ''' <summary>
        ''' Not required, so a section without defaultProvider still loads; the indexer key must
        ''' spell the attribute exactly as declared.
        ''' </summary>
        <ConfigurationPropertyAttribute("defaultProvider", IsRequired:=False)> _
        Public Property DefaultProvider() As String
            Get
                Return Me("defaultProvider").ToString()
            End Get
            Set(ByVal value As String)
                Me("defaultProvider") = value
            End Set
        End Property

        ''' <summary>
        ''' AppName is an attribute of the collection element itself, beside the add entries, not of
        ''' each provider.
        ''' </summary>
        <ConfigurationPropertyAttribute("AppName", IsRequired:=False)> _
        Public Property AppName() As String
            Get
                Return Me("AppName").ToString()
            End Get
            Set(ByVal value As String)
                Me("AppName") = value
            End Set
        End Property

        ''' <summary>
        ''' The configuration system calls this for each add entry it reads, so every entry is
        ''' parsed as a RALTENORKeyMgmtConfigProvider.
        ''' </summary>
        Protected Overloads Overrides Function CreateNewElement() As ConfigurationElement
            Return New RALTENORKeyMgmtConfigProvider
        End Function

        ''' <summary>
        ''' Entries are keyed by providerName; the cast expects elements made by CreateNewElement,
        ''' and any other ConfigurationElement throws InvalidCastException.
        ''' </summary>
        Protected Overloads Overrides Function GetElementKey(ByVal element As ConfigurationElement) As Object
            Return CType(element, RALTENORKeyMgmtConfigProvider).ProviderName
        End Function

        ''' <summary>
        ''' BasicMap means entries are written only as add elements (the name below), with no remove
        ''' or clear elements.
        ''' </summary>
        Public Overrides ReadOnly Property CollectionType() As ConfigurationElementCollectionType
            Get
                Return ConfigurationElementCollectionType.BasicMap
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementName() As String
            Get
                Return "add"
            End Get
        End Property

    End Class

End Namespace 'RALTENOR.Cryptography.Configuration
