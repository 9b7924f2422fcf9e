Option Strict On
Option Explicit On

''' <summary>
''' Dialog that builds ArrayForGenExclusions for iYearToBeGenerated from the checked options. The
''' list stays sorted and holds each date only once, because every date goes through ArrayInsert.
''' </summary>
Public Class frmGenOptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Index of the last filled slot, or -1 when the list is empty. While entries exist,
    ''' iNbrOfEntriesInExclusionListArray equals ArrayIndex + 1.
    ''' </summary>
    Dim ArrayIndex As Integer = -1

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Adds theDate unless it is already present. Array.BinarySearch only gives a correct answer on
    ''' a sorted array, so the array is sorted again after every append.
    ''' </summary>
    Private Sub ArrayInsert(ByVal theDate As Date)
        Dim intAmendedArraySize As Integer
        Dim tmpIntVal As Integer
        If ArrayIndex = -1 Then
            'This insert is for the very first entry.
            ArrayIndex = 0
            ' The first entry goes into slot 0 without a ReDim. The array must already have that
            ' slot, which ReDim ArrayForGenExclusions(0) in btnContinue_Click provides.
            ArrayForGenExclusions(ArrayIndex) = theDate
            iNbrOfEntriesInExclusionListArray = 1
        Else
            'In this section, we need to verify that the entry to
            'be entered into the array is not already there.  We
            'will use the BinarySearch method for this purpose.  If
            'the entry is already there, we will terminate the
            'process.  If it is not in the array, we will increase
            'the array size by one and do the insert.
            tmpIntVal = Array.BinarySearch(ArrayForGenExclusions, theDate)
            ' A negative BinarySearch result means the date is not in the array. A duplicate falls
            ' through and leaves the array and the count unchanged.
            If tmpIntVal < 0 Then
                ArrayIndex = ArrayIndex + 1
                intAmendedArraySize = ArrayIndex
                ReDim Preserve ArrayForGenExclusions(intAmendedArraySize)
                ArrayForGenExclusions(ArrayIndex) = theDate
                iNbrOfEntriesInExclusionListArray = iNbrOfEntriesInExclusionListArray + 1
                ' The new date was appended at the end and may be earlier than existing entries.
                ' For example, with {Jan 7, Jan 14}, appending Jan 1 and then sorting moves Jan 1
                ' to the front.
                Array.Sort(ArrayForGenExclusions)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks every day of the year from InThisYear, so InThisYear must be January 1 to cover
    ''' exactly that year. Returns False when no day matched, and the caller treats that as a
    ''' failure.
    ''' </summary>
    Private Function FindAllSundays(ByVal InThisYear As Date) As Boolean
        Dim iNbrOfDaysInYear As Integer = 0
        Dim tmpWorkDayIndicator As Boolean = False
        Dim iCounter As Integer
        Dim strTempString As String
        'Determine if it is a leap year.  We do need to know
        'because it affects the number of days to examine.
        If Date.IsLeapYear(DatePart(DateInterval.Year, InThisYear)) = True Then
            ' For example, 2024 is a leap year, so the walk covers 366 days and reaches December
            ' 31.
            iNbrOfDaysInYear = 366
        Else
            iNbrOfDaysInYear = 365
        End If
        For iCounter = 1 To iNbrOfDaysInYear
            strTempString = InThisYear.ToLongDateString
            ' The weekday is read from the first three letters of the long date string. This only
            ' matches when the current culture's long date format begins with the English weekday
            ' name.
            If strTempString.Substring(0, 3).ToLower = "sun" Then
                ArrayInsert(InThisYear)
                tmpWorkDayIndicator = True
            End If
            InThisYear = DateAdd(DateInterval.Day, 1, InThisYear)
        Next iCounter
        Return tmpWorkDayIndicator
    End Function

    ''' <summary>
    ''' Same walk as FindAllSundays, matching "sat" instead of "sun"; the same start-date and
    ''' culture rules apply.
    ''' </summary>
    Private Function FindAllSaturdays(ByVal InThisYear As Date) As Boolean
        Dim iNbrOfDaysInYear As Integer = 0
        Dim tmpWorkDayIndicator As Boolean = False
        Dim iCounter As Integer
        Dim strTempString As String
        'Determine if it is a leap year.  We do need to know
        'because it affects the number of days to examine.
        If Date.IsLeapYear(DatePart(DateInterval.Year, InThisYear)) = True Then
            iNbrOfDaysInYear = 366
        Else
            iNbrOfDaysInYear = 365
        End If
        For iCounter = 1 To iNbrOfDaysInYear
            strTempString = InThisYear.ToLongDateString
            If strTempString.Substring(0, 3).ToLower = "sat" Then
                ArrayInsert(InThisYear)
                tmpWorkDayIndicator = True
            End If
            InThisYear = DateAdd(DateInterval.Day, 1, InThisYear)
        Next iCounter
        Return tmpWorkDayIndicator
    End Function

    ''' <summary>
    ''' Inserts the nth occurrence of sDayOfWeek in the month. dtTempDate must be day 1 of that
    ''' month in iYearToBeGenerated, because the loop length comes from that year and month. Returns
    ''' False when the month has fewer than iIterationBeingSought matches, for example a 5th Monday
    ''' that does not exist.
    ''' </summary>
    Private Function FindSpecificDayOfMonth(ByVal iMonthOfYearBeingExamined As Integer, _
                                            ByVal sDayOfWeek As String, _
                                            ByVal iIterationBeingSought As Integer, _
                                            ByVal dtTempDate As Date) As Boolean
        Dim strWorkDayOfWeek As String
        Dim iDaysInMonth As Integer
        Dim iCounter As Integer
        Dim tmpWorkDayIndicator As Boolean = False
        Dim iDayOfMonthIterationCounter As Integer = 0
        iDaysInMonth = Date.DaysInMonth(iYearToBeGenerated, iMonthOfYearBeingExamined)
        For iCounter = 1 To iDaysInMonth
            'For the month being examined, find all elements that start
            'as the given day of the month (ex. all 'sun' elements).
            'To do this, extract the 1st 3 characters of the day string
            'representation and compare with the day being sought.
            strWorkDayOfWeek = dtTempDate.ToLongDateString
            ' sDayOfWeek must be three lowercase letters, because it is compared against a lowered
            ' substring.
            If strWorkDayOfWeek.Substring(0, 3).ToLower = sDayOfWeek Then
                iDayOfMonthIterationCounter = iDayOfMonthIterationCounter + 1
                'If its' an element that belongs on the list, also
                'verify that it is the exact iteration we are looking for.
                'Ex:  find the 3rd Tuesday or 2nd Monday.
                If iDayOfMonthIterationCounter = iIterationBeingSought Then
                    'Process the found date and insert into ArrayForGenExclusions
                    'for later delivery via the TextBox control.
                    ArrayInsert(dtTempDate)
                    tmpWorkDayIndicator = True
                    Exit For
                End If
            End If
            dtTempDate = DateAdd(DateInterval.Day, 1, dtTempDate)
        Next iCounter
        Return tmpWorkDayIndicator
    End Function

    ''' <summary>
    ''' Same search as FindSpecificDayOfMonth, but inserts the day after the nth match. For example,
    ''' in November 2018 the 4th Thursday is the 22nd, so the 23rd is inserted. A 4th occurrence
    ''' falls on day 28 at the latest, so the next day stays in the same month.
    ''' </summary>
    Private Function FindDayAfter(ByVal iMonthOfYearBeingExamined As Integer, _
                                  ByVal sDayOfWeek As String, _
                                  ByVal iIterationBeingSought As Integer, _
                                  ByVal dtTempDate As Date) As Boolean
        Dim strWorkDayOfWeek As String
        Dim iDaysInMonth As Integer
        Dim iCounter As Integer
        Dim tmpWorkDayIndicator As Boolean = False
        Dim iDayOfMonthIterationCounter As Integer = 0
        iDaysInMonth = Date.DaysInMonth(iYearToBeGenerated, iMonthOfYearBeingExamined)
        For iCounter = 1 To iDaysInMonth
            'For the month being examined, find all elements that start
            'as the given day of the month (ex. all 'sun' elements).
            'To do this, extract the 1st 3 characters of the day string
            'representation and compare with the day being sought.
            strWorkDayOfWeek = dtTempDate.ToLongDateString
            If strWorkDayOfWeek.Substring(0, 3).ToLower = sDayOfWeek Then
                iDayOfMonthIterationCounter = iDayOfMonthIterationCounter + 1
                'If its' an element that belongs on the list, also
                'verify that it is the exact iteration we are looking for.
                'Ex:  find the 3rd Tuesday or 2nd Monday.
                If iDayOfMonthIterationCounter = iIterationBeingSought Then
                    ' Step past the matched day before inserting; Exit For then skips the loop's
                    ' own increment.
                    dtTempDate = DateAdd(DateInterval.Day, 1, dtTempDate)
                    'Process the found date and insert into ArrayForGenExclusions
                    'for later delivery via the TextBox control.
                    ArrayInsert(dtTempDate)
                    tmpWorkDayIndicator = True
                    Exit For
                End If
            End If
            dtTempDate = DateAdd(DateInterval.Day, 1, dtTempDate)
        Next iCounter
        Return tmpWorkDayIndicator
    End Function

    ''' <summary>
    ''' Keeps overwriting dtSavedDate, so the last match in the month wins. If nothing matches, the
    ''' default Date value is inserted.
    ''' </summary>
    Private Sub FindLastSpecificDayOfMonth(ByVal iMonthOfYearBeingExamined As Integer, _
                                           ByVal sDayOfWeek As String, _
                                           ByVal dtTempDate As Date)
        Dim strWorkDayOfWeek As String
        Dim iDaysInMonth As Integer
        Dim iCounter As Integer
        Dim dtSavedDate As Date
        iDaysInMonth = Date.DaysInMonth(iYearToBeGenerated, iMonthOfYearBeingExamined)
        For iCounter = 1 To iDaysInMonth
            'For the month being examined, find all elements that start
            'as the given day of the month (ex. all 'sun' elements).
            'To do this, extract the 1st 3 characters of the day string
            'representation and compare with the day being sought.
            strWorkDayOfWeek = dtTempDate.ToLongDateString
            If strWorkDayOfWeek.Substring(0, 3).ToLower = sDayOfWeek Then
                dtSavedDate = dtTempDate
            End If
            dtTempDate = DateAdd(DateInterval.Day, 1, dtTempDate)
        Next iCounter
        'Process the last found date and insert into ArrayForGenExclusions
        'for later delivery via the TextBox control.
        ArrayInsert(dtSavedDate)
    End Sub

    ''' <summary>
    ''' Fixed-date holidays are inserted on their calendar date, whatever the weekday. Fixed dates
    ''' take their year from InThisYear, floating ones from iYearToBeGenerated, so both must be the
    ''' same year. Returns False at the first failed lookup, leaving any holidays already inserted
    ''' in the list.
    ''' </summary>
    Private Function FindAllFederalHolidays(ByVal InThisYear As Date) As Boolean
        Dim tmpWorkDayIndicator As Boolean = False
        Dim dtTempDate As Date
        'The first 5 items on Federal Holiday list occur on the same
        'day of every year.  The ArrayInsert procedure has an internal
        'check on duplicate entries.
        dtTempDate = CDate("01/01/" & Format(DatePart(DateInterval.Year, InThisYear), ""))
        ArrayInsert(dtTempDate)
        dtTempDate = CDate("02/22/" & Format(DatePart(DateInterval.Year, InThisYear), ""))
        ArrayInsert(dtTempDate)
        dtTempDate = CDate("07/04/" & Format(DatePart(DateInterval.Year, InThisYear), ""))
        ArrayInsert(dtTempDate)
        dtTempDate = CDate("11/11/" & Format(DatePart(DateInterval.Year, InThisYear), ""))
        ArrayInsert(dtTempDate)
        dtTempDate = CDate("12/25/" & Format(DatePart(DateInterval.Year, InThisYear), ""))
        ArrayInsert(dtTempDate)
        'The remaining holidays occur on a different day every year.
        Dim iMonthOfYearBeingExamined As Integer = 1
        Dim sDayOfWeek As String = "mon"
        Dim iIterationBeingSought As Integer = 3
        'Martin Luther King Jr. holiday is the 3rd Monday of January
        dtTempDate = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
        ' For example, January 1, 2018 was a Monday, so the 3rd Monday is January 15.
        tmpWorkDayIndicator = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
        If tmpWorkDayIndicator = False Then
            MsgBox("Martin Luther King Jr. lookup failed for " & Format(iYearToBeGenerated, ""))
            Return False
        End If
        'Memorial Day is the last Monday in May
        iMonthOfYearBeingExamined = 5
        sDayOfWeek = "mon"
        dtTempDate = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
        ' FindLastSpecificDayOfMonth returns nothing, so Memorial Day has no failure check here.
        FindLastSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, dtTempDate)
        'Labor Day is the 1st Monday of September
        iMonthOfYearBeingExamined = 9
        sDayOfWeek = "mon"
        iIterationBeingSought = 1
        dtTempDate = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
        tmpWorkDayIndicator = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
        If tmpWorkDayIndicator = False Then
            MsgBox("Labor Day lookup failed for " & Format(iYearToBeGenerated, ""))
            Return False
        End If
        'Columbus Day is celebrated on the 2nd Monday in October.
        iMonthOfYearBeingExamined = 10
        sDayOfWeek = "mon"
        iIterationBeingSought = 2
        dtTempDate = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
        tmpWorkDayIndicator = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
        If tmpWorkDayIndicator = False Then
            MsgBox("Columbus Day lookup failed for " & Format(iYearToBeGenerated, ""))
            Return False
        End If
        'Thanksgiving Day is celebrated on the 4th Thursday in November.
        iMonthOfYearBeingExamined = 11
        sDayOfWeek = "thu"
        iIterationBeingSought = 4
        dtTempDate = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
        tmpWorkDayIndicator = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
        If tmpWorkDayIndicator = False Then
            MsgBox("Thanksgiving Day lookup failed for " & Format(iYearToBeGenerated, ""))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the list from scratch on every click. The dialog closes with OK only after every
    ''' checked option has been processed; any failed lookup exits before that.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Cursor = Cursors.WaitCursor
        'Start by erasing the data variable where we will build our list
        ReDim ArrayForGenExclusions(0)
        ArrayIndex = -1
        iNbrOfEntriesInExclusionListArray = 0
        Dim blnDayIndicator As Boolean
        'Start processing from the first day in the given year.
        Dim datetemp As Date = CDate("01/01/" & Format(iYearToBeGenerated, "0000"))
        'Most processing requires that we process ALL days of the
        'given year.  First process all Sundays and Saturdays, then
        'continue processing other days according to the other choices.
        If cbSkipAllSundays.Checked = True Then
            blnSkipAllSundays = True
            blnDayIndicator = FindAllSundays(datetemp)
            If blnDayIndicator = False Then
                MsgBox("Skip All Sundays search failed.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        If cbSkipAllSaturdays.Checked = True Then
            blnSkipAllSaturdays = True
            blnDayIndicator = FindAllSaturdays(datetemp)
            If blnDayIndicator = False Then
                MsgBox("Skip All Saturdays search failed.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        If cbSkipFederalHolidays.Checked = True Then
            blnDayIndicator = FindAllFederalHolidays(datetemp)
            If blnDayIndicator = False Then
                MsgBox("Skip All Federal Holidays search failed.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        If cbSkipLincolnsBirthday.Checked = True Then
            Dim dtTempDate As Date = CDate("02/12/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipPresidentsDay.Checked = True Then
            'President's Day is celebrated on the 3rd Monday of February.
            Dim tmpResult As Boolean = False
            Dim iMonthOfYearBeingExamined As Integer = 2
            Dim sDayOfWeek As String = "mon"
            Dim iIterationBeingSought As Integer = 3
            Dim dtTempDate As Date = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
            tmpResult = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
            If tmpResult = False Then
                MsgBox("President's Day lookup failed for " & Format(iYearToBeGenerated, ""))
                Exit Sub
            End If
        End If
        If cbSkipValentinesDay.Checked = True Then
            Dim dtTempDate As Date = CDate("02/14/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipStPatricksDay.Checked = True Then
            Dim dtTempDate As Date = CDate("03/17/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipNationalDayOfPrayer.Checked = True Then
            'National Day of Prayer is celebrated on the 1st Thursday of May.
            Dim tmpResult As Boolean = False
            Dim iMonthOfYearBeingExamined As Integer = 5
            Dim sDayOfWeek As String = "thu"
            Dim iIterationBeingSought As Integer = 1
            Dim dtTempDate As Date = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
            tmpResult = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
            If tmpResult = False Then
                MsgBox("National Day of Prayer lookup failed for " & Format(iYearToBeGenerated, ""))
                Exit Sub
            End If
        End If
        If cbSkipFlagDay.Checked = True Then
            Dim dtTempDate As Date = CDate("06/14/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipElectionDay.Checked = True Then
            'Election Day is taken as the 1st Tuesday of November.
            Dim tmpResult As Boolean = False
            Dim iMonthOfYearBeingExamined As Integer = 11
            Dim sDayOfWeek As String = "tue"
            Dim iIterationBeingSought As Integer = 1
            Dim dtTempDate As Date = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
            tmpResult = FindSpecificDayOfMonth(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
            If tmpResult = False Then
                MsgBox("Election Day lookup failed for " & Format(iYearToBeGenerated, ""))
                Exit Sub
            End If
        End If
        If cbSkipDayAfterThanksgiving.Checked = True Then
            Dim tmpResult As Boolean = False
            Dim iMonthOfYearBeingExamined As Integer = 11
            Dim sDayOfWeek As String = "thu"
            Dim iIterationBeingSought As Integer = 4
            Dim dtTempDate As Date = CDate(Format(iMonthOfYearBeingExamined, "") & "/01/" & Format(iYearToBeGenerated, ""))
            ' FindDayAfter inserts the Friday after the 4th Thursday, not the Thursday itself.
            tmpResult = FindDayAfter(iMonthOfYearBeingExamined, sDayOfWeek, iIterationBeingSought, dtTempDate)
            If tmpResult = False Then
                MsgBox("Day after Thanksgiving Day lookup failed for " & Format(iYearToBeGenerated, ""))
                Exit Sub
            End If
        End If
        If cbSkipChristmasEve.Checked = True Then
            Dim dtTempDate As Date = CDate("12/24/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipDayAfterChristmas.Checked = True Then
            Dim dtTempDate As Date = CDate("12/26/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        If cbSkipNewYearsEve.Checked = True Then
            Dim dtTempDate As Date = CDate("12/31/" & Format(iYearToBeGenerated, "0000"))
            ArrayInsert(dtTempDate)
        End If
        'Make sure the dates are in sequence order.
        If iNbrOfEntriesInExclusionListArray > 1 Then
            Array.Sort(ArrayForGenExclusions)
        End If
        Me.Cursor = Cursors.Default
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Display only. This text is separate from FindAllFederalHolidays, so a change to one of them
    ''' must be made in both.
    ''' </summary>
    Private Sub btnListFederalHolidays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListFederalHolidays.Click
        'This procedure displays the list of Federal Holidays used in
        'DateWhiz for this exclusion list generation utility.
        Dim strMessage As String = "New Year's Day,------------- Jan 01" & vbCrLf & _
                                   "Martin Luther King Jr. Day, 3rd Monday of Jan" & vbCrLf & _
                                   "Washington's Birthday,----- Feb 22" & vbCrLf & _
                                   "Memorial Day, ----------------Last Monday of May" & vbCrLf & _
                                   "Independence Day, -------- Jul 04" & vbCrLf & _
                                   "Labor Day, -------------------1st Monday of Sep" & vbCrLf & _
                                   "Columbus Day, ---------------2nd Monday of Oct" & vbCrLf & _
                                   "Veteran's Day, ---------------Nov 11" & vbCrLf & _
                                   "Thanksgiving Day, -----------4th Thursday of Nov" & vbCrLf & _
                                   "Christmas Day, ---------------Dec 25"
        MsgBox(strMessage, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Clears every module-level skip flag and unchecks every box on each load, so no earlier
    ''' choice carries over into a new run. Tooltips follow the global blnToolTipsAreActive setting.
    ''' </summary>
    Private Sub frmGenOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initialize the few set-up variables needed for this set of pages
        'The following are the various holidays to be considered for
        'exclusion by this form
        blnSkipAllSundays = False
        blnSkipAllSaturdays = False
        blnSkipFederalHolidays = False
        blnSkipLincolnsBirthday = False
        blnSkipPresidentsDay = False
        blnSkipValentinesDay = False
        blnSkipStPatricksDay = False
        blnSkipNationalDayOfPrayer = False
        blnSkipFlagDay = False
        blnSkipElectionDay = False
        blnSkipDayAfterThanksgiving = False
        blnSkipChristmasEve = False
        blnSkipDayAfterChristmas = False
        blnSkipNewYearsEve = False
        cbSkipAllSundays.Checked = False
        cbSkipAllSaturdays.Checked = False
        cbSkipFederalHolidays.Checked = False
        cbSkipLincolnsBirthday.Checked = False
        cbSkipPresidentsDay.Checked = False
        cbSkipValentinesDay.Checked = False
        cbSkipStPatricksDay.Checked = False
        cbSkipNationalDayOfPrayer.Checked = False
        cbSkipFlagDay.Checked = False
        cbSkipElectionDay.Checked = False
        cbSkipDayAfterThanksgiving.Checked = False
        cbSkipChristmasEve.Checked = False
        cbSkipDayAfterChristmas.Checked = False
        cbSkipNewYearsEve.Checked = False

        If blnToolTipsAreActive = True Then
            Me.ToolTip1.Active = True
        Else
            Me.ToolTip1.Active = False
        End If

    End Sub

End Class
