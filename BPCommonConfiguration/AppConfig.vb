Imports RALTENOR.Configuration

''' <summary>
''' The journal's data files, read through the configured RALTENOR settings provider from the
''' running program's configuration. Each value is appended to Application.StartupPath, so it
''' starts with a path separator.
''' </summary>
Public Class AppConfig

    Public Shared ReadOnly Property UsersConnection() As String
        Get
            Return RALTENORConfigManager.Provider.GetSetting("UsersConnection", "")
        End Get
    End Property

    Public Shared ReadOnly Property BPReadingsConnection() As String
        Get
            Return RALTENORConfigManager.Provider.GetSetting("BPReadingsConnection", "")
        End Get
    End Property

End Class
