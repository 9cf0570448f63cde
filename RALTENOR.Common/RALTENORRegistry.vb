Imports Microsoft.Win32

''' <summary>
''' Reads and writes string values under a key of one hive, on this machine or on RemoteMachine.
''' </summary>
Public Class RALTENORRegistry

    ''' <summary>
    ''' Defaults to LocalMachine; when no remote machine is set, BaseKey also returns LocalMachine
    ''' for any hive its Select does not name, such as PerformanceData.
    ''' </summary>
    Private mHive As RegistryHive = RegistryHive.LocalMachine
    ''' <summary>
    ''' Empty selects this computer; any other text names the computer whose hive BaseKey opens
    ''' through OpenRemoteBaseKey.
    ''' </summary>
    Private mstrRemoteMachine As String = String.Empty

    Public Property Hive() As RegistryHive
        Get
            Return mHive
        End Get
        Set(ByVal Value As RegistryHive)
            mHive = Value
        End Set
    End Property

    Public Property RemoteMachine() As String
        Get
            Return mstrRemoteMachine
        End Get
        Set(ByVal Value As String)
            mstrRemoteMachine = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes a hive's registry name (HKEY_CURRENT_USER) or its enumeration name (CurrentUser).
    ''' </summary>
    Public Function StringToRALTENORHive(ByVal HiveName As String) As RegistryHive
        ' Both spellings reduce to one enum name: " HKEY_CURRENT_USER " becomes HKEY_CURRENT_USER,
        ' then CURRENT_USER, then CURRENTUSER, which the case-insensitive parse matches to
        ' CurrentUser; "CurrentUser" uppercases to the same. A name with no match throws, and
        ' Nothing fails at Trim.
        Dim strName As String = HiveName.Trim.ToUpper.Replace("HKEY_", "").Replace("_", "")
        Return CType([Enum].Parse(GetType(RegistryHive), strName, True), RegistryHive)
    End Function

    Private Function BaseKey() As RegistryKey
        If mstrRemoteMachine <> "" Then
            Return RegistryKey.OpenRemoteBaseKey(mHive, mstrRemoteMachine)
        End If
        Select Case mHive
            Case RegistryHive.CurrentUser
                Return Registry.CurrentUser
            Case RegistryHive.ClassesRoot
                Return Registry.ClassesRoot
            Case RegistryHive.Users
                Return Registry.Users
            Case RegistryHive.CurrentConfig
                Return Registry.CurrentConfig
            Case Else
                Return Registry.LocalMachine
        End Select
    End Function

    ''' <summary>
    ''' Opens an existing key for writing; Nothing when the key does not exist.
    ''' </summary>
    Public Function OpenKey(ByVal KeyPath As String) As RegistryKey
        ' The caller owns the returned writable key and must dispose it.
        Return BaseKey().OpenSubKey(KeyPath, True)
    End Function

    Public Function Read(ByVal KeyPath As String, ByVal ValueName As String, Optional ByVal DefaultValue As String = "") As String
        Using oKey As RegistryKey = BaseKey().OpenSubKey(KeyPath)
            If oKey Is Nothing Then Return DefaultValue
            ' GetValue gives DefaultValue when the value name is absent; a value of another
            ' registry type comes back through ToString, so a DWORD 5 reads as "5".
            Return oKey.GetValue(ValueName, DefaultValue).ToString
        End Using
    End Function

    Public Sub Save(ByVal KeyPath As String, ByVal ValueName As String, ByVal Value As String)
        ' CreateSubKey opens the key or creates it along with any missing parents, so Save works
        ' on a first run; the String is stored as REG_SZ.
        Using oKey As RegistryKey = BaseKey().CreateSubKey(KeyPath)
            oKey.SetValue(ValueName, Value)
        End Using
    End Sub

End Class
