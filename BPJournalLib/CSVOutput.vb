Public Class CSVOutput

    Private HeadingColumns As New List(Of String) 'heading columns in CSV file
    Private CSVBuilder As New System.Text.StringBuilder
    Private Line As String

    ''' <summary>
    ''' In Visual Basic Nothing equals "", so a null path is rejected as well as an empty one.
    ''' </summary>
    Private Sub ValidateFileName(ByVal FileName As String)
        Dim Msg As String = ""
        If FileName = "" Then
            Msg = "A file name must be filled in to save."
        End If

        If Msg <> "" Then
            'raise an exception
            Throw New BusinessRuleException(Msg)
        End If
    End Sub

    Public Sub ExportToCSV(ByVal FilePath As String, ByVal LstView As System.Windows.Forms.ListView)

        ' Every failure, including the file name check, ends in the warning box below, so no
        ' exception reaches the caller.
        Try
            '1. Validate file name
            ValidateFileName(FilePath)

            '2. Process each reading and append to CSV file
            Dim ReadingValues As New List(Of String)
            Dim SelectedItem As System.Windows.Forms.ListViewItem
            Dim BloodPressure() As String
            Dim Risk() As String
            ' Sub-item 2 is split at "(". For example, "Morning (8:15 AM)" gives the time of day
            ' "Morning" and the time "8:15 AM". Without a "(" the index fails and nothing is written.
            For Each SelectedItem In LstView.Items

                ReadingValues.Add(SelectedItem.Text) 'risk level
                ReadingValues.Add(SelectedItem.SubItems(1).Text) 'date
                'time
                'times of day
                BloodPressure = SelectedItem.SubItems(2).Text.Split(New Char() {"("})
                'remove the closing bracket from time
                ReadingValues.Add(BloodPressure(1).Replace(")", "").Trim)
                'time of day
                ReadingValues.Add(BloodPressure(0).Trim)
                'bp
                Dim Readings As String = SelectedItem.SubItems(3).Text
                ' Readings must be "systolic/diastolic", e.g. "120/80". Without a "/" the export
                ' stops here.
                Risk = Readings.Split("/")
                ReadingValues.Add(Risk(0)) 'systolic
                ReadingValues.Add(Risk(1)) 'diastolic
                'pulse
                ReadingValues.Add(SelectedItem.SubItems(4).Text)
                'arm
                ReadingValues.Add(SelectedItem.SubItems(5).Text)
                'notes, quoted when they hold a comma or a quote
                Dim Notes As String = SelectedItem.SubItems(6).Text
                If Notes.IndexOfAny(New Char() {",", """"}) >= 0 Then Notes = """" & Notes.Replace("""", """""") & """"
                ReadingValues.Add(Notes)
                'write the reading to CSV file
                Line = Join(ReadingValues.ToArray, ",")
                CSVBuilder.AppendLine(Line)
                'clear the list
                ReadingValues.Clear()

            Next

            ' This replaces any existing file at FilePath.
            System.IO.File.WriteAllText(FilePath, Me.CSVBuilder.ToString)
            System.Windows.Forms.MessageBox.Show("Successfully saved to: " & FilePath, "CSV File Saved...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Could not save blood pressure readings to CSV file.", "CSV File Error...", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The heading row goes into the builder once per instance, before any reading rows.
    ''' </summary>
    Public Sub New()
        HeadingColumns.Add("Risk")
        HeadingColumns.Add("Date")
        HeadingColumns.Add("Time")
        HeadingColumns.Add("Time_Of_Day")
        HeadingColumns.Add("Systolic")
        HeadingColumns.Add("Diastolic")
        HeadingColumns.Add("Pulse")
        HeadingColumns.Add("Arm")
        HeadingColumns.Add("Notes")
        Line = Join(Me.HeadingColumns.ToArray, ",")
        CSVBuilder.AppendLine(Line)
    End Sub
End Class
