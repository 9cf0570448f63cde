' Holds one user's profile and blood pressure reading fields, and reads and writes them in two XML
' files under the application's startup folder, whose relative paths come from AppConfig. Each
' public Save method first runs a private validation step that throws BusinessRuleException. It
' then loads the whole file, appends or edits elements, and saves it back; any exception is
' caught, shown in a MessageBox, and turned into False. Callers set fields through the properties
' before saving. The reading loaders query the readings file afresh on every call and copy each
' matching Reading element into a new cUserItems.
Imports BPCommonConfiguration
Imports System.Windows.Forms
Public Class cUserItems

    ''' <summary>
    ''' Set through the ID property, and also overwritten by NewUserID while SaveNewUser builds the
    ''' new User element.
    ''' </summary>
    Private mID As Integer
    Private mName As String
    Private mTargetSys As Integer
    Private mTargetDia As Integer
    Private mTargetHR As Integer
    Private mUrgentSys As Integer
    Private mUrgentDia As Integer
    Private mPhysNumber As String
    Private mDate As Date
    ''' <summary>
    ''' Time kept as text; SaveManualBPReading writes it unchanged and TimeOfDayX parses it with
    ''' Convert.ToDateTime, so it must be a form the current culture reads as a time.
    ''' </summary>
    Private mTime As String
    ''' <summary>
    ''' The reading loaders fill this with the stored TOD text followed by the stored time in
    ''' parentheses, e.g. Morning and 7:15 AM become "Morning (7:15 AM)".
    ''' </summary>
    Private mTimeOfDay As String
    ''' <summary>
    ''' Also overwritten by the Integer overload of SystolicRiskCategory each time a reading is
    ''' saved.
    ''' </summary>
    Private mRisk As String
    Private mSystolic As Integer
    Private mDiastolic As Integer
    Private mPulse As Integer
    Private mArm As String
    Private mNotes As String = ""
    Private mCountryLanguage As String
    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Name = mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public Property TargetSys() As Integer
        Get
            TargetSys = mTargetSys
        End Get
        Set(ByVal value As Integer)
            mTargetSys = value
        End Set
    End Property

    Public Property TargetDia() As Integer
        Get
            TargetDia = mTargetDia
        End Get
        Set(ByVal value As Integer)
            mTargetDia = value
        End Set
    End Property

    Public Property TargetHR() As Integer
        Get
            TargetHR = mTargetHR
        End Get
        Set(ByVal value As Integer)
            mTargetHR = value
        End Set
    End Property

    Public Property UrgentSys() As Integer
        Get
            UrgentSys = mUrgentSys
        End Get
        Set(ByVal value As Integer)
            mUrgentSys = value
        End Set
    End Property

    Public Property UrgentDia() As Integer
        Get
            UrgentDia = mUrgentDia
        End Get
        Set(ByVal value As Integer)
            mUrgentDia = value
        End Set
    End Property

    Public Property PhysNumber() As String
        Get
            PhysNumber = mPhysNumber
        End Get
        Set(ByVal value As String)
            mPhysNumber = value
        End Set
    End Property

    ''' <summary>
    ''' The loaders assign the Date element's text here, and VB converts it implicitly to Date; text
    ''' that does not parse raises an exception inside the loader.
    ''' </summary>
    Public Property xDate() As Date
        Get
            xDate = mDate
        End Get
        Set(ByVal value As Date)
            mDate = value
        End Set
    End Property

    Public Property Time() As String
        Get
            Time = mTime
        End Get
        Set(ByVal value As String)
            mTime = value
        End Set
    End Property

    Public Property TimeOfDay() As String
        Get
            TimeOfDay = mTimeOfDay
        End Get
        Set(ByVal value As String)
            mTimeOfDay = value
        End Set
    End Property

    Public Property Risk() As String
        Get
            Risk = mRisk
        End Get
        Set(ByVal value As String)
            mRisk = value
        End Set
    End Property

    Public Property Systolic() As Integer
        Get
            Systolic = mSystolic
        End Get
        Set(ByVal value As Integer)
            mSystolic = value
        End Set
    End Property

    Public Property Diastolic() As Integer
        Get
            Diastolic = mDiastolic
        End Get
        Set(ByVal value As Integer)
            mDiastolic = value
        End Set
    End Property

    Public Property Pulse() As Integer
        Get
            Pulse = mPulse
        End Get
        Set(ByVal value As Integer)
            mPulse = value
        End Set
    End Property

    Public Property Arm() As String
        Get
            Arm = mArm
        End Get
        Set(ByVal value As String)
            mArm = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Notes = mNotes
        End Get
        Set(ByVal value As String)
            mNotes = value
        End Set
    End Property

    Public Property CountryLanguage() As String
        Get
            CountryLanguage = mCountryLanguage
        End Get
        Set(ByVal value As String)
            mCountryLanguage = value
        End Set
    End Property

    ''' <summary>
    ''' Both checks always run, and when both fail the country message is the one thrown because it
    ''' is assigned last. A Nothing field counts as empty, since VB's = operator treats Nothing and
    ''' "" as equal.
    ''' </summary>
    Private Sub ValidateNewName()
        Dim errMessage As String = ""

        If mName = "" Then
            errMessage = "A name must be filled in."
        End If
        If mCountryLanguage = "" Then
            errMessage = "Country is not assigned. Click on 'Edit | Country/Region' from the menu bar and select your country."
        End If

        If Not errMessage = "" Then
            Throw New BusinessRuleException(errMessage)
        End If
    End Sub

    ''' <summary>
    ''' The three targets are checked in turn and each later failure replaces the earlier message,
    ''' so with all three at zero only the heart-rate message is thrown. The urgent limits and the
    ''' physician number are not checked here.
    ''' </summary>
    Private Sub ValidateBPTargets()
        Dim errMessage As String = ""

        If mTargetSys = 0 Then
            errMessage = "Enter in a target Systolic."
        End If

        If mTargetDia = 0 Then
            errMessage = "Enter in a target Diastolic."
        End If

        If mTargetHR = 0 Then
            errMessage = "Enter in a target Heart Rate."
        End If

        If Not errMessage = "" Then
            Throw New BusinessRuleException(errMessage)
        End If
    End Sub

    ''' <summary>
    ''' The ElseIf runs the diastolic check only when systolic is filled in, so with both at zero
    ''' the thrown text is the systolic message with its two trailing line breaks. Pulse, arm and
    ''' notes are not checked.
    ''' </summary>
    Private Sub ValidateBPReading()
        Dim errMessage As String = ""

        If mSystolic = 0 Then
            errMessage = "A Systolic reading must be filled in." & vbCrLf & vbCrLf
        ElseIf mDiastolic = 0 Then
            errMessage = errMessage + "A Diastolic reading must be filled in."
        End If

        If Not errMessage = "" Then
            Throw New BusinessRuleException(errMessage)
        End If
    End Sub

    ''' <summary>
    ''' The checks are tried in order and the first failing one decides the message: a date outside
    ''' the current year, then a date later than now, then systolic, diastolic, arm and notes.
    ''' Example: tomorrow's date passes the year test but fails the second one.
    ''' </summary>
    Private Sub ValidateManualBPReading()
        Dim errMessage As String = ""

        If mDate.Year <> Now.Year Then
            errMessage = "Must select the current year's date. The current year is " & Now.Year & "."
        ElseIf mDate > Now Then
            errMessage = "Must select a previous date. Previous date cannot be greater than today's date."
        ElseIf mSystolic = 0 Then
            errMessage = "A Systolic reading must be filled in." & vbCrLf & vbCrLf
        ElseIf mDiastolic = 0 Then
            errMessage = errMessage + "A Diastolic reading must be filled in."
        ElseIf mArm = "" Then
            errMessage = "Select Left or Right arm."
        ElseIf mNotes = "" Then
            errMessage = "Type or select a note from 'Notes' drop-down."
        End If

        If Not errMessage = "" Then
            Throw New BusinessRuleException(errMessage)
        End If
    End Sub

    ''' <summary>
    ''' The new ID is the count of User elements already in the file plus one, so a file holding
    ''' three users gives 4. The result is also stored in mID, so after SaveNewUser the ID property
    ''' holds the new number.
    ''' </summary>
    Private Function NewUserID() As Integer
        Dim xmlCount As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
        Dim countQuery = From item In xmlCount.Descendants("{urn:BPJ:Users}User")
                         Select item
        mID = countQuery.Count() + 1
        Return mID
    End Function

    ''' <summary>
    ''' Counts User elements at any depth of the users file, which includes those nested inside the
    ''' extra BPJUsers wrappers that SaveNewUser adds.
    ''' </summary>
    Public Function UsersCount() As Integer
        Dim xmlCount As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
        Dim countQuery = From item In xmlCount.Descendants("{urn:BPJ:Users}User")
                         Select item
        Return countQuery.Count

    End Function

    ''' <summary>
    ''' Validation runs before the file is opened, so a missing name or country only shows the
    ''' message box and returns False, leaving the file unchanged.
    ''' </summary>
    Public Function SaveNewUser() As Boolean
        Try
            ValidateNewName()
            Dim data As XElement = XElement.Load(Application.StartupPath & AppConfig.UsersConnection)
            ' NewUserID runs while this literal is built and reads the file on its own, so the new
            ' user is not yet counted. Targets start at 0 until SaveUserTargets fills them.
            Dim insDoc = <BPJUsers xmlns="urn:BPJ:Users">
                             <User>
                                 <ID><%= NewUserID() %></ID>
                                 <Name><%= mName %></Name>
                                 <TargetSys>0</TargetSys>
                                 <TargetDia>0</TargetDia>
                                 <TargetHR>0</TargetHR>
                                 <UrgentSys>0</UrgentSys>
                                 <UrgentDia>0</UrgentDia>
                                 <PhysNumber></PhysNumber>
                                 <CountryLanguage><%= mCountryLanguage %></CountryLanguage>
                             </User>
                         </BPJUsers>
            ' Adds a whole BPJUsers element, with its single User inside, under the file's root.
            ' The readers search with Descendants, so they still find these nested User elements.
            data.Add(insDoc)
            data.Save(Application.StartupPath & AppConfig.UsersConnection)
            Return True
        Catch ex As Exception
            ' Both the validation message and any load or save error arrive here; the user sees
            ' the exception text followed by the not-saved note.
            MessageBox.Show(ex.Message & " New user not saved.", "New User Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes this instance's five target fields and physician number into the User whose ID
    ''' matches, then shows a confirmation box. If no User matches, userTarg is Nothing and the
    ''' first assignment throws, which the Catch turns into the failure message and False.
    ''' </summary>
    Public Function SaveUserTargets(ByVal Id As Integer) As Boolean
        Try
            ValidateBPTargets()
            Dim targDoc As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
            ' The ID element's text is compared with the Integer Id through VB's implicit
            ' conversion.
            Dim qTarg = From userT In targDoc.Descendants("{urn:BPJ:Users}User")
                            Where userT.Elements("{urn:BPJ:Users}ID").Value = Id
                            Select userT
            Dim userTarg As XElement = qTarg.FirstOrDefault

            ' Setting Value on the Elements result writes the first matching child element; users
            ' created by SaveNewUser always have each of these children.
            userTarg.Elements("{urn:BPJ:Users}TargetSys").Value = mTargetSys
            userTarg.Elements("{urn:BPJ:Users}TargetDia").Value = mTargetDia
            userTarg.Elements("{urn:BPJ:Users}TargetHR").Value = mTargetHR
            userTarg.Elements("{urn:BPJ:Users}UrgentSys").Value = mUrgentSys
            userTarg.Elements("{urn:BPJ:Users}UrgentDia").Value = mUrgentDia
            ' An empty physician number is stored as "??", and the field itself is changed too, so
            ' a later LoadUserTargets reads back "??".
            If String.IsNullOrEmpty(mPhysNumber) Then
                mPhysNumber = "??"
            End If
            userTarg.Elements("{urn:BPJ:Users}PhysNumber").Value = mPhysNumber
            targDoc.Save(Application.StartupPath & AppConfig.UsersConnection)
            MessageBox.Show("Blood Pressure Targets Saved.", "BP Targets Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            MessageBox.Show("Could not update Targets. " & ex.Message, "BP Targets Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uses the same lookup as SaveUserTargets, and a missing user likewise ends in the error box
    ''' without a save. Being a Sub, it returns nothing, so callers learn the outcome only from the
    ''' message shown.
    ''' </summary>
    Public Sub UpdateCountryLang(ByVal Id As Integer, ByVal CountryLang As String)
        Try
            Dim countryDoc As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
            Dim qCountry = From user In countryDoc.Descendants("{urn:BPJ:Users}User")
                            Where user.Elements("{urn:BPJ:Users}ID").Value = Id
                            Select user
            Dim updateCountry As XElement = qCountry.FirstOrDefault

            updateCountry.Elements("{urn:BPJ:Users}CountryLanguage").Value = CountryLang
            countryDoc.Save(Application.StartupPath & AppConfig.UsersConnection)
            MessageBox.Show("Country is now updated.", "Country Saved...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Could not update country format. " & ex.Message, "Update Country Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Date and time come from the clock as current-culture short strings, not from mDate or mTime.
    ''' mNotes starts empty, so a reading with no notes is saved with an empty Notes element.
    ''' </summary>
    Public Function SaveUserBPReading(ByVal Id As Integer) As Boolean
        Try
            ' Only systolic and diastolic are checked for this path; pulse, arm and notes may be
            ' zero or empty when saved.
            ValidateBPReading()
            Dim insData As XElement = XElement.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
            ' TOD comes from the current hour, and Risk from the Integer overload of
            ' SystolicRiskCategory, which also sets mRisk; a systolic of 130 is stored as Warning.
            Dim insDoc = <BPReadings xmlns="urn:BPJ:Readings">
                             <Reading>
                                 <ID><%= Id %></ID>
                                 <Name><%= mName %></Name>
                                 <Date><%= Today.ToShortDateString %></Date>
                                 <Time><%= Now.ToShortTimeString %></Time>
                                 <TOD><%= TimeOfDayBase() %></TOD>
                                 <Risk><%= SystolicRiskCategory(mSystolic) %></Risk>
                                 <Systolic><%= mSystolic %></Systolic>
                                 <Diastolic><%= mDiastolic %></Diastolic>
                                 <Pulse><%= mPulse %></Pulse>
                                 <Arm><%= mArm %></Arm>
                                 <Notes><%= mNotes.Trim %></Notes>
                             </Reading>
                         </BPReadings>
            ' The Reading arrives wrapped in its own BPReadings element under the file's root;
            ' every reader uses Descendants, so the nesting does not hide it.
            insData.Add(insDoc)
            insData.Save(Application.StartupPath & AppConfig.BPReadingsConnection)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message & " Could not save BP reading.", "BP Reading Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike SaveUserBPReading, the date and time are the caller's own mDate and mTime, and TOD is
    ''' derived from mTime. An mTime that Convert.ToDateTime cannot read makes TimeOfDayX throw, and
    ''' the save ends in the Catch with False.
    ''' </summary>
    Public Function SaveManualBPReading(ByVal Id As Integer) As Boolean
        Try
            ValidateManualBPReading()
            Dim manData As XElement = XElement.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
            Dim manDoc = <BPReadings xmlns="urn:BPJ:Readings">
                             <Reading>
                                 <ID><%= Id %></ID>
                                 <Name><%= mName %></Name>
                                 <Date><%= mDate %></Date>
                                 <Time><%= mTime %></Time>
                                 <TOD><%= TimeOfDayX(mTime) %></TOD>
                                 <Risk><%= SystolicRiskCategory(mSystolic) %></Risk>
                                 <Systolic><%= mSystolic %></Systolic>
                                 <Diastolic><%= mDiastolic %></Diastolic>
                                 <Pulse><%= mPulse %></Pulse>
                                 <Arm><%= mArm %></Arm>
                                 <Notes><%= mNotes.Trim %></Notes>
                             </Reading>
                         </BPReadings>
            manData.Add(manDoc)
            manData.Save(Application.StartupPath & AppConfig.BPReadingsConnection)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message & " Could not save BP reading.", "BP Reading Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Bands by the clock's hour: 0 to 11 give Morning, 12 to 16 Afternoon, 17 to 23 Evening, so
    ''' 16:59 is Afternoon and 17:00 is Evening.
    ''' </summary>
    Private Function TimeOfDayBase() As String
        Dim output As String

        Select Case Now.Hour
            Case Is < 12
                output = "Morning"
            Case Is < 17
                output = "Afternoon"
            Case Else
                output = "Evening"
        End Select

        Return output
    End Function

    ''' <summary>
    ''' Same bands as TimeOfDayBase, applied to the hour parsed from Time; "3:30 PM" parses to hour
    ''' 15 and gives Afternoon. Text that does not parse throws out of this function to the caller.
    ''' </summary>
    Private Function TimeOfDayX(ByVal Time As String) As String
        Dim timeOut As String
        Dim timeVar As DateTime = Convert.ToDateTime(Time)
        Select Case timeVar.Hour
            Case Is < 12
                timeOut = "Morning"
            Case Is < 17
                timeOut = "Afternoon"
            Case Else
                timeOut = "Evening"
        End Select

        Return timeOut
    End Function

    ''' <summary>
    ''' Maps a systolic value to a band: below 90 Low, 90 to 120 Normal, 121 to 139 Warning, 140 and
    ''' up High, so 0 gives Low. The cases cover every Integer, and the result is also stored in
    ''' mRisk.
    ''' </summary>
    Private Function SystolicRiskCategory(ByVal Sys As Integer) As String
        Try
            Dim output As String = ""

            Select Case Sys
                Case Is < 50
                    output = "Low"
                Case 50 To 89
                    output = "Low"
                Case 90 To 120
                    output = "Normal"
                Case 121 To 139
                    output = "Warning"
                Case 140 To 180
                    output = "High"
                Case Is > 180
                    output = "High"
            End Select

            mRisk = output

            Return output
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Public Double form of the same bands, without the mRisk side effect. Its bounds are whole
    ''' numbers, so a value between two ranges, such as 120.5, matches no case and returns an empty
    ''' string.
    ''' </summary>
    Public Function SystolicRiskCategory(ByVal Sys As Double) As String
        Try
            Dim output As String = ""

            Select Case Sys
                Case Is < 50
                    output = "Low"
                Case 50 To 89
                    output = "Low"
                Case 90 To 120
                    output = "Normal"
                Case 121 To 139
                    output = "Warning"
                Case 140 To 180
                    output = "High"
                Case Is > 180
                    output = "High"
            End Select

            Return output
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Diastolic bands: 59 or less Low, 60 to 80 Normal, 81 to 89 Warning, 90 and up High; 85 gives
    ''' Warning. The cases cover every Integer.
    ''' </summary>
    Private Function DiaCategory(ByVal Dia As Integer) As String
        Try
            Dim output As String = ""

            Select Case Dia
                Case Is <= 59
                    output = "Low"
                Case 60 To 80
                    output = "Normal"
                Case 81 To 89
                    output = "Warning"
                Case 90 To 99
                    output = "High"
                Case Is >= 100
                    output = "High"
            End Select

            Return output
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps each user's ID, converted from the element text, to the user's name. Duplicate IDs make
    ''' Add throw, and with no Catch here that exception reaches the caller, as does a missing or
    ''' unreadable file.
    ''' </summary>
    Public Function LoadUsers() As Dictionary(Of Integer, String)
        Dim userDic As New Dictionary(Of Integer, String)

        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
        Dim userQuery = From item In xmlData.Descendants("{urn:BPJ:Users}User")
                        Select item
        For Each user As XElement In userQuery
            userDic.Add(user.Elements("{urn:BPJ:Users}ID").Value, user.Elements("{urn:BPJ:Users}Name").Value)
        Next

        Return userDic
    End Function

    ''' <summary>
    ''' Returns the CountryLanguage text of the first matching user, or Nothing when no user matches
    ''' or when loading fails after the error box is shown.
    ''' </summary>
    Public Function GetCountryLang(ByVal Id As Integer) As String
        Try
            Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
            Dim userQuery = From item In xmlData.Descendants("{urn:BPJ:Users}User")
                            Where item.Elements("{urn:BPJ:Users}ID").Value = Id
                            Select item.Elements("{urn:BPJ:Users}CountryLanguage").Value
            Return userQuery.FirstOrDefault
        Catch ex As Exception
            MessageBox.Show("Could not retrieve country's language. " & ex.Message, "Retrieving Country/Language Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With no match the fields keep their old values; with several matches the last one wins.
    ''' </summary>
    Public Sub LoadUserTargets(ByVal Id As Integer)
        ' Each element text is converted implicitly to Integer, so an empty target element raises
        ' an exception that this Sub does not catch.
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.UsersConnection)
        Dim userQuery = From item In xmlData.Descendants("{urn:BPJ:Users}User")
                        Where item.Elements("{urn:BPJ:Users}ID").Value = Id
                        Select item
        For Each user As XElement In userQuery
            mTargetSys = user.Elements("{urn:BPJ:Users}TargetSys").Value
            mTargetDia = user.Elements("{urn:BPJ:Users}TargetDia").Value
            mTargetHR = user.Elements("{urn:BPJ:Users}TargetHR").Value
            mUrgentSys = user.Elements("{urn:BPJ:Users}UrgentSys").Value
            mUrgentDia = user.Elements("{urn:BPJ:Users}UrgentDia").Value
            mPhysNumber = user.Elements("{urn:BPJ:Users}PhysNumber").Value
        Next
    End Sub

    ''' <summary>
    ''' Counts every Reading in the file across all users, not just the readings of one ID.
    ''' </summary>
    Public Function LoadAllBPReadingsCount() As Integer
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                      Select item
        Return bpQuery.Count

    End Function

    ''' <summary>
    ''' Results are newest first: the second Order By sorts by date, and because LINQ's sort is
    ''' stable, readings on the same date keep the latest-time-first order from the first sort. ID,
    ''' Name and Time stay unset on each returned item.
    ''' </summary>
    Public Function LoadAllBPReadings(ByVal Id As Integer) As List(Of cUserItems)
        Dim output As New List(Of cUserItems)
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                      Where item.Elements("{urn:BPJ:Readings}ID").Value = Id
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Time").Value) Descending _
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) Descending
        ' Each reading fills a fresh cUserItems, so the fields of the instance running the query
        ' are left as they were.
        For Each bpr As XElement In bpQuery
            Dim Data As New cUserItems
            Data.Risk = bpr.Elements("{urn:BPJ:Readings}Risk").Value
            Data.xDate = bpr.Elements("{urn:BPJ:Readings}Date").Value
            Data.TimeOfDay = bpr.Elements("{urn:BPJ:Readings}TOD").Value & " (" & bpr.Elements("{urn:BPJ:Readings}Time").Value & ")"
            Data.Systolic = bpr.Elements("{urn:BPJ:Readings}Systolic").Value
            Data.Diastolic = bpr.Elements("{urn:BPJ:Readings}Diastolic").Value
            Data.Pulse = bpr.Elements("{urn:BPJ:Readings}Pulse").Value
            Data.Arm = bpr.Elements("{urn:BPJ:Readings}Arm").Value
            Data.Notes = bpr.Elements("{urn:BPJ:Readings}Notes").Value
            output.Add(Data)
        Next
        Return output
    End Function

    ''' <summary>
    ''' Keeps one user's readings whose parsed date falls in MonthNum (1 to 12) and whose Date text
    ''' contains the current year's digits, then sorts them as LoadAllBPReadings does.
    ''' </summary>
    Public Function LoadBPReadingsByMonth(ByVal Id As Integer, ByVal MonthNum As Integer) As List(Of cUserItems)
        Dim output As New List(Of cUserItems)
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                      Where item.Elements("{urn:BPJ:Readings}ID").Value = Id AndAlso _
                      Month(Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value)) = MonthNum _
                      AndAlso item.Elements("{urn:BPJ:Readings}Date").Value.Contains(Now.Year)
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Time").Value) Descending _
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) Descending
        For Each bpr As XElement In bpQuery
            Dim Data As New cUserItems
            Data.Risk = bpr.Elements("{urn:BPJ:Readings}Risk").Value
            Data.xDate = bpr.Elements("{urn:BPJ:Readings}Date").Value
            Data.TimeOfDay = bpr.Elements("{urn:BPJ:Readings}TOD").Value & " (" & bpr.Elements("{urn:BPJ:Readings}Time").Value & ")"
            Data.Systolic = bpr.Elements("{urn:BPJ:Readings}Systolic").Value
            Data.Diastolic = bpr.Elements("{urn:BPJ:Readings}Diastolic").Value
            Data.Pulse = bpr.Elements("{urn:BPJ:Readings}Pulse").Value
            Data.Arm = bpr.Elements("{urn:BPJ:Readings}Arm").Value
            Data.Notes = bpr.Elements("{urn:BPJ:Readings}Notes").Value
            output.Add(Data)
        Next
        Return output
    End Function

    ''' <summary>
    ''' DaysAgo is added to today's midnight, so callers pass a negative count: -7 keeps readings
    ''' dated seven days back or later. A positive value moves the cutoff into the future instead.
    ''' </summary>
    Public Function LoadDaysAgoBPReadings(ByVal Id As Integer, ByVal DaysAgo As Double) As List(Of cUserItems)
        Dim output As New List(Of cUserItems)
        ' Round-tripping Today through its short date string yields midnight of today as read by
        ' the current culture.
        Dim comparedDate As DateTime = Convert.ToDateTime(Today.ToShortDateString)
        comparedDate = comparedDate.AddDays(DaysAgo)
        ' Each Date text is parsed with CDate while the query runs, so one unreadable date throws
        ' out of the loop, with no Catch here.
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                      Where item.Elements("{urn:BPJ:Readings}ID").Value = Id AndAlso _
                      CDate(item.Elements("{urn:BPJ:Readings}Date").Value) >= comparedDate
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Time").Value) Descending _
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) Descending
        For Each bpr As XElement In bpQuery
            Dim Data As New cUserItems
            Data.Risk = bpr.Elements("{urn:BPJ:Readings}Risk").Value
            Data.xDate = bpr.Elements("{urn:BPJ:Readings}Date").Value
            Data.TimeOfDay = bpr.Elements("{urn:BPJ:Readings}TOD").Value & " (" & bpr.Elements("{urn:BPJ:Readings}Time").Value & ")"
            Data.Systolic = bpr.Elements("{urn:BPJ:Readings}Systolic").Value
            Data.Diastolic = bpr.Elements("{urn:BPJ:Readings}Diastolic").Value
            Data.Pulse = bpr.Elements("{urn:BPJ:Readings}Pulse").Value
            Data.Arm = bpr.Elements("{urn:BPJ:Readings}Arm").Value
            Data.Notes = bpr.Elements("{urn:BPJ:Readings}Notes").Value
            output.Add(Data)
        Next
        Return output
    End Function

    ''' <summary>
    ''' Works like LoadDaysAgoBPReadings, but the cutoff moves by whole months: -3 keeps readings
    ''' from three months before today onward. AddMonths uses the month's last day when the current
    ''' day does not exist in the target month.
    ''' </summary>
    Public Function LoadMonthsAgoBPReadings(ByVal Id As Integer, ByVal MonthsAgo As Integer) As List(Of cUserItems)
        Dim output As New List(Of cUserItems)
        Dim comparedDate As DateTime = Convert.ToDateTime(Today.ToShortDateString)
        comparedDate = comparedDate.AddMonths(MonthsAgo)
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                      Where item.Elements("{urn:BPJ:Readings}ID").Value = Id AndAlso _
                      CDate(item.Elements("{urn:BPJ:Readings}Date").Value) >= comparedDate
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Time").Value) Descending _
                      Order By Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) Descending
        For Each bpr As XElement In bpQuery
            Dim Data As New cUserItems
            Data.Risk = bpr.Elements("{urn:BPJ:Readings}Risk").Value
            Data.xDate = bpr.Elements("{urn:BPJ:Readings}Date").Value
            Data.TimeOfDay = bpr.Elements("{urn:BPJ:Readings}TOD").Value & " (" & bpr.Elements("{urn:BPJ:Readings}Time").Value & ")"
            Data.Systolic = bpr.Elements("{urn:BPJ:Readings}Systolic").Value
            Data.Diastolic = bpr.Elements("{urn:BPJ:Readings}Diastolic").Value
            Data.Pulse = bpr.Elements("{urn:BPJ:Readings}Pulse").Value
            Data.Arm = bpr.Elements("{urn:BPJ:Readings}Arm").Value
            Data.Notes = bpr.Elements("{urn:BPJ:Readings}Notes").Value
            output.Add(Data)
        Next
        Return output
    End Function

    ''' <summary>
    ''' Both bounds are inclusive and are compared with the parsed Date text. No ordering is
    ''' applied, so readings come back in file order, unlike the other reading loaders.
    ''' </summary>
    Public Function LoadSearchedDatesReadings(ByVal Id As Integer, ByVal MinDate As Date, ByVal MaxDate As Date) As List(Of cUserItems)
        Dim output As New List(Of cUserItems)
        Dim xmlData As XDocument = XDocument.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
        Dim bpQuery = From item In xmlData.Descendants("{urn:BPJ:Readings}Reading")
                          Where item.Elements("{urn:BPJ:Readings}ID").Value = Id _
                          AndAlso Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) >= MinDate _
                          And Convert.ToDateTime(item.Elements("{urn:BPJ:Readings}Date").Value) <= MaxDate
        For Each bpr As XElement In bpQuery
            Dim Data As New cUserItems
            Data.Risk = bpr.Elements("{urn:BPJ:Readings}Risk").Value
            Data.xDate = bpr.Elements("{urn:BPJ:Readings}Date").Value
            Data.TimeOfDay = bpr.Elements("{urn:BPJ:Readings}TOD").Value & " (" & bpr.Elements("{urn:BPJ:Readings}Time").Value & ")"
            Data.Systolic = bpr.Elements("{urn:BPJ:Readings}Systolic").Value
            Data.Diastolic = bpr.Elements("{urn:BPJ:Readings}Diastolic").Value
            Data.Pulse = bpr.Elements("{urn:BPJ:Readings}Pulse").Value
            Data.Arm = bpr.Elements("{urn:BPJ:Readings}Arm").Value
            Data.Notes = bpr.Elements("{urn:BPJ:Readings}Notes").Value
            output.Add(Data)
        Next
        Return output
    End Function

    ''' <summary>
    ''' Asks for confirmation first; answering No skips to End Function with no Return, so the
    ''' result is False. On Yes, every Reading whose ID, date, time, TOD, systolic, diastolic,
    ''' pulse, arm and notes all equal the passed item's values is removed, and the file is saved.
    ''' </summary>
    Public Function RemoveBPReading(ByVal User As cUserItems) As Boolean
        Try
            Dim result As DialogResult = MessageBox.Show("Permantely delete selected reading?", "Delete Blood Pressure Reading?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Dim deleteData As XElement = XElement.Load(Application.StartupPath & AppConfig.BPReadingsConnection)
                Dim deleteQuery = From item In deleteData.Descendants("{urn:BPJ:Readings}Reading")
                                  Where item.Elements("{urn:BPJ:Readings}ID").Value = User.ID _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Date").Value = User.xDate _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Time").Value = User.Time _
                                  AndAlso item.Elements("{urn:BPJ:Readings}TOD").Value = User.TimeOfDay _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Systolic").Value = User.Systolic _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Diastolic").Value = User.Diastolic _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Pulse").Value = User.Pulse _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Arm").Value = User.Arm _
                                  AndAlso item.Elements("{urn:BPJ:Readings}Notes").Value = User.Notes
                ' Remove on the query result detaches each matched element from its parent; when
                ' nothing matches, the file is saved unchanged and True is still returned.
                deleteQuery.Remove()
                deleteData.Save(Application.StartupPath & AppConfig.BPReadingsConnection)
                Return True
            End If
        Catch ex As Exception
            ' Load, conversion and save errors all end here with False, and the reading stays in
            ' the file.
            MessageBox.Show(ex.Message & "Could not delete selected reading.", "Message...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function

End Class
