Option Explicit On
Option Strict On

Imports System
Imports System.Text
Imports RALTENOR.Common
Imports RALTENOR.Cryptography.KeyManagement
Imports RALTENOR.Cryptography.Configuration


''' <summary>
''' This class adds specific properties that
''' give more detailed exception information 
''' from the RALTENOR Key Management classes.
''' </summary>
''' <remarks>
''' </remarks>
Public Class RALTENORKeyMgmtException
    Inherits RALTENORApplicationException


    ''' <summary>
    ''' Both are optional. ToString skips any block whose source is Nothing.
    ''' </summary>
    Private mprov As RALTENORKeyMgmtProvider
    Private mConfigProv As RALTENORKeyMgmtConfigProvider


    ''' <summary>
    ''' Calls the base constructors
    ''' </summary>
    Public Sub New()

        MyBase.New()

    End Sub

    ''' <summary>
    ''' Calls the base constructors passing in
    ''' the Message and innerException
    ''' </summary>
    Public Sub New(ByVal Message As String, _
                   ByVal innerException As Exception)

        MyBase.New(Message, innerException)

    End Sub

    Public Property Provider() As RALTENORKeyMgmtProvider
        Get
            Return mprov
        End Get
        Set(ByVal value As RALTENORKeyMgmtProvider)
            ' Assigning a provider also takes over its ConfigurationProvider, overwriting any
            ' value set earlier through ConfigProvider. Assigning Nothing, or a provider
            ' without one, keeps the current ConfigProvider.
            mprov = value

            ' also set the local Config Provider member to
            ' to the one in RALTENORKeyMgmtProvider
            If Not mprov Is Nothing Then
                If Not mprov.ConfigurationProvider Is Nothing Then
                    mConfigProv = mprov.ConfigurationProvider
                End If ' mprov.ConfigurationProvider Is Nothing
            End If ' mprov Is Nothing
        End Set
    End Property

    Public Property ConfigProvider() As RALTENORKeyMgmtConfigProvider
        Get
            Return mConfigProv
        End Get
        Set(ByVal value As RALTENORKeyMgmtConfigProvider)
            mConfigProv = value
        End Set
    End Property

    Public Overrides Function ToString() As String

        Dim sb As New StringBuilder(1024)
        Dim strInner As String = String.Empty

        ' The inner exception's message comes first, then this exception's own message on the
        ' next line.
        If Not (Me.InnerException Is Nothing) Then
            strInner = Me.InnerException.Message & Environment.NewLine
        End If ' (Not Me.InnerException Is Nothing)
        strInner &= Me.Message

        sb.Append("Exception: " & strInner & Environment.NewLine)

        If Not (Provider Is Nothing) Then
            sb.Append("Application: " & Provider.AppName & Environment.NewLine)
        End If ' (Not Provider Is Nothing)

        sb.Append("Class: " & Me.ClassName & Environment.NewLine)
        sb.Append("Method: " & Me.MethodName & Environment.NewLine)

        If Not mConfigProv Is Nothing Then
            sb.Append("Provider Name: " & mConfigProv.ProviderName & Environment.NewLine)
            sb.Append("Public Location: " & mConfigProv.PublicLocation & Environment.NewLine)
            sb.Append("Private Location: " & mConfigProv.PrivateLocation & Environment.NewLine)
            sb.Append("Provider Assembly: " & mConfigProv.Assembly & Environment.NewLine)
            sb.Append("Provider Type: " & mConfigProv.Type & Environment.NewLine)
        End If ' (Not mConfigProv Is Nothing)

        If Not (Provider Is Nothing) Then
            ' Extra attributes are listed only when they can be reached through Provider. A
            ' ConfigProvider set on its own adds its named properties above, but not its extra
            ' attributes.
            If Not Provider.Attributes Is Nothing Then
                If Provider.Attributes.Count > 0 Then
                    sb.Append("Additional Attributes" & Environment.NewLine)
                    Dim strKey As String

                    For Each strKey In Provider.Attributes.AllKeys
                        sb.Append("  Key: " & strKey & Environment.NewLine)
                        sb.Append("  Value: " & Provider.Attributes(strKey) & Environment.NewLine)
                    Next

                End If ' Provider.Attributes.Count > 0
            End If ' Not Provider.Attributes Is Nothing
        End If ' (Not Provider Is Nothing) 

        ' A row of 100 asterisks separates the key management details from the base exception
        ' text.
        sb.Append(New String("*"c, 100) & Environment.NewLine)
        sb.Append(MyBase.ToString)

        Return sb.ToString()

    End Function

End Class
