' Fills the lvReadings list with the signed-in user's blood pressure readings for a chosen span:
' all readings, a number of days or months back, one month of the current year, or a searched date
' range. For the preset spans it also sends the same range to the BPNote chart and keeps it in the
' Min and Max fields for printing. Each loader builds identical rows of risk, date, time of day,
' systolic/diastolic, pulse, arm and notes. Printing copies BPJMain's average labels into
' mBPReport before showing the report. Deleting parses the selected row back into a cUserItems,
' removes it, then recomputes charts and averages.
Imports BPJournalLib

Public Class BPReadings

    ''' <summary>
    ''' Swaps whatever sits in BPJMain's SplitContainer2 left panel for the Panel1 of a new
    ''' SearchDates form, so the search controls appear inside the main window. No preset span
    ''' applies now, so every range button is unchecked and the month combo is reset.
    ''' </summary>
    Private Sub tslSearchDate_Click(sender As Object, e As EventArgs) Handles tslSearchDate.Click
        Dim searchForm As New SearchDates()
        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(searchForm.Panel1)
        ToggleOff()
        ResetMonthComboText()
    End Sub

    ''' <summary>
    ''' Reused for every print; each print overwrites its fields from BPJMain labels, so the report
    ''' shows the values displayed at the moment of the click.
    ''' </summary>
    Dim mBPReport As New ReportOptions

    ''' <summary>
    ''' Copies the 7-, 30- and 90-day averages and the status text as the displayed strings, with no
    ''' parsing.
    ''' </summary>
    Private Sub BPStudyAverages()
        With mBPReport
            ' Takes the text after the first "!" in tslUserName, so "Hi! user" gives "user"; a
            ' label without "!" makes index 1 throw IndexOutOfRangeException.
            .Name = BPJMain.tslUserName.Text.Split("!"c)(1).Trim
            .SevenDayBP = BPJMain.lblSevenDays.Text
            .SevenDayPulse = BPJMain.lblSevenPulse.Text
            .ThirtyDayBP = BPJMain.lblThirtyDays.Text
            .ThirtyDayPulse = BPJMain.lblThirtyPulse.Text
            .NintyDayBP = BPJMain.lblNintyDays.Text
            .NintyDayPulse = BPJMain.lblNintyPulse.Text
            .BPStatus = BPJMain.lblBPStatus.Text
        End With
    End Sub

    ''' <summary>
    ''' Copies the overall, morning, afternoon and evening averages from BPJMain labels.
    ''' </summary>
    Private Sub BPTODAverages()
        With mBPReport
            .AllBP = BPJMain.lblAllReadings.Text
            .BPPulse = BPJMain.lblAllPulse.Text
            .MorningsBP = BPJMain.lblAllMornings.Text
            .MorningPulse = BPJMain.lblMoningsPulse.Text
            .AfternoonsBP = BPJMain.lblAllAfternoons.Text
            .AfternoonPulse = BPJMain.lblAfternoonsPulse.Text
            .EveningsBP = BPJMain.lblAllEvenings.Text
            .EveningsPulse = BPJMain.lblEveningsPulse.Text
        End With
    End Sub

    ''' <summary>
    ''' Copies the arm and stress-level averages; StatusText takes the status bar description, which
    ''' the last load or print-range change left there.
    ''' </summary>
    Private Sub BPSpecificAverages()
        With mBPReport
            .RightArmBP = BPJMain.lblRightArm.Text
            .RightArmPulse = BPJMain.lblRightArmPulse.Text
            .LeftArmBP = BPJMain.lblLeftArm.Text
            .LeftArmPulse = BPJMain.lblLeftArmPulse.Text
            .LowStressBP = BPJMain.lblLowStess.Text
            .LowStressPulse = BPJMain.lblLowStressPulse.Text
            .MedStressBP = BPJMain.lblMediumStress.Text
            .MedStressPulse = BPJMain.lblMediumStressPulse.Text
            .HighStressBP = BPJMain.lblHighStress.Text
            .HighStressPulse = BPJMain.lblHighStressPulse.Text
            .StatusText = BPJMain.tslDescription.Text
        End With
    End Sub

    ''' <summary>
    ''' These fields hold the last chart range, 0 until one is loaded, and are passed to the report.
    ''' </summary>
    Dim MinYr As Integer
    Dim MinMth As Integer
    Dim MinDay As Integer
    Dim MaxYr As Integer
    Dim MaxMth As Integer
    Dim MaxDay As Integer
    ''' <summary>
    ''' The report range comes from the Min and Max fields, which the last chart range load set;
    ''' before any, it is the current month, as the reading panel's chart. The user and the averages
    ''' come from BPJMain, read just before printing.
    ''' </summary>
    Private Sub tsbPrintBPReport_ButtonClick(sender As Object, e As EventArgs) Handles tsbPrintBPReport.ButtonClick
        mBPReport.Id = BPJMain.mUserId
        If MinYr = 0 Then
            MinYr = Year(Now)
            MinMth = Month(Now)
            MinDay = 1
            MaxYr = Year(Now)
            MaxMth = Month(Now)
            MaxDay = DateTime.DaysInMonth(MaxYr, MaxMth)
        End If
        ' The three copy routines must run before ShowBPJournalReport so the report gets the
        ' current label values; mBPReport is passed to its own method together with the list and
        ' range.
        BPStudyAverages()
        BPTODAverages()
        BPSpecificAverages()
        mBPReport.ShowBPJournalReport(mBPReport, lvReadings, MinYr, MinMth, MinDay, MaxYr, MaxMth, MaxDay)
    End Sub

    ''' <summary>
    ''' Lets other forms trigger printing; it passes Nothing for the event args, which the handler
    ''' never reads.
    ''' </summary>
    Public Sub PrintBPReport()
        tsbPrintBPReport_ButtonClick(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Toolbar and list are switched together so the user can neither pick a range nor touch rows
    ''' while disabled.
    ''' </summary>
    Public Sub DisableControls()
        ToolStrip1.Enabled = False
        lvReadings.Enabled = False
    End Sub

    Public Sub EnableControls()
        ToolStrip1.Enabled = True
        lvReadings.Enabled = True
    End Sub

    ''' <summary>
    ''' Used when the list shows a span that no preset button describes: all readings, a single
    ''' month, or a search.
    ''' </summary>
    Public Sub ToggleOff()
        tsbOneWk.Checked = False
        tsbTwoWks.Checked = False
        tsbThreeWks.Checked = False
        tsbThreeMonths.Checked = False
        tsbOneMonth.Checked = False
        tsbSixMonths.Checked = False
    End Sub

    ''' <summary>
    ''' Makes the six range buttons act like radio buttons: all are cleared, the given one is
    ''' checked, and focus moves to the list.
    ''' </summary>
    Private Sub ToggleActions(ByVal Name As ToolStripButton)
        tsbOneWk.Checked = False
        tsbTwoWks.Checked = False
        tsbThreeWks.Checked = False
        tsbOneMonth.Checked = False
        tsbThreeMonths.Checked = False
        tsbSixMonths.Checked = False
        Name.Checked = True
        lvReadings.Focus()
    End Sub

    ''' <summary>
    ''' The Min and Max fields are left unchanged here, so a later print uses whatever range was
    ''' loaded before.
    ''' </summary>
    Private Sub tslShowAll_Click(sender As Object, e As EventArgs) Handles tslShowAll.Click
        LoadAllBPReadings()
        ToggleOff()
        ResetMonthComboText()
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings for all months and years."
    End Sub

    Private Sub tsbOneWk_Click(sender As Object, e As EventArgs) Handles tsbOneWk.Click
        ' TrackNonCurrentDates is True only while the list and chart loads run and is reset right
        ' after; because it is public, other code can read it during those calls.
        TrackNonCurrentDates = True
        LoadBPReadings(-7)
        LoadChartDatePoints(-7)
        TrackNonCurrentDates = False
        ToggleActions(tsbOneWk)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from one week ago."
        ResetMonthComboText()
    End Sub

    Private Sub tsbTwoWks_Click(sender As Object, e As EventArgs) Handles tsbTwoWks.Click
        TrackNonCurrentDates = True
        LoadBPReadings(-14)
        LoadChartDatePoints(-14)
        TrackNonCurrentDates = False
        ToggleActions(tsbTwoWks)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from two weeks ago."
        ResetMonthComboText()
    End Sub

    Private Sub tsbThreeWks_Click(sender As Object, e As EventArgs) Handles tsbThreeWks.Click
        TrackNonCurrentDates = True
        LoadBPReadings(-21)
        LoadChartDatePoints(-21)
        TrackNonCurrentDates = False
        ToggleActions(tsbThreeWks)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from three weeks ago."
        ResetMonthComboText()
    End Sub

    Private Sub tsbOneMonth_Click(sender As Object, e As EventArgs) Handles tsbOneMonth.Click
        TrackNonCurrentDates = True
        ' This button uses 28 days, which matches its "four weeks ago" text rather than a calendar
        ' month.
        LoadBPReadings(-28)
        LoadChartDatePoints(-28)
        TrackNonCurrentDates = False
        ToggleActions(tsbOneMonth)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from four weeks ago."
        ResetMonthComboText()
    End Sub

    Private Sub tsbThreeMonths_Click(sender As Object, e As EventArgs) Handles tsbThreeMonths.Click
        TrackNonCurrentDates = True
        ' The three- and six-month buttons use calendar month offsets, through
        ' LoadMonthsAgoReadings and AddMonths.
        LoadMonthsAgoReadings(-3)
        LoadChartDatePointsMonths(-3)
        TrackNonCurrentDates = False
        ToggleActions(tsbThreeMonths)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from three months ago."
        ResetMonthComboText()
    End Sub

    Private Sub tsbSixMonths_Click(sender As Object, e As EventArgs) Handles tsbSixMonths.Click
        TrackNonCurrentDates = True
        LoadMonthsAgoReadings(-6)
        LoadChartDatePointsMonths(-6)
        TrackNonCurrentDates = False
        ToggleActions(tsbSixMonths)
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings from six months ago."
        ResetMonthComboText()
    End Sub

    ''' <summary>
    ''' Restores the combo placeholder text and enables the print button only when the list has
    ''' rows.
    ''' </summary>
    Private Sub ResetMonthComboText()
        ToolStripComboBox1.Text = "Select Month"
        If lvReadings.Items.Count > 0 Then tsbPrintBPReport.Enabled = True Else tsbPrintBPReport.Enabled = False
    End Sub

    Public TrackNonCurrentDates As Boolean = False
    ''' <summary>
    ''' DaysAgo is negative. The range runs from today plus DaysAgo to the last day of the current
    ''' month, not to today. For example, on the 10th of a 30-day month, -7 gives the 3rd through
    ''' the 30th. Early in January the start falls in the previous year.
    ''' </summary>
    Private Sub LoadChartDatePoints(ByVal DaysAgo As Double)
        ' Gives today at midnight; only the date parts are used below.
        Dim StartDate As Date = CDate(Today.ToShortDateString)
        StartDate = StartDate.AddDays(DaysAgo)
        Dim numOfDays As Integer
        Dim MaxTheYear As Integer
        Dim MinTheYear As Integer = Year(StartDate)
        Dim MaxMonth As Integer
        Dim MinMonth As Integer = Month(StartDate)
        Dim MinDay As Integer = StartDate.Day
        MaxTheYear = Year(Now)
        MaxMonth = Month(Now)
        numOfDays = DateTime.DaysInMonth(MaxTheYear, MaxMonth)
        ' The chart gets the range first; the same six values are then stored for the report.
        BPNote.LoadChartProp(MinTheYear, MinMonth, MinDay, MaxTheYear, MaxMonth, numOfDays)
        Me.mBPReport.Id = BPJMain.mUserId
        Me.MinYr = MinTheYear
        Me.MinMth = MinMonth
        Me.MinDay = MinDay
        Me.MaxYr = MaxTheYear
        Me.MaxMth = MaxMonth
        Me.MaxDay = numOfDays
    End Sub

    ''' <summary>
    ''' Same as LoadChartDatePoints, but it steps back whole months. AddMonths clamps the day, so
    ''' from the 31st, -3 months into a 30-day month gives the 30th.
    ''' </summary>
    Private Sub LoadChartDatePointsMonths(ByVal MonthsAgo As Integer)
        Dim StartDate As Date = CDate(Today.ToShortDateString)
        StartDate = StartDate.AddMonths(MonthsAgo)
        Dim numOfDays As Integer
        Dim MaxTheYear As Integer
        Dim MinTheYear As Integer = Year(StartDate)
        Dim MaxMonth As Integer
        Dim MinMonth As Integer = Month(StartDate)
        Dim MinDay As Integer = StartDate.Day
        MaxTheYear = Year(Now)
        MaxMonth = Month(Now)
        numOfDays = DateTime.DaysInMonth(MaxTheYear, MaxMonth)
        BPNote.LoadChartProp(MinTheYear, MinMonth, MinDay, MaxTheYear, MaxMonth, numOfDays)
        Me.mBPReport.Id = BPJMain.mUserId
        Me.MinYr = MinTheYear
        Me.MinMth = MinMonth
        Me.MinDay = MinDay
        Me.MaxYr = MaxTheYear
        Me.MaxMth = MaxMonth
        Me.MaxDay = numOfDays
    End Sub

    Public IsMonthSelected As Boolean = False
    ''' <summary>
    ''' Always uses the current year, from day 1 to the month's last day; February in a leap year
    ''' gives days 1 to 29. A MonthNum outside 1 to 12 makes DaysInMonth throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub LoadChartDatePointsByMonthNum(ByVal MonthNum As Integer)
        Dim numOfDays As Integer
        Dim MaxTheYear As Integer
        Dim MinTheYear As Integer = Year(Now)
        Dim MaxMonth As Integer
        Dim MinMonth As Integer = MonthNum
        Dim MinDay As Integer = 1
        MaxTheYear = Year(Now)
        MaxMonth = MonthNum
        numOfDays = DateTime.DaysInMonth(MaxTheYear, MaxMonth)
        BPNote.LoadChartProp(MinTheYear, MinMonth, MinDay, MaxTheYear, MaxMonth, numOfDays)
        Me.mBPReport.Id = BPJMain.mUserId
        Me.MinYr = MinTheYear
        Me.MinMth = MinMonth
        Me.MinDay = MinDay
        Me.MaxYr = MaxTheYear
        Me.MaxMth = MaxMonth
        Me.MaxDay = numOfDays
    End Sub

    ''' <summary>
    ''' Clears the list first, so when LoadAllBPReadingsCount reports zero the list stays empty.
    ''' Every loader builds the same column order, and DeleteSelectedRow reads subitems 1 to 6 by
    ''' that order.
    ''' </summary>
    Private Sub LoadAllBPReadings()
        Dim mListViewItem As ListViewItem
        Dim cUserItems As New cUserItems
        lvReadings.Items.Clear()
        If cUserItems.LoadAllBPReadingsCount > 0 Then
            For Each mBPItem As cUserItems In cUserItems.LoadAllBPReadings(BPJMain.mUserId)
                mListViewItem = New ListViewItem
                mListViewItem.Text = mBPItem.Risk
                mListViewItem.SubItems.Add(mBPItem.xDate)
                mListViewItem.SubItems.Add(mBPItem.TimeOfDay)
                ' Systolic 120 and diastolic 80 appear as "120/80"; DeleteSelectedRow splits this
                ' text on "/" again.
                mListViewItem.SubItems.Add(mBPItem.Systolic & "/" & mBPItem.Diastolic)
                mListViewItem.SubItems.Add(mBPItem.Pulse)
                mListViewItem.SubItems.Add(mBPItem.Arm)
                mListViewItem.SubItems.Add(mBPItem.Notes)
                ' The risk text chosen for the row's first column also picks its icon.
                mListViewItem.ImageIndex = ImageIndex(mListViewItem.Text)
                lvReadings.Items.Add(mListViewItem)
            Next
        End If
    End Sub

    Private Sub LoadBPReadings(ByVal DaysAgo As Double)
        Dim mListViewItem As ListViewItem
        Dim cUserItems As New cUserItems
        lvReadings.Items.Clear()
        If cUserItems.LoadAllBPReadingsCount > 0 Then
            ' DaysAgo is passed through as the same negative value given to LoadChartDatePoints.
            For Each mBPItem As cUserItems In cUserItems.LoadDaysAgoBPReadings(BPJMain.mUserId, DaysAgo)
                mListViewItem = New ListViewItem
                mListViewItem.Text = mBPItem.Risk
                mListViewItem.SubItems.Add(mBPItem.xDate)
                mListViewItem.SubItems.Add(mBPItem.TimeOfDay)
                mListViewItem.SubItems.Add(mBPItem.Systolic & "/" & mBPItem.Diastolic)
                mListViewItem.SubItems.Add(mBPItem.Pulse)
                mListViewItem.SubItems.Add(mBPItem.Arm)
                mListViewItem.SubItems.Add(mBPItem.Notes)
                mListViewItem.ImageIndex = ImageIndex(mListViewItem.Text)
                lvReadings.Items.Add(mListViewItem)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads one month's readings. When LoadAllBPReadingsCount is zero, the combo, description and
    ''' print button are left untouched.
    ''' </summary>
    Public Sub LoadBPReadingsByCurMonth(ByVal MonthNum As Integer)
        Dim mListViewItem As ListViewItem
        Dim cUserItems As New cUserItems
        lvReadings.Items.Clear()
        If cUserItems.LoadAllBPReadingsCount > 0 Then
            For Each mBPItem As cUserItems In cUserItems.LoadBPReadingsByMonth(BPJMain.mUserId, MonthNum)
                mListViewItem = New ListViewItem
                mListViewItem.Text = mBPItem.Risk
                mListViewItem.SubItems.Add(mBPItem.xDate)
                mListViewItem.SubItems.Add(mBPItem.TimeOfDay)
                mListViewItem.SubItems.Add(mBPItem.Systolic & "/" & mBPItem.Diastolic)
                mListViewItem.SubItems.Add(mBPItem.Pulse)
                mListViewItem.SubItems.Add(mBPItem.Arm)
                mListViewItem.SubItems.Add(mBPItem.Notes)
                mListViewItem.ImageIndex = ImageIndex(mListViewItem.Text)
                lvReadings.Items.Add(mListViewItem)
            Next
            ' Selecting item MonthNum - 1 assumes the combo lists months in calendar order from
            ' index 0. If this changes the index, SelectedIndexChanged fires and the month is
            ' loaded again with its chart range.
            ToolStripComboBox1.SelectedIndex = MonthNum - 1
            BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings for the month of " & ToolStripComboBox1.SelectedItem & " " & Now.Year
            If lvReadings.Items.Count > 0 Then tsbPrintBPReport.Enabled = True Else tsbPrintBPReport.Enabled = False
        End If
    End Sub

    Public Sub LoadMonthsAgoReadings(ByVal MonthsAgo As Integer)
        Dim mListViewItem As ListViewItem
        Dim cUserItems As New cUserItems
        lvReadings.Items.Clear()
        If cUserItems.LoadAllBPReadingsCount > 0 Then
            ' MonthsAgo is negative, matching the value given to LoadChartDatePointsMonths.
            For Each mBPItem As cUserItems In cUserItems.LoadMonthsAgoBPReadings(BPJMain.mUserId, MonthsAgo)
                mListViewItem = New ListViewItem
                mListViewItem.Text = mBPItem.Risk
                mListViewItem.SubItems.Add(mBPItem.xDate)
                mListViewItem.SubItems.Add(mBPItem.TimeOfDay)
                mListViewItem.SubItems.Add(mBPItem.Systolic & "/" & mBPItem.Diastolic)
                mListViewItem.SubItems.Add(mBPItem.Pulse)
                mListViewItem.SubItems.Add(mBPItem.Arm)
                mListViewItem.SubItems.Add(mBPItem.Notes)
                mListViewItem.ImageIndex = ImageIndex(mListViewItem.Text)
                lvReadings.Items.Add(mListViewItem)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The report range is stored before the count check, so it is kept even when there are no
    ''' readings. A search from mid-March to mid-May stores March 1 to May 31.
    ''' </summary>
    Public Sub LoadSearchedDatesReadings(ByVal MinDateX As Date, ByVal MaxDateX As Date)
        Dim mListViewItem As ListViewItem
        Dim cUserItems As New cUserItems
        lvReadings.Items.Clear()
        ' The report takes the whole months that SearchDates charts.
        Me.MinYr = MinDateX.Year
        Me.MinMth = MinDateX.Month
        Me.MinDay = 1
        Me.MaxYr = MaxDateX.Year
        Me.MaxMth = MaxDateX.Month
        Me.MaxDay = DateTime.DaysInMonth(MaxYr, MaxMth)
        If cUserItems.LoadAllBPReadingsCount > 0 Then
            ' The list itself uses the exact searched dates, while the stored report range is
            ' widened to whole months.
            For Each mBPItem As cUserItems In cUserItems.LoadSearchedDatesReadings(BPJMain.mUserId, MinDateX, MaxDateX)
                mListViewItem = New ListViewItem
                mListViewItem.Text = mBPItem.Risk
                mListViewItem.SubItems.Add(mBPItem.xDate)
                mListViewItem.SubItems.Add(mBPItem.TimeOfDay)
                mListViewItem.SubItems.Add(mBPItem.Systolic & "/" & mBPItem.Diastolic)
                mListViewItem.SubItems.Add(mBPItem.Pulse)
                mListViewItem.SubItems.Add(mBPItem.Arm)
                mListViewItem.SubItems.Add(mBPItem.Notes)
                mListViewItem.ImageIndex = ImageIndex(mListViewItem.Text)
                lvReadings.Items.Add(mListViewItem)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Matching is exact and case-sensitive; any other text, including an empty risk, gets icon 0,
    ''' the same as "Normal".
    ''' </summary>
    Private Function ImageIndex(ByVal Risk As String) As Integer
        ImageIndex = 0
        Select Case Risk
            Case "Normal" : ImageIndex = 0
            Case "Warning" : ImageIndex = 1
            Case "High" : ImageIndex = 2
            Case "Low" : ImageIndex = 3
        End Select
    End Function

    Public iMonth As Integer
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Builds "01-<month name>-2012" and keeps only the month, so "March" gives 3;
        ' Convert.ToDateTime parses with the current culture, so the item text must be a month
        ' name that culture recognizes.
        iMonth = Convert.ToDateTime("01" & "-" & ToolStripComboBox1.SelectedItem & "-2012").Month
        IsMonthSelected = ToolStripComboBox1.Selected
        LoadBPReadingsByCurMonth(iMonth)
        ' The list is loaded first and the chart and report range second, both for the current
        ' year.
        LoadChartDatePointsByMonthNum(iMonth)
        ToggleOff()
        ' Sets the description even when LoadBPReadingsByCurMonth skipped it because no readings
        ' exist.
        BPJMain.tslDescription.Text = lvReadings.Items.Count & " BP Readings for the month of " & ToolStripComboBox1.SelectedItem & " " & Now.Year
        If lvReadings.Items.Count > 0 Then tsbPrintBPReport.Enabled = True Else tsbPrintBPReport.Enabled = False
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        DeleteSelectedRow()
    End Sub

    ''' <summary>
    ''' Rebuilds the reading from the text of the first selected row only. Columns are read by
    ''' position, so the loaders' column order must stay unchanged.
    ''' </summary>
    Public Sub DeleteSelectedRow()
        If lvReadings.SelectedItems.Count < 1 Then
            MessageBox.Show("Select a blood pressure reading to remove.", "Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            Dim cUserItems As New cUserItems
            Dim arrBP() As String = lvReadings.SelectedItems.Item(0).SubItems(3).Text.Split("/"c)
            ' Expects time of day as "label (time)"; "Morning (8:00 AM)" splits into "Morning" and
            ' "8:00 AM)", and the ")" is then stripped. Text without "(" makes arrTOD(1) throw
            ' IndexOutOfRangeException.
            Dim arrTOD() As String = lvReadings.SelectedItems.Item(0).SubItems(2).Text.Split("("c)
            With cUserItems
                .ID = BPJMain.mUserId
                .xDate = CDate(lvReadings.SelectedItems.Item(0).SubItems(1).Text)
                .TimeOfDay = arrTOD(0).Trim
                .Time = arrTOD(1).Replace(")", "").Trim
                ' CInt throws InvalidCastException if the reading or pulse text is not numeric.
                .Systolic = CInt(arrBP(0))
                .Diastolic = CInt(arrBP(1))
                .Pulse = CInt(lvReadings.SelectedItems.Item(0).SubItems(4).Text)
                .Arm = lvReadings.SelectedItems.Item(0).SubItems(5).Text
                .Notes = lvReadings.SelectedItems.Item(0).SubItems(6).Text
                ' The row leaves the list and the statistics refresh only when RemoveBPReading
                ' returns True; otherwise nothing on screen changes.
                If .RemoveBPReading(cUserItems) = True Then
                    lvReadings.SelectedItems.Item(0).Remove()
                    RefreshBPStatistics()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' After a deletion it reloads BPNote's current-month chart and moves its tab control to index
    ''' 1. It then recomputes BPJMain's three sets of averages, so the labels that printing copies
    ''' match the remaining readings.
    ''' </summary>
    Private Sub RefreshBPStatistics()
        BPNote.LoadCurMonthChart()
        BPNote.TabControl1.SelectedIndex = 1
        BPJMain.BloodPressureStudyAverages()
        BPJMain.TimeOfDayAverages()
        BPJMain.BloodPressureSpecificAverages()
    End Sub

End Class
