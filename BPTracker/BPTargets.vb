' Edits one user's blood-pressure and heart-rate targets through a form bound to a cUserItems
' object loaded for BPJMain.mUserId. Saving stores the values under the id from FetchId, copies
' them to BPJMain labels and swaps the main panels back to the note and readings views. Cancel
' swaps panels only when its text is Close or Skip, and both paths re-enable BPJMain's controls.
Imports BPJournalLib

Public Class BPTargets

    Private User As cUserItems
    Public IsNewUser As Boolean

    Public NewUserId As Integer

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CancelActions()
    End Sub

    Private Sub CancelActions()
        Select Case btnCancel.Text
            Case "Close"
                DisplayBPNote()

            Case "Skip"
                DisplayBPNote()
        End Select

        BPJMain.EnableControls()
    End Sub


    Private Sub DisplayBPNote()
        Me.Close()
        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(BPNote.Panel1)
        BPReadings.ToolStripComboBox1.SelectedItem = MonthName(Now.Month)
        BPJMain.SplitContainer2.Panel2.Controls.Clear()
        BPJMain.SplitContainer2.Panel2.Controls.Add(BPReadings.Panel1)
        BPNote.ComboBox1.Focus()

    End Sub


    ''' <summary>
    ''' Targets always load for BPJMain.mUserId, even when IsNewUser is set and saving will use
    ''' NewUserId.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        User = New cUserItems
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        User.LoadUserTargets(BPJMain.mUserId)

        cBPTargetsBindingSrc.DataSource = User
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Commits pending edits into User first, so the last edited field reaches SaveUserTargets.
        cBPTargetsBindingSrc.EndEdit()

        If User.SaveUserTargets(FetchId) = True Then
            BPJMain.lblTargetBP.Text = User.TargetSys & "/" & User.TargetDia
            BPJMain.lblTargetHR.Text = User.TargetHR
            BPJMain.lblHighBP.Text = User.UrgentSys & "/" & User.UrgentDia
            BPJMain.lblPhysicianPhone.Text = User.PhysNumber
            DisplayBPNote()
            BPJMain.EnableControls()
        End If

    End Sub
    ''' <summary>
    ''' Returns NewUserId for the panel of a new user, and BPJMain.mUserId otherwise.
    ''' </summary>
    Private Function FetchId() As Integer
        Dim Id As Integer = 0
        Select Case IsNewUser
            Case False
                Id = BPJMain.mUserId
            Case True
                Id = NewUserId
        End Select
        Return Id
    End Function

End Class
