Imports System.Configuration

Namespace Cryptography.Configuration
    ''' <summary>
    ''' One provider entry of the RALTENORSymmetricProviders section: its name, type and assembly.
    ''' </summary>
    Public NotInheritable Class RALTENORSymmetricConfigProvider
        Inherits ConfigurationElement

        ''' <summary>
        ''' IsKey makes providerName the value the provider collection indexes entries by;
        ''' IsRequired makes loading fail for an add entry without it.
        ''' </summary>
        <ConfigurationPropertyAttribute("providerName", IsKey:=True, IsRequired:=True)> _
        Public Property ProviderName() As String
            Get
                Return Me("providerName").ToString
            End Get
            Set(ByVal value As String)
                Me("providerName") = value
            End Set
        End Property

        ''' <summary>
        ''' Required, like assembly: an entry lacking either attribute stops the section from
        ''' loading with a configuration error.
        ''' </summary>
        <ConfigurationPropertyAttribute("type", IsRequired:=True)> _
        Public Property Type() As String
            Get
                Return Me("type").ToString
            End Get
            Set(ByVal value As String)
                Me("type") = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("assembly", IsRequired:=True)> _
        Public Property Assembly() As String
            Get
                ' The attribute text is returned as written; nothing here checks that it names a
                ' loadable assembly.
                Return Me("assembly").ToString
            End Get
            Set(ByVal value As String)
                Me("assembly") = value
            End Set
        End Property

    End Class
End Namespace
