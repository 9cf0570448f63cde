' Computes blood-pressure summaries for one reading owner, given by Id, from an XML readings file
' whose path is the application's startup folder joined with AppConfig.BPReadingsConnection. Each
' query loads that file again and keeps the Reading elements whose ID matches. Some queries then
' filter by a date window, time of day, arm or stress note. Averages divide a Sum query by a
' separate Count query through the private Average helper, so zero matches give NaN and a result
' of 0. Min and max values feed midpoint and mean-arterial figures, and the 7, 30 and 90-day
' systolic means feed a text risk category. The class also serves as a per-reading record of date
' parts and pressures for the two list-building methods.
Imports System.Windows.Forms
Imports BPCommonConfiguration
Imports <xmlns="urn:BPJ:Readings">

''' <summary>
''' The statistics methods keep no state between calls. The Year through Diastolic properties are
''' set on the instances that CurrentMonthDates and GraphNonCurrentTrackerDates build, so the type
''' is both the calculator and the row record those lists return.
''' </summary>
Public Class cBPAverages

    ''' <summary>
    ''' Mean systolic over readings dated on or after midnight seven days before today. Example: run
    ''' on the 15th, the cutoff is the 8th at 00:00, so date-only readings from the 8th through
    ''' today count. Returns 0 when nothing matches. Otherwise it returns the mean rounded to a
    ''' whole number with Math.Round's banker's rounding, so 127.5 becomes 128 and 126.5 becomes
    ''' 126.
    ''' </summary>
    Public Function SevenDayAvgSystolic(ByVal Id As Integer) As Double
        ' Formats today with the current culture's short date pattern and parses it back, which
        ' leaves today's date at midnight before the seven days are subtracted.
        Dim dGoBackSeven As Date = CDate(Convert.ToDateTime(Today.ToShortDateString()).ToString(System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern))
        dGoBackSeven = dGoBackSeven.AddDays(-7)

        ' The sum query loads the file and totals at once. Each matching Systolic text goes
        ' through CInt, so a missing or non-numeric value throws. Enumerable.Sum over Integer
        ' throws OverflowException if the total leaves the Integer range. Each reading date is
        ' reformatted to the short date pattern before the comparison, which drops any time of
        ' day.
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                        Where events.<ID>.Value = Id _
                        AndAlso CType(Convert.ToDateTime(events.<Date>.Value).ToString(System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern), Date) >= dGoBackSeven _
                        Select CInt(events.<Systolic>.Value)).Sum()
        ' The count query repeats the ID and date filter but is deferred: the file is loaded when
        ' the query is built, and each Count call below re-enumerates that loaded document. Sum
        ' and count therefore come from two separate loads of the file.
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso CDate(events.<Date>.Value) >= dGoBackSeven _
                         Select events.<Systolic>.Value
        ' With no matches both sum and count are 0, and the floating-point 0 / 0 inside Average
        ' gives NaN rather than an exception. This check is what turns an empty window into 0.0.
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Same seven-day window as SevenDayAvgSystolic, but averaging Diastolic. The cutoff here is
    ''' today's date at midnight minus seven days, and reading dates are compared through CDate
    ''' without reformatting. Example: diastolic values 80, 84 and 85 in the window sum to 249, and
    ''' 249 / 3 = 83.0 is returned as 83.
    ''' </summary>
    Public Function SevenDayAvgDiastolic(ByVal Id As Integer) As Double
        Dim dGoBackSeven As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackSeven = dGoBackSeven.AddDays(-7)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                       Where events.<ID>.Value = Id _
                      AndAlso CDate(events.<Date>.Value) >= dGoBackSeven _
                      Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackSeven _
                        Select events.<Diastolic>.Value
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Seven-day mean pulse, built the same way as the diastolic version. Example: pulses 72 and 75
    ''' give 147 / 2 = 73.5, which banker's rounding returns as 74.
    ''' </summary>
    Public Function SevenDayAvgPulse(ByVal Id As Integer) As Double
        Dim dGoBackSeven As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackSeven = dGoBackSeven.AddDays(-7)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackSeven _
                          Select CInt(events.<Pulse>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackSeven _
                        Select events.<Pulse>.Value

        ' The count is taken twice, once for the NaN test and once for the result, and each call
        ' re-enumerates the deferred query over the already loaded document.
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic over roughly the last month. AddMonths(-1) keeps the day number and clamps it
    ''' to the target month's length, so on March 31 the cutoff is February 28, or 29 in a leap
    ''' year. The window is therefore not a fixed thirty days.
    ''' </summary>
    Public Function ThirtyDayAvgSystolic(ByVal Id As Integer) As Double
        Dim dGoBackOneMonth As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackOneMonth = dGoBackOneMonth.AddMonths(-1)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                        Select events.<Systolic>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Thirty-day diastolic mean with the same cutoff as ThirtyDayAvgSystolic. Example: on May 10
    ''' the cutoff is April 10 at midnight, and diastolic values 78, 82, 81 and 85 give 326 / 4 =
    ''' 81.5, returned as 82.
    ''' </summary>
    Public Function ThirtyDayAvgDiastolic(ByVal Id As Integer) As Double
        Dim dGoBackOneMonth As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackOneMonth = dGoBackOneMonth.AddMonths(-1)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                          Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                        Select events.<Diastolic>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Thirty-day pulse mean. When the Id has no readings in the window it returns 0.0 rather than
    ''' throwing, because the NaN test catches the 0 / 0.
    ''' </summary>
    Public Function ThirtyDayAvgPulse(ByVal Id As Integer) As Double
        Dim dGoBackOneMonth As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackOneMonth = dGoBackOneMonth.AddMonths(-1)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                          Select CInt(events.<Pulse>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackOneMonth _
                        Select events.<Pulse>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Mean systolic since the same day number three months back. AddMonths(-3) clamps the day the
    ''' same way, so on May 31 the cutoff is the last day of February and the window is not a fixed
    ''' ninety days.
    ''' </summary>
    Public Function NintyDayAvgSystolic(ByVal Id As Integer) As Double
        Dim dGoBackThreeMonths As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackThreeMonths = dGoBackThreeMonths.AddMonths(-3)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                        Select events.<Systolic>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Ninety-day diastolic mean with the same three-month cutoff. Within this class only the
    ''' systolic window means feed BPStudyAverages, so this value is used only by external callers.
    ''' </summary>
    Public Function NintyDayAvgDiastolic(ByVal Id As Integer) As Double
        Dim dGoBackThreeMonths As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackThreeMonths = dGoBackThreeMonths.AddMonths(-3)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                          Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                        Select events.<Diastolic>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Ninety-day pulse mean. Example: pulses 70, 71 and 73 give 214 / 3 = 71.33, rounded to 71.
    ''' </summary>
    Public Function NintyDayAvgPulse(ByVal Id As Integer) As Double
        Dim dGoBackThreeMonths As Date = Convert.ToDateTime(Today.ToShortDateString())
        dGoBackThreeMonths = dGoBackThreeMonths.AddMonths(-3)

        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                          Select CInt(events.<Pulse>.Value)).Sum()
        Dim allEventsCount = From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso CDate(events.<Date>.Value) >= dGoBackThreeMonths _
                        Select events.<Pulse>.Value

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Both parameters are Integer, but VB's / operator always divides as floating point, so 7 / 2
    ''' gives 3.5 rather than 3. A zero divisor does not throw: 0 / 0 yields NaN and a non-zero
    ''' numerator yields Infinity. The averaging methods test for the NaN case.
    ''' </summary>
    Private Function Average(ByVal iValue As Integer, ByVal iDivide As Integer) As Double
        Return iValue / iDivide
    End Function
    ''' <summary>
    ''' Overall systolic figure behind the risk category, taken as the mean of the three
    ''' already-rounded window means. The Double total is stored in an Integer, then divided by 3
    ''' and rounded. Example: 7-day 128, 30-day 131 and 90-day 125 give 384 / 3 = 128. An empty
    ''' window adds 0, so 0 + 131 + 125 = 256 and 256 / 3 = 85.33, rounded to 85.
    ''' </summary>
    Private Function BPStudyAverages(ByVal Id As Integer) As Double
        Dim sums As Integer
        sums = SevenDayAvgSystolic(Id) + ThirtyDayAvgSystolic(Id) + NintyDayAvgSystolic(Id)
        Return Math.Round(Average(sums, 3))
    End Function
    ''' <summary>
    ''' Maps the BPStudyAverages figure to a systolic band label: below 90 is Hypotension, 90–120
    ''' Normal, 121–139 Prehypertension, 140–180 Hypertension and above 180 Hypertensive. The input
    ''' is already rounded to a whole number, so no value falls between bands. Example: 128 gives
    ''' Prehypertension. An exception from the queries, such as a missing file or an unparsable
    ''' value, returns Nothing instead of a label.
    ''' </summary>
    Public Function BPRiskCategory(ByVal Id As Integer) As String
        Try
            Dim sRet As String = ""
            Dim dSys As Double = BPStudyAverages(Id)


            ' The first two branches both produce Hypotension, so every figure under 90 gets that
            ' label. That includes the 0 produced for an Id with no readings in any window.
            If dSys < 50.0 Then
                sRet = "Hypotension"
            ElseIf dSys >= 50.0 And dSys <= 89.0 Then
                sRet = "Hypotension"
            ElseIf dSys >= 90.0 And dSys <= 120.0 Then
                sRet = "Normal"
            ElseIf dSys >= 121.0 And dSys <= 139.0 Then
                sRet = "Prehypertension"
            ElseIf dSys >= 140.0 And dSys <= 180.0 Then
                sRet = "Hypertension"
            ElseIf dSys > 180.0 Then
                sRet = "Hypertensive"

            End If

            Return sRet

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Highest systolic across all of this user's readings, with no date limit. Enumerable.Max
    ''' throws InvalidOperationException on an empty sequence, so an Id with no readings throws here
    ''' instead of returning 0. That carries through to MaxMAP, MapAvg and SystolicAvg.
    ''' </summary>
    Public Function MaxSystolic(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Systolic>.Value)

        Return allEvents.Max()
    End Function
    ''' <summary>
    ''' Highest diastolic over all of the Id's readings with no date limit. As with MaxSystolic, Max
    ''' throws InvalidOperationException when the Id has no readings, and CInt throws on a
    ''' non-numeric Diastolic value.
    ''' </summary>
    Public Function MaxDiastolic(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Diastolic>.Value)

        Return allEvents.Max()
    End Function
    ''' <summary>
    ''' Highest pulse across all readings for the Id, with no date limit. HeartRateAvg uses this
    ''' value.
    ''' </summary>
    Public Function MaxHR(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Pulse>.Value)

        Return allEvents.Max()
    End Function
    ''' <summary>
    ''' Applies the mean arterial pressure formula (2 × diastolic + systolic) / 3 to the two maxima
    ''' and rounds to one decimal. The maxima are found separately, so they can come from different
    ''' readings. Example: max diastolic 95 and max systolic 160 give (190 + 160) / 3 = 116.67,
    ''' returned as 116.7.
    ''' </summary>
    Public Function MaxMAP(ByVal Id As Integer) As Double
        Return Math.Round(CDbl(((2 * MaxDiastolic(Id)) + MaxSystolic(Id))) / 3, 1)
    End Function
    ''' <summary>
    ''' Lowest systolic for the Id. Enumerable.Min also throws InvalidOperationException on an empty
    ''' sequence, so an Id with no readings fails here and in SystolicAvg and MinMAP.
    ''' </summary>
    Public Function MinSystolic(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Systolic>.Value)

        Return allEvents.Min()
    End Function
    ''' <summary>
    ''' Lowest diastolic for the Id, used by MinMAP and DiastolicAvg. It throws on an Id with no
    ''' readings, like the other Min and Max methods.
    ''' </summary>
    Public Function MinDiastolic(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Diastolic>.Value)

        Return allEvents.Min()
    End Function
    ''' <summary>
    ''' Lowest pulse for the Id, used by HeartRateAvg.
    ''' </summary>
    Public Function MinHR(ByVal Id As Integer) As Integer
        Dim xDoc = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From events In xDoc.Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          Select CInt(events.<Pulse>.Value)

        Return allEvents.Min()
    End Function
    ''' <summary>
    ''' Uses the same mean arterial pressure formula on the two minima. The Integer return type then
    ''' converts the one-decimal result to a whole number with banker's rounding. Example: min
    ''' diastolic 60 and min systolic 100 give 220 / 3 = 73.3, returned as 73.
    ''' </summary>
    Public Function MinMAP(ByVal Id As Integer) As Integer
        Return Math.Round(CDbl(((2 * MinDiastolic(Id)) + MinSystolic(Id))) / 3, 1)
    End Function
    ''' <summary>
    ''' Midpoint of the highest and lowest systolic, not the mean of all readings, which
    ''' AllSystolicAvg computes. Integer / Integer yields a Double here before rounding. Example:
    ''' max 151 and min 110 give 130.5, which banker's rounding returns as 130.
    ''' </summary>
    Public Function SystolicAvg(ByVal Id As Integer) As Integer
        Return CInt(Math.Round((MaxSystolic(Id) + MinSystolic(Id)) / 2))
    End Function
    ''' <summary>
    ''' Midpoint of the highest and lowest diastolic, which loads the file twice. Example: 96 and 71
    ''' give 167 / 2 = 83.5, rounded to 84.
    ''' </summary>
    Public Function DiastolicAvg(ByVal Id As Integer) As Integer
        Return CInt(Math.Round((MaxDiastolic(Id) + MinDiastolic(Id)) / 2))
    End Function
    ''' <summary>
    ''' Midpoint of the highest and lowest pulse. Example: 88 and 61 give 149 / 2 = 74.5, which
    ''' banker's rounding returns as 74.
    ''' </summary>
    Public Function HeartRateAvg(ByVal Id As Integer) As Integer
        Return CInt(Math.Round((MaxHR(Id) + MinHR(Id)) / 2))
    End Function
    ''' <summary>
    ''' Mean of MaxMAP and MinMAP, rounded to one decimal. It reads the file four times through the
    ''' two Max and two Min calls. Example: MaxMAP 110.0 and MinMAP 73 give 183 / 2 = 91.5.
    ''' </summary>
    Public Function MapAvg(ByVal Id As Integer) As Double
        Return Math.Round((MaxMAP(Id) + MinMAP(Id)) / 2, 1)
    End Function
    ''' <summary>
    ''' Mean systolic over every reading for the Id, with no filter beyond the ID. Returns 0.0 when
    ''' the Id has no readings, so unlike the Max and Min methods it does not throw in that case.
    ''' </summary>
    Public Function AllSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                             Where events.<ID>.Value = Id _
                          Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean diastolic across all readings for the Id. Example: 80, 90 and 85 sum to 255, and 255 /
    ''' 3 = 85.
    ''' </summary>
    Public Function AllDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                  Where events.<ID>.Value = Id _
                  Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                     Where events.<ID>.Value = Id _
                  Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean pulse across all readings for the Id, rounded to a whole number, or 0.0 if there are
    ''' none.
    ''' </summary>
    Public Function AllPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                  Where events.<ID>.Value = Id _
                  Select CInt(events.<Pulse>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                     Where events.<ID>.Value = Id _
                  Select events.<Pulse>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose TOD text equals "Morning" exactly. Readings with any other
    ''' TOD value, or none, are left out, and no match returns 0.0.
    ''' </summary>
    Public Function MorningSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso events.<TOD>.Value = "Morning" _
                         Select CInt(events.<Systolic>.Value)).Sum()
        ' The count query must repeat the same ID and TOD conditions as the sum query above. If
        ' the two filters drift apart, the quotient divides one set of readings by the size of
        ' another.
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                Where events.<ID>.Value = Id _
               AndAlso events.<TOD>.Value = "Morning" _
                 Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Morning diastolic mean. Example: morning values 82 and 87 give 169 / 2 = 84.5, which
    ''' banker's rounding returns as 84.
    ''' </summary>
    Public Function MorningDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso events.<TOD>.Value = "Morning" _
                         Select CInt(events.<Diastolic>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<TOD>.Value = "Morning" _
                    Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Morning pulse mean, filtered on the same exact "Morning" TOD text as the other morning
    ''' methods.
    ''' </summary>
    Public Function MorningPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso events.<TOD>.Value = "Morning" _
                          Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                    Where events.<ID>.Value = Id _
                   AndAlso events.<TOD>.Value = "Morning" _
                     Select events.<Pulse>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose TOD text is exactly "Afternoon"; none matching returns 0.0.
    ''' </summary>
    Public Function AfternoonSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso events.<TOD>.Value = "Afternoon" _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                Where events.<ID>.Value = Id _
               AndAlso events.<TOD>.Value = "Afternoon" _
                 Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Afternoon diastolic mean. Example: 76, 80 and 81 give 237 / 3 = 79.
    ''' </summary>
    Public Function AfternoonDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso events.<TOD>.Value = "Afternoon" _
                         Select CInt(events.<Diastolic>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<TOD>.Value = "Afternoon" _
                    Select events.<Diastolic>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Afternoon pulse mean, with the same sum and count filters on "Afternoon".
    ''' </summary>
    Public Function AfternoonPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso events.<TOD>.Value = "Afternoon" _
                           Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<TOD>.Value = "Afternoon" _
                    Select events.<Pulse>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose TOD text is exactly "Evening"; none matching returns 0.0.
    ''' </summary>
    Public Function EveningSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso events.<TOD>.Value = "Evening" _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                Where events.<ID>.Value = Id _
               AndAlso events.<TOD>.Value = "Evening" _
                 Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Evening diastolic mean. Example: 84 and 89 give 173 / 2 = 86.5, returned as 86.
    ''' </summary>
    Public Function EveningDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso events.<TOD>.Value = "Evening" _
                         Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<TOD>.Value = "Evening" _
                    Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Evening pulse mean using the "Evening" TOD filter.
    ''' </summary>
    Public Function EveningPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso events.<TOD>.Value = "Evening" _
                           Select CInt(events.<Pulse>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<TOD>.Value = "Evening" _
                    Select events.<Pulse>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose Arm text is exactly "Right". Readings without an Arm
    ''' element, or with other text, are excluded from both the sum and the count.
    ''' </summary>
    Public Function RightArmSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso events.<Arm>.Value = "Right" _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                Where events.<ID>.Value = Id _
               AndAlso events.<Arm>.Value = "Right" _
                 Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Right-arm diastolic mean. Example: 78 and 83 give 161 / 2 = 80.5, which banker's rounding
    ''' returns as 80.
    ''' </summary>
    Public Function RightArmDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                         Where events.<ID>.Value = Id _
                        AndAlso events.<Arm>.Value = "Right" _
                         Select CInt(events.<Diastolic>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Arm>.Value = "Right" _
                    Select events.<Diastolic>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Right-arm pulse mean; 0.0 when no right-arm readings exist for the Id.
    ''' </summary>
    Public Function RightArmPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso events.<Arm>.Value = "Right" _
                           Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Arm>.Value = "Right" _
                    Select events.<Pulse>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Mean systolic of readings whose Arm text is exactly "Left", built like the right-arm
    ''' version.
    ''' </summary>
    Public Function LeftArmSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                          Where events.<ID>.Value = Id _
                         AndAlso events.<Arm>.Value = "Left" _
                          Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                Where events.<ID>.Value = Id _
               AndAlso events.<Arm>.Value = "Left" _
                 Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Left-arm diastolic mean. Example: 79, 81 and 86 give 246 / 3 = 82.
    ''' </summary>
    Public Function LeftArmDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                               Where events.<ID>.Value = Id _
                              AndAlso events.<Arm>.Value = "Left" _
                               Select CInt(events.<Diastolic>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Arm>.Value = "Left" _
                    Select events.<Diastolic>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Left-arm pulse mean with the same "Left" filter on sum and count.
    ''' </summary>
    Public Function LeftArmPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                           Where events.<ID>.Value = Id _
                          AndAlso events.<Arm>.Value = "Left" _
                           Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Arm>.Value = "Left" _
                    Select events.<Pulse>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose whole Notes text is "Low Stress". A note carrying any other
    ''' words, even alongside that phrase, does not match.
    ''' </summary>
    Public Function LowStressSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "Low Stress" _
                      Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
            Where events.<ID>.Value = Id _
           AndAlso events.<Notes>.Value = "Low Stress" _
             Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Low-stress diastolic mean. Example: 74 and 77 give 151 / 2 = 75.5, returned as 76.
    ''' </summary>
    Public Function LowStressDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "Low Stress" _
                      Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
             Where events.<ID>.Value = Id _
            AndAlso events.<Notes>.Value = "Low Stress" _
              Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Low-stress pulse mean; 0.0 when no note equals "Low Stress" for the Id.
    ''' </summary>
    Public Function LowStressPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                             Where events.<ID>.Value = Id _
                            AndAlso events.<Notes>.Value = "Low Stress" _
                             Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Notes>.Value = "Low Stress" _
                    Select events.<Pulse>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose whole Notes text is "Medium Stress".
    ''' </summary>
    Public Function MediumStressSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "Medium Stress" _
                      Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
            Where events.<ID>.Value = Id _
           AndAlso events.<Notes>.Value = "Medium Stress" _
             Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Medium-stress diastolic mean. Example: 82, 85 and 88 give 255 / 3 = 85.
    ''' </summary>
    Public Function MediumStressDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "Medium Stress" _
                      Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
            Where events.<ID>.Value = Id _
           AndAlso events.<Notes>.Value = "Medium Stress" _
             Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Medium-stress pulse mean, filtered on the exact "Medium Stress" note.
    ''' </summary>
    Public Function MediumStressPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                             Where events.<ID>.Value = Id _
                            AndAlso events.<Notes>.Value = "Medium Stress" _
                             Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Notes>.Value = "Medium Stress" _
                    Select events.<Pulse>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' Mean systolic of readings whose whole Notes text is "High Stress"; none matching returns
    ''' 0.0.
    ''' </summary>
    Public Function HighStressSystolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "High Stress" _
                      Select CInt(events.<Systolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
            Where events.<ID>.Value = Id _
           AndAlso events.<Notes>.Value = "High Stress" _
             Select events.<Systolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' High-stress diastolic mean. Example: 90 and 95 give 185 / 2 = 92.5, which banker's rounding
    ''' returns as 92.
    ''' </summary>
    Public Function HighStressDiastolicAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                      Where events.<ID>.Value = Id _
                     AndAlso events.<Notes>.Value = "High Stress" _
                      Select CInt(events.<Diastolic>.Value)).Sum()
        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
            Where events.<ID>.Value = Id _
           AndAlso events.<Notes>.Value = "High Stress" _
             Select events.<Diastolic>.Value)
        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function
    ''' <summary>
    ''' High-stress pulse mean using the exact "High Stress" note on both queries.
    ''' </summary>
    Public Function HighStressPulseAvg(ByVal Id As Integer) As Double
        Dim allEvents = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                             Where events.<ID>.Value = Id _
                            AndAlso events.<Notes>.Value = "High Stress" _
                             Select CInt(events.<Pulse>.Value)).Sum()

        Dim allEventsCount = (From events In XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection).Descendants("{urn:BPJ:Readings}Reading") _
                   Where events.<ID>.Value = Id _
                  AndAlso events.<Notes>.Value = "High Stress" _
                    Select events.<Pulse>.Value)

        If Double.IsNaN(Average(allEvents, allEventsCount.Count)) = True Then
            Return 0.0
        Else
            Return Math.Round(Average(allEvents, allEventsCount.Count))
        End If
    End Function

    ''' <summary>
    ''' Calendar year of the reading a list record represents. The list-building methods set it, and
    ''' none of the statistics methods read it.
    ''' </summary>
    Public Property Year() As Integer
        Get
            Return mYear
        End Get
        Set(ByVal value As Integer)
            mYear = value
        End Set
    End Property
    Private mYear As Integer

    Public Property Month() As Integer
        Get
            Return mMonth
        End Get
        Set(ByVal value As Integer)
            mMonth = value
        End Set
    End Property
    Private mMonth As Integer

    ''' <summary>
    ''' Day of month of the record's reading. CurrentMonthDates takes it from the second
    ''' slash-separated part of the date text, and GraphNonCurrentTrackerDates takes it from the
    ''' parsed Date.
    ''' </summary>
    Public Property Day() As Integer
        Get
            Return mDay
        End Get
        Set(ByVal value As Integer)
            mDay = value
        End Set
    End Property
    Private mDay As Integer

    ''' <summary>
    ''' Systolic value of the reading a list record represents, copied through CInt from the
    ''' Systolic element.
    ''' </summary>
    Public Property Systolic() As Integer
        Get
            Return mSystolic
        End Get
        Set(ByVal value As Integer)
            mSystolic = value
        End Set
    End Property
    Private mSystolic As Integer

    Public Property Diastolic() As Integer
        Get
            Return mDiastolic
        End Get
        Set(ByVal value As Integer)
            mDiastolic = value
        End Set
    End Property
    Private mDiastolic As Integer

    ''' <summary>
    ''' Builds one record per reading dated in the current calendar month, keeping file order. No ID
    ''' filter is applied, so readings for every ID in the file are returned. The month bounds are
    ''' written as month/1/year and month/last-day/year strings and parsed with the current culture.
    ''' The upper bound is midnight of the last day, which still includes date-only values on that
    ''' day.
    ''' </summary>
    Public Function CurrentMonthDates() As List(Of cBPAverages)

        Dim dates As List(Of cBPAverages) = New List(Of cBPAverages)
        Dim iCurrentYear = DateAndTime.Year(Now)
        Dim iCurrentMonth = DateAndTime.Month(Now)
        ' DaysInMonth accounts for month length and leap years; for example, February in a leap
        ' year gives 29, so the upper bound string ends in /29/.
        Dim iNumDays As Integer = Date.DaysInMonth(iCurrentYear, iCurrentMonth)

        Dim dxml = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)

        ' Because the bounds are built inside the Where clause, both bound strings are parsed
        ' again for every reading. The And operator also evaluates both comparisons each time.
        Dim allEvents = From ev In dxml.Descendants("{urn:BPJ:Readings}Reading") _
                        Where Convert.ToDateTime(ev.<Date>.Value) >= _
                        Convert.ToDateTime(iCurrentMonth & "/" & 1 & "/" & iCurrentYear) And Convert.ToDateTime(ev.<Date>.Value) <= Convert.ToDateTime(iCurrentMonth & "/" & iNumDays & "/" & iCurrentYear)
        For Each ev In allEvents
            Dim objBPA As cBPAverages = New cBPAverages
            ' Treats the stored date text as month/day/year separated by "/". Text in another
            ' layout assigns the wrong fields or makes CInt throw, whereas
            ' GraphNonCurrentTrackerDates reads the parts from a parsed Date instead.
            Dim sDate() = ev.<Date>.Value.Split(CChar("/"))
            objBPA.Month = CInt(sDate(0))
            objBPA.Day = CInt(sDate(1))
            objBPA.Year = CInt(sDate(2))
            objBPA.Systolic = CInt(ev.<Systolic>.Value)
            objBPA.Diastolic = CInt(ev.<Diastolic>.Value)
            dates.Add(objBPA)
        Next
        Return dates
    End Function

    ''' <summary>
    ''' Builds one record per reading for the Id whose parsed date lies between MinDate and MaxDate,
    ''' both inclusive. If MaxDate is at midnight, readings timed later on that day fall outside the
    ''' range. Records keep the file's order, and an empty match returns an empty list rather than
    ''' Nothing.
    ''' </summary>
    Public Function GraphNonCurrentTrackerDates(ByVal Id As Integer, ByVal MinDate As Date, ByVal MaxDate As Date) As List(Of cBPAverages)

        Dim dates As List(Of cBPAverages) = New List(Of cBPAverages)
        Dim dxml = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim allEvents = From ev In dxml.Descendants("{urn:BPJ:Readings}Reading") _
                        Where ev.<ID>.Value = Id _
                    AndAlso Convert.ToDateTime(ev.<Date>.Value) >= MinDate _
                    And Convert.ToDateTime(ev.<Date>.Value) <= MaxDate
        For Each ev In allEvents
            Dim objBPA As cBPAverages = New cBPAverages
            ' Parsing the text into a Date means Month, Day and Year come from the culture-aware
            ' parse rather than from the position of separators in the text.
            Dim dDate As Date = Convert.ToDateTime(ev.<Date>.Value)
            objBPA.Month = dDate.Month
            objBPA.Day = dDate.Day
            objBPA.Year = dDate.Year
            objBPA.Systolic = CInt(ev.<Systolic>.Value)
            objBPA.Diastolic = CInt(ev.<Diastolic>.Value)
            dates.Add(objBPA)
        Next
        Return dates
    End Function
End Class
