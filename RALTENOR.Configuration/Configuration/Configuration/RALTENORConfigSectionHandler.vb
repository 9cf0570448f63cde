Imports System.Configuration

Namespace Configuration.Configuration
    ''' <summary>
    ''' Represents a section within a configuration file containing a collection of
    ''' provider configuration settings.
    ''' </summary>
    Public Class RALTENORConfigSectionHandler
        Inherits ConfigurationSection

        ''' <summary>
        ''' The provider add elements sit directly inside the NorlaVikProviders section rather than
        ''' inside a nested element.
        ''' </summary>
        <ConfigurationPropertyAttribute("providers", IsDefaultCollection:=True)> _
        Public ReadOnly Property ConfigProviders() As RALTENORConfigConfigProviders
            Get
                Return CType(Me("providers"), RALTENORConfigConfigProviders)
            End Get
        End Property
    End Class
End Namespace
