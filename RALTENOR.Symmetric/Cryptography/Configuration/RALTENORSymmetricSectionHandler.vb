Namespace Cryptography.Configuration
    Public Class RALTENORSymmetricSectionHandler
        Inherits System.Configuration.ConfigurationSection

        ''' <summary>
        ''' Provider entries are read from the section's "providers" collection, marked as the
        ''' default collection; the manager throws when it holds no entries.
        ''' </summary>
        <System.Configuration.ConfigurationProperty("providers", IsDefaultCollection:=True)> _
        Public ReadOnly Property ConfigProviders() As RALTENORSymmetricConfigProviders
            Get
                Return CType(Me("providers"), RALTENORSymmetricConfigProviders)
            End Get
        End Property

    End Class

End Namespace
