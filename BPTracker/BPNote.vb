''' <summary>
''' A Windows Forms screen that records a blood pressure reading and charts systolic and diastolic
''' values over a date range. The fields in mUser are bound to the input controls through
''' cBPReadingBindingSrc. Saving commits those controls into mUser and stores the reading for
''' BPJMain.mUserId. It then reloads the BPReadings month list, rebuilds the chart for the current
''' month and refreshes the averages on BPJMain. To build a chart, the code works out the first and
''' last day of a month and passes them to a chart-properties routine. That routine rebuilds the
''' single "AREA" chart area, then adds one series per measure, whose X values are OLE Automation
''' dates. This form also moves panels into BPJMain.SplitContainer2, so those panels appear inside
''' the main window.
''' </summary>
Public Class BPNote
    ''' <summary>
    ''' The single reading object behind the binding source; SaveActions fills and saves it, and
    ''' ClearBPNoteControls resets it and binds it again.
    ''' </summary>
    Private mUser As New BPJournalLib.cUserItems


    ''' <summary>
    ''' Charts the whole current month using the data behind CurrentMonthDates, which takes no user
    ''' id, unlike the public LoadCurMonthChart path.
    ''' </summary>
    Private Sub LoadCurrentMonthChart()
        Dim MyYear As Integer
        Dim MyMonth As Integer

        Dim MinYear As Integer
        Dim MinMonth As Integer
        Dim MinDay As Integer

        Dim MaxYear As Integer
        Dim MaxMonth As Integer
        Dim MaxDay As Integer

        MyYear = Year(Now)
        MyMonth = Month(Now)

        'get the max day of the current month
        MinDay = 1
        ' The month's length sets the axis end, so a 30-day month spans day 1 to day 30 and a
        ' 31-day month spans day 1 to day 31.
        MaxDay = DateTime.DaysInMonth(MyYear, MyMonth)
        '======================================

        MinYear = MyYear
        MinMonth = MyMonth
        MaxYear = MyYear
        MaxMonth = MyMonth

        LoadChartProperties(MinYear, MinMonth, MinDay, MaxYear, MaxMonth, MaxDay)
    End Sub
    Private Sub LoadChartProperties(ByVal XMinYear As Integer, ByVal XMinMonth As Integer, ByVal XMinDay As Integer, ByVal XMaxYear As Integer, ByVal XMaxMonth As Integer, ByVal XMaxDay As Integer)
        ' Both collections are emptied first, so that repeated calls start from an empty chart
        ' instead of stacking a second "AREA" and more series.
        BPChart.ChartAreas.Clear()
        BPChart.Series.Clear()

        Dim ChartArea1 As New System.Windows.Forms.DataVisualization.Charting.ChartArea("AREA")

        With ChartArea1
            .BackColor = Color.Lavender
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            ' The X bounds are OLE Automation day numbers, the same unit the series use for their
            ' X values, so an Interval of 5 puts a grid step every five days; the Y axis is fixed
            ' at 20 to 200 whatever the data.
            .AxisX.Minimum = New DateTime(XMinYear, XMinMonth, XMinDay).ToOADate
            .AxisX.Maximum = New DateTime(XMaxYear, XMaxMonth, XMaxDay).ToOADate
            .AxisX.Interval = 5
            .AxisY.Minimum = 20
            .AxisY.Maximum = 200
            .AxisY.Interval = 20
        End With
       

        BPChart.ChartAreas.Add(ChartArea1)

        'LOAD LEGEND
        '===========
        Dim Legend As New System.Windows.Forms.DataVisualization.Charting.Legend("Legend")
        With Legend
            .Docking = DataVisualization.Charting.Docking.Bottom
            .Alignment = Drawing.StringAlignment.Center
        End With
        BPChart.Legends.Add(Legend)

        ' Both series attach to the chart area by the name "AREA", so they are added only after
        ' that area exists.
        Call LoadCurrentMonthSeriesOne()

        Call LoadCurrentMonthSeriesTwo()
    End Sub
    ''' <summary>
    ''' Public entry used after a save and after manual entry; it computes the same current-month
    ''' range as LoadCurrentMonthChart but routes it through LoadChartProp.
    ''' </summary>
    Public Sub LoadCurMonthChart()
        Dim MyYear As Integer
        Dim MyMonth As Integer

        Dim MinYear As Integer
        Dim MinMonth As Integer
        Dim MinDay As Integer

        Dim MaxYear As Integer
        Dim MaxMonth As Integer
        Dim MaxDay As Integer

        MyYear = Year(Now)
        MyMonth = Month(Now)

        'get the max day of the current month
        MinDay = 1
        MaxDay = DateTime.DaysInMonth(MyYear, MyMonth)
        '======================================

        MinYear = MyYear
        MinMonth = MyMonth
        MaxYear = MyYear
        MaxMonth = MyMonth

        LoadChartProp(MinYear, MinMonth, MinDay, MaxYear, MaxMonth, MaxDay)
    End Sub
    ''' <summary>
    ''' Rebuilds the chart area for the given range and loads this user's readings between the two
    ''' bounds. It may bring the chart tab forward, then docks Panel1 into the main window.
    ''' </summary>
    Public Sub LoadChartProp(ByVal XMinYear As Integer, ByVal XMinMonth As Integer, ByVal XMinDay As Integer, ByVal XMaxYear As Integer, ByVal XMaxMonth As Integer, ByVal XMaxDay As Integer)
        BPChart.ChartAreas.Clear()
        BPChart.Series.Clear()

        Dim ChartArea1 As New System.Windows.Forms.DataVisualization.Charting.ChartArea("AREA")

        With ChartArea1
            .BackColor = Color.Lavender
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            .AxisX.Minimum = New DateTime(XMinYear, XMinMonth, XMinDay).ToOADate
            .AxisX.Maximum = New DateTime(XMaxYear, XMaxMonth, XMaxDay).ToOADate
            .AxisX.Interval = 5
            .AxisY.Minimum = 20
            .AxisY.Maximum = 200
            .AxisY.Interval = 20
        End With


        BPChart.ChartAreas.Add(ChartArea1)

        Dim MinDate, MaxDate As DateTime

        ' If the culture lookup or the parse fails, these helpers show a message and return
        ' Nothing, which for DateTime is DateTime.MinValue, and that value is passed on as a query
        ' bound.
        MinDate = MinDateX(XMinMonth, XMinDay, XMinYear)
        MaxDate = MaxDateX(XMaxMonth, XMaxDay, XMaxYear)

        Call LoadSeriesOne(MinDate, MaxDate)

        Call LoadSeriesTwo(MinDate, MaxDate)

        'bring the bpchart tab to front.
        If BPReadings.IsMonthSelected = True OrElse BPReadings.TrackNonCurrentDates = True Then
            TabControl1.SelectedIndex = 1
        End If
        ' Clearing first leaves Panel1 as the only control in the main window's left panel; adding
        ' it moves it out of this form.
        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        BPJMain.SplitContainer2.Panel1.Controls.Add(Panel1)
    End Sub
    ''' <summary>
    ''' Formats the date as a short date ("d") in the user's culture and parses that text back in
    ''' the same culture, so the result is the same calendar day at midnight. Any exception is
    ''' reported and yields Nothing.
    ''' </summary>
    Private Function MinDateX(ByVal MinMonth As Integer, ByVal MinDay As Integer, ByVal MinYear As Integer) As DateTime
        Try
            Dim myUser As New BPJournalLib.cUserItems
            Dim MyDate As New DateTime(MinYear, MinMonth, MinDay)
            Dim UserCulture As New System.Globalization.CultureInfo(myUser.GetCountryLang(BPJMain.mUserId))

            ' Formats the date in the user's culture, then parses the string back in that culture;
            ' a parse failure lands in the Catch below.
            Return DateTime.Parse(MyDate.ToString("d", UserCulture), UserCulture)

        Catch ex As Exception
            MessageBox.Show("Invalid date format. " & ex.Message, "Date Fomat Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same round trip as MinDateX, but it takes Strings; LoadChartProp passes Integers, which are
    ''' converted to text and turned back into numbers by CInt.
    ''' </summary>
    Private Function MaxDateX(ByVal MaxMonth As String, ByVal MaxDay As String, ByVal MaxYear As String) As DateTime
        Try
            Dim myUser As New BPJournalLib.cUserItems
            Dim MyDate As New DateTime(CInt(MaxYear), CInt(MaxMonth), CInt(MaxDay))

            Dim UserCulture As New System.Globalization.CultureInfo(myUser.GetCountryLang(BPJMain.mUserId))

            Return DateTime.Parse(MyDate.ToString("d", UserCulture), UserCulture)
        Catch ex As Exception
            MessageBox.Show("Invalid date format. " & ex.Message, "Date Fomat Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Returns True when either BPReadings flag is set, and only in that case it also clears
    ''' ChangeUser.IsUserChanged.
    ''' </summary>
    Private Function NonCurrentDates() As Boolean
        Dim flag As Boolean = False


        If BPReadings.IsMonthSelected = True OrElse BPReadings.TrackNonCurrentDates = True Then
            flag = True
            ChangeUser.IsUserChanged = False
        End If

        Return flag
    End Function
    
    ''' <summary>
    ''' Builds the systolic line from CurrentMonthDates. Each item's Year, Month and Day make a
    ''' midnight date, whose OADate value is the X value.
    ''' </summary>
    Private Sub LoadCurrentMonthSeriesOne()
        Dim myBP As New BPJournalLib.cBPAverages
        Dim MySeries As New System.Windows.Forms.DataVisualization.Charting.Series("SERIES")

        With MySeries
            .Name = "Systolic BP"
            .ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Color = SystemColors.Desktop
            .BorderWidth = 2
            .MarkerSize = 6
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            .ChartArea = "AREA"
            .XValueType = DataVisualization.Charting.ChartValueType.Date
        End With
        BPChart.Series.Add(MySeries)
        ' For example, an item dated the 15th of the month is plotted at that day's OADate with
        ' its Systolic value as Y.
        For Each item In myBP.CurrentMonthDates
            Dim MyDate As New Date(item.Year, item.Month, item.Day)

            MySeries.Points.AddXY(MyDate.ToOADate, item.Systolic)
        Next

    End Sub
    ''' <summary>
    ''' Mirrors the systolic series for Diastolic, with a separate series name so both can sit in
    ''' one chart.
    ''' </summary>
    Private Sub LoadCurrentMonthSeriesTwo()
        Dim myBP As New BPJournalLib.cBPAverages
        Dim MySeries As New System.Windows.Forms.DataVisualization.Charting.Series("SERIES Two")

        With MySeries
            .Name = "Diastolic BP"
            .ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Color = Color.Coral
            .BorderWidth = 2
            .MarkerSize = 6
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            .ChartArea = "AREA"
            .XValueType = DataVisualization.Charting.ChartValueType.Date
        End With
        BPChart.Series.Add(MySeries)
        For Each item In myBP.CurrentMonthDates
            Dim MyDate As New Date(item.Year, item.Month, item.Day)

            MySeries.Points.AddXY(MyDate.ToOADate, item.Diastolic)
        Next

    End Sub
    ''' <summary>
    ''' Queries GraphNonCurrentTrackerDates for the current user between the two bounds and plots
    ''' Systolic against each item's date.
    ''' </summary>
    Private Sub LoadSeriesOne(ByVal MinDate As Date, ByVal MaxDate As Date)

        Dim myBP As New BPJournalLib.cBPAverages
        Dim MySeries As New System.Windows.Forms.DataVisualization.Charting.Series("SERIES")

        With MySeries
            .Name = "Systolic BP"
            .ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Color = SystemColors.Desktop
            .BorderWidth = 2
            .MarkerSize = 6
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            .ChartArea = "AREA"
            .XValueType = DataVisualization.Charting.ChartValueType.Date

        End With
        BPChart.Series.Add(MySeries)


        'Remove any existing points.
        MySeries.Points.Clear()

        For Each item In myBP.GraphNonCurrentTrackerDates(BPJMain.mUserId, MinDate, MaxDate)
            Dim MyDate As New Date(item.Year, item.Month, item.Day)

            MySeries.Points.AddXY(MyDate.ToOADate, item.Systolic)
        Next

    End Sub
    ''' <summary>
    ''' Runs its own copy of the same range query and plots Diastolic from it.
    ''' </summary>
    Private Sub LoadSeriesTwo(ByVal MinDate As Date, ByVal MaxDate As Date)
        'GET DATA FROM DB
        'LOOP TO LOAD TO CHART WITH NEW SERIES AND DATAPOINTS
        Dim myBP As New BPJournalLib.cBPAverages
        Dim MySeries As New System.Windows.Forms.DataVisualization.Charting.Series("SERIES Two")

        With MySeries
            .Name = "Diastolic BP"
            .ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Color = Color.Coral
            .BorderWidth = 2
            .MarkerSize = 6
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            .ChartArea = "AREA"
            .XValueType = DataVisualization.Charting.ChartValueType.Date

        End With
        BPChart.Series.Add(MySeries)

        'Remove any existing points.
        MySeries.Points.Clear()

        For Each item In myBP.GraphNonCurrentTrackerDates(BPJMain.mUserId, MinDate, MaxDate)
            Dim MyDate As New Date(item.Year, item.Month, item.Day)

            MySeries.Points.AddXY(MyDate.ToOADate, item.Diastolic)
        Next
    End Sub
    ''' <summary>
    ''' The binding source is set only after InitializeComponent, because the bound controls must
    ''' exist first.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cBPReadingBindingSrc.DataSource = mUser
        lblDate.Text = Today.ToLongDateString & "."
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TimerRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresh.Tick
        ' Clock label in 12-hour form with seconds, such as "3:07:09 PM".
        lblTime.Text = Format(Now, "h:mm:ss tt")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The clock is paused while SaveActions runs and restarted once it returns.
        TimerRefresh.Stop()

        Call SaveActions()

        TimerRefresh.Start()
    End Sub

    ''' <summary>
    ''' Arm and Name are set on mUser and the binding edit is committed before the button caption
    ''' picks the action. On a successful save the list, chart, tab and three averages are refreshed
    ''' and the inputs cleared. A failed save leaves everything as entered, and the "Update" caption
    ''' does nothing.
    ''' </summary>
    Private Sub SaveActions()
        'get the arm selection
        Call ArmSelection()

        'populate the user name field.
        mUser.Name = BPJMain.mUserName

        ' Pushes pending control edits into mUser; without it the value in the last edited control
        ' might not reach the saved reading.
        cBPReadingBindingSrc.EndEdit()
        Select Case btnSave.Text
            Case "Save Blood Pressure Reading"
                If mUser.SaveUserBPReading(BPJMain.mUserId) Then

                    BPReadings.LoadBPReadingsByCurMonth(Now.Month)

                    LoadCurMonthChart()

                    TabControl1.SelectedIndex = 1

                    BPJMain.BloodPressureStudyAverages()
                    BPJMain.TimeOfDayAverages()
                    BPJMain.BloodPressureSpecificAverages()

                    ClearBPNoteControls()

                    Exit Select
                End If

            Case "Update Blood Pressure Reading"
                'update functionality

        End Select
    End Sub
    ''' <summary>
    ''' Zeroes the reading fields on mUser and the combo box text, then assigns the data source
    ''' again so the bound controls show the reset values.
    ''' </summary>
    Private Sub ClearBPNoteControls()
        mUser.Systolic = 0
        mUser.Diastolic = 0
        mUser.Pulse = 0
        mUser.Notes = ""

        ComboBox1.Text = 0
        ComboBox2.Text = 0
        ComboBox3.Text = 0
        ComboBox4.Text = ""

        cBPReadingBindingSrc.DataSource = mUser
    End Sub
    ''' <summary>
    ''' If neither radio button is checked, Arm keeps whatever value it already had.
    ''' </summary>
    Private Sub ArmSelection()
        If rdLeft.Checked Then
            mUser.Arm = "Left"
        End If
        If rdRight.Checked Then
            mUser.Arm = "Right"
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the reading list from scratch. Rows are added and the toolbar and list are enabled
    ''' only when LoadAllBPReadingsCount is above zero; that count call takes no user id, while the
    ''' row query is per user.
    ''' </summary>
    Public Sub LoadAllBPReadings()
        Dim item As ListViewItem
        BPReadings.lvReadings.Items.Clear()

        If mUser.LoadAllBPReadingsCount > 0 Then
            For Each reading In mUser.LoadAllBPReadings(BPJMain.mUserId)
                item = New ListViewItem
                item.Text = reading.Risk
                item.SubItems.Add(reading.xDate)
                item.SubItems.Add(reading.TimeOfDay)
                ' Systolic and diastolic share one column, for example "120/80".
                item.SubItems.Add(reading.Systolic & "/" & reading.Diastolic)
                item.SubItems.Add(reading.Pulse)
                item.SubItems.Add(reading.Arm)
                item.SubItems.Add(reading.Notes)
                item.ImageIndex = ImageIndex(item.Text)
                BPReadings.lvReadings.Items.Add(item)
            Next

            'call procedure to get toolbar and listview active
            Call ToolbarListviewActions()

        End If
    End Sub
    ''' <summary>
    ''' Enables the BPReadings toolbar and list, then makes BPReadings.Panel1 the only control in
    ''' the main window's right panel.
    ''' </summary>
    Public Sub ToolbarListviewActions()
        BPReadings.ToolStrip1.Enabled = True
        BPReadings.lvReadings.Enabled = True
        BPJMain.SplitContainer2.Panel2.Controls.Clear()
        BPJMain.SplitContainer2.Panel2.Controls.Add(BPReadings.Panel1)
    End Sub
    ''' <summary>
    ''' Maps a risk label to its list image. Any text not matched, including an empty string, falls
    ''' to 0, the same image as "Normal".
    ''' </summary>
    Private Function ImageIndex(ByVal Risk As String) As Integer
        Dim ImgIndex = 0
        Select Case Risk
            Case "Normal"
                ImgIndex = 0
            Case "Warning"
                ImgIndex = 1
            Case "High"
                ImgIndex = 2
            Case "Low"
                ImgIndex = 3
        End Select
        Return ImgIndex
    End Function

    ''' <summary>
    ''' The manual entry dialog is modal and is disposed once closed. The month list and chart are
    ''' reloaded afterwards whether or not anything was entered.
    ''' </summary>
    Private Sub LinkLabelAddBP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAddBP.LinkClicked
        Dim ManualBPNote As New ManualBPNote()
        ManualBPNote.ShowDialog()
        ManualBPNote.Dispose()

        BPReadings.LoadBPReadingsByCurMonth(Now.Month)
        LoadCurMonthChart()

    End Sub
End Class
