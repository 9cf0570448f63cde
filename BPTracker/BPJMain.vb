''' <summary>
''' Main window that lays out the blood pressure tracker and routes menu and toolbar actions. It
''' borrows the Panel1 of other forms (ChangeUser, BPNewUser, BPTargets, BPNote, BPReadings) and
''' places it in the two panes of SplitContainer2: side tasks go on the left and the readings go on
''' the right. While a side task is open, DisableControls locks the menus and group boxes, and
''' EnableControls releases them again. The averages routines read every figure from cBPAverages for
''' mUserId, so callers must set mUserId before calling them. A timer refreshes the status bar
''' greeting from mUserName.
''' </summary>
Public Class BPJMain

    ''' <summary>
    ''' The export handler replaces this object with a new one on each save.
    ''' </summary>
    Dim mCSVOutput As New BPJournalLib.CSVOutput
    ''' <summary>
    ''' Counts TimerRefreshTOD ticks; the greeting is rebuilt on every 60th tick.
    ''' </summary>
    Dim mCount As Integer
    ''' <summary>
    ''' Set by TimeBasedGreeting to "Morning", "Afternoon" or "Evening".
    ''' </summary>
    Dim mTimeOfDay As String

    ''' <summary>
    ''' Passed to every cBPAverages call, so it picks whose readings are averaged.
    ''' </summary>
    Public mUserId As Integer
    Public mUserName As String

    ''' <summary>
    ''' Each label shows "systolic/diastolic" and is coloured by its systolic average. The pulse
    ''' average has its own label, and the overall risk category goes in lblBPStatus.
    ''' </summary>
    Public Sub BloodPressureStudyAverages()

        Dim BPAvgs As New BPJournalLib.cBPAverages

        With BPAvgs

            'Display the seven, thirty and ninety day averages
            lblSevenDays.Text = .SevenDayAvgSystolic(mUserId) & "/" & .SevenDayAvgDiastolic(mUserId)
            ' Only the systolic figure decides the colour; the diastolic average plays no part in
            ' it.
            BPForeColor(lblSevenDays, .SevenDayAvgSystolic(mUserId))
            lblSevenPulse.Text = .SevenDayAvgPulse(mUserId)

            lblThirtyDays.Text = .ThirtyDayAvgSystolic(mUserId) & "/" & .ThirtyDayAvgDiastolic(mUserId)
            BPForeColor(lblThirtyDays, .ThirtyDayAvgSystolic(mUserId))
            lblThirtyPulse.Text = .ThirtyDayAvgPulse(mUserId)

            lblNintyDays.Text = .NintyDayAvgSystolic(mUserId) & "/" & .NintyDayAvgDiastolic(mUserId)
            BPForeColor(lblNintyDays, .NintyDayAvgSystolic(mUserId))
            lblNintyPulse.Text = .NintyDayAvgPulse(mUserId)

        End With

        ' The category text is shown unchanged, and BPStatusColor matches on that exact text, so
        ' the strings returned by BPRiskCategory must match its Case labels.
        lblBPStatus.Text = BPAvgs.BPRiskCategory(mUserId)
        BPStatusColor(lblBPStatus, lblBPStatus.Text)


    End Sub

    ''' <summary>
    ''' Leaves the classification to cUserItems.SystolicRiskCategory and maps its answer to a
    ''' colour, e.g. "Warning" gives DarkOrange. Any other string matches no Case, so the label
    ''' keeps whatever colour it had before.
    ''' </summary>
    Private Sub BPForeColor(ByVal Lbl As Label, ByVal BPAvg As Double)

        Dim UserInfo As New BPJournalLib.cUserItems
        'Set forecolor of systolic reading as a function of average systolic reading
        'Low --> Blue 
        'Normal --> Green
        'Warning --> Orange
        'High --> Red
        Select Case UserInfo.SystolicRiskCategory(BPAvg)

            Case "Normal"
                Lbl.ForeColor = Color.Green

            Case "Warning"
                Lbl.ForeColor = Color.DarkOrange


            Case "High"
                Lbl.ForeColor = Color.Red

            Case "Low"
                Lbl.ForeColor = Color.Blue

        End Select

    End Sub

    ''' <summary>
    ''' "Hypertension" and "Hypertensive" both give red. An unmatched status keeps the label's
    ''' current colour.
    ''' </summary>
    Private Sub BPStatusColor(ByVal Lbl As Label, ByVal BPStatus As String)
        'Set forecolor of BP RiskCategory
        'Low --> Blue 
        'Normal --> Green
        'Elevated --> Orange
        'High --> Red
        Select Case BPStatus

            Case "Normal"
                Lbl.ForeColor = Color.Green

            Case "Prehypertension"
                Lbl.ForeColor = Color.DarkOrange


            Case "Hypertension"
                Lbl.ForeColor = Color.Red

            Case "Hypertensive"
                Lbl.ForeColor = Color.Red

            Case "Hypotension"
                Lbl.ForeColor = Color.Blue

        End Select

        ' The label is made visible whether or not the status matched a colour.
        Lbl.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout as the study averages: all readings, then mornings, afternoons and evenings,
    ''' each coloured by its systolic average.
    ''' </summary>
    Public Sub TimeOfDayAverages()

        Dim BPAvgs As New BPJournalLib.cBPAverages
        With BPAvgs

            'Display the all readings and time of day averages
            lblAllReadings.Text = .AllSystolicAvg(mUserId) & "/" & .AllDiastolicAvg(mUserId)
            BPForeColor(lblAllReadings, .AllSystolicAvg(mUserId))
            lblAllPulse.Text = .AllPulseAvg(mUserId)

            lblAllMornings.Text = .MorningSystolicAvg(mUserId) & "/" & .MorningDiastolicAvg(mUserId)
            BPForeColor(lblAllMornings, .MorningSystolicAvg(mUserId))
            lblMoningsPulse.Text = .MorningPulseAvg(mUserId)

            lblAllAfternoons.Text = .AfternoonSystolicAvg(mUserId) & "/" & .AfternoonDiastolicAvg(mUserId)
            BPForeColor(lblAllAfternoons, .AfternoonSystolicAvg(mUserId))
            lblAfternoonsPulse.Text = .AfternoonPulseAvg(mUserId)

            lblAllEvenings.Text = .EveningSystolicAvg(mUserId) & "/" & .EveningDiastolicAvg(mUserId)
            BPForeColor(lblAllEvenings, .EveningSystolicAvg(mUserId))
            lblEveningsPulse.Text = .EveningPulseAvg(mUserId)

        End With
        ' Only drops the local reference to the averages object.
        BPAvgs = Nothing

    End Sub

    ''' <summary>
    ''' Averages split by the arm used and by the recorded stress level, laid out and coloured like
    ''' the other averages.
    ''' </summary>
    Public Sub BloodPressureSpecificAverages()

        Dim BPAvgs As New BPJournalLib.cBPAverages
        With BPAvgs
            lblLeftArm.Text = .LeftArmSystolicAvg(mUserId) & "/" & .LeftArmDiastolicAvg(mUserId)
            BPForeColor(lblLeftArm, .LeftArmSystolicAvg(mUserId))
            lblLeftArmPulse.Text = .LeftArmPulseAvg(mUserId)


            lblRightArm.Text = .RightArmSystolicAvg(mUserId) & "/" & .RightArmDiastolicAvg(mUserId)
            BPForeColor(lblRightArm, .RightArmSystolicAvg(mUserId))
            lblRightArmPulse.Text = .RightArmPulseAvg(mUserId)

            lblHighStress.Text = .HighStressSystolicAvg(mUserId) & "/" & .HighStressDiastolicAvg(mUserId)
            BPForeColor(lblHighStress, .HighStressSystolicAvg(mUserId))
            lblHighStressPulse.Text = .HighStressPulseAvg(mUserId)

            lblMediumStress.Text = .MediumStressSystolicAvg(mUserId) & "/" & .MediumStressDiastolicAvg(mUserId)
            BPForeColor(lblMediumStress, .MediumStressSystolicAvg(mUserId))
            lblMediumStressPulse.Text = .MediumStressPulseAvg(mUserId)

            lblLowStess.Text = .LowStressSystolicAvg(mUserId) & "/" & .LowStressDiastolicAvg(mUserId)
            BPForeColor(lblLowStess, .LowStressSystolicAvg(mUserId))
            lblLowStressPulse.Text = .LowStressPulseAvg(mUserId)


        End With
        BPAvgs = Nothing

    End Sub

    ''' <summary>
    ''' Printing is handled entirely by BPReadings.
    ''' </summary>
    Private Sub PreviewPrintBPReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewPrintBPReportToolStripMenuItem.Click

        BPReadings.PrintBPReport()

    End Sub

    ''' <summary>
    ''' Any result other than Cancel goes ahead with the export. It writes the heading and the rows
    ''' currently in lvReadings, not a fresh query; each save starts a new CSVOutput.
    ''' </summary>
    Private Sub SaveBPReadings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBPReadings.Click

        'Show Save file dialog
        If SaveFileDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            'Call csv class
            mCSVOutput = New BPJournalLib.CSVOutput
            mCSVOutput.ExportToCSV(SaveFileDlg.FileName, BPReadings.lvReadings)

        End If

    End Sub

    ''' <summary>
    ''' End stops the application at once, so the forms' closing events do not run.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        End

    End Sub

    Private Sub EditSelectedBPMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditSelectedBPMenuItem.Click

    End Sub

    ''' <summary>
    ''' The delete acts on the row selected in BPReadings.
    ''' </summary>
    Private Sub DeleteSelectedBPReadingMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedBPReadingMenuItem.Click

        BPReadings.DeleteSelectedRow()

    End Sub

    ''' <summary>
    ''' Opens the same user list as the change-user toolbar button.
    ''' </summary>
    Private Sub UsersProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersProfileToolStripMenuItem.Click

        tslChangeUser_Click(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Picks the first left-pane panel from the number of stored users: the user list when at least
    ''' one exists, otherwise the new-user entry panel. Controls.Add takes each borrowed panel away
    ''' from its own form. Both branches lock the menus until a user is chosen or created.
    ''' </summary>
    Private Sub BPTMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim NewUser As New BPNewUser
        Dim cUsers As New BPJournalLib.cUserItems

        Select Case cUsers.UsersCount

            Case Is >= 1

                ' Cancel is turned off because at startup there is no current user to go back to.
                ChangeUser.GroupControl1.Text = "Users"
                ChangeUser.btnCancel.Enabled = False
                SplitContainer2.Panel1.Controls.Add(ChangeUser.Panel1)
                SplitContainer2.Panel2.Controls.Add(BPReadings.Panel1)
                DisableControls()

                ' A neutral greeting until a user is chosen; TimeBasedGreeting replaces it.
                tslUserName.Text = "Hello!"

            Case Is < 1

                SplitContainer2.Panel1.Controls.Add(NewUser.Panel1)
                SplitContainer2.Panel2.Controls.Add(BPReadings.Panel1)
                DisableControls()
                ' Puts the caret in the name box so typing can start at once.
                NewUser.txtName.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Locks every menu item, group box and toolbar button used for a current user, then makes sure
    ''' the left pane is expanded so the side panel can be seen. It also passes the lock on to
    ''' BPReadings.
    ''' </summary>
    Public Sub DisableControls()

        'Disble all tool stip buttons
        PreviewPrintBPReportToolStripMenuItem.Enabled = False
        EditSelectedBPMenuItem.Enabled = False
        DeleteSelectedBPReadingMenuItem.Enabled = False
        UsersProfileToolStripMenuItem.Enabled = False
        GraphMenuItem.Enabled = False
        SaveBPReadings.Enabled = False

        'Disable all group control boxes
        GroupControl1.Enabled = False
        GroupControl2.Enabled = False
        GroupControl3.Enabled = False
        GroupControl4.Enabled = False

        'disable all toolstrip button
        tsbNewUser.Enabled = False

        tsbExpandBPReadings.Enabled = False
        tslChangeUser.Enabled = False

        'Set the Left panel to show.
        SplitContainer2.Panel1Collapsed = False

        'Disable Control in BPReadings
        BPReadings.DisableControls()

    End Sub

    ''' <summary>
    ''' Undoes DisableControls for this form and for BPReadings once a side task is finished.
    ''' </summary>
    Public Sub EnableControls()

        'Enable all tool stip buttons
        CreateNewUserToolStripMenuItem.Enabled = True
        PreviewPrintBPReportToolStripMenuItem.Enabled = True
        EditSelectedBPMenuItem.Enabled = True
        DeleteSelectedBPReadingMenuItem.Enabled = True
        UsersProfileToolStripMenuItem.Enabled = True
        GraphMenuItem.Enabled = True
        SaveBPReadings.Enabled = True

        'Enable all group control boxes
        GroupControl1.Enabled = True
        GroupControl2.Enabled = True
        GroupControl3.Enabled = True
        GroupControl4.Enabled = True

        'enable all toolstrip button
        tsbNewUser.Enabled = True

        tsbExpandBPReadings.Enabled = True
        tslChangeUser.Enabled = True

        'Enable Controls in BPReadings
        BPReadings.EnableControls()

    End Sub

    ''' <summary>
    ''' Select Case takes the first matching case, so hours 0 to 11 give morning, 12 to 16 afternoon
    ''' and 17 to 23 evening. For example, 16:59 has Hour 16 and gives afternoon, while 17:00 gives
    ''' evening.
    ''' </summary>
    Public Sub TimeBasedGreeting(ByVal Name As String)
        'Add Greetings to Status bar

        Select Case Now.Hour
            Case Is < 12
                tslUserName.Text = "Good Morning! " & Name
                mTimeOfDay = "Morning"
            Case Is < 17
                tslUserName.Text = "Good Afternoon! " & Name
                mTimeOfDay = "Afternoon"
            Case Else
                tslUserName.Text = "Good Evening! " & Name
                mTimeOfDay = "Evening"
        End Select

    End Sub

    ''' <summary>
    ''' Flips the left pane between collapsed and shown, and swaps the button image and text to
    ''' match.
    ''' </summary>
    Private Sub tsbExpandBPReadings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExpandBPReadings.Click

        ' Panel1Collapsed is Boolean, so exactly one branch runs on each click.
        If SplitContainer2.Panel1Collapsed = False Then
            SplitContainer2.Panel1Collapsed = True
            tsbExpandBPReadings.Image = My.Resources.Toggle_collapse_alt_green
            tsbExpandBPReadings.Text = "Collapse Blood Pressure Readings"

        ElseIf SplitContainer2.Panel1Collapsed = True Then
            SplitContainer2.Panel1Collapsed = False
            tsbExpandBPReadings.Image = My.Resources.Toggle_expand_alt_green
            tsbExpandBPReadings.Text = "Expand Blood Pressure Readings"


        End If

    End Sub

    ''' <summary>
    ''' Clears the left pane so only the new targets panel is in it, then locks the menus while the
    ''' targets are being edited.
    ''' </summary>
    Private Sub LinkTargets_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkTargets.LinkClicked

        Dim TargetsForm As New BPTargets
        SplitContainer2.Panel1.Controls.Clear()
        SplitContainer2.Panel1.Controls.Add(TargetsForm.Panel1)
        DisableControls()
        TargetsForm.txtSystolic.Focus()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        ' Shown modally, so the main window waits until About is closed.
        About.ShowDialog()

    End Sub

    ''' <summary>
    ''' IsAvailable only reports whether a network connection exists; the donation page is then
    ''' handed to OpenTarget.
    ''' </summary>
    Private Sub DonateToSupportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToSupportMenuItem.Click

        'Check for network avalibility. 
        If My.Computer.Network.IsAvailable Then
            'Annotated below is web address for paypal container

            OpenTarget("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")

        Else
            'If the network is not available show messagebox
            MessageBox.Show("Unable to connect to the internet. Check newtork status.", "Network Message...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    Private Sub UserManualMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManualMenuItem.Click

        ' The quick reference PDF is expected in a BPSettings folder beside the executable.
        OpenTarget(IO.Path.Combine(Application.StartupPath, "BPSettings", "Blood Pressure RT Quick Reference.pdf"))

    End Sub

    ''' <summary>
    ''' Hands a document or an address on to the desktop; on Unix, Mono can do so only through
    ''' xdg-open.
    ''' </summary>
    Private Sub OpenTarget(ByVal Target As String)

        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The target is wrapped in quotes so that a path with spaces, such as "Blood Pressure
            ' RT Quick Reference.pdf", reaches xdg-open as a single argument.
            Process.Start("xdg-open", """" & Target & """")
        Else
            ' Relies on the shell to open the document or address with its associated program.
            Process.Start(Target)
        End If

    End Sub

    ''' <summary>
    ''' Each call builds a new BPNewUser, so the entry fields start empty, and then locks the menus
    ''' as the other side panels do.
    ''' </summary>
    Private Sub CreateNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewUserToolStripMenuItem.Click

        Dim NewUserForm As New BPNewUser
        SplitContainer2.Panel1.Controls.Clear()
        SplitContainer2.Panel1.Controls.Add(NewUserForm.Panel1)
        DisableControls()
        NewUserForm.txtName.Focus()

    End Sub

    ''' <summary>
    ''' Public entry point to the new-user pane, for callers outside this form.
    ''' </summary>
    Public Sub NewUser()

        CreateNewUserToolStripMenuItem_Click(Me, Nothing)

    End Sub

    Private Sub tsbNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewUser.Click

        'Call procudure from toolstrip button
        CreateNewUserToolStripMenuItem_Click(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Reuses the single ChangeUser instance, clearing its selection so the previous user is not
    ''' already highlighted.
    ''' </summary>
    Private Sub tslChangeUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslChangeUser.Click

        SplitContainer2.Panel1.Controls.Clear()
        SplitContainer2.Panel1.Controls.Add(ChangeUser.Panel1)

        ChangeUser.lstUsers.ClearSelected()
        DisableControls()

    End Sub

    ''' <summary>
    ''' The greeting changes every 60 ticks, e.g. once a minute if the timer interval is 1000 ms.
    ''' </summary>
    Private Sub TimerRefreshTOD_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshTOD.Tick

        'Greets user as a funtion of the time of day
        mCount += 1
        If mCount = 60 Then

            TimeBasedGreeting(mUserName)
            ' Reset so the next count starts from zero again.
            mCount = 0

        End If

    End Sub

    ''' <summary>
    ''' Selects the second tab (index 1) before moving BPNote's panel into the left pane. Unlike the
    ''' other side panels, the menus are not locked here.
    ''' </summary>
    Private Sub GraphMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphMenuItem.Click

        BPNote.TabControl1.SelectTab(1)
        SplitContainer2.Panel1.Controls.Clear()
        SplitContainer2.Panel1.Controls.Add(BPNote.Panel1)

    End Sub

    Private Sub EnterBPReadingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterBPReadingToolStripMenuItem.Click

        ' Only switches BPNote to its first tab; its panel is not moved into the left pane here.
        BPNote.TabControl1.SelectTab(0)

    End Sub

    Private Sub CountryRegionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryRegionToolStripMenuItem.Click

        ' A new CountryRegion form is created and shown modally each time.
        Dim CountryForm As New CountryRegion
        CountryForm.ShowDialog()

    End Sub

End Class
