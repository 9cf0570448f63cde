Imports BPJournalLib

Public Class JournalLibraryTests

    Private Shared Function NewUser(ByVal Name As String, ByVal Country As String) As cUserItems
        Dim user As New cUserItems With {.Name = Name, .CountryLanguage = Country}
        user.SaveNewUser()
        Return user
    End Function

    <Fact>
    Public Sub UsersAreSavedCountedListedAndTheirCountryUpdated()
        ' ResetJournal rewrites the users and readings files as empty roots, so the first saved
        ' user gets ID 1 and the counts below are exact.
        ResetJournal()
        ' The watcher answers each message box with Yes and records "caption: text" in the order
        ' shown, which the last assertion checks as a whole.
        Using w As New DialogWatcher
            Assert.Equal(1, NewUser("Ann", "en-US").ID)
            ' A blank name makes SaveNewUser return False and show a message.
            Assert.False(New cUserItems With {.Name = "", .CountryLanguage = "en-US"}.SaveNewUser())
            Assert.False(New cUserItems With {.Name = "Bob", .CountryLanguage = ""}.SaveNewUser())
            ' Bob still gets ID 2 after the two rejected saves, so a failed save must not take up
            ' an ID.
            Assert.Equal(2, NewUser("Bob", "fr-FR").ID)

            Dim users As New cUserItems
            Assert.Equal(2, users.UsersCount)
            Assert.Equal({"Ann", "Bob"}, users.LoadUsers().Values.ToArray)
            Assert.Equal("fr-FR", users.GetCountryLang(2))
            ' Bob was saved without targets, so loading them is expected to leave TargetSys at 0.
            users.LoadUserTargets(2)
            Assert.Equal(0, users.TargetSys)

            users.UpdateCountryLang(2, "de-DE")
            Assert.Equal("de-DE", users.GetCountryLang(2))
            ' There are only three messages, so the two successful SaveNewUser calls must show
            ' none; only the rejections and the country update do.
            Assert.Equal({"New User Message...: A name must be filled in. New user not saved.",
                          "New User Message...: Country is not assigned. Click on 'Edit | Country/Region' from the menu bar and select your country. New user not saved.",
                          "Country Saved...: Country is now updated."}, w.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TargetsAreCheckedSavedAndLoaded()
        ResetJournal()
        Using w As New DialogWatcher
            NewUser("Ann", "en-US")
            ' TargetHR is left unset on purpose, so the first save below fails.
            Dim targets As New cUserItems With {.TargetSys = 120, .TargetDia = 80}
            ' It fails because the heart rate is missing, and the message checked at the end names
            ' that field.
            Assert.False(targets.SaveUserTargets(1))
            targets.TargetHR = 70
            targets.UrgentSys = 180
            targets.UrgentDia = 110
            Assert.True(targets.SaveUserTargets(1))

            Dim loaded As New cUserItems
            loaded.LoadUserTargets(1)
            ' PhysNumber is never set, yet after a load it is expected to read "??".
            Assert.Equal("120/80 70 180/110 ??", loaded.TargetSys & "/" & loaded.TargetDia & " " & loaded.TargetHR & " " & loaded.UrgentSys & "/" & loaded.UrgentDia & " " & loaded.PhysNumber)
            Assert.Equal("BP Targets Message...: Could not update Targets. Enter in a target Heart Rate.", w.Messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub ReadingIsSavedWithDateTimeOfDayAndRisk()
        ResetJournal()
        Using w As New DialogWatcher
            ' The note carries spaces at both ends, and the assertion further down expects it back
            ' trimmed to "Low Stress".
            Dim reading As New cUserItems With {.Name = "Ann", .Systolic = 130, .Diastolic = 85, .Pulse = 70, .Arm = "Left", .Notes = " Low Stress "}
            Assert.True(reading.SaveUserBPReading(1))
            ' With no systolic value the save is refused, and that produces the single message
            ' checked below.
            Assert.False(New cUserItems With {.Diastolic = 80, .Notes = ""}.SaveUserBPReading(1))

            Dim saved As cUserItems = New cUserItems().LoadAllBPReadings(1).Single
            ' The time-of-day bands are recomputed here. An hour below 12 gives Morning, below 17
            ' gives Afternoon, and anything else gives Evening. For example, 14:05 gives
            ' "Afternoon (".
            Dim tod As String = If(Now.Hour < 12, "Morning", If(Now.Hour < 17, "Afternoon", "Evening"))
            Assert.Equal(Today, saved.xDate)
            Assert.StartsWith(tod & " (", saved.TimeOfDay)
            ' Risk is computed on save, and 130/85 is expected to be rated "Warning".
            Assert.Equal("Warning 130/85 70 Left Low Stress", saved.Risk & " " & saved.Systolic & "/" & saved.Diastolic & " " & saved.Pulse & " " & saved.Arm & " " & saved.Notes)
            Assert.StartsWith("BP Reading Message...: A Systolic reading must be filled in.", w.Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub ManualReadingIsCheckedThenSaved()
        ResetJournal()
        Using w As New DialogWatcher
            ' The checks run in a fixed order: year, then date not in the future, then arm, then
            ' note. Each failed call below trips exactly one of them and adds one message,
            ' matching messages 0 to 3.
            Dim manual As New cUserItems With {.Name = "Ann", .xDate = Today.AddYears(-1), .Time = "9:30 AM", .Systolic = 118, .Diastolic = 76, .Pulse = 64, .Arm = "", .Notes = ""}
            Assert.False(manual.SaveManualBPReading(1))
            ' Two minutes past now counts as a future date, so it is refused with "Must select a
            ' previous date."
            manual.xDate = Now.AddMinutes(2)
            Assert.False(manual.SaveManualBPReading(1))
            manual.xDate = Today
            Assert.False(manual.SaveManualBPReading(1))
            manual.Arm = "Right"
            Assert.False(manual.SaveManualBPReading(1))
            manual.Notes = "Medium Stress"
            Assert.True(manual.SaveManualBPReading(1))

            Dim saved As cUserItems = New cUserItems().LoadAllBPReadings(1).Single
            ' The typed time is kept in TimeOfDay: "9:30 AM" becomes "Morning (9:30 AM)", and
            ' 118/76 is rated Normal.
            Assert.Equal("Normal Morning (9:30 AM) Right", saved.Risk & " " & saved.TimeOfDay & " " & saved.Arm)
            Assert.Equal(Today, saved.xDate)
            Assert.Equal(4, w.Messages.Count)
            Assert.Contains("Must select the current year's date.", w.Messages(0))
            Assert.Contains("Must select a previous date.", w.Messages(1))
            Assert.Contains("Select Left or Right arm.", w.Messages(2))
            Assert.Contains("Type or select a note", w.Messages(3))
        End Using
    End Sub

    ''' <summary>
    ''' User 1: three readings today, 10 and 60 days back. User 3: a note that only starts with
    ''' "Low Stress".
    ''' </summary>
    Private Shared Sub ThreeReadings()
        ResetJournal()
        AddReading(1, 0, "Morning", 120, 80, 60, "Left", "Low Stress")
        AddReading(1, 10, "Afternoon", 140, 90, 70, "Right", "Medium Stress")
        AddReading(1, 60, "Evening", 160, 100, 80, "Left", "High Stress")
        ' User 2's 200/120 reading is the same day as user 1's, so any leak across IDs would shift
        ' user 1's averages.
        AddReading(2, 0, "Morning", 200, 120, 100, "Left", "Low Stress")
        AddReading(3, 0, "Morning", 110, 70, 60, "Left", "Low Stress")
        ' This note only begins with "Low Stress". The user 3 low-stress pulse is expected as 60,
        ' not (60+90)/2 = 75, so the match must be on the whole note.
        AddReading(3, 1, "Morning", 110, 70, 90, "Left", "Low Stress, after coffee")
    End Sub

    <Fact>
    Public Sub AveragesFollowTheirWindowsAndGroups()
        ThreeReadings()
        Dim a As New cBPAverages
        Dim avg = Function(s As Double, d As Double, p As Double) s & "/" & d & " " & p
        ' Only today's reading falls within seven days, so the result is 120/80 60.
        Assert.Equal("120/80 60", avg(a.SevenDayAvgSystolic(1), a.SevenDayAvgDiastolic(1), a.SevenDayAvgPulse(1)))
        ' Thirty days takes today and 10 days back: (120+140)/2 = 130, (80+90)/2 = 85, (60+70)/2 =
        ' 65.
        Assert.Equal("130/85 65", avg(a.ThirtyDayAvgSystolic(1), a.ThirtyDayAvgDiastolic(1), a.ThirtyDayAvgPulse(1)))
        ' Ninety days takes all three readings, giving 140/90 70, the same as the all-time
        ' averages.
        Assert.Equal("140/90 70", avg(a.NintyDayAvgSystolic(1), a.NintyDayAvgDiastolic(1), a.NintyDayAvgPulse(1)))
        Assert.Equal("140/90 70", avg(a.AllSystolicAvg(1), a.AllDiastolicAvg(1), a.AllPulseAvg(1)))
        Assert.Equal("120/80 60", avg(a.MorningSystolicAvg(1), a.MorningDiastolicAvg(1), a.MorningPulseAvg(1)))
        Assert.Equal("140/90 70", avg(a.AfternoonSystolicAvg(1), a.AfternoonDiastolicAvg(1), a.AfternoonPulseAvg(1)))
        Assert.Equal("160/100 80", avg(a.EveningSystolicAvg(1), a.EveningDiastolicAvg(1), a.EveningPulseAvg(1)))
        ' The Left arm readings are 120/80 60 and 160/100 80, which average to 140/90 70.
        Assert.Equal("140/90 70", avg(a.LeftArmSystolicAvg(1), a.LeftArmDiastolicAvg(1), a.LeftArmPulseAvg(1)))
        Assert.Equal("140/90 70", avg(a.RightArmSystolicAvg(1), a.RightArmDiastolicAvg(1), a.RightArmPulseAvg(1)))
        Assert.Equal("120/80 60", avg(a.LowStressSystolicAvg(1), a.LowStressDiastolicAvg(1), a.LowStressPulseAvg(1)))
        Assert.Equal("140/90 70", avg(a.MediumStressSystolicAvg(1), a.MediumStressDiastolicAvg(1), a.MediumStressPulseAvg(1)))
        Assert.Equal("160/100 80", avg(a.HighStressSystolicAvg(1), a.HighStressDiastolicAvg(1), a.HighStressPulseAvg(1)))
        Assert.Equal("110/70 60", avg(a.LowStressSystolicAvg(3), a.LowStressDiastolicAvg(3), a.LowStressPulseAvg(3)))
        ' User 9 has no readings, and every kind of average is expected to give 0 rather than
        ' throw.
        Assert.Equal("0/0 0", avg(a.SevenDayAvgSystolic(9), a.EveningDiastolicAvg(9), a.HighStressPulseAvg(9)))
    End Sub

    <Theory>
    <InlineData(0, "Hypotension")>
    <InlineData(110, "Normal")>
    <InlineData(130, "Prehypertension")>
    <InlineData(150, "Hypertension")>
    <InlineData(190, "Hypertensive")>
    Public Sub RiskCategoryBandsTheBlendedSystolic(ByVal Systolic As Integer, ByVal Category As String)
        ResetJournal()
        ' The 0 case adds no reading, so an empty journal is expected to rate as Hypotension.
        If Systolic > 0 Then AddReading(1, 0, "Morning", Systolic, 80, 60, "Left", "")
        Assert.Equal(Category, New cBPAverages().BPRiskCategory(1))
    End Sub

    <Fact>
    Public Sub StatisticsGiveMaximumMinimumMidpointAndMap()
        ThreeReadings()
        Dim a As New cBPAverages
        ' The MAP values fit (sys + 2·dia)/3. For 160/100 that gives (160+200)/3 = 120, and 120/80
        ' gives 93.3, which is expected here as 93.
        Assert.Equal("160 100 80 120", a.MaxSystolic(1) & " " & a.MaxDiastolic(1) & " " & a.MaxHR(1) & " " & a.MaxMAP(1))
        Assert.Equal("120 80 60 93", a.MinSystolic(1) & " " & a.MinDiastolic(1) & " " & a.MinHR(1) & " " & a.MinMAP(1))
        ' These are midpoints of the maximum and minimum: (160+120)/2 = 140, and the MAP midpoint
        ' is (120+93)/2 = 106.5.
        Assert.Equal("140 90 70 106.5", a.SystolicAvg(1) & " " & a.DiastolicAvg(1) & " " & a.HeartRateAvg(1) & " " & a.MapAvg(1))
        ' Unlike the averages, the maximum of an empty set of readings is expected to throw.
        Assert.Throws(Of InvalidOperationException)(Function() a.MaxSystolic(9))
    End Sub

    <Fact>
    Public Sub ReadingsAreListedByRangeNewestFirst()
        ResetJournal()
        ' The readings are added out of order, so their systolics are 120, 100, 200 and 103,
        ' matching 0, 3, 20 and 100 days back.
        For Each days As Integer In {20, 0, 100, 3}
            AddReading(1, days, "Morning", 100 + days, 80, 60, "Left", "")
        Next
        Dim u As New cUserItems
        Dim sys = Function(list As List(Of cUserItems)) String.Join(" ", list.Select(Function(r) r.Systolic))
        ' Listing is newest first by date, not in the order the readings were stored.
        Assert.Equal("100 103 120 200", sys(u.LoadAllBPReadings(1)))
        ' Seven days back keeps the readings from today and 3 days ago.
        Assert.Equal("100 103", sys(u.LoadDaysAgoBPReadings(1, -7)))
        ' One month back also keeps the reading from 20 days ago, but drops the one from 100 days
        ' ago.
        Assert.Equal("100 103 120", sys(u.LoadMonthsAgoBPReadings(1, -1)))
        ' The range ends yesterday, so today's reading is left out. The searched list is expected
        ' oldest first.
        Assert.Equal("120 103", sys(u.LoadSearchedDatesReadings(1, Today.AddDays(-25), Today.AddDays(-1))))
        ' Which readings fall in the current month depends on today's date, so the expected list
        ' is derived rather than fixed.
        Dim thisMonth = From d In {0, 3, 20, 100} Where Today.AddDays(-d).Month = Today.Month AndAlso Today.AddDays(-d).Year = Today.Year Select CStr(100 + d)
        Assert.Equal(String.Join(" ", thisMonth), sys(u.LoadBPReadingsByMonth(1, Today.Month)))
    End Sub

    <Fact>
    Public Sub ChartRowsHoldTheDatesAndValuesOfTheRange()
        ResetJournal()
        AddReading(1, 0, "Morning", 120, 80, 60, "Left", "")
        AddReading(2, 0, "Morning", 140, 90, 60, "Left", "")
        AddReading(1, 40, "Morning", 130, 85, 60, "Left", "")
        ' Only user 1's reading from today lies in the seven-day range. The 40-day-old reading and
        ' user 2 are excluded.
        Dim rows As List(Of cBPAverages) = New cBPAverages().GraphNonCurrentTrackerDates(1, Today.AddDays(-7), Today)
        Assert.Equal(Today.Year & "-" & Today.Month & "-" & Today.Day & " 120/80", rows.Select(Function(r) r.Year & "-" & r.Month & "-" & r.Day & " " & r.Systolic & "/" & r.Diastolic).Single)
        ' CurrentMonthDates takes no user ID, so both users' readings from today appear. A reading
        ' 40 days back can never fall in the current month.
        Assert.Equal("120 140", String.Join(" ", New cBPAverages().CurrentMonthDates().Select(Function(r) r.Systolic)))
    End Sub

    <Fact>
    Public Sub ReadingIsRemovedOnceConfirmed()
        ResetJournal()
        AddReading(1, 0, "Morning", 120, 80, 60, "Left", "Low Stress")
        AddReading(1, 1, "Morning", 130, 85, 65, "Right", "")
        Using w As New DialogWatcher
            ' Every field matches the first stored reading, including the "8:00 AM" time that
            ' AddReading writes.
            Dim first As New cUserItems With {.ID = 1, .xDate = Today, .TimeOfDay = "Morning", .Time = "8:00 AM", .Systolic = 120, .Diastolic = 80, .Pulse = 60, .Arm = "Left", .Notes = "Low Stress"}
            Assert.True(first.RemoveBPReading(first))
            Assert.Equal("Delete Blood Pressure Reading?: Permantely delete selected reading?", w.Messages.Single)
        End Using
        ' Only the reading from the previous day is left.
        Assert.Equal(130, New cUserItems().LoadAllBPReadings(1).Single.Systolic)
    End Sub

    <Fact>
    Public Sub CsvHoldsTheHeadingThenTheListedRows()
        ' The columns follow the reading list: risk, date, "time of day (time)", "sys/dia", pulse,
        ' arm and notes.
        Dim lv As New ListView
        lv.Items.Add(New ListViewItem({"Normal", "12/1/2026", "Morning (8:00 AM)", "120/80", "60", "Left", "Low Stress"}))
        lv.Items.Add(New ListViewItem({"High", "12/2/2026", "Evening (9:00 PM)", "150/95", "80", "Right", "Dizzy, ""tired"""}))
        Dim csv As String = Path.Combine(Path.GetTempPath, "readings.csv")
        Using w As New DialogWatcher
            Call New CSVOutput().ExportToCSV(csv, lv)
            ' An empty path is expected to show an error message rather than throw.
            Call New CSVOutput().ExportToCSV("", lv)
            Assert.Equal({"CSV File Saved...: Successfully saved to: " & csv, "CSV File Error...: Could not save blood pressure readings to CSV file."}, w.Messages)
        End Using
        ' "Morning (8:00 AM)" is split into Time and Time_Of_Day, and "120/80" into two columns. A
        ' note holding a comma and quotes is wrapped in quotes with each inner quote doubled.
        Assert.Equal({"Risk,Date,Time,Time_Of_Day,Systolic,Diastolic,Pulse,Arm,Notes", "Normal,12/1/2026,8:00 AM,Morning,120,80,60,Left,Low Stress",
                      "High,12/2/2026,9:00 PM,Evening,150,95,80,Right,""Dizzy, """"tired"""""""}, File.ReadAllLines(csv))
    End Sub

    <Fact>
    Public Sub ReportIsFilledFromItsOptions()
        ResetJournal()
        NewUser("Ann", "en-US")
        AddReading(1, 0, "Morning", 150, 95, 80, "Left", "High Stress")
        AddReading(1, 1, "Evening", 130, 85, 70, "Right", "Low Stress")
        Dim lv As New ListView
        For Each r As cUserItems In New cUserItems().LoadAllBPReadings(1)
            lv.Items.Add(New ListViewItem({r.Risk, r.xDate, r.TimeOfDay, r.Systolic & "/" & r.Diastolic, r.Pulse, r.Arm, r.Notes}))
        Next
        Dim opts As New ReportOptions With {.Id = 1, .Name = "Ann", .SevenDayBP = "140/90", .BPStatus = "Hypertension", .AllBP = "140/90", .LeftArmBP = "150/95", .StatusText = "2 BP Readings"}
        Dim shown As New List(Of String)
        ' The callback runs while the report window is open, before the watcher closes it with
        ' Yes.
        Using w As New DialogWatcher(Sub(f)
                                         Dim report As BPJReport = f.Controls.OfType(Of BPJReport).Single
                                         shown.Add(report.XrTableCell81.Text & " " & report.XrTableCell81.ForeColor.Name)
                                         shown.Add(report.XrTableCell51.Text & " " & report.lblStatus.Text)
                                         shown.Add(report.XrMaxSys.Text & " " & report.XrMinDia.Text & " " & report.XrAvgHR.Text & " " & report.XrMaxMap.Text)
                                         shown.Add(CType(report.BPStudyAvgsBindingSrc(0), ReportOptions).Name & " " & CType(report.BPSpecificAvgsBindingSrc(0), ReportOptions).LeftArmBP)
                                         shown.Add(report.BPReadingsBindingSrc.Count & " " & CType(report.BPReadingsBindingSrc(1), ReportOptions).Notes)
                                         shown.Add(String.Join(" ", report.Chart1.Series.Select(Function(s) s.Name & ":" & s.Points.Count)))
                                     End Sub)
            ' The date range from seven days ago to today is passed as separate year, month and
            ' day values.
            opts.ShowBPJournalReport(opts, lv, Today.AddDays(-7).Year, Today.AddDays(-7).Month, Today.AddDays(-7).Day, Today.Year, Today.Month, Today.Day)
        End Using
        ' The figures check out as follows. Max sys is 150, min dia is 85, and average HR is
        ' (80+70)/2 = 75. Max MAP is (150+190)/3 = 113.3. Binding item 1 is the older reading,
        ' since the list is newest first.
        Assert.Equal({"Hypertension Red", "140/90 2 BP Readings", "150 85 75 113.3", "Ann 150/95", "2 Low Stress", "Systolic BP:2 Diastolic BP:2"}, shown)
    End Sub

End Class
