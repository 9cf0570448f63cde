Imports BPCommonConfiguration
Imports RALTENOR.Cryptography.KeyManagement
Imports RALTENOR.Cryptography.Symmetric

''' <summary>
''' What the tests share: the symmetric key that the encrypted settings read, empty journal files,
''' and a watcher that answers the dialogs the code under test shows.
''' </summary>
Public Module TestSupport

    Private mKeyWritten As Boolean

    ''' <summary>
    ''' The section names Rijndael and KeyXml, so every settings provider reads its key; write it once.
    ''' </summary>
    Public Sub EnsureSymmetricKey()
        If mKeyWritten Then Return
        Dim sym As RALTENORSymmetricProvider = RALTENORSymmetricManager.GetProvider("Rijndael")
        Dim keys As RALTENORKeyMgmtProvider = RALTENORKeyMgmtManager.GetProvider("KeyXml")
        keys.KeyType = RALTENORCryptoKeyTypeEnum.Symmetric
        keys.PublicKey = sym.GenerateKey()
        keys.PrivateKey = sym.GenerateIV()
        keys.Write()
        mKeyWritten = True
    End Sub

    Public Function UsersFile() As String
        EnsureSymmetricKey()
        Return Application.StartupPath & AppConfig.UsersConnection
    End Function

    Public Function ReadingsFile() As String
        EnsureSymmetricKey()
        Return Application.StartupPath & AppConfig.BPReadingsConnection
    End Function

    Public Sub ResetJournal()
        Directory.CreateDirectory(Path.GetDirectoryName(UsersFile()))
        File.WriteAllText(UsersFile(), "<BPJUsers xmlns=""urn:BPJ:Users"" />")
        File.WriteAllText(ReadingsFile(), "<BPReadings xmlns=""urn:BPJ:Readings"" />")
    End Sub

    ''' <summary>
    ''' Adds a user with targets 120/80, heart rate 70, urgent 180/110.
    ''' </summary>
    Public Sub AddUser(ByVal Name As String, ByVal Country As String)
        Dim data As XElement = XElement.Load(UsersFile())
        Dim ns As XNamespace = "urn:BPJ:Users"
        data.Add(New XElement(ns + "User",
            New XElement(ns + "ID", data.Descendants(ns + "User").Count + 1), New XElement(ns + "Name", Name),
            New XElement(ns + "TargetSys", 120), New XElement(ns + "TargetDia", 80), New XElement(ns + "TargetHR", 70),
            New XElement(ns + "UrgentSys", 180), New XElement(ns + "UrgentDia", 110), New XElement(ns + "PhysNumber", "555-0100"),
            New XElement(ns + "CountryLanguage", Country)))
        data.Save(UsersFile())
    End Sub

    ''' <summary>
    ''' Adds a reading in the form SaveUserBPReading writes, dated DaysAgo days back.
    ''' </summary>
    Public Sub AddReading(ByVal Id As Integer, ByVal DaysAgo As Integer, ByVal TOD As String, ByVal Sys As Integer, ByVal Dia As Integer, ByVal Pulse As Integer, ByVal Arm As String, ByVal Notes As String)
        Dim data As XElement = XElement.Load(ReadingsFile())
        Dim ns As XNamespace = "urn:BPJ:Readings"
        data.Add(New XElement(ns + "Reading",
            New XElement(ns + "ID", Id), New XElement(ns + "Name", "Test"),
            New XElement(ns + "Date", Today.AddDays(-DaysAgo).ToShortDateString),
            New XElement(ns + "Time", "8:00 AM"), New XElement(ns + "TOD", TOD), New XElement(ns + "Risk", "Normal"),
            New XElement(ns + "Systolic", Sys), New XElement(ns + "Diastolic", Dia), New XElement(ns + "Pulse", Pulse),
            New XElement(ns + "Arm", Arm), New XElement(ns + "Notes", Notes)))
        data.Save(ReadingsFile())
    End Sub

End Module

''' <summary>
''' While it lives, answers every modal window that opens on this thread, once each time it shows: it
''' records the caption and the message, lets a test look at the window, then closes it with Yes.
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Private WithEvents mTimer As New Timer With {.Interval = 100}
    Private mInspect As Action(Of Form)
    Private mAnswered As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(Optional ByVal Inspect As Action(Of Form) = Nothing)
        mInspect = Inspect
        mTimer.Start()
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        mAnswered.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal AndAlso f.Visible AndAlso mAnswered.Add(f) Then
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
                If mInspect IsNot Nothing Then mInspect(f)
                f.DialogResult = DialogResult.Yes
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Dispose()
    End Sub

End Class
