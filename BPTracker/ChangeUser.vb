' Lets the user pick a name from a list and, on OK, switches the main window to that user's data.
' The constructor fills the list with the values of the pairs from cUserItems.LoadUsers. A
' selection looks up the matching key as UserId and enables OK. OK compares the thread culture
' with the user's stored country language and opens a CountryRegion dialog on a mismatch.
' Otherwise it sets the greeting, recomputes averages and targets on BPJMain, resets the note and
' readings panels, and closes the form.
Imports BPJournalLib

Public Class ChangeUser
    Public IsUserChanged As Boolean = False

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        CancelUsersDialog()

    End Sub
    Private Sub CancelUsersDialog()

        ' Closing does not stop this method, so the main window's note panel is restored and its
        ' controls re-enabled after the form closes.
        Me.Close()

        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(BPNote.Panel1)
        BPJMain.EnableControls()
        BPNote.ComboBox1.Focus()


    End Sub
    Private Sub LoadBPPanel()

        ' The main window's user id is set here, before the averages and targets are recomputed.
        BPJMain.mUserId = UserId
        'Load UI inmediate
        BPJMain.BloodPressureStudyAverages()
        BPJMain.TimeOfDayAverages()
        BPJMain.BloodPressureSpecificAverages()
        Me.UserBPTargets()

        BPNote.BPChart.Series.Clear()

        BPReadings.ToolStripComboBox1.Text = "Select Month"

        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(BPNote.Panel1)
        BPJMain.tslDescription.Text = _
            "BP averages are currently displayed on left. Select a month to track BP readings."

        'Clear controls in Report Panel
        BPReadings.ToggleOff()
        BPReadings.lvReadings.Items.Clear()

        BPJMain.SplitContainer2.Panel2.Controls.Clear()
        BPJMain.SplitContainer2.Panel2.Controls.Add(BPReadings.Panel1)
        BPJMain.EnableControls()

        BPNote.TabControl1.SelectedIndex = 0
        BPNote.ComboBox1.Focus()

        Me.lblProgress.Visible = False
        Me.Cursor = Cursors.Default
        Me.Close()

    End Sub
    Private Sub UserBPTargets()
        Dim userSettings As New cUserItems
        userSettings.LoadUserTargets(Me.UserId)

        ' Targets are shown as systolic/diastolic; for example, a TargetSys of 120 and a TargetDia
        ' of 80 display as "120/80".
        BPJMain.lblTargetBP.Text = userSettings.TargetSys & "/" & userSettings.TargetDia
        BPJMain.lblTargetHR.Text = userSettings.TargetHR
        BPJMain.lblHighBP.Text = userSettings.UrgentSys & "/" & userSettings.UrgentDia
        BPJMain.lblPhysicianPhone.Text = userSettings.PhysNumber

    End Sub
    Private Sub LoadUser()

        Me.Cursor = Cursors.WaitCursor
        Me.lblProgress.Visible = True

        BPJMain.TimeBasedGreeting(lstUsers.SelectedItem)
        BPJMain.mUserName = lstUsers.SelectedItem

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim userInfo As New cUserItems

        ' UserId comes from the selection handler, and AndAlso skips the culture check when
        ' nothing is selected. If the culture name differs from the user's stored value, the user
        ' is loaded on a later OK.
        If Not lstUsers.SelectedItem = Nothing AndAlso System.Threading.Thread.CurrentThread.CurrentCulture.Name <> userInfo.GetCountryLang(Me.UserId) Then
            Dim oCountry As New CountryRegion

            Dim cultureEnglishName As String = System.Threading.Thread.CurrentThread.CurrentCulture.EnglishName
            ' The text is taken from the opening parenthesis onward, so "English (United States)"
            ' yields "(United States)".
            Dim countryName As String = cultureEnglishName.Substring(cultureEnglishName.IndexOf("("))

            MessageBox.Show("Country: " & countryName & " is your current system's format . Select " & _
                            countryName & " as your country or region.", "Country Message!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            oCountry.UserId = Me.UserId
            oCountry.ShowDialog()
            oCountry.Dispose()

        Else
            'Makes sure that selected item is valid 
            If Not lstUsers.SelectedItem = Nothing Then
                Call LoadUser()
                Call LoadBPPanel()
                ' This is public, so the code that showed the dialog can read it afterwards to
                ' tell whether a user was loaded.
                IsUserChanged = True

            Else
                MessageBox.Show("Select a name to continue.", "Message...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click

        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(BPNewUser.Panel1)
        BPJMain.DisableControls()

        BPNewUser.txtName.Focus()
    End Sub
    Public Sub New()
        ' Required by the Windows Form Designer
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call LoadUsers()
    End Sub
    Public UserName As String
    Public UserId As Integer
    Private Sub LoadUsers()

        Dim UserItem As cUserItems = New cUserItems

        Dim qryUsers = From oPair In UserItem.LoadUsers() _
                       Select oPair.Value

        Me.lstUsers.DataSource = qryUsers.ToList
        Me.lstUsers.SelectedItems.Clear()

        ' The handler is attached only after binding and clearing. Those steps raise
        ' SelectedIndexChanged but do not set UserId or change btnOK here.
        AddHandler lstUsers.SelectedIndexChanged, AddressOf lstUsers_SelectedIndexChanged

    End Sub

    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim UserItem As cUserItems = New cUserItems

        Dim qryUserId = From oPair In UserItem.LoadUsers() _
            Where oPair.Value = lstUsers.SelectedItem _
            Select oPair.Key

        Me.UserName = lstUsers.SelectedItem
        ' If no key matches, the value is 0. If names are duplicated, the first matching key is
        ' used.
        Me.UserId = qryUserId.ElementAtOrDefault(0)
        btnOK.Enabled = True

    End Sub
End Class
