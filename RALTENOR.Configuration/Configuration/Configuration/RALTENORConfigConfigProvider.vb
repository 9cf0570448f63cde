Imports System.Configuration

Namespace Configuration.Configuration
    ''' <summary>
    ''' Represents a configuration provider.
    ''' </summary>
    ''' <remarks>
    ''' A configuration provider has the standard name property, a type property which is 
    ''' the type that implements this, the assembly that this type is housed in and
    ''' optional attribute that you can use to provider information to the provider such
    ''' as a database connection string.
    ''' </remarks>
    Public NotInheritable Class RALTENORConfigConfigProvider
        Inherits ConfigurationElement
#Region " Private Variables "

        ''' <summary>
        ''' Holds a Location assigned in code. While this is empty, the getter reads the value from
        ''' the config file instead.
        ''' </summary>
        Private mstrLocation As String = String.Empty
        Private nvc As New Specialized.NameValueCollection

#End Region

        ''' <summary>
        ''' Collects the attributes that are not defined as properties of this element.
        ''' </summary>
        Protected Overrides Function OnDeserializeUnrecognizedAttribute(ByVal name As String, _
                                                                         ByVal value As String) As Boolean
            ' Any attribute other than providerName, type, assembly and location is collected
            ' here, for example a connection string. Returning False would make the configuration
            ' system reject the element.
            nvc.Add(name, value)
            ' Returning true so the unrecognized attiribute is considered handled
            Return True
        End Function
        ''' <summary>
        ''' NameValue collection of extra attributes.
        ''' </summary>
        Public ReadOnly Property ExtraAttributesCollection() As System.Collections.Specialized.NameValueCollection
            Get
                Return nvc
            End Get
        End Property

        ''' <summary>
        ''' Throws when index is outside 0 to Count - 1.
        ''' </summary>
        Public Function GetAttribute(ByVal index As Integer) As String
            Return nvc.Item(index)
        End Function
        ''' <summary>
        ''' Returns Nothing when no attribute of that name was read.
        ''' </summary>
        Public Function GetAttribute(ByVal name As String) As String
            Return nvc.Item(name)
        End Function

        ''' <summary>
        ''' Provider name.
        ''' </summary>
        <ConfigurationPropertyAttribute("providerName", IsKey:=True, IsRequired:=True)> _
        Public Property ProviderName() As String
            Get
                ' providerName is the key of the providers collection, so entries are told apart
                ' by this value.
                Return Me("providerName").ToString
            End Get
            Set(ByVal value As String)
                Me("providerName") = value
            End Set
        End Property
        ''' <summary>
        ''' Provider type.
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
        ''' <summary>
        ''' The Provider's assembly.
        ''' </summary>
        <ConfigurationPropertyAttribute("assembly", IsRequired:=True)> _
        Public Property Assembly() As String
            Get
                Return Me("assembly").ToString
            End Get
            Set(ByVal value As String)
                Me("assembly") = value
            End Set
        End Property
        ''' <summary>
        ''' The Location as defined in the config file.
        ''' </summary>
        ''' <remarks>This location will be resolved in the getter.</remarks>
        <ConfigurationPropertyAttribute("location", IsRequired:=True)> _
        Public Property Location() As String
            Get
                ' Assigning an empty string brings back the config file value on the next read.
                If mstrLocation = String.Empty Then
                    mstrLocation = Me("location").ToString
                End If
                Return mstrLocation
            End Get
            Set(ByVal value As String)
                mstrLocation = value
            End Set
        End Property

    End Class
End Namespace
