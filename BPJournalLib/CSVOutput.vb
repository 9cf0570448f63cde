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
            Dim ReadingItem As System.Windows.Forms.ListViewItem
            Dim TimeParts() As String
            Dim SysDia() As String
            ' Sub-item 2 is split at "(". For example, "Morning (8:15 AM)" gives the time of day
            ' "Morning" and the time "8:15 AM". Without a "(" the index fails and nothing is written.
            For Each ReadingItem In LstView.Items

                ReadingValues.Add(ReadingItem.Text) 'risk level
                ReadingValues.Add(ReadingItem.SubItems(1).Text) 'date
                'time
                'times of day
                TimeParts = ReadingItem.SubItems(2).Text.Split(New Char() {"("})
                'remove the closing bracket from time
                ReadingValues.Add(TimeParts(1).Replace(")", "").Trim)
                'time of day
                ReadingValues.Add(TimeParts(0).Trim)
                'bp
                Dim Readings As String = ReadingItem.SubItems(3).Text
                ' Readings must be "systolic/diastolic", e.g. "120/80". Without a "/" the export
                ' stops here.
                SysDia = Readings.Split("/")
                ReadingValues.Add(SysDia(0)) 'systolic
                ReadingValues.Add(SysDia(1)) 'diastolic
                'pulse
                ReadingValues.Add(ReadingItem.SubItems(4).Text)
                'arm
                ReadingValues.Add(ReadingItem.SubItems(5).Text)
                'notes, quoted when they hold a comma or a quote
                Dim Notes As String = ReadingItem.SubItems(6).Text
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
