Imports System.Globalization
Imports System.Windows.Forms.DataVisualization.Charting
Imports BPJournalLib
Imports BPTracker

''' <summary>
''' Drives the program as it joins its forms: the main form is shown, and the other forms' panels
''' are clicked in its panes.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Reading a My.Forms property creates that form when it is Nothing, so all steps of a test act
    ''' on one shared instance of each form.
    ''' </summary>
    Private Shared ReadOnly Property Forms() As Global.BPTracker.My.MyProject.MyForms
        Get
            Return Global.BPTracker.My.MyProject.Forms
        End Get
    End Property

    Private Function Start() As BPJMain
        With Forms
            .BPJMain.Show()
            ' Show raises Load at once but only queues the Shown event; DoEvents runs the queued
            ' messages so the form has finished appearing before the test looks at it.
            Application.DoEvents()
            Return .BPJMain
        End With
    End Function

    ''' <summary>
    ''' Mono cannot finalize a tool strip's combo box when the domain unloads: the forms are
    ''' disposed here, on the thread that made them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        With Forms
            ' Assigning Nothing to a My.Forms default instance disposes that form, and the next
            ' test's access builds a new one, so no test sees another's state.
            .BPJMain = Nothing
            .ChangeUser = Nothing
            .BPReadings = Nothing
            .BPNote = Nothing
            .BPNewUser = Nothing
            .About = Nothing
        End With
    End Sub

    Private Shared Sub Choose(ByVal Name As String)
        ' FindStringExact ignores case and returns -1 when no entry matches, which leaves nothing
        ' selected when OK is clicked.
        Forms.ChangeUser.lstUsers.SelectedIndex = Forms.ChangeUser.lstUsers.FindStringExact(Name)
        Forms.ChangeUser.btnOK.PerformClick()
    End Sub

    Private Shared Function InPane(Of T As Control)(ByVal Name As String) As T
        ' Searches the left panel of SplitContainer2 and every control inside it by Name and takes
        ' the first hit. The main form changes which form's panel it hosts there, so a name such
        ' as btnSave finds whichever pane is showing; no match makes First throw.
        Return CType(Forms.BPJMain.SplitContainer2.Panel1.Controls.Find(Name, True).First, T)
    End Function

    ''' <summary>
    ''' Clicks a button as a user does after typing into some fields: each of them gave up focus,
    ''' and its binding took the typed value.
    ''' </summary>
    Private Shared Sub ClickAfterTyping(ByVal Button As Button, ParamArray ByVal Typed() As Control)
        ' Setting Text in code does not update a binding that writes on validation; WriteValue
        ' pushes each bound property's current value to its data source, as leaving the field
        ' would.
        For Each field As Control In Typed
            For Each b As Binding In field.DataBindings
                b.WriteValue()
            Next
        Next
        Button.PerformClick()
    End Sub

    Private Shared Sub Raise(ByVal Target As Object, ByVal Handler As String)
        ' Calls a private instance handler by name, with the target as sender and Nothing as event
        ' arguments; an unknown name makes GetMethod return Nothing and the call throw.
        Target.GetType.GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Target, Nothing})
    End Sub

    <Fact>
    Public Sub WithNoUsersTheNewUserIsSavedThenGivenTargets()
        ResetJournal()
        ' The second argument is days before today; this reading is for user id 1 before any user
        ' exists, and it is later listed for the first user made.
        AddReading(1, 0, "Morning", 130, 85, 70, "Left", "")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            ' Saving with an empty name is refused with the first message and stores no user.
            InPane(Of Button)("btnSave").PerformClick()
            Assert.Equal(0, New cUserItems().UsersCount)

            InPane(Of TextBox)("txtName").Text = "Ann"
            InPane(Of Button)("btnSave").PerformClick()
            ' A saved user starts with en-US, and the pane moves on to targets, where Cancel reads
            ' Skip and the main form's GroupControl1 stays disabled.
            Assert.Equal("en-US", New cUserItems().GetCountryLang(1))
            Assert.Equal("Skip", InPane(Of Button)("btnCancel").Text)
            Assert.False(main.GroupControl1.Enabled)

            InPane(Of TextBox)("txtSystolic").Text = "120"
            InPane(Of TextBox)("txtDiastolic").Text = "80"
            ' Only systolic and diastolic are committed, so this save is refused for lack of a
            ' heart rate; the next save commits 70 and stores all three.
            ClickAfterTyping(InPane(Of Button)("btnSave"), InPane(Of TextBox)("txtSystolic"), InPane(Of TextBox)("txtDiastolic"))
            InPane(Of TextBox)("txtTargetHR").Text = "70"
            ClickAfterTyping(InPane(Of Button)("btnSave"), InPane(Of TextBox)("txtTargetHR"))
            Dim targets As New cUserItems
            targets.LoadUserTargets(1)
            Assert.Equal("120/80 70", targets.TargetSys & "/" & targets.TargetDia & " " & targets.TargetHR)
            Assert.Equal({"New User Message...: A name must be filled in. New user not saved.",
                          "BP Targets Message...: Could not update Targets. Enter in a target Heart Rate.",
                          "BP Targets Message: Blood Pressure Targets Saved."}, w.Messages)
            Assert.Equal(1, Forms.BPReadings.lvReadings.Items.Count)

            ' A second user whose targets are skipped keeps zeros, so the labels read 0/0, 0, 0/0
            ' and an empty phone; Bob becomes user 2 with nothing listed or charted, and the count
            ' of 3 shows these steps raised no message.
            main.tsbNewUser.PerformClick()
            InPane(Of TextBox)("txtName").Text = "Bob"
            InPane(Of Button)("btnSave").PerformClick()
            Assert.Equal("0", InPane(Of TextBox)("txtSystolic").Text)
            InPane(Of Button)("btnCancel").PerformClick()
            Assert.EndsWith("! Bob", main.tslUserName.Text)
            Assert.Equal(2, main.mUserId)
            Assert.Equal("0/0 0 0/0 ", main.lblTargetBP.Text & " " & main.lblTargetHR.Text & " " & main.lblHighBP.Text & " " & main.lblPhysicianPhone.Text)
            Assert.Equal(0, Forms.BPReadings.lvReadings.Items.Count)
            Assert.Equal(0, Forms.BPNote.BPChart.Series.Sum(Function(series) series.Points.Count))
            Assert.Equal(3, w.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub WithUsersAPickedUserIsLoadedAfterTheCountryCheck()
        ResetJournal()
        AddUser("Ann", "en-US")
        AddUser("Bob", "fr-FR")
        AddReading(1, 0, "Morning", 130, 85, 70, "Left", "Low Stress")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            ' Before anyone is picked, the user list cannot be cancelled, GroupControl4 is
            ' disabled and the greeting carries no name.
            Assert.Equal("Users", Forms.ChangeUser.GroupControl1.Text)
            Assert.False(Forms.ChangeUser.btnCancel.Enabled)
            Assert.False(main.GroupControl4.Enabled)
            Assert.Equal("Hello!", main.tslUserName.Text)

            ' Opening and cancelling the new-user pane, then clicking OK, gives the first message,
            ' asking for a name.
            Forms.ChangeUser.lstUsers.SelectedIndex = 0
            Forms.ChangeUser.btnAddUser.PerformClick()
            InPane(Of Button)("btnCancel").PerformClick()
            Forms.ChangeUser.btnOK.PerformClick()
            ' The two country messages checked below arise during these picks; Ann, picked last,
            ' is the user loaded.
            Choose("Bob")
            Choose("Ann")

            Assert.EndsWith("! Ann", main.tslUserName.Text)
            Assert.Equal("130/85 120/80 555-0100", main.lblSevenDays.Text & " " & main.lblTargetBP.Text & " " & main.lblPhysicianPhone.Text)
            Assert.True(main.GroupControl4.Enabled)
            Assert.Same(Forms.BPNote.Panel1, main.SplitContainer2.Panel1.Controls(0))
            Assert.Equal(3, w.Messages.Count)
            Assert.Equal("Message...: Select a name to continue.", w.Messages(0))
            Assert.StartsWith("Country Message!: Country: (United States)", w.Messages(1))
            Assert.StartsWith("Country/Region", w.Messages(2))
        End Using
    End Sub

    <Fact>
    Public Sub CountryDialogSavesThePickedCulture()
        ResetJournal()
        AddUser("Ann", "fr-FR")
        Using w As New DialogWatcher
            Dim dialog As New CountryRegion With {.UserId = 1}
            dialog.Show()
            ' SelectedItem is matched by Equals, so a CultureInfo equal to a listed one selects
            ' it.
            dialog.lstCountries.SelectedItem = CultureInfo.GetCultureInfo("de-DE")
            dialog.btnOK.PerformClick()
            Assert.Equal("de-DE", New cUserItems().GetCountryLang(1))
            Assert.Equal("Country Saved...: Country is now updated.", w.Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub TargetsAreCheckedThenShownOnTheMainForm()
        ResetJournal()
        AddUser("Ann", "en-US")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            Choose("Ann")
            Raise(main, "LinkTargets_LinkClicked")
            InPane(Of TextBox)("txtSystolic").Text = "0"
            ' A systolic target of 0 counts as missing and gives the first message.
            ClickAfterTyping(InPane(Of Button)("btnSave"), InPane(Of TextBox)("txtSystolic"))
            InPane(Of TextBox)("txtSystolic").Text = "125"
            InPane(Of TextBox)("txtPhyPhone").Text = "555-0199"
            ClickAfterTyping(InPane(Of Button)("btnSave"), InPane(Of TextBox)("txtSystolic"), InPane(Of TextBox)("txtPhyPhone"))

            ' Diastolic was not retyped, so the stored 80 stays beside the new 125.
            Assert.Equal("125/80 555-0199", main.lblTargetBP.Text & " " & main.lblPhysicianPhone.Text)
            Assert.Equal({"BP Targets Message...: Could not update Targets. Enter in a target Systolic.", "BP Targets Message: Blood Pressure Targets Saved."}, w.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EnteredReadingIsSavedListedChartedAndAveraged()
        ResetJournal()
        AddUser("Ann", "en-US")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            Choose("Ann")
            With Forms.BPNote
                ' Saving before anything is entered gives this test's only message.
                .btnSave.PerformClick()
                .ComboBox1.Text = "150"
                .ComboBox2.Text = "95"
                .ComboBox3.Text = "80"
                .rdRight.Checked = True
                ClickAfterTyping(.btnSave, .ComboBox1, .ComboBox2, .ComboBox3)
                Assert.Equal(1, .BPChart.Series(0).Points.Count)
            End With

            Dim saved As cUserItems = New cUserItems().LoadAllBPReadings(1).Single
            Assert.Equal("High 150/95 Right ()", saved.Risk & " " & saved.Systolic & "/" & saved.Diastolic & " " & saved.Arm & " (" & saved.Notes & ")")
            ' The readings file keeps each reading in the urn:BPJ:Readings namespace, with the
            ' user's ID and name.
            Dim ns As XNamespace = "urn:BPJ:Readings"
            Dim stored As XElement = XElement.Load(ReadingsFile()).Descendants(ns + "Reading").Single
            Assert.Equal("1 Ann", stored.Element(ns + "ID").Value & " " & stored.Element(ns + "Name").Value)
            Assert.Equal(1, Forms.BPReadings.lvReadings.Items.Count)
            ' 150/95 is rated High and shown as Hypertension, both in red; with only a right-arm
            ' reading, the left-arm label stays 0/0.
            Assert.Equal("150/95 Red Hypertension Red", main.lblSevenDays.Text & " " & main.lblSevenDays.ForeColor.Name & " " & main.lblBPStatus.Text & " " & main.lblBPStatus.ForeColor.Name)
            Assert.Equal("150/95 80 0/0", main.lblRightArm.Text & " " & main.lblRightArmPulse.Text & " " & main.lblLeftArm.Text)
            Assert.StartsWith("BP Reading Message...: A Systolic reading must be filled in.", w.Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub PastReadingIsCheckedThenSaved()
        ResetJournal()
        AddUser("Ann", "en-US")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            Choose("Ann")
            Using manual As New ManualBPNote
                manual.Show()
                manual.dtDate.Value = Today.AddYears(-1)
                manual.ComboBox1.Text = "118"
                manual.ComboBox2.Text = "76"
                manual.ComboBox3.Text = "64"
                manual.ComboBox4.Text = "Left"
                manual.ComboBox5.Text = "Low Stress"
                ' The first add, dated a year back, is refused with the first message; its combo
                ' values stay committed, so the retry only needs to commit the date again.
                ClickAfterTyping(manual.btnAdd, manual.dtDate, manual.ComboBox1, manual.ComboBox2, manual.ComboBox3, manual.ComboBox4, manual.ComboBox5)
                ' The stored TimeOfDay ends with this picker text in parentheses.
                Dim shownTime As String = manual.dtTime.Text
                manual.dtDate.Value = Today
                ClickAfterTyping(manual.btnAdd, manual.dtDate)

                Dim saved As cUserItems = New cUserItems().LoadAllBPReadings(1).Single
                Assert.Equal(Today, saved.xDate)
                ' Only the text from the first opening parenthesis onward is compared; whatever
                ' precedes it goes unchecked.
                Assert.Equal("(" & shownTime & ") 118/76", saved.TimeOfDay.Substring(saved.TimeOfDay.IndexOf("(")) & " " & saved.Systolic & "/" & saved.Diastolic)
                Assert.Equal("118/76", main.lblAllReadings.Text)
                Assert.Equal(2, w.Messages.Count)
                Assert.Contains("Must select the current year's date.", w.Messages(0))
                Assert.Equal("BP Saved: BP reading saved.", w.Messages(1))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Days before today of the readings FiveReadings adds. One week lists 1 (day 0), two and three
    ''' weeks 2, one month (worded four weeks) 3, three months 4, six months and all 5.
    ''' </summary>
    Private Shared ReadOnly FiveDaysAgo() As Integer = {0, 10, 25, 60, 150}

    Private Shared Sub FiveReadings()
        ResetJournal()
        AddUser("Ann", "en-US")
        For Each days As Integer In FiveDaysAgo
            AddReading(1, days, "Morning", 120, 80, 60, "Left", "")
        Next
    End Sub

    Private Shared Function ThisMonthOfFive() As Integer
        ' Counts those readings in today's calendar month and year, so the result depends on the
        ' run date: on the 20th, days 0 and 10 count and 25 does not, giving 2; on the 5th, only
        ' day 0 counts.
        Return FiveDaysAgo.Count(Function(d) Today.AddDays(-d).Month = Today.Month AndAlso Today.AddDays(-d).Year = Today.Year)
    End Function

    <Fact>
    Public Sub RangesListTheirReadingsAndChartThem()
        FiveReadings()
        Using w As New DialogWatcher
            Start()
            Choose("Ann")
            Dim shown As New List(Of String)
            With Forms.BPReadings
                For Each range As ToolStripItem In {.tsbOneWk, .tsbTwoWks, .tsbThreeWks, .tsbOneMonth, .tsbThreeMonths, .tsbSixMonths, .tslShowAll}
                    range.PerformClick()
                    shown.Add(Forms.BPJMain.tslDescription.Text)
                Next
                ' Index 0 is taken as January, so this picks the current month.
                .ToolStripComboBox1.SelectedIndex = Today.Month - 1
            End With
            Assert.Equal(ThisMonthOfFive(), Forms.BPReadings.lvReadings.Items.Count)
            Assert.Equal(ThisMonthOfFive(), InPane(Of Chart)("BPChart").Series(0).Points.Count)
            Assert.Equal({"1 BP Readings from one week ago.", "2 BP Readings from two weeks ago.", "2 BP Readings from three weeks ago.",
                          "3 BP Readings from four weeks ago.", "4 BP Readings from three months ago.", "5 BP Readings from six months ago.",
                          "5 BP Readings for all months and years."}, shown)

            ' After Ann is switched to en-GB, three months still charts the 4 readings from day 0
            ' to day 60 on BPNote's BPChart; the one message of the whole test is the country
            ' update.
            Call New cUserItems().UpdateCountryLang(1, "en-GB")
            Forms.BPReadings.tsbThreeMonths.PerformClick()
            Assert.Same(Forms.BPNote.BPChart, InPane(Of Chart)("BPChart"))
            Assert.Equal(4, Forms.BPNote.BPChart.Series(0).Points.Count)
            Assert.Equal("Country Saved...: Country is now updated.", w.Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub SearchChecksItsDatesThenListsAndChartsThem()
        FiveReadings()
        Using w As New DialogWatcher
            Start()
            Choose("Ann")
            Dim search = Sub(first As Date, last As Date)
                             Forms.BPReadings.tslSearchDate.PerformClick()
                             InPane(Of DateTimePicker)("dtpStartDate").Value = first
                             InPane(Of DateTimePicker)("dtpEndDate").Value = last
                             InPane(Of Button)("btnSearch").PerformClick()
                         End Sub
            search(Today, Today.AddDays(-1))
            search(Today.AddYears(-4), Today)
            ' Start at noon and end at 11:00 on the same day is not refused, and it lists the
            ' day-10 reading, so times of day play no part in the dates compared.
            search(Today.AddDays(-10).AddHours(12), Today.AddDays(-10).AddHours(11))
            Assert.Equal(1, Forms.BPReadings.lvReadings.Items.Count)
            ' Noon 25 days back through today lists 3 readings, including the day-25 one taken at
            ' 8:00; the second chart series holds the same 3 points.
            search(Today.AddDays(-25).AddHours(12), Today.AddHours(11))

            Assert.Equal(3, Forms.BPReadings.lvReadings.Items.Count)
            Assert.Equal(3, InPane(Of Chart)("BPChart").Series(1).Points.Count)
            Assert.Equal(2, w.Messages.Count)
            Assert.StartsWith("Date Message...: Invalid dates.", w.Messages(0))
            Assert.StartsWith("Date Message...: Dates cannot be more than three years apart.", w.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedReadingIsDeletedOnceConfirmed()
        ResetJournal()
        AddUser("Ann", "en-US")
        AddReading(1, 0, "Morning", 120, 80, 60, "Left", "")
        AddReading(1, 1, "Morning", 140, 90, 70, "Left", "")
        Using w As New DialogWatcher
            Dim main As BPJMain = Start()
            Choose("Ann")
            With Forms.BPReadings
                .tslShowAll.PerformClick()
                .tsbDelete.PerformClick()
                ' With nothing selected, delete gives the first message; item 0 is then today's
                ' 120/80 reading, so the newest is listed first.
                .lvReadings.Items(0).Selected = True
                .tsbDelete.PerformClick()
                Assert.Equal(1, .lvReadings.Items.Count)
            End With
            ' After confirmation, only yesterday's 140/90 reading remains, both in the journal and
            ' on the all-readings label.
            Assert.Equal(140, New cUserItems().LoadAllBPReadings(1).Single.Systolic)
            Assert.Equal("140/90", main.lblAllReadings.Text)
            Assert.Equal({"Message...: Select a blood pressure reading to remove.", "Delete Blood Pressure Reading?: Permantely delete selected reading?"}, w.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EachCsvSaveHoldsTheHeadingAndTheRowsListedThen()
        FiveReadings()
        Dim csv As String = ""
        Dim saves As Integer = 0
        ' Answers only the save dialog, known by its title. Each save gets a new temp file,
        ' listed1.csv then listed2.csv, with any old copy deleted, so the file read at the end is
        ' the one this run wrote.
        Using w As New DialogWatcher(Sub(f)
                                         If f.Text <> Forms.BPJMain.SaveFileDlg.Title Then Return
                                         saves += 1
                                         csv = Path.Combine(Path.GetTempPath, "listed" & saves & ".csv")
                                         File.Delete(csv)
                                         f.Controls.OfType(Of ComboBox).ElementAt(1).Text = csv
                                         f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                     End Sub)
            Dim main As BPJMain = Start()
            Choose("Ann")
            Forms.BPReadings.tsbTwoWks.PerformClick()
            ' Two weeks lists 2 readings and one week lists only today's, so the second file,
            ' whose path csv keeps, must hold the heading and one row.
            main.SaveBPReadings.PerformClick()
            Forms.BPReadings.tsbOneWk.PerformClick()
            main.SaveBPReadings.PerformClick()
            Assert.Equal("CSV File Saved...: Successfully saved to: " & csv, w.Messages.Last)
        End Using
        Dim lines() As String = File.ReadAllLines(csv)
        ' Today's reading gives Normal risk for 120/80, the current culture's short date, 8:00 AM
        ' for Morning, and an empty Notes column after the last comma.
        Assert.Equal({"Risk,Date,Time,Time_Of_Day,Systolic,Diastolic,Pulse,Arm,Notes", "Normal," & Today.ToShortDateString & ",8:00 AM,Morning,120,80,60,Left,"}, lines)
    End Sub

    <Fact>
    Public Sub ReportPreviewShowsTheUserAndTheListedReadings()
        FiveReadings()
        Dim shown As New List(Of String)
        Using w As New DialogWatcher(Sub(f)
                                         ' Only a report preview holds a BPJReport among its
                                         ' controls; each one records the Name option, the listed
                                         ' rows and the chart points.
                                         For Each report As BPJReport In f.Controls.OfType(Of BPJReport)
                                             shown.Add(CType(report.BPStudyAvgsBindingSrc(0), ReportOptions).Name & " " & report.BPReadingsBindingSrc.Count & " " & report.Chart1.Series(0).Points.Count)
                                         Next
                                     End Sub)
            Dim main As BPJMain = Start()
            Choose("Ann")
            main.PreviewPrintBPReportToolStripMenuItem.PerformClick()
            Forms.BPReadings.tsbOneMonth.PerformClick()
            main.PreviewPrintBPReportToolStripMenuItem.PerformClick()
            Forms.BPReadings.tslSearchDate.PerformClick()
            InPane(Of DateTimePicker)("dtpStartDate").Value = Today.AddDays(-200)
            InPane(Of Button)("btnSearch").PerformClick()
            main.PreviewPrintBPReportToolStripMenuItem.PerformClick()
            Call New cUserItems().UpdateCountryLang(1, "en-GB")
            main.PreviewPrintBPReportToolStripMenuItem.PerformClick()
        End Using
        ' Before any range is chosen, the report has no rows but charts this month's readings; one
        ' month gives 3 and 3, a search from 200 days back gives all 5, and the en-GB change
        ' leaves 5 and 5.
        Assert.Equal({"Ann 0 " & ThisMonthOfFive(), "Ann 3 3", "Ann 5 5", "Ann 5 5"}, shown)
    End Sub

    <Fact>
    Public Sub ReadingsPaneCollapsesAndViewMenuPicksTheTab()
        ResetJournal()
        AddUser("Ann", "en-US")
        Dim main As BPJMain = Start()
        Choose("Ann")
        main.tsbExpandBPReadings.PerformClick()
        Assert.True(main.SplitContainer2.Panel1Collapsed)
        main.tsbExpandBPReadings.PerformClick()
        Assert.False(main.SplitContainer2.Panel1Collapsed)
        main.GraphMenuItem.PerformClick()
        Assert.Equal(1, Forms.BPNote.TabControl1.SelectedIndex)
        main.EnterBPReadingToolStripMenuItem.PerformClick()
        Assert.Equal(0, Forms.BPNote.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub QuickReferenceIsHandedToTheDesktop()
        ResetJournal()
        AddUser("Ann", "en-US")
        Dim opened As String = Path.Combine(Path.GetTempPath, "opened.txt")
        Dim browser As String = Path.Combine(Path.GetTempPath, "browser.sh")
        File.Delete(opened)
        ' A shell script that appends the arguments it is run with to opened.txt, so the test can
        ' read which path was handed over.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x '" & browser & "'").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Start().UserManualMenuItem.PerformClick()
        Dim waited As Integer = 0
        ' The opener runs in another process, so this polls every 100 ms for about ten seconds; if
        ' the file never appears, ReadAllText throws.
        Do Until File.Exists(opened) OrElse waited > 100
            Threading.Thread.Sleep(100)
            waited += 1
        Loop
        Assert.Contains(Path.Combine(Application.StartupPath, "BPSettings", "Blood Pressure RT Quick Reference.pdf"), File.ReadAllText(opened))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsTitle()
        ResetJournal()
        AddUser("Ann", "en-US")
        Dim title As String = ""
        ' The callback casts every shown form to About, so it expects no other dialog; title keeps
        ' the last one seen.
        Using w As New DialogWatcher(Sub(f) title = f.Text & ": " & CType(f, About).lblTitle.Text)
            Start().AboutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("About: Blood Pressure RT", title)
    End Sub

End Class
