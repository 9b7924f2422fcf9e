''' <summary>
''' Dialog showing dtDerivedDateCalendar on a 6x7 month grid built from labels lbl01 to lbl42.
''' Browsing is limited to the months between the low and high boundary dates, both inclusive.
''' </summary>
Public Class frmShowDateDetails
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Standard properties and such"
    ''' <summary>
    ''' Holds the 42 day labels in grid order. Every fill and colour pass walks this collection in
    ''' insertion order, so that order decides where each day appears.
    ''' </summary>
    Private myLblDays As New Collection
    ''' <summary>
    ''' Only the month and year of this value are used. The day part is carried along by month
    ''' stepping.
    ''' </summary>
    Dim dtCurrentCalendarMonthYear As Date
    Private dtCompareDateBoundaryLow As Date
    Private dtCompareDateBoundaryHigh As Date
#End Region

    ''' <summary>
    ''' Trims the boundaries to midnight and draws the month of the derived date. The boundaries are
    ''' read only by the Back and Forward buttons.
    ''' </summary>
    Private Sub frmShowDateDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iMonth As Integer
        Dim iDayOfMth As Integer
        Dim iYear As Integer

        'just build a compare date without time component;
        'this could probably be done more efficiently
        iYear = DatePart(DateInterval.Year, dtDateBoundaryLow)
        iMonth = DatePart(DateInterval.Month, dtDateBoundaryLow)
        iDayOfMth = DatePart(DateInterval.Day, dtDateBoundaryLow)
        ' Rebuilt from its parts to drop the time of day. For example, month 3 and day 7 give
        ' "03/07/" plus the year, at midnight. CDate reads this month-first string with the
        ' current culture.
        dtCompareDateBoundaryLow = CDate(Format(iMonth, "00") & "/" & Format(iDayOfMth, "00") & "/" & Format(iYear, "0000"))

        iYear = DatePart(DateInterval.Year, dtDateBoundaryHigh)
        iMonth = DatePart(DateInterval.Month, dtDateBoundaryHigh)
        iDayOfMth = DatePart(DateInterval.Day, dtDateBoundaryHigh)
        dtCompareDateBoundaryHigh = CDate(Format(iMonth, "00") & "/" & Format(iDayOfMth, "00") & "/" & Format(iYear, "0000"))

        'if there's no "exclusion list used" message then disable
        If lblDerivedDesc02.Text = "" Then
            lblDerivedDesc02.Enabled = False
        End If

        ' Must run before BuildCalendar, because every pass there iterates myLblDays. It runs only
        ' here, so the labels are added once.
        BuildLabelControlCollection()
        dtCurrentCalendarMonthYear = dtDerivedDateCalendar
        BuildCalendar(dtCurrentCalendarMonthYear)

        'if there are no exclusion day lists then disable exclusion btn
        If lblDerivedDesc01.Text.StartsWith("No") Then
            Me.btnExclusionList.Visible = False
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Adds lbl01 to lbl42 in reading order, seven per row, with the first column being Sunday. Row
    ''' six starts at the 36th entry.
    ''' </summary>
    Private Sub BuildLabelControlCollection()

        Try
            myLblDays.Add(lbl01)
            myLblDays.Add(lbl02)
            myLblDays.Add(lbl03)
            myLblDays.Add(lbl04)
            myLblDays.Add(lbl05)
            myLblDays.Add(lbl06)
            myLblDays.Add(lbl07)
            myLblDays.Add(lbl08)
            myLblDays.Add(lbl09)
            myLblDays.Add(lbl10)
            myLblDays.Add(lbl11)
            myLblDays.Add(lbl12)
            myLblDays.Add(lbl13)
            myLblDays.Add(lbl14)
            myLblDays.Add(lbl15)
            myLblDays.Add(lbl16)
            myLblDays.Add(lbl17)
            myLblDays.Add(lbl18)
            myLblDays.Add(lbl19)
            myLblDays.Add(lbl20)
            myLblDays.Add(lbl21)
            myLblDays.Add(lbl22)
            myLblDays.Add(lbl23)
            myLblDays.Add(lbl24)
            myLblDays.Add(lbl25)
            myLblDays.Add(lbl26)
            myLblDays.Add(lbl27)
            myLblDays.Add(lbl28)
            myLblDays.Add(lbl29)
            myLblDays.Add(lbl30)
            myLblDays.Add(lbl31)
            myLblDays.Add(lbl32)
            myLblDays.Add(lbl33)
            myLblDays.Add(lbl34)
            myLblDays.Add(lbl35)
            myLblDays.Add(lbl36)
            myLblDays.Add(lbl37)
            myLblDays.Add(lbl38)
            myLblDays.Add(lbl39)
            myLblDays.Add(lbl40)
            myLblDays.Add(lbl41)
            myLblDays.Add(lbl42)

        Catch errX As Exception
            MsgBox("Critical err." & vbCrLf & vbCrLf & errX.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid for the month of TheDate, then colours it. Skipped weekend days and
    ''' exclusion-list days get Aqua. The derived date gets Yellow last, so it overrides Aqua.
    ''' </summary>
    Private Sub BuildCalendar(ByVal TheDate As Date)

        Dim iMnth As Integer
        Dim iYear As Integer

        Try
            iMnth = DatePart(DateInterval.Month, TheDate)
            iYear = DatePart(DateInterval.Year, TheDate)
            'no need here to convert month to "00" format; handled under "select" below

            'derive month for descriptor
            Dim myMonthLabel As String
            Select Case iMnth
                Case 1
                    myMonthLabel = "January"
                Case 2
                    myMonthLabel = "February"
                Case 3
                    myMonthLabel = "March"
                Case 4
                    myMonthLabel = "April"
                Case 5
                    myMonthLabel = "May"
                Case 6
                    myMonthLabel = "June"
                Case 7
                    myMonthLabel = "July"
                Case 8
                    myMonthLabel = "August"
                Case 9
                    myMonthLabel = "September"
                Case 10
                    myMonthLabel = "October"
                Case 11
                    myMonthLabel = "November"
                Case 12
                    myMonthLabel = "December"
                Case Else
                    Throw New Exception("Calendar Month invalid.")
            End Select

            lblDerivedMonthAndYear.Text = myMonthLabel & ", " & Format(iYear, "0000")

            'get days in current month
            Dim iDays As Integer
            ' Grid cells numbered above this count are blanked, for example 29 to 42 in a 28-day
            ' month.
            iDays = System.DateTime.DaysInMonth(DatePart(DateInterval.Year, TheDate), DatePart(DateInterval.Month, TheDate))

            'build date of first day of this month
            Dim strFirstOfCalendarMonth As String
            Dim dtFirstOfCalendarMonth As Date
            strFirstOfCalendarMonth = CStr(DatePart(DateInterval.Month, TheDate)) & "/01/" & CStr(DatePart(DateInterval.Year, TheDate))
            ' The month and year come from TheDate, so the result is the first of that month at
            ' midnight, read with the current culture.
            dtFirstOfCalendarMonth = CType(strFirstOfCalendarMonth, Date)

            'get day of week for first day of month
            Dim iWkStart As Integer
            Dim strWkStart As String
            Dim strCalendarMonthStartDOW As String

            ' Based on DOW first of month, start filling out the days in the calendar.
            ' Back off 6 days from the first day of the calendar month and
            ' use DayOfWeek value as the starting point for adding
            ' Start with lblmon.  Order is:  Mon Tue Wed Thu Fri Sat Sun
            ' start with lbl01 
            ' iWkStart gets increased by 1 each pass thru the loop until it matches iDays
            ' or until you get to "lbl42"

            strCalendarMonthStartDOW = dtFirstOfCalendarMonth.ToLongDateString

            ' The weekday is read from the start of the long date text. If no branch matches, the
            ' labels keep the previous month's text. Each branch starts its counter at 1 minus the
            ' weekday's offset from Sunday. For example, a Wednesday start begins at -2, so lbl01
            ' to lbl03 are blank and lbl04 shows "01".
            If strCalendarMonthStartDOW.StartsWith("Sun") Then
                strWkStart = "Sun"
                iWkStart = 1
                For Each ctrl As Label In myLblDays

                    ' Day numbers are two-digit text, for example "07". Later passes parse this
                    ' text back into an integer.
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Mon") Then
                strWkStart = "Mon"
                iWkStart = 0
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart = 0 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Tue") Then
                strWkStart = "Tue"
                iWkStart = -1
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart < 1 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Wed") Then
                strWkStart = "Wed"
                iWkStart = -2
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart < 1 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Thu") Then
                strWkStart = "Thu"
                iWkStart = -3
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart < 1 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Fri") Then
                strWkStart = "Fri"
                iWkStart = -4
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart < 1 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            ElseIf strCalendarMonthStartDOW.StartsWith("Sat") Then
                strWkStart = "Sat"
                iWkStart = -5
                For Each ctrl As Label In myLblDays
                    ctrl.Text = Format(iWkStart, "00")
                    If iWkStart < 1 Then
                        ctrl.Text = ""
                    End If
                    If iWkStart > iDays Then
                        ctrl.Text = ""
                    End If
                    iWkStart = iWkStart + 1
                Next
            End If

            ' initialize every lbl01 thru lbl42 to white so they all match
            Dim ctrlForeColor As Label
            ' The labels are reused for every month, so colours left from the previous month are
            ' cleared first.
            For Each ctrlForeColor In myLblDays
                ctrlForeColor.BackColor = Color.White
            Next

            ' find any blank Sundays or Saturdays and color them black
            iWkStart = 0

            For Each ctrlFindBlank As Label In myLblDays
                iWkStart = iWkStart + 1
                ' The counter reaches 36 only at the first cell of row six. If that cell is blank,
                ' the counter steps back so that each following blank cell is checked in turn and
                ' the whole row turns black. If the cell holds a day, later blanks in that row
                ' stay white.
                If iWkStart = 36 Then
                    If ctrlFindBlank.Text = "" Then
                        ctrlFindBlank.BackColor = Color.Black
                        iWkStart = iWkStart - 1
                    End If
                End If
            Next

            '7/23/01 - it's a no-op to flag "sun" w Aqua backcolor if the blanking below hides it
            '          Just look for the Sundays, easier to code
            For Each ctrlBlankSunsOrSats As Label In myLblDays
                ' Skips blank cells. "00" is also excluded because a counter value of 0 formats
                ' that way.
                If ctrlBlankSunsOrSats.Text <> "" And ctrlBlankSunsOrSats.Text <> "00" Then

                    'don't evaluate blank strings, even though they could occur ( development code )
                    Dim strDbteval As String
                    ' The label text is already two-digit, so only the month and year are
                    ' formatted here.
                    strDbteval = "#" & Format(iMnth, "00") & "/" & ctrlBlankSunsOrSats.Text & "/" & Format(iYear, "0000") & "#"
                    Dim myDbt As Date
                    myDbt = CType(strDbteval, Date)
                    'blank out Sundays
                    Dim strDtLongCalCalendar2 As String
                    strDtLongCalCalendar2 = myDbt.ToLongDateString

                    If strDtLongCalCalendar2.StartsWith("Sun") Then
                        If blnSkipAllSundaysInEffect = True Then

                            'this tell if a sunday 
                            ctrlBlankSunsOrSats.BackColor = Color.Aqua
                        End If
                    ElseIf strDtLongCalCalendar2.StartsWith("Sat") Then
                        If blnSkipAllSaturdaysInEffect = True Then

                            'this tell if it's a saturday
                            ctrlBlankSunsOrSats.BackColor = Color.Aqua
                        End If
                    End If

                End If
            Next


            '  Create an array of valid dates obtained from arraylist which holds all calendar dates
            '  for current user.  Attempt to binarysearch each date in the preceding array for a hit.
            '  If a hit then the value will be equal to or greater than zero; set color to "aqua".
            Dim iCmdYear As Integer
            Dim iCmdMonth As Integer
            Dim dbtTempDate As Date
            Dim strCmdDate As String
            Dim iCmdDay As Integer
            Dim strCommandDay As String

            ' Exclusion days are marked only when skipping them is switched on. They share the
            ' Aqua colour with skipped weekend days.
            If blnChkboxSkipDaysInExclusionListIsChecked = True Then

                '  Note that month is already being tracked as a string for days 1-9
                '  need to handle "deriveddatecalendarmonth" as an integer because we add one to it, obviously
                iCmdMonth = DatePart(DateInterval.Month, TheDate)
                iCmdYear = DatePart(DateInterval.Year, TheDate)
                iWkStart = 0

                For Each ctrl As Label In myLblDays
                    'real calendar days will be either empty string or "##"
                    If ctrl.Text <> "" And ctrl.Text <> "00" Then
                        'build the day portion
                        strCommandDay = ctrl.Text
                        'convert to integer for use below in building date string
                        iCmdDay = CType(strCommandDay, Integer)
                        'build date string with an integer value for month, not the "08" format
                        strCmdDate = CStr(iCmdMonth) & "/" & CStr(iCmdDay) & "/" & CStr(iCmdYear)
                        'Next line must be wrapped in a try..catch
                        Try
                            ' A day that cannot be parsed is left uncoloured, and the pass moves
                            ' on to the next cell.
                            dbtTempDate = CType(strCmdDate, Date)
                        Catch  'ignore the error if can't interp; should never fire
                            Continue For
                        End Try
                        'look for a hit against the filled array
                        Select Case ArrayOfExclusionListDays.BinarySearch(dbtTempDate)
                            Case Is >= 0
                                'change color on control
                                ctrl.BackColor = Color.Aqua
                        End Select
                    End If
                Next
            End If
        Catch errX4 As Exception
            ' After a failure here, the message is shown but the derived-date highlight below
            ' still runs.
            MsgBox("Critical err." & vbCrLf & vbCrLf & errX4.Message, MsgBoxStyle.Critical)
        End Try

        ' Set today's date a different color, clueing user that this is ToDay.
        ' dbtDerivedDateCalendar is where these processes started thru "process calender"
        ' which got assigned by the "commanddate_lost focus" event in frmcalulator
        Try

            Dim iDOM As Integer
            Dim iLabelDay As Integer

            'if this year isn't the year the user saw at beginning of  "process calendar" then bail
            If iYear <> DatePart(DateInterval.Year, dtDerivedDateCalendar) Then
                ' The yellow highlight appears only while the month of the derived date is on
                ' screen.
                Exit Sub
            End If
            ' if this month isn't the month user saw at beginning of "process calendar" then bail
            If iMnth <> DatePart(DateInterval.Month, dtDerivedDateCalendar) Then
                Exit Sub
            End If

            ' note that if user just imported a derived date,
            ' then the derived date will highlight on the calendar only if 
            ' that module (frmcalculator) has the MDI focus when F5 is pressed

            iDOM = DatePart(DateInterval.Day, dtDerivedDateCalendar)

            Dim lblDay As Label
            For Each lblDay In myLblDays
                If lblDay.Text <> "" And lblDay.Text <> "00" Then
                    iLabelDay = CType(lblDay.Text, Integer)
                    If iLabelDay = iDOM Then
                        lblDay.BackColor = Color.Yellow
                        ' Each day number occurs once in the grid, so the first match ends the
                        ' search.
                        Exit For
                    End If
                End If
            Next

        Catch errX3 As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing once the shown month equals the low boundary month. The year and month
    ''' comparison makes that month itself reachable.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            Dim iYear As Integer
            Dim iMonth As Integer

            iYear = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            iMonth = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            If iYear = DatePart(DateInterval.Year, dtCompareDateBoundaryLow) And iMonth = DatePart(DateInterval.Month, dtCompareDateBoundaryLow) Then
                Exit Sub
            End If

            ' DateAdd clamps the day. For example, the 31st stepped into a 30-day month becomes
            ' the 30th. Only the month and year are used, so this is harmless.
            dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, -1, dtCurrentCalendarMonthYear)
            BuildCalendar(dtCurrentCalendarMonthYear)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnBack_Click, stopping at the high boundary month.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        Try
            Dim iYear As Integer
            Dim iMonth As Integer

            iYear = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            iMonth = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            If iYear = DatePart(DateInterval.Year, dtCompareDateBoundaryHigh) And iMonth = DatePart(DateInterval.Month, dtCompareDateBoundaryHigh) Then
                Exit Sub
            End If

            dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, 1, dtCurrentCalendarMonthYear)
            BuildCalendar(dtCurrentCalendarMonthYear)
        Catch
        End Try
    End Sub

    Private Sub btnCBDateLong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCBDateLong.Click
        Try
            ' This copies the derived date, not the month being shown. Clipboard access can throw
            ' while another process holds it, and such failures are dropped silently.
            Clipboard.SetDataObject(dtDerivedDateCalendar.ToLongDateString)
        Catch
        End Try
    End Sub

    Private Sub btnCBDateShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCBDateShort.Click
        Try
            Clipboard.SetDataObject(dtDerivedDateCalendar.ToShortDateString)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Lists the exclusion dates that fall in the month currently shown. It exits silently when no
    ''' exclusion list is open.
    ''' </summary>
    Private Sub btnExclusionList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExclusionList.Click

        Dim iMonth As Integer
        Dim iYear As Integer
        Dim strTheCalMonthYear As String

        Dim iLocation As Integer
        Dim stringWorking As String
        Dim stringCompared As String
        Dim iCountDays As Integer
        Dim blnAnyExclusionsToReport As Boolean = False
        Dim strWorkingDate As String
        Dim iEntryYear As Integer
        Dim lpJ As Integer
        Dim iEntryMonth As Integer

        strTheCalMonthYear = ("Exclusion List dates for " & Trim(lblDerivedMonthAndYear.Text) & vbCrLf & vbCrLf & sExclusionListPathAndFilename) & vbCrLf & vbCrLf

        Try
            '  determine if any exclusion file data at all with blnAnEnclusionListIsOpen
            If blnAnExclusionListIsOpen = False Then
                Exit Sub
            End If

            iYear = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            iMonth = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            ' ArrayofExclusionListDays is always sorted before FrmLoad is completed, therefore
            ' we can advance from month 1 and record every day for which this month is the month,
            ' and do this for a solid year. Combine month and year and ship it out.

            Dim dtExclusionDate As Date
            ' This relies on the list being sorted ascending. Earlier years and months are
            ' skipped, and the first later year or month ends the scan.
            For lpJ = 0 To ArrayOfExclusionListDays.Count - 1

                iEntryYear = DatePart(DateInterval.Year, ArrayOfExclusionListDays.Item(lpJ))
                If iEntryYear < iYear Then
                    Continue For
                End If
                If iEntryYear > iYear Then
                    Exit For
                End If

                iEntryMonth = DatePart(DateInterval.Month, ArrayOfExclusionListDays.Item(lpJ))
                If iEntryMonth < iMonth Then
                    Continue For
                End If
                If iEntryMonth > iMonth Then
                    Exit For
                End If

                blnAnyExclusionsToReport = True
                ' convert date value to short text date after converting day format to long form date
                ' because the natural sort order is mm-dd-yyyy, not yyyy-mm
                dtExclusionDate = ArrayOfExclusionListDays.Item(lpJ)
                strWorkingDate = dtExclusionDate.ToLongDateString
                ' Assumes the long date has a space after the weekday and a comma after the day.
                ' For example, "Tuesday, March 7, " plus the year gives " March 7", with its
                ' leading space. Without that comma, Substring throws and the empty Catch shows
                ' nothing.
                iLocation = strWorkingDate.IndexOf(" ")

                'blank out the weekday name
                stringWorking = strWorkingDate.Substring(iLocation)
                'find index of comma after [MonthName][space]
                iLocation = stringWorking.IndexOf(",")
                'chu out desired substring
                stringCompared = stringWorking.Substring(0, iLocation)
                'build the list (and teh dates addes herein to a msgbox)
                strTheCalMonthYear = (strTheCalMonthYear & stringCompared & vbCrLf)

            Next

            '  determine if any exclusion data found for what is being displayed now
            If blnAnyExclusionsToReport = True Then
                If iCountDays >= 32 Then
                    MsgBox("Dates available exceed capability of this feature.", MsgBoxStyle.Information)
                Else
                    MsgBox(strTheCalMonthYear, MsgBoxStyle.Information)
                End If
            Else
                MsgBox("No Exclusion days for current month.", MsgBoxStyle.Information)
            End If

        Catch
        End Try

    End Sub

End Class
