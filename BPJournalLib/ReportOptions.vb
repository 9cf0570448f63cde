' Builds and previews a DevExpress report of blood-pressure readings and averages for one record
' Id. The caller first fills an instance's summary properties and Id, then calls
' ShowBPJournalReport on it. That method hands one-item lists of those values to the report's
' binding sources, writes other values straight into table cells and labels, turns ListView rows
' into report rows, and draws a systolic and a diastolic line chart over a date range. The same
' class is also the row type for every bound list, so most properties exist for the report's
' bindings to read. Min/max/average statistics and chart points come from cBPAverages, queried by
' mId, and the date culture comes from cUserItems.
Imports DevExpress.XtraReports.UI
Imports System.Windows.Forms.DataVisualization.Charting
Public Class ReportOptions
    ''' <summary>
    ''' Per-reading fields, filled only on the row objects that BPDataReadings builds from ListView
    ''' items.
    ''' </summary>
    Private mName As String
    Private mDatex As String
    Private mTimeOfDay As String
    Private mRisk As String
    Private mSysDia As String
    Private mPulse As String
    Private mArm As String
    Private mNotes As String
    ''' <summary>
    ''' Summary fields set by the caller before ShowBPJournalReport; each holds display text, so
    ''' formatting is the caller's job.
    ''' </summary>
    Private mSevenDayBP As String
    Private mSevenDayPulse As String
    Private mThirtyDayBP As String
    Private mThirtyDayPulse As String
    Private mNintyDayBP As String
    Private mNintyDayPulse As String
    Private mBPStatus As String
    Private mAllBP As String
    Private mBPPulse As String
    Private mMorningsBP As String
    Private mMorningPulse As String
    Private mAfternoonsBP As String
    Private mAfternoonPulse As String
    Private mEveningsBP As String
    Private mEveningsPulse As String
    Private mLeftArmBP As String
    Private mLeftArmPulse As String
    Private mRightArmBP As String
    Private mRightArmPulse As String
    Private mHighStressBP As String
    Private mHighStressPulse As String
    Private mMedStressBP As String
    Private mMedStressPulse As String
    Private mLowStressBP As String
    Private mLowStressPulse As String
    Private mStatusText As String
    ''' <summary>
    ''' Record key passed to every cBPAverages and cUserItems query; statistics, chart points and
    ''' the date culture all depend on it being set first.
    ''' </summary>
    Private mId As Integer

    ''' <summary>
    ''' Reads only this instance's fields, not RptOpts, so the properties must be filled on the
    ''' object this is called on.
    ''' </summary>
    Public Sub ShowBPJournalReport(ByVal RptOpts As ReportOptions, ByVal LV As ListView, _
                                   ByVal MinYr As Integer, ByVal MinMth As Integer, _
                                   ByVal MinDay As Integer, ByVal MaxYr As Integer, _
                                   ByVal MaxMth As Integer, ByVal MaxDay As Integer)
        Dim BPJRpt As New BPJReport
        ' The wait cursor stays on through data loading and the modal preview, and is restored
        ' only after the preview dialog closes.
        Cursor.Current = Cursors.WaitCursor
        BPJRpt.BPStudyAvgsBindingSrc.DataSource = BPStudyAvgs()
        ' Colours the status cell by exact, case-sensitive match; "Hypertension" and
        ' "Hypertensive" both give red, and any other text leaves the cell's designer colour
        ' unchanged.
        Select Case mBPStatus
            Case "Hypotension"
                BPJRpt.XrTableCell81.ForeColor = Color.Blue
            Case "Hypertension"
                BPJRpt.XrTableCell81.ForeColor = Color.Red
            Case "Hypertensive"
                BPJRpt.XrTableCell81.ForeColor = Color.Red
            Case "Prehypertension"
                BPJRpt.XrTableCell81.ForeColor = Color.DarkOrange
            Case "Normal"
                BPJRpt.XrTableCell81.ForeColor = Color.Green
        End Select
        ' Time-of-day values go straight into table cells, while the study and arm/stress averages
        ' go through binding sources as one-row lists.
        BPTODAvgs(BPJRpt)
        BPJRpt.BPSpecificAvgsBindingSrc.DataSource = BPSpecificAvgs()
        BPJRpt.BPReadingsBindingSrc.DataSource = BPDataReadings(LV)
        BPStats(BPJRpt)
        ' Runs after the data bindings so the chart is rebuilt just before the preview opens.
        LoadChartProp(BPJRpt, MinYr, MinMth, MinDay, MaxYr, MaxMth, MaxDay)
        BPJRpt.ShowPreviewDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Wraps the study summary in a fresh ReportOptions inside a one-element list, because the
    ''' binding source needs a list and the report reads its fields through the public properties.
    ''' </summary>
    Private Function BPStudyAvgs() As List(Of ReportOptions)
        Dim BPStudyList As New List(Of ReportOptions)
        Dim Rpt As New ReportOptions
        Rpt.Name = mName
        Rpt.SevenDayBP = mSevenDayBP
        Rpt.SevenDayPulse = mSevenDayPulse
        Rpt.ThirtyDayBP = mThirtyDayBP
        Rpt.ThirtyDayPulse = mThirtyDayPulse
        Rpt.NintyDayBP = mNintyDayBP
        Rpt.NintyDayPulse = mNintyDayPulse
        Rpt.BPStatus = mBPStatus
        BPStudyList.Add(Rpt)
        Return BPStudyList
    End Function

    ''' <summary>
    ''' Each cell's text comes from a separate cBPAverages query on mId, so one report makes twelve
    ''' statistic queries; the numeric results become text through implicit conversion.
    ''' </summary>
    Private Sub BPStats(ByVal BPJ As BPJReport)
        Dim BPAvg As New cBPAverages
        With BPJ
            .XrMaxSys.Text = BPAvg.MaxSystolic(mId)
            .XrMaxDia.Text = BPAvg.MaxDiastolic(mId)
            .XrMaxHR.Text = BPAvg.MaxHR(mId)
            .XrMaxMap.Text = BPAvg.MaxMAP(mId)
            .XrMinSys.Text = BPAvg.MinSystolic(mId)
            .XrMinDia.Text = BPAvg.MinDiastolic(mId)
            .XrMinHR.Text = BPAvg.MinHR(mId)
            .XrMinMap.Text = BPAvg.MinMAP(mId)
            .XrAvgSys.Text = BPAvg.SystolicAvg(mId)
            .XrAvgDia.Text = BPAvg.DiastolicAvg(mId)
            .XrAvgHR.Text = BPAvg.HeartRateAvg(mId)
            .XrAvgMap.Text = BPAvg.MapAvg(mId)
            ' Both status labels get the same text, so the status appears in two places on the
            ' report.
            .lblStatus.Text = mStatusText
            .lblStatus2.Text = mStatusText
        End With
    End Sub

    ''' <summary>
    ''' Writes the overall, morning, afternoon and evening averages into fixed table cells, BP value
    ''' then pulse for each row of the table.
    ''' </summary>
    Private Sub BPTODAvgs(ByVal BPJ As BPJReport)
        With BPJ
            .XrTableCell51.Text = mAllBP
            .XrTableCell52.Text = mBPPulse

            .XrTableCell54.Text = mMorningsBP
            .XrTableCell55.Text = mMorningPulse

            .XrTableCell57.Text = mAfternoonsBP
            .XrTableCell58.Text = mAfternoonPulse

            .XrTableCell60.Text = mEveningsBP
            .XrTableCell61.Text = mEveningsPulse
        End With
    End Sub

    ''' <summary>
    ''' Same one-row pattern as BPStudyAvgs, carrying the left/right arm and low/medium/high stress
    ''' averages.
    ''' </summary>
    Private Function BPSpecificAvgs() As List(Of ReportOptions)
        Dim BPSpecificList As New List(Of ReportOptions)
        Dim AvgType As New ReportOptions
        AvgType.LeftArmBP = mLeftArmBP
        AvgType.LeftArmPulse = mLeftArmPulse
        AvgType.RightArmBP = mRightArmBP
        AvgType.RightArmPulse = mRightArmPulse

        AvgType.LowStressBP = mLowStressBP
        AvgType.LowStressPulse = mLowStressPulse
        AvgType.MedStressBP = mMedStressBP
        AvgType.MedStressPulse = mMedStressPulse
        AvgType.HighStressBP = mHighStressBP
        AvgType.HighStressPulse = mHighStressPulse
        BPSpecificList.Add(AvgType)
        Return BPSpecificList
    End Function

    ''' <summary>
    ''' Turns each ListView item into one report row in display order; an empty ListView gives an
    ''' empty list and so a report with no reading rows.
    ''' </summary>
    Private Function BPDataReadings(ByVal LV As ListView) As List(Of ReportOptions)
        Dim BPDataList As New List(Of ReportOptions)
        For Each Lvi As ListViewItem In LV.Items
            Dim Rpt As New ReportOptions
            ' The column order is fixed: the item text is the risk, and subitems 1 to 6 are date,
            ' time of day, systolic/diastolic, pulse, arm and notes. An item with fewer than seven
            ' subitems throws here.
            Rpt.Risk = Lvi.Text
            Rpt.Datex = Lvi.SubItems(1).Text
            Rpt.TimeOfDay = Lvi.SubItems(2).Text
            Rpt.SysDia = Lvi.SubItems(3).Text
            Rpt.Pulse = Lvi.SubItems(4).Text
            Rpt.Arm = Lvi.SubItems(5).Text
            Rpt.Notes = Lvi.SubItems(6).Text
            BPDataList.Add(Rpt)
        Next
        Return BPDataList
    End Function

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Datex() As String
        Get
            Return mDatex
        End Get
        Set(ByVal Value As String)
            mDatex = Value
        End Set
    End Property

    Public Property TimeOfDay() As String
        Get
            Return mTimeOfDay
        End Get
        Set(ByVal Value As String)
            mTimeOfDay = Value
        End Set
    End Property

    Public Property Risk() As String
        Get
            Return mRisk
        End Get
        Set(ByVal Value As String)
            mRisk = Value
        End Set
    End Property

    Public Property SysDia() As String
        Get
            Return mSysDia
        End Get
        Set(ByVal Value As String)
            mSysDia = Value
        End Set
    End Property

    Public Property Pulse() As String
        Get
            Return mPulse
        End Get
        Set(ByVal Value As String)
            mPulse = Value
        End Set
    End Property

    Public Property Arm() As String
        Get
            Return mArm
        End Get
        Set(ByVal Value As String)
            mArm = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mNotes
        End Get
        Set(ByVal Value As String)
            mNotes = Value
        End Set
    End Property

    Public Property SevenDayBP() As String
        Get
            Return mSevenDayBP
        End Get
        Set(ByVal Value As String)
            mSevenDayBP = Value
        End Set
    End Property

    Public Property SevenDayPulse() As String
        Get
            Return mSevenDayPulse
        End Get
        Set(ByVal Value As String)
            mSevenDayPulse = Value
        End Set
    End Property

    Public Property ThirtyDayBP() As String
        Get
            Return mThirtyDayBP
        End Get
        Set(ByVal Value As String)
            mThirtyDayBP = Value
        End Set
    End Property

    Public Property ThirtyDayPulse() As String
        Get
            Return mThirtyDayPulse
        End Get
        Set(ByVal Value As String)
            mThirtyDayPulse = Value
        End Set
    End Property

    Public Property NintyDayBP() As String
        Get
            Return mNintyDayBP
        End Get
        Set(ByVal Value As String)
            mNintyDayBP = Value
        End Set
    End Property

    Public Property NintyDayPulse() As String
        Get
            Return mNintyDayPulse
        End Get
        Set(ByVal Value As String)
            mNintyDayPulse = Value
        End Set
    End Property

    Public Property BPStatus() As String
        Get
            Return mBPStatus
        End Get
        Set(ByVal Value As String)
            mBPStatus = Value
        End Set
    End Property

    Public Property AllBP() As String
        Get
            Return mAllBP
        End Get
        Set(ByVal Value As String)
            mAllBP = Value
        End Set
    End Property

    Public Property BPPulse() As String
        Get
            Return mBPPulse
        End Get
        Set(ByVal Value As String)
            mBPPulse = Value
        End Set
    End Property

    Public Property MorningsBP() As String
        Get
            Return mMorningsBP
        End Get
        Set(ByVal Value As String)
            mMorningsBP = Value
        End Set
    End Property

    Public Property MorningPulse() As String
        Get
            Return mMorningPulse
        End Get
        Set(ByVal Value As String)
            mMorningPulse = Value
        End Set
    End Property

    Public Property AfternoonsBP() As String
        Get
            Return mAfternoonsBP
        End Get
        Set(ByVal Value As String)
            mAfternoonsBP = Value
        End Set
    End Property

    Public Property AfternoonPulse() As String
        Get
            Return mAfternoonPulse
        End Get
        Set(ByVal Value As String)
            mAfternoonPulse = Value
        End Set
    End Property

    Public Property EveningsBP() As String
        Get
            Return mEveningsBP
        End Get
        Set(ByVal Value As String)
            mEveningsBP = Value
        End Set
    End Property

    Public Property EveningsPulse() As String
        Get
            Return mEveningsPulse
        End Get
        Set(ByVal Value As String)
            mEveningsPulse = Value
        End Set
    End Property

    Public Property LeftArmBP() As String
        Get
            Return mLeftArmBP
        End Get
        Set(ByVal Value As String)
            mLeftArmBP = Value
        End Set
    End Property

    Public Property LeftArmPulse() As String
        Get
            Return mLeftArmPulse
        End Get
        Set(ByVal Value As String)
            mLeftArmPulse = Value
        End Set
    End Property

    Public Property RightArmBP() As String
        Get
            Return mRightArmBP
        End Get
        Set(ByVal Value As String)
            mRightArmBP = Value
        End Set
    End Property

    Public Property RightArmPulse() As String
        Get
            Return mRightArmPulse
        End Get
        Set(ByVal Value As String)
            mRightArmPulse = Value
        End Set
    End Property

    Public Property HighStressBP() As String
        Get
            Return mHighStressBP
        End Get
        Set(ByVal Value As String)
            mHighStressBP = Value
        End Set
    End Property

    Public Property HighStressPulse() As String
        Get
            Return mHighStressPulse
        End Get
        Set(ByVal Value As String)
            mHighStressPulse = Value
        End Set
    End Property

    Public Property MedStressBP() As String
        Get
            Return mMedStressBP
        End Get
        Set(ByVal Value As String)
            mMedStressBP = Value
        End Set
    End Property

    Public Property MedStressPulse() As String
        Get
            Return mMedStressPulse
        End Get
        Set(ByVal Value As String)
            mMedStressPulse = Value
        End Set
    End Property

    Public Property LowStressBP() As String
        Get
            Return mLowStressBP
        End Get
        Set(ByVal Value As String)
            mLowStressBP = Value
        End Set
    End Property

    Public Property LowStressPulse() As String
        Get
            Return mLowStressPulse
        End Get
        Set(ByVal Value As String)
            mLowStressPulse = Value
        End Set
    End Property

    Public Property StatusText() As String
        Get
            Return mStatusText
        End Get
        Set(ByVal Value As String)
            mStatusText = Value
        End Set
    End Property

    ''' <summary>
    ''' Key of the record whose statistics, chart points and culture are looked up; 0 until set.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return mId
        End Get
        Set(ByVal Value As Integer)
            mId = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the chart area from scratch, then adds the two series that LoadSeriesOne and
    ''' LoadSeriesTwo fill from the same date range.
    ''' </summary>
    Private Sub LoadChartProp(ByVal BPRpt As BPJReport, _
                              ByVal XMinYear As Integer, ByVal XMinMonth As Integer, ByVal XMinDay As Integer, _
                              ByVal XMaxYear As Integer, ByVal XMaxMonth As Integer, ByVal XMaxDay As Integer)
        ' Clearing first keeps repeated calls from adding a second "AREA" area or a second set of
        ' series with the same names.
        BPRpt.Chart1.ChartAreas.Clear()
        BPRpt.Chart1.Series.Clear()
        Dim chartArea As New ChartArea("AREA")
        chartArea.BackColor = Color.Lavender
        chartArea.BackGradientStyle = GradientStyle.TopBottom
        ' The X bounds are OLE Automation dates, the same unit the series use for point X values,
        ' so points fall inside the axis. An impossible day/month combination throws here, before
        ' MinDateX gets to catch anything.
        chartArea.AxisX.Minimum = New DateTime(XMinYear, XMinMonth, XMinDay).ToOADate
        chartArea.AxisX.Maximum = New DateTime(XMaxYear, XMaxMonth, XMaxDay).ToOADate
        chartArea.AxisX.Interval = 5
        ' Fixed Y scale: from 20 to 200 in steps of 20 gives ten bands with labels at 20, 40, ...,
        ' 200; values outside it are cut off rather than rescaling the axis.
        chartArea.AxisY.Minimum = 20
        chartArea.AxisY.Maximum = 200
        chartArea.AxisY.Interval = 20
        BPRpt.Chart1.ChartAreas.Add(chartArea)
        ' MinDateX and MaxDateX already return DateTime, so Convert.ToDateTime hands back the same
        ' value; the bounds passed to the series queries are midnight on each end date.
        Dim DateXMin As DateTime = Convert.ToDateTime(MinDateX(XMinMonth, XMinDay, XMinYear))
        Dim DateXMax As DateTime = Convert.ToDateTime(MaxDateX(XMaxMonth, XMaxDay, XMaxYear))
        LoadSeriesOne(DateXMin, DateXMax, BPRpt)
        LoadSeriesTwo(DateXMin, DateXMax, BPRpt)
    End Sub

    ''' <summary>
    ''' Formats the date as short-date text in the user's culture and parses that text back in the
    ''' same culture. On failure it shows a message and returns Nothing, which for DateTime is
    ''' DateTime.MinValue, so the query bound falls back to that value.
    ''' </summary>
    Private Function MinDateX(ByVal MinMonth As Integer, ByVal MinDay As Integer, ByVal MinYear As Integer) As DateTime
        Try
            Dim UserInfo As New cUserItems
            Dim DateX As New DateTime(MinYear, MinMonth, MinDay)
            ' The culture name comes from the user record for mId; an unknown name makes the
            ' CultureInfo constructor throw, which lands in the Catch below.
            Dim CountryLanguage As New Globalization.CultureInfo(UserInfo.GetCountryLang(mId))
            ' Formatting and parsing use the same culture, so day and month keep their positions
            ' through the round trip and the result is the same date at midnight.
            Return DateTime.Parse(DateX.ToString("d", CountryLanguage), CountryLanguage)
        Catch ex As Exception
            MessageBox.Show("Invalid date format. " & ex.Message, "Date Fomat Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same steps as MinDateX for the upper bound. The month, day and year arrive as Integers from
    ''' LoadChartProp, become String parameters, and go back to Integer when the DateTime
    ''' constructor is called.
    ''' </summary>
    Private Function MaxDateX(ByVal MaxMonth As String, ByVal MaxDay As String, ByVal MaxYear As String) As DateTime
        Try
            Dim UserInfo As New cUserItems
            Dim DateX As New DateTime(MaxYear, MaxMonth, MaxDay)
            Dim CountryLanguage As New Globalization.CultureInfo(UserInfo.GetCountryLang(mId))
            Return DateTime.Parse(DateX.ToString("d", CountryLanguage), CountryLanguage)
        Catch ex As Exception
            MessageBox.Show("Invalid date format. " & ex.Message, "Date Fomat Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds the systolic line, then fills it with one point per row that
    ''' GraphNonCurrentTrackerDates returns for mId between the two bounds.
    ''' </summary>
    Private Sub LoadSeriesOne(ByVal MinDate As DateTime, ByVal MaxDate As DateTime, ByVal BPRpt As BPJReport)
        Dim BPAvgs As New cBPAverages
        Dim Systolic As New Series("SERIES")
        Systolic.Name = "Systolic BP"
        Systolic.ChartType = SeriesChartType.Line
        Systolic.Color = System.Drawing.SystemColors.Desktop
        Systolic.BorderWidth = 2
        Systolic.MarkerSize = 5
        Systolic.MarkerStyle = MarkerStyle.Circle
        ' Must match the "AREA" name created in LoadChartProp, or the series has no area to draw
        ' in.
        Systolic.ChartArea = "AREA"
        Systolic.XValueType = ChartValueType.Date    'need this if values are dates
        BPRpt.Chart1.Series.Add(Systolic)
        For Each AvgX As cBPAverages In BPAvgs.GraphNonCurrentTrackerDates(mId, MinDate, MaxDate)
            ' Only year, month and day build the X value, so each point sits at midnight of its
            ' day; rows on the same day give points at the same X.
            Dim DateX As New DateTime(AvgX.Year, AvgX.Month, AvgX.Day)
            Systolic.Points.AddXY(DateX.ToOADate, AvgX.Systolic)
        Next
    End Sub

    ''' <summary>
    ''' Mirror of LoadSeriesOne for the diastolic values. It runs its own query, so its points match
    ''' the systolic line's dates only if the data does not change between the two calls.
    ''' </summary>
    Private Sub LoadSeriesTwo(ByVal MinDate As DateTime, ByVal MaxDate As DateTime, _
                              ByVal BPRpt As BPJReport)
        Dim BPAvgs As New cBPAverages
        Dim Diastolic As New Series("SERIES Two")
        Diastolic.Name = "Diastolic BP"
        Diastolic.ChartType = SeriesChartType.Line
        Diastolic.Color = Color.Coral
        Diastolic.BorderWidth = 2
        Diastolic.MarkerSize = 5
        Diastolic.MarkerStyle = MarkerStyle.Circle
        Diastolic.ChartArea = "AREA"
        Diastolic.XValueType = ChartValueType.Date    'need this if values are dates
        ' The series is added before its points, so the chart holds it even when the query returns
        ' no rows; the line is then simply empty.
        BPRpt.Chart1.Series.Add(Diastolic)
        For Each AvgX As cBPAverages In BPAvgs.GraphNonCurrentTrackerDates(mId, MinDate, MaxDate)
            Dim DateX As New DateTime(AvgX.Year, AvgX.Month, AvgX.Day)
            ' Y is the diastolic value of the same row whose date gave X, drawn against the fixed
            ' 20 to 200 axis.
            Diastolic.Points.AddXY(DateX.ToOADate, AvgX.Diastolic)
        Next
    End Sub
End Class
