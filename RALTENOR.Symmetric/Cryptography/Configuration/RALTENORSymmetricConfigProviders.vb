Imports System.Configuration

Namespace Cryptography.Configuration
    ''' <summary>
    ''' The provider entries of the RALTENORSymmetricProviders section, keyed by providerName.
    ''' </summary>
    Public Class RALTENORSymmetricConfigProviders
        Inherits ConfigurationElementCollection

        ''' <summary>
        ''' Optional, so a section may omit defaultProvider; unlike the key-management collection,
        ''' no AppName attribute is declared here.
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

        ''' <summary>
        ''' Called by the configuration system for each add entry read from the section.
        ''' </summary>
        Protected Overloads Overrides Function CreateNewElement() As System.Configuration.ConfigurationElement
            Return New RALTENORSymmetricConfigProvider
        End Function

        Protected Overloads Overrides Function GetElementKey(ByVal element As System.Configuration.ConfigurationElement) As Object
            ' Lookups go by providerName; an element of any other type fails the cast.
            Return CType(element, RALTENORSymmetricConfigProvider).ProviderName
        End Function

        Public Overrides ReadOnly Property CollectionType() As System.Configuration.ConfigurationElementCollectionType
            Get
                ' BasicMap, together with the element name below, means entries appear only as add
                ' elements, never as remove or clear.
                Return ConfigurationElementCollectionType.BasicMap
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementName() As String
            Get
                Return "add"
            End Get
        End Property

    End Class
End Namespace
