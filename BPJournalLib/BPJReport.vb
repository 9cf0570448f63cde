''' <summary>
''' The blood pressure report that ReportOptions fills and previews: the period averages, the time
''' of day, arm and stress averages, the statistics, the listed readings and their chart.
''' </summary>
Public Class BPJReport

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
