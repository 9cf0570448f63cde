Imports System.Text
Imports RALTENOR.Common

''' <summary>
''' Raised by the configuration framework. It carries the runtime provider and its config file
''' entry so ToString can report which provider failed and how it was configured.
''' </summary>
Public Class NorlaVikException
    Inherits RALTENORApplicationException
    'RALTENORConfigProvider
    Private mprov As RALTENOR.Configuration.RALTENORConfigProvider
    'RALTENORConfigConfigProvider from the config file
    Private mConfigProv As Configuration.Configuration.RALTENORConfigConfigProvider

    Public Sub New()
        MyBase.New()
    End Sub
    'MyBase will automatically append the InnerException message and put into the Message Property() So you don't have to call MyBase.New(Message & " " & InnerException.ToString())
    'You will only see the message you are creating here, the innerexception message will get appended when you call the Message proerty.
    Public Sub New(ByVal Message As String, ByVal innerException As Exception)
        MyBase.new(Message, innerException)
    End Sub

    ''' <summary>
    ''' RALTENORConfigProvider
    ''' </summary>
    ''' <value>RALTENORConfigProvider</value>
    ''' <returns>RALTENORConfigProvider</returns>
    ''' <remarks>In case you need access to the Provider that raised the exception.</remarks>
    Public Property Provider() As RALTENOR.Configuration.RALTENORConfigProvider
        Get
            Return mprov
        End Get
        Set(ByVal Value As RALTENOR.Configuration.RALTENORConfigProvider)
            ' ConfigProvider is replaced only when the new provider has a config entry, so an
            ' entry set earlier survives. Setting Provider to Nothing leaves ConfigProvider as
            ' it was.
            mprov = Value
            If mprov IsNot Nothing Then
                If mprov.ConfigurationProvider IsNot Nothing Then
                    mConfigProv = mprov.ConfigurationProvider
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' RALTENORConfigProvider as defined in the config file
    ''' </summary>
    ''' <value>RALTENORConfigConfigProvider</value>
    ''' <returns>RALTENORConfigConfigProvider</returns>
    Public Property ConfigProvider() As Configuration.Configuration.RALTENORConfigConfigProvider
        Get
            Return mConfigProv
        End Get
        Set(ByVal Value As Configuration.Configuration.RALTENORConfigConfigProvider)
            mConfigProv = Value
        End Set
    End Property

    ''' <summary>
    ''' The report lists the inner message before this message, then the class and method, the
    ''' config entry and any extra attributes. A row of 100 asterisks follows, then the base
    ''' exception text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim sb As New StringBuilder(1024)
        Dim strException As String = String.Empty
        If Not Me.InnerException Is Nothing Then
            strException = Me.InnerException.Message & System.Environment.NewLine
        End If
        strException += Me.Message
        sb.Append("Exception: " & strException & System.Environment.NewLine)

        sb.Append("Class: " & Me.ClassName & System.Environment.NewLine)
        sb.Append("Method: " & Me.MethodName & System.Environment.NewLine)
        If mConfigProv IsNot Nothing Then
            sb.Append("Provider Name: " & mConfigProv.ProviderName & System.Environment.NewLine)
            sb.Append("Provider Assembly: " & mConfigProv.Assembly & System.Environment.NewLine)
            sb.Append("Provider Type: " & mConfigProv.Type & System.Environment.NewLine)
            sb.Append("Location: " & mConfigProv.Location & System.Environment.NewLine)
        End If
        ' Extra attributes are listed only when a provider is attached and it has at least one
        ' attribute.
        If Me.Provider IsNot Nothing Then
            If Me.Provider.Attributes IsNot Nothing Then
                If Me.Provider.Attributes.Count > 0 Then
                    sb.Append("Additional Attributes" & System.Environment.NewLine)
                    Dim param As String
                    For Each param In Me.Provider.Attributes.AllKeys
                        sb.Append("  Key: " & param & System.Environment.NewLine)
                        sb.Append("  Value: " & Me.Provider.Attributes(param) & System.Environment.NewLine)
                    Next
                End If
            End If
        End If
        sb.Append(New String("*"c, 100) & System.Environment.NewLine)
        sb.Append(MyBase.ToString())
        Return sb.ToString
    End Function

End Class
