Option Explicit On
Option Strict On

#Region " Imports "
Imports System.Configuration
Imports System.Collections.Specialized

#End Region


Namespace Cryptography.Configuration


    ''' <summary>
    ''' The RALTENORKeyMgmtConfigProvider class represents the 
    ''' provider configuration element. This class provides
    ''' strongly typed access to the data stored in the
    ''' configuration file. 
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public NotInheritable Class RALTENORKeyMgmtConfigProvider
         Inherits ConfigurationElement

        #Region " Class Level Member Variables "
        ''' <summary>
        ''' Cache fields for the two location properties. An empty string means nothing is cached
        ''' yet, so the getters fall back to the value read from configuration.
        ''' </summary>
        Private mstrPrivateLocation As String = String.Empty
        Private mstrPublicLocation As String = String.Empty
        ''' <summary>
        ''' Holds every attribute on the provider element that has no matching
        ''' ConfigurationProperty, such as connectionStringName or keyTable in the example
        ''' configuration.
        ''' </summary>
        Private nvc As New NameValueCollection

        #End Region

        #Region " Property Overrides "

        ''' <summary>
        ''' Override the method that handles unknown attributes. 
        ''' Place any unknown attributes into our extra attributes 
        ''' collection. Since all the attributes are inserted into 
        ''' the collection the IsReadOnly property can be used to know 
        ''' when OnDeserializeUnrecognizedAttribute has finished.
        ''' </summary>
        Protected Overrides Function OnDeserializeUnrecognizedAttribute(ByVal name As String, ByVal value As String) As Boolean

            ' Any ExtraAttributes you add will be in this collection
            nvc.Add(name, value)

            ' Returning True accepts the attribute. Returning False would make the configuration
            ' system throw on every provider-specific attribute.
            Return True

        End Function ' OnDeserializeUnrecognizedAttribute

        #End Region

        #Region " Extra Attributes "

        ''' <summary>
        ''' This is a NameValueCollection of ALL of your other attributes
        ''' on the provider XML node. 
        ''' </summary>
        ''' <remarks>
        ''' You could also add additional properties to this class such as 
        ''' "MaxEmailLength" etc.
        ''' </remarks>
        Public ReadOnly Property ExtraAttributesCollection() As NameValueCollection
            Get
                ' Returns the live collection, not a copy. InitProvider hands this same instance
                ' to the provider's Attributes, so changes made through either one are seen by
                ' both.
                Return nvc
            End Get
        End Property

        ''' <summary>
        ''' Access the attributes on the provider by index
        ''' </summary>
        Public Function GetAttribute(ByVal index As Integer) As String

            ' Throws ArgumentOutOfRangeException when index is outside 0 to Count - 1.
            Return nvc(index)

        End Function

        ''' <summary>
        ''' Access attributes on the provider by name
        ''' </summary>
        Public Function GetAttribute(ByVal name As String) As String

            ' Returns Nothing when no attribute of that name was read.
            Return nvc(name)

        End Function

        #End Region

        #Region " Strongly Typed Properties "

        ''' <summary>
        ''' The ProviderName property is configured as the key property 
        ''' and the IsRequired attribute indicates a Property existence. 
        ''' You can specify a DefaultValueAttribute to specify a default 
        ''' value for your Property. However, the Property will return 
        ''' the defined CLR default value if the Property does not have 
        ''' an XML attribute and does not have a DefaultValueAttribute. 
        ''' You can specify rules for your Property by overriding the 
        ''' Property.PostDeserializeValidation() method.
        ''' </summary>
        <ConfigurationPropertyAttribute("providerName", IsKey:=True, IsRequired:=True)> _
        Public Property ProviderName() As String
            Get
                ' IsRequired makes loading fail when the attribute is absent, so for an element
                ' read from the file Item is never Nothing here.
                Return Me.Item("providerName").ToString()
            End Get
            Set(ByVal value As String)
                Me("providerName") = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("type", IsRequired:=True)> _
        Public Property Type() As String
            Get
                Return Me.Item("type").ToString()
            End Get
            Set(ByVal value As String)
                Me("type") = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("assembly", IsRequired:=True)> _
        Public Property Assembly() As String
            Get
                Return Me.Item("assembly").ToString()
            End Get
            Set(ByVal value As String)
                Me("assembly") = value
            End Set
        End Property

        <ConfigurationPropertyAttribute("PublicLocation", IsRequired:=True)> _
        Public Property PublicLocation() As String
            Get
                ' The setter only changes this cached copy and leaves the configuration property
                ' as it was read. Setting String.Empty therefore clears the cache, and the next
                ' read returns the configured value again.
                If mstrPublicLocation = String.Empty Then
                    mstrPublicLocation = Me.Item("PublicLocation").ToString()
                End If
                Return mstrPublicLocation
            End Get
            Set(ByVal Value As String)
                mstrPublicLocation = Value
            End Set
        End Property

        <ConfigurationPropertyAttribute("PrivateLocation", IsRequired:=True)> _
        Public Property PrivateLocation() As String
            Get
                ' Same caching rule as PublicLocation: an empty cached value rereads
                ' PrivateLocation from configuration.
                If mstrPrivateLocation = String.Empty Then
                    mstrPrivateLocation = Me.Item("PrivateLocation").ToString()
                End If
                Return mstrPrivateLocation
            End Get
            Set(ByVal Value As String)
                mstrPrivateLocation = Value
            End Set
        End Property

        #End Region

    End Class


End Namespace 'RALTENOR.Cryptography.Configuration
