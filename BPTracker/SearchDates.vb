Public Class SearchDates

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        'Main logic
        If IsDatesValid() Then
            ' Runs only after the order check, so the year difference is never negative here.
            If IsYearsValid() Then
                SearchReadings()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equal dates pass.
    ''' </summary>
    Private Function IsDatesValid() As Boolean
        ''the startdate must be lower than the end date, reject otherwise.
        If dtpStartDate.Value.Date > dtpEndDate.Value.Date Then
            MessageBox.Show("Invalid dates. 'Start Date' cannot be greater than 'End Date'. An example would be, Start Date: 3/2/2010 - End Date: 7/30/2013.", "Date Message...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False 'Do not process further
        Else
            ''Everything is OK, process further...
            Return True
        End If

    End Function

    ''' <summary>
    ''' Compares calendar years only, ignoring month and day. 1/1/2010 to 12/31/2013 gives 3 and
    ''' passes, but 12/31/2010 to 1/1/2014 gives 4 and is rejected.
    ''' </summary>
    Private Function IsYearsValid() As Boolean
        ''StartYear
        Dim startYear As Integer = Year(dtpStartDate.Value)
        Dim endYear As Integer = Year(dtpEndDate.Value)
        ''Find the number of years between start year and end year
        Dim diff As Integer = endYear - startYear
        ''Don't allow more than 3 years to show for tracking
        If diff > 3 Then
            MessageBox.Show("Dates cannot be more than three years apart. Choose dates of three years or less.", "Date Message...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False 'Do not process further
        Else
            ''Everything is OK, process further...
            Return True
        End If
    End Function

    Private Sub SearchReadings()
        ' The flag stays True through both loads and is cleared only after the chart call.
        BPReadings.TrackNonCurrentDates = True
        BPReadings.LoadSearchedDatesReadings(dtpStartDate.Value.Date, dtpEndDate.Value.Date)

        ''' Load End-Year, End-Month, End-Day
        Dim endYear As Integer
        Dim endMonth As Integer
        ' DaysInMonth handles leap years, so Feb 2012 gives 29.
        Dim endDay As Integer

        ''Load Start-Year, Start-Month, Start-Day
        Dim sYear As Integer = Year(dtpStartDate.Value)
        Dim sMonth As Integer = Month(dtpStartDate.Value)
        ' The chart always spans whole months. 3/15/2012 to 7/10/2013 charts 3/1/2012 to
        ' 7/31/2013.
        Dim sDay As Integer = 1   ' I want to always display the graph from the first day
        ''Day is ALWAYS THE FIRST DAY...

        ''End-Year
        endYear = Year(dtpEndDate.Value)
        ''End-Month
        endMonth = Month(dtpEndDate.Value)
        ''Get the last Day dynamically
        endDay = DateTime.DaysInMonth(endYear, endMonth)

        ''Load BP readings
        ''Then load this method in the Notes
        BPNote.LoadChartProp(sYear, sMonth, sDay, endYear, endMonth, endDay)

        ''Reset the behavior
        BPReadings.TrackNonCurrentDates = False

    End Sub
    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

        ''Clear the center panel
        BPJMain.SplitContainer2.Panel1.Controls.Clear()
        ''Bring back BPSliders
        BPJMain.SplitContainer2.Panel1.Controls.Add(BPNote.Panel1)
        BPNote.ComboBox1.Focus()
    End Sub

End Class
