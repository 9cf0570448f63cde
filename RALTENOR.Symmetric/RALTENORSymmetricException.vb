Imports RALTENOR.Cryptography.Symmetric
Imports RALTENOR.Cryptography.Configuration
Imports System.Text

''' <summary>
''' Carries the failing provider and its config entry alongside the base class's class and method
''' names, for the diagnostic text built by ToString.
''' </summary>
Public Class RALTENORSymmetricException
    Inherits RALTENOR.Common.RALTENORApplicationException

    Private mprov As RALTENORSymmetricProvider
    Private mConfigProv As RALTENORSymmetricConfigProvider

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Message As String, ByVal innerException As Exception)
        MyBase.New(Message, innerException)
    End Sub

    Public Property Provider() As RALTENORSymmetricProvider
        Get
            Return mprov
        End Get
        Set(ByVal Value As RALTENORSymmetricProvider)
            ' The config entry is copied only from a non-null provider that has one, so setting
            ' Nothing leaves any earlier ConfigProvider value in place.
            mprov = Value
            If Not mprov Is Nothing Then
                If Not mprov.ConfigurationProvider Is Nothing Then
                    mConfigProv = mprov.ConfigurationProvider
                End If
            End If
        End Set
    End Property

    Public Property ConfigProvider() As RALTENORSymmetricConfigProvider
        Get
            Return mConfigProv
        End Get
        Set(ByVal Value As RALTENORSymmetricConfigProvider)
            mConfigProv = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the inner message and own message, Class and Method lines, provider name, assembly
    ''' and type only when a config entry is known, a 100-asterisk separator, then the base
    ''' ToString.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' Overrides the ToString method of the Exception class
        Dim sb As New StringBuilder(1024)
        Dim strException As String = String.Empty

        ' With no inner exception only this exception's message is shown.
        If Not Me.InnerException Is Nothing Then
            strException = Me.InnerException.Message & Environment.NewLine
        End If
        strException &= Me.Message

        sb.Append("Exception: " & strException & Environment.NewLine)
        sb.Append("Class: " & MyBase.ClassName & Environment.NewLine)
        sb.Append("Method: " & MyBase.MethodName & Environment.NewLine)
        If Not mConfigProv Is Nothing Then
            sb.Append("Provider Name: " & mConfigProv.ProviderName & Environment.NewLine)
            sb.Append("Provider Assembly: " & mConfigProv.Assembly & Environment.NewLine)
            sb.Append("Provider Type: " & mConfigProv.Type & Environment.NewLine)
        End If
        sb.Append(New String("*"c, 100) & Environment.NewLine)
        sb.Append(MyBase.ToString)
        Return sb.ToString
    End Function

End Class
