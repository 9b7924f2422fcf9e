' Runs the DateWhiz main window, which derives a new date by adding an offset of 0 to 9999 to, or
' subtracting it from, a base date picked in DateTimePickerS. Calculate takes one of two paths.
' With no skip option on, it does plain calendar arithmetic in days, weeks, months or years.
' Otherwise it walks day by day and does not count skipped Saturdays, Sundays or days found in an
' exclusion list; both paths end by filling and showing a modal frmShowDateDetails. Shared state
' lives in modMiscellaneous: the skip flags, the open-list flag, the low and high date boundaries,
' the sorted list of exclusion dates and the derived date handed to the details form. Opening an
' exclusion list reads and validates a text file before it replaces the shared list, and the
' walk's binary search depends on the ascending order that check enforces. The remaining menu
' items copy list data to the clipboard, toggle tooltips and run other modal forms for generating,
' appending, extracting and editing lists.
Option Strict On
Option Explicit On 

Partial Public Class frmDateWhiz

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Sets the start state every calculation relies on: help enabled only when the exe and the
    ''' help page sit in the working directory, en-US thread culture, no list open, no skip option
    ''' on, unit days, subtract chosen, offset 0, and the picker's full date range as boundaries.
    ''' The culture matters beyond display, because ProcessExclusions reads the weekday from the
    ''' first three letters of ToLongDateString and the list loader parses dates with CDate, which
    ''' uses the thread culture.
    ''' </summary>
    Private Sub frmDateWhiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '=============
        'Functional purpose:  1.    At program startup - Configures this form object using available default settings.

        'Inputs:
        'modMiscellaneous.blnToolTipsAreActive - either True or False indicator
        'modMiscellaneous.sStartupCurrentDirectoryPath-String
        'modMiscellaneous.blnAnExclusionListIsOpen - boolean

        'Output:
        '================================================================================
        Dim strPath As String
        Dim ExistsB As Boolean = False

        'locate DateWhiz help file. if absent, disable help menu item
        Try
            'find appliction path/name as string
            modMiscellaneous.sStartupCurrentDirectoryPath = System.IO.Directory.GetCurrentDirectory()
            ' GetCurrentDirectory gives the working directory, which need not be the executable's
            ' folder. Finding DateWhiz.exe there is taken as proof that this is the install folder
            ' before looking for the help page beside it.
            strPath = modMiscellaneous.sStartupCurrentDirectoryPath + "\DateWhiz.exe"

            ExistsB = System.IO.File.Exists(strPath)


            If ExistsB = True Then
                'DateWhiz exe exists
                strPath = modMiscellaneous.sStartupCurrentDirectoryPath + "\DateWhiz.htm"
                ExistsB = System.IO.File.Exists(strPath)

                If ExistsB = True Then
                    'do not disable help menu item
                Else
                    'disable help menu item
                    Me.mnuitmHelpHtml.Enabled = False
                End If
            Else
                'exe is absent - disable help item
                Me.mnuitmHelpHtml.Enabled = False
            End If
        Catch
            ' Any exception while probing for the two files leaves help disabled instead of
            ' stopping the form from loading.
            Me.mnuitmHelpHtml.Enabled = False
        End Try

        'set todaysDate
        Me.lblTodaysDate.Text = System.DateTime.Now.ToLongDateString

        ' The menu check marks are set from the same flag as the tooltip component, so the On and
        ' Off items match the active state; the two click handlers below keep all three in step
        ' afterwards.
        If modMiscellaneous.blnToolTipsAreActive = True Then
            Me.ToolTip1.Active = True
            Me.mnuitmTurnOn.Checked = True
            Me.mnuitmTurnOff.Checked = False

        Else
            Me.ToolTip1.Active = False
            Me.mnuitmTurnOff.Checked = True
            Me.mnuitmTurnOn.Checked = False
        End If

        'set program thread to use calendar data of "US-English"
        System.Threading.Thread.CurrentThread.CurrentCulture = _
           New System.Globalization.CultureInfo("en-US")


        Me.statusbar1.Text = ""
        Me.btnCalculate.Text = "Calculate New Date" & vbCrLf & "(derived date)"
        Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
        ' The flag is cleared directly, and MenuItemExclusionListGreyOrNot is then called so the
        ' currently-opened-list submenu is disabled to match; code that changes this flag also has
        ' to make that call.
        modMiscellaneous.blnAnExclusionListIsOpen = False
        MenuItemExclusionListGreyOrNot()

        'following control enable/disable assume NO exclusion list is open
        'this is first time invoke and support simple return to "just open" exclusion list
        Me.rbTypeDays.Enabled = True
        ' Weeks, months and years are locked whenever a skip option is on; on a fresh start none
        ' is, so every unit is offered.
        Me.rbTypeWeeks.Enabled = True
        Me.rbTypeMonths.Enabled = True
        Me.rbTypeYears.Enabled = True

        'set all radio buttons and check boxes to false, offset value to "0"
        Me.rbTypeDays.Checked = True
        Me.rbTypeWeeks.Checked = False
        Me.rbTypeMonths.Checked = False
        Me.rbTypeYears.Checked = False
        ' Subtract is the default direction, so with the default offset of 0 the regular path
        ' returns the base date itself, because 0 negated is still 0.
        Me.rbSubtractOffset.Checked = True
        Me.rbAddOffset.Checked = False

        ' Setting Checked to False raises CheckedChanged only when the box was checked, so these
        ' lines alone can't be relied on to clear the module skip flags; the flags are therefore
        ' cleared explicitly below.
        Me.cbSkipAllSundays.Checked = False
        Me.cbSkipAllSaturdays.Checked = False
        Me.chkboxSkipDaysInExclusionList.Checked = False
        Me.statusbar1.Text = ""
        Me.txbOffset.Text = "0"

        '================================================================================
        'finished initializing
        '================================================================================

        'make sure all upto date values are in place
        '===========================================
        modMiscellaneous.blnSkipAllSundaysInEffect = False
        modMiscellaneous.blnSkipAllSaturdaysInEffect = False
        modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked = False

        ' The defaults 1/1/1753 and 12/31/9998 are the DateTimePicker control's own
        ' MinimumDateTime and MaximumDateTime, so the picker accepts them as limits. The low limit
        ' is set before the high one, and both are set before the picker's value.
        Call SetDateBoundaryLow("#1/1/1753#")
        Call SetDateBoundaryHigh("#12/31/9998#")

        ' Set after the boundaries so that today's date lies within the picker's MinDate and
        ' MaxDate.
        Me.DateTimePickerS.Value = System.DateTime.Today


    End Sub

    ''' <summary>
    ''' Converts the text with CDate and applies the result in one place to the shared low boundary,
    ''' the picker's MinDate and the visible label, so the three stay equal. Callers set the low
    ''' limit first: when the range is widened back to the defaults, the new MinDate is below any
    ''' earlier MaxDate, and the picker accepts it.
    ''' </summary>
    Private Sub SetDateBoundaryLow(ByVal LowDate As String)
        modMiscellaneous.dtDateBoundaryLow = CDate(LowDate)
        Me.DateTimePickerS.MinDate = modMiscellaneous.dtDateBoundaryLow
        Me.lblDateBoundaryLow.Text = modMiscellaneous.dtDateBoundaryLow.ToShortDateString
    End Sub

    ''' <summary>
    ''' Counterpart of SetDateBoundaryLow for the high limit, updating the shared value, the
    ''' picker's MaxDate and the label together.
    ''' </summary>
    Private Sub SetDateBoundaryHigh(ByVal HighDate As String)
        modMiscellaneous.dtDateBoundaryHigh = CDate(HighDate)
        Me.DateTimePickerS.MaxDate = modMiscellaneous.dtDateBoundaryHigh
        Me.lblDateBoundaryHigh.Text = modMiscellaneous.dtDateBoundaryHigh.ToShortDateString
    End Sub

    ''' <summary>
    ''' Filters keystrokes so the offset box can only hold a whole number from 0 to 9999. Backspace
    ''' passes. A digit passes only if the text with that digit added still converts and is at most
    ''' 9999. Every other character is swallowed by setting Handled. For example, with 999 in the
    ''' box a further 9 makes 9999 and is accepted, while one more 9 would make 99999 and is
    ''' refused. The box can still be emptied with backspace; both calculation routines then report
    ''' a conversion error.
    ''' </summary>
    Private Sub txbOffset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txbOffset.KeyPress
        'this routine accepts as a valid integer only input from "0" to "9999"

        Dim aKeyPressed As Integer
        Dim tempStringA As String
        Dim tempIntegerA As Integer

        ' A selection is removed when a digit is typed, so typing over a selection replaces it.
        ' Other keys, such as the copy shortcut or backspace, leave it to the text box.
        If txbOffset.SelectionLength > 0 AndAlso e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c Then
            ' Clearing the selection first means the test below sees only the text that will
            ' remain. If the whole of 9999 is selected and 5 is typed, the candidate is 5 rather
            ' than 99995, so the keystroke is accepted.
            txbOffset.SelectedText = ""
        End If

        ' Asc gives the character code: backspace is 8, the same value as Keys.Back, and the codes
        ' 48 to 57 are the digits 0 to 9.
        aKeyPressed = Asc(e.KeyChar)
        tempStringA = txbOffset.Text

        Select Case aKeyPressed
            Case Keys.Back
                e.Handled = False
            Case 48 To 57  '0-9
                ' The candidate is tested as if the new digit were added at the end of the current
                ' text.
                tempStringA = tempStringA & Chr(aKeyPressed)
                If Not IsNumeric(tempStringA) Then
                    e.Handled = True
                Else '-------------- is numeric ----------------
                    Try
                        tempIntegerA = CInt(tempStringA)
                    Catch ex As InvalidCastException
                        e.Handled = True
                        Exit Sub
                    End Try
                    ' The upper limit is inclusive. Leading zeros pass, because 0099 converts to
                    ' 99.
                    If tempIntegerA > 9999 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                End If
            ' Letters, signs, the decimal point and control characters other than backspace are
            ' all discarded, so a negative or fractional offset can't be typed; the direction
            ' comes from the add and subtract buttons instead.
            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Turns tooltips on for the session through the shared flag, marks On and unmarks Off, and
    ''' stores the choice with SaveSetting under the DateWhiz application, General section, Helptips
    ''' key. That is the current user's Visual Basic program-settings area of the registry. This
    ''' handler and the Off handler are the only code here that write the value.
    ''' </summary>
    Private Sub mnuitmTurnOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmTurnOn.Click
        '=============
        'Functional purpose:   Toggles On the tooltip feature
        'Inputs:
        'Called subroutines: none
        'Output:
        '================================================================================
        modMiscellaneous.blnToolTipsAreActive = True
        Me.mnuitmTurnOn.Checked = True
        Me.mnuitmTurnOff.Checked = False
        Me.ToolTip1.Active = True
        SaveSetting("DateWhiz", "General", "Helptips", "on")

    End Sub

    ''' <summary>
    ''' Reverse of the On handler: it clears the flag, marks Off, deactivates the tooltip component
    ''' and stores off as the saved setting.
    ''' </summary>
    Private Sub mnuitmTurnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmTurnOff.Click
        '=============
        'Functional purpose:   Toggles Off the tooltip feature
        'Inputs:
        'Called subroutines: none
        'Output:
        '================================================================================
        modMiscellaneous.blnToolTipsAreActive = False
        Me.mnuitmTurnOn.Checked = False
        Me.mnuitmTurnOff.Checked = True
        Me.ToolTip1.Active = False
        SaveSetting("DateWhiz", "General", "Helptips", "off")

    End Sub

    Private Sub mnuitemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemExit.Click
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        'Comments:
        '================================================================================
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the calculation path from the three module flags kept by the check box handlers, not
    ''' from the boxes themselves. Any skip option leads to the day-by-day walk in
    ''' ProcessExclusions. With none, ProcessRegularGregorianDate does plain calendar arithmetic,
    ''' the only path that uses weeks, months or years. The handlers lock the unit to days whenever
    ''' a skip option is on, so the walk never needs a unit.
    ''' </summary>
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================

        If modMiscellaneous.blnSkipAllSundaysInEffect = True Or modMiscellaneous.blnSkipAllSaturdaysInEffect = True Or modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked = True Then
            'exclusions list present or exclusions active
            Call ProcessExclusions()

        Else
            'no exclusions list present, compute full gregorian date
            Call ProcessRegularGregorianDate()
        End If

    End Sub

    ''' <summary>
    ''' Shows the About box modally and disposes it afterwards, because a form shown with ShowDialog
    ''' is not disposed when it closes.
    ''' </summary>
    Private Sub mnuitmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmAbout.Click
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Dim FrmAbout As New frmAbout
        FrmAbout.ShowDialog()
        FrmAbout.Dispose()
        FrmAbout = Nothing

    End Sub

    ''' <summary>
    ''' Opens the help page by starting the browser executable IExplore.exe with the page path as
    ''' its argument. Load disables this item when the exe or the page was not found in the start
    ''' directory.
    ''' </summary>
    Private Sub mnuitmHelpHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmHelpHtml.Click
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Dim aHelpProc As New System.Diagnostics.Process
        aHelpProc.EnableRaisingEvents = False
        Dim sFileString As String

        Try

            ' The path is built from the directory recorded at load time, so a later change of
            ' working directory does not change where the page is looked for.
            sFileString = modMiscellaneous.sStartupCurrentDirectoryPath + "\DateWhiz.htm"
            System.Diagnostics.Process.Start("IExplore.exe", sFileString)

        Catch ex As Exception
            ' A failure to start the browser is shown with its system message instead of being
            ' rethrown.
            MsgBox("Process to start Internet Explorer so that " & _
                    "it can present the Help Data has failed." & vbCrLf & vbCrLf & _
                    ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the exclusion-list check box, its module flag, the date boundaries and the unit choice
    ''' consistent. Checking the box is refused unless a list is open. When it is accepted, the
    ''' boundaries shrink to the first and last listed dates, so the walk stops with an error rather
    ''' than stepping past the list's range, and the unit is locked to days. Unchecking restores the
    ''' default boundaries. It re-enables the other units only if neither weekend box is checked.
    ''' </summary>
    Private Sub chkboxSkipDaysInExclusionList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxSkipDaysInExclusionList.CheckedChanged
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================

        'in order to turn on chkboxSkipDaysInExclusionList---must already have an exclusions list present
        '===================================================================================================

        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            If modMiscellaneous.blnAnExclusionListIsOpen = False Then
                'no exclusion list is open.  reset chkbox checkmark to off, issue error and return to normal 0
                MsgBox("No exclusion list ""open"".   Please ""open"" an exclusion list.", _
                        MsgBoxStyle.Information)
                ' Unchecking here raises CheckedChanged again before this line returns. That
                ' nested run takes the unchecked path, clears the flag, restores the default
                ' boundaries and may unlock the units, so the line after this only repeats the
                ' flag reset.
                Me.chkboxSkipDaysInExclusionList.Checked = False
                modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked = False
                Exit Sub
            End If
        End If

        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked = True
        Else
            modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked = False
        End If

        'if chkboxSkipDaysInExclusionList is checked on then set upper/lower Date Boundaries
        'else restore upper/lower Date Boundaries

        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            'set boundary dates
            modMiscellaneous.dtDateBoundaryLow = CDate(modMiscellaneous.ArrayOfExclusionListDays.Item(0))
            ' Reading the first and last elements needs a non-empty, ascending list. The open
            ' routine sets blnAnExclusionListIsOpen only after rejecting empty, unsorted or
            ' duplicated lists, and the check above has already required that flag.
            modMiscellaneous.dtDateBoundaryHigh = CDate(modMiscellaneous.ArrayOfExclusionListDays.Item(modMiscellaneous.ArrayOfExclusionListDays.Count - 1))

            Me.lblDateBoundaryLow.Text = modMiscellaneous.dtDateBoundaryLow.ToShortDateString
            Me.lblDateBoundaryHigh.Text = modMiscellaneous.dtDateBoundaryHigh.ToShortDateString

            ' MinDate is narrowed before MaxDate. Coming from the default range, the new MinDate
            ' is still below the old MaxDate, so the picker accepts each assignment in turn.
            Me.DateTimePickerS.MinDate = modMiscellaneous.dtDateBoundaryLow
            Me.DateTimePickerS.MaxDate = modMiscellaneous.dtDateBoundaryHigh
        Else
            ' Restores the picker's full range, the same values that Load uses.
            Call SetDateBoundaryLow("#1/1/1753#")
            Call SetDateBoundaryHigh("#12/31/9998#")
        End If


        ' The walk steps only by days, so weeks, months and years are unchecked and disabled. Days
        ' is checked first so that one unit stays selected.
        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            Me.rbTypeDays.Checked = True
            Me.rbTypeWeeks.Checked = False
            Me.rbTypeMonths.Checked = False
            Me.rbTypeYears.Checked = False
            Me.rbTypeMonths.Enabled = False
            Me.rbTypeYears.Enabled = False
            Me.rbTypeWeeks.Enabled = False
        End If


        ' The units are unlocked only when none of the three skip options is still checked, so
        ' turning off one option while another is on leaves the lock in place. The same test
        ' appears in both weekend handlers.
        If Me.cbSkipAllSundays.Checked = False And _
        Not Me.cbSkipAllSaturdays.Checked And _
        Not Me.chkboxSkipDaysInExclusionList.Checked Then

            Me.rbTypeMonths.Enabled = True
            Me.rbTypeYears.Enabled = True
            Me.rbTypeWeeks.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Shared error box for failed calculations. It lists the inputs the user can change and
    ''' appends uniqueMessage, which is the exception text from ProcessRegularGregorianDate or an
    ''' empty string from ProcessExclusions.
    ''' </summary>
    Private Sub DateBoundaryCrossedMessage(ByVal uniqueMessage As String)
        '=============
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        MsgBox("Date Computation has failed.  Most likely due to an upper or lower date " & _
             "boundary being crossed.  Changing one of the following may " & _
             "resolve the error:" & vbCrLf & vbCrLf & _
             "1.  The ""base date""" & vbCrLf & _
             "2.  The offset number" & vbCrLf & _
             "3.  The type of offset being used (day, week, month, or year)" & vbCrLf & _
             "4.  Subtracting offset rather than adding offset" & vbCrLf & _
             "5.  Adding offset rather than subtracting offset" & _
             vbCrLf & vbCrLf & uniqueMessage, MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Plain calendar path. The offset is applied in one DateAdd call in the chosen unit; weeks
    ''' become seven days each, and subtraction is done by negating the offset, so subtracting 3
    ''' weeks becomes 3 * -1 * 7 = -21 days. Months and years follow DateAdd's month arithmetic:
    ''' adding one month to the 31st of a month that is followed by a 30-day month gives the 30th. A
    ''' result outside the shared boundaries, or any conversion or range error, shows the boundary
    ''' message and no result form.
    ''' </summary>
    Private Sub ProcessRegularGregorianDate()
        '=============
        'Functional purpose:    Computes a date offset frm a given base date.  The  date derived
        'will be displayed in a frmShowDateDetails

        'Inputs:  None, operate using properties of frmDateWhiz

        'Called subroutines:  None
        'Output:
        '================================================================================
        Dim GregorianDate As Date
        Dim ModifiedDate As Date
        Dim FormShowDateDetailsFrm As New frmShowDateDetails
        Dim DateString As String
        Dim benchmarkDate As Date
        Dim theOffSet As Double

        Try
            benchmarkDate = Me.DateTimePickerS.Value
            ' CDbl throws on an empty box. That exception lands in the catch below and is reported
            ' through the boundary message with the conversion error text.
            theOffSet = CDbl(Me.txbOffset.Text) 'user provided offset: day,month,year     

            'Populate all form labels---all labels are static options except for lblLongDate, DateString
            DateString = benchmarkDate.ToLongDateString
            FormShowDateDetailsFrm.lblLongDate.Text = DateString

            FormShowDateDetailsFrm.lblDesc01.Text = "Processing ""base date"""

            ' One unit button is expected to be checked. If none were, ModifiedDate would keep the
            ' default Date value, fail the low-boundary test below and be reported as an error.
            If Me.rbAddOffset.Checked = True Then
                FormShowDateDetailsFrm.lblDesc02.Text = "by adding an offset value of"
                FormShowDateDetailsFrm.lblData02.Text = Me.txbOffset.Text

                If Me.rbTypeDays.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in days."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Day, theOffSet, benchmarkDate)
                End If

                ' Weeks are converted to days before the call, so an offset of 4 weeks adds 28
                ' days.
                If Me.rbTypeWeeks.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in weeks."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    'make weeks-- days for dateAdd
                    theOffSet = theOffSet * 7
                    ModifiedDate = DateAdd(DateInterval.Day, theOffSet, benchmarkDate)
                End If

                If Me.rbTypeMonths.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in months."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Month, theOffSet, benchmarkDate)
                End If

                If Me.rbTypeYears.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in years."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Year, theOffSet, benchmarkDate)
                End If

            Else

                'Processing by subtracting offset value from date 
                'an offset value of theOffset (a negative number) is added to an existing date

                FormShowDateDetailsFrm.lblDesc02.Text = "by subtracting an offset value of"
                FormShowDateDetailsFrm.lblData02.Text = Me.txbOffset.Text
                ' Negating once here makes every unit below subtract. The weeks branch multiplies
                ' the already negated value, so 2 weeks gives -14 days.
                theOffSet = theOffSet * -1

                If Me.rbTypeDays.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in days."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Day, theOffSet, benchmarkDate)
                End If


                If Me.rbTypeWeeks.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in weeks."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    'make weeks-- days for dateAdd
                    theOffSet = theOffSet * 7
                    ModifiedDate = DateAdd(DateInterval.Day, theOffSet, benchmarkDate)
                End If

                If Me.rbTypeMonths.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in months."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Month, theOffSet, benchmarkDate)
                End If

                If Me.rbTypeYears.Checked = True Then
                    FormShowDateDetailsFrm.lblDesc03.Text = "measured in years."
                    FormShowDateDetailsFrm.lblData03.Text = ""
                    ModifiedDate = DateAdd(DateInterval.Year, theOffSet, benchmarkDate)
                End If

            End If

            ' DateAdd throws by itself only when the result leaves the range of Date. The shared
            ' boundaries are narrower than that range, so this test is needed as well. The bare
            ' exception carries only its default message text into the error box.
            If ModifiedDate < modMiscellaneous.dtDateBoundaryLow Or ModifiedDate > modMiscellaneous.dtDateBoundaryHigh Then
                Throw New System.Exception
            End If

            ' The regular path never skips days, so all three day-type lines read as included.
            FormShowDateDetailsFrm.lblDesc04.Text = "Including all Sundays"
            FormShowDateDetailsFrm.lblDesc05.Text = "Including all Saturdays"
            FormShowDateDetailsFrm.lblDesc06.Text = "Including all weekdays"
            FormShowDateDetailsFrm.lblDesc07.Text = ""

            ' GregorianDate is assigned only after the boundary test passes. The catch exits
            ' before the code that follows, so that code only ever sees a date within bounds.
            GregorianDate = ModifiedDate

        Catch ex As Exception
            Call DateBoundaryCrossedMessage(ex.Message)
            Exit Sub
        End Try

        FormShowDateDetailsFrm.lblDerivedDesc01.Text = "No exclusion list used in calculations"

        FormShowDateDetailsFrm.lblHelp.Text = _
            "The offset value is added to or subtracted from the ""base date"" resulting in a ""derived"" date." & vbCrLf & vbCrLf & _
            "A calendar is displayed for month in which the ""derived"" date falls." & vbCrLf & vbCrLf & _
            "Above the calendar a message is displayed stating whether or not an ""Exclusion List"" was used in the computations." & vbCrLf & vbCrLf & _
            "Below the calendar a message is displayed, if ""Exclusion List"" weekdays were encountered and skipped.  " & _
                        "No message is displayed for skipped days which fall on weekends." & vbCrLf & vbCrLf & _
            """Derived"" day of month background color:" & vbCrLf & _
            "    White  - day participating in computations" & vbCrLf & _
            "    Aqua   - day excluded from computations" & vbCrLf & _
            "    Yellow - day calculated (derived date)"

        FormShowDateDetailsFrm.lblDerivedDesc02.Text = ""
        FormShowDateDetailsFrm.lblDerivedDate.Text = "Derived date:  " & vbCrLf & _
                                GregorianDate.ToLongDateString

        ' The details form's tooltips follow the same session flag as this form's.
        If modMiscellaneous.blnToolTipsAreActive = True Then
            FormShowDateDetailsFrm.ToolTip2.Active = True
        Else
            FormShowDateDetailsFrm.ToolTip2.Active = False
        End If


        ' The derived date is handed to the details form through
        ' modMiscellaneous.dtDerivedDateCalendar, which is set here before the form is shown.
        modMiscellaneous.dtDerivedDateCalendar = ModifiedDate
        'Display calendar
        '++++++++++++++++++
        FormShowDateDetailsFrm.ShowDialog()
        FormShowDateDetailsFrm.Dispose()
        FormShowDateDetailsFrm = Nothing

    End Sub

    ''' <summary>
    ''' Skip-aware path. Starting from the base date, it steps one calendar day at a time in the
    ''' chosen direction and counts only days that are not skipped, stopping on the day whose count
    ''' reaches the offset. A Saturday or Sunday is skipped when its skip-all box is checked, or
    ''' when the list option is on and the day is listed. A weekday is skipped only when the list
    ''' option is on and the day is listed. iErrorHandlingStep records the stage reached, so the
    ''' catch can name what failed.
    ''' </summary>
    Private Sub ProcessExclusions()
        '=============
        'Functional purpose:
        '
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Dim IsOkay As Boolean
        Dim GregorianDate As Date
        Dim iDayCount As Integer = 0
        Dim iErrorHandlingStep As Integer
        Dim iSearchKey As Integer = 0
        Dim dIncrement As Double = 0

        IsOkay = True
        ' Reset for each calculation. It is set below when a listed weekday is stepped over, and
        ' FormatSkipWeekEnds reads it to choose its message.
        modMiscellaneous.blnExclusionListWeekdaysSkipped = False

        Try
            iErrorHandlingStep = 1
            GregorianDate = Me.DateTimePickerS.Value

            ' The offset conversion runs at step -1, so an empty or non-numeric offset is reported
            ' by the generic Case Else message.
            iErrorHandlingStep = -1

            ' Each step moves one whole day, so the direction is carried by the sign of the
            ' increment instead of by negating the offset.
            If Me.rbAddOffset.Checked = True Then
                dIncrement = 1
            Else
                dIncrement = -1
            End If

            ' An offset of 0 skips the loop entirely, and the base date itself is the result even
            ' when it falls on a skipped day. For example, stepping forward 3 from a Friday with
            ' both weekend boxes checked passes Saturday and Sunday uncounted, counts Monday,
            ' Tuesday and Wednesday, and ends on Wednesday.
            Dim loopCount As Integer = CInt(Me.txbOffset.Text)

            ' IsOkay turns False on the step whose count reaches loopCount, so the loop ends with
            ' GregorianDate on that counted day and never on a skipped one.
            Do While IsOkay = True And loopCount > 0
                iErrorHandlingStep = 2
                GregorianDate = DateAdd(DateInterval.Day, dIncrement, GregorianDate)

                iErrorHandlingStep = 3
                ' The bounds are checked after every single step. A walk that would pass the first
                ' or last date of the open list therefore stops at step 3 or 4 with the
                ' list-update message.
                If GregorianDate < modMiscellaneous.dtDateBoundaryLow Then
                    Throw New System.Exception
                End If

                iErrorHandlingStep = 4
                If GregorianDate > modMiscellaneous.dtDateBoundaryHigh Then
                    Throw New System.Exception
                End If

                iErrorHandlingStep = -1
                ' The weekday is read from the first three letters of the long date. Under the
                ' en-US culture set in Load, that date begins with the day name, giving sun or sat
                ' after ToLower.
                If GregorianDate.ToLongDateString.Substring(0, 3).ToLower = "sun" Then
                    ' With the skip-all box checked, a Sunday is passed over with no further test.
                    ' Otherwise it counts unless the list option is on and the date is listed.
                    If Me.cbSkipAllSundays.Checked <> True Then
                        If Me.chkboxSkipDaysInExclusionList.Checked = True Then

                            iErrorHandlingStep = 5
                            ' BinarySearch needs the list in ascending order, which the open
                            ' routine enforces. It returns the index of a match or a negative
                            ' number, so any value above -1 means the day is listed and is skipped
                            ' without being counted.
                            iSearchKey = modMiscellaneous.ArrayOfExclusionListDays.BinarySearch(GregorianDate)
                            If iSearchKey > -1 Then
                                'date in exclusion list
                            Else
                                'date NOT found in exclusion list
                                iDayCount += 1
                                If iDayCount >= loopCount Then
                                    IsOkay = False
                                End If
                            End If
                        Else
                            iDayCount += 1
                            If iDayCount >= loopCount Then
                                IsOkay = False
                            End If
                        End If
                    End If
                ElseIf GregorianDate.ToLongDateString.Substring(0, 3).ToLower = "sat" Then
                    ' Saturdays follow the same rules as Sundays, using the Saturday box.
                    If Me.cbSkipAllSaturdays.Checked <> True Then
                        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
                            iErrorHandlingStep = 5
                            iSearchKey = modMiscellaneous.ArrayOfExclusionListDays.BinarySearch(GregorianDate)
                            If iSearchKey > -1 Then
                                'date in exclusion list
                            Else
                                'date NOT found in exclusion list
                                iDayCount += 1
                                If iDayCount >= loopCount Then
                                    IsOkay = False
                                End If
                            End If
                        Else
                            iDayCount += 1
                            If iDayCount >= loopCount Then
                                IsOkay = False
                            End If
                        End If
                    End If

                Else    'not Saturday, not Sunday
                    ' Weekdays test the module flag rather than the check box. The check box
                    ' handler keeps the two equal, so both branches see the same setting.
                    If modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked <> True Then
                        'no exclusion list available.  count this day
                        iDayCount += 1
                        If iDayCount >= loopCount Then
                            IsOkay = False
                        End If
                    Else
                        '-----
                        'not Saturday, not Sunday    and   chkboxSkipDaysInExclusionList = TRUE
                        '-----
                        iErrorHandlingStep = 5
                        iSearchKey = modMiscellaneous.ArrayOfExclusionListDays.BinarySearch(GregorianDate)
                        ' A listed weekday is not counted and is recorded in
                        ' blnExclusionListWeekdaysSkipped. Listed weekend days are not recorded,
                        ' which matches the help text saying that skipped weekend days produce no
                        ' message.
                        If iSearchKey >= 0 Then
                            modMiscellaneous.blnExclusionListWeekdaysSkipped = True
                        End If
                        If iSearchKey < 0 Then
                            'date NOT found in exclusion list
                            'see next available date
                            iDayCount += 1
                            If iDayCount >= loopCount Then
                                IsOkay = False
                            End If
                        End If

                    End If
                End If
            Loop

        Catch ex As Exception

            ' Every case exits, so no result form follows an error. Steps 3 and 4 show the list
            ' file path because, with a list in use, the boundaries are its first and last dates;
            ' the path is empty when only the weekend boxes are on.
            Select Case iErrorHandlingStep
                Case 0
                    MsgBox("Offset value is not numeric." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Information)
                    Exit Sub
                Case 1
                    MsgBox("Unknown failure related to base date." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Information)
                    Exit Sub
                Case 2
                    MsgBox("Unknown failure related to increment/decrement of base date." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Information)
                    Exit Sub
                Case 3
                    MsgBox("Low date boundary crossed." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed." & vbCrLf & vbCrLf & _
                        "DateWhiz administrator may need to update exclusion list." & vbCrLf & vbCrLf & _
                        modMiscellaneous.sExclusionListPathAndFilename, MsgBoxStyle.Information)
                    Exit Sub
                Case 4
                    MsgBox("High date boundary crossed." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed." & vbCrLf & vbCrLf & _
                        "DateWhiz administrator may need to update exclusion list." & vbCrLf & vbCrLf & _
                        modMiscellaneous.sExclusionListPathAndFilename, MsgBoxStyle.Information)
                    Exit Sub
                Case 5
                    MsgBox("Binary search failed on exclusion list." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed.", MsgBoxStyle.Information)
                    Exit Sub
                ' Reached for step -1, which covers the offset conversion and the weekday tests,
                ' and for any other value.
                Case Else
                    MsgBox("Error." & vbCrLf & vbCrLf & _
                        "Calculations can not be performed.", MsgBoxStyle.Information)
                    Exit Sub
            End Select
        End Try

        ' Shows the general boundary message if the final date lies outside the shared boundaries;
        ' control then continues to the result form.
        If GregorianDate < modMiscellaneous.dtDateBoundaryLow _
         Or GregorianDate > modMiscellaneous.dtDateBoundaryHigh Then
            Call DateBoundaryCrossedMessage("")
        End If


        ' The walk's result is displayed by FormatSkipWeekEnds, which relies on
        ' blnExclusionListWeekdaysSkipped as this walk left it.
        Call FormatSkipWeekEnds(GregorianDate)

    End Sub

    ''' <summary>
    ''' Fills and shows the details form for the day-by-day path. The unit is always stated as days,
    ''' because the skip options force days. The skipped-day lines are built from the current check
    ''' boxes rather than the module flags. The derived date arrives as a parameter and is placed in
    ''' dtDerivedDateCalendar before the modal display.
    ''' </summary>
    Private Sub FormatSkipWeekEnds(ByVal derivedDateTime As Date)
        '=============
        'Functional purpose:    
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Dim FormShowDateDetailsFrm As New frmShowDateDetails
        Dim DateString As String
        Dim benchmarkDate As Date
        Dim theOffSet As Double

        Try
            benchmarkDate = Me.DateTimePickerS.Value
            theOffSet = CDbl(Me.txbOffset.Text) 'user provided offset: day,month,year

            'Populate all form labels---all labels are static options except for lblLongDate, DateString
            DateString = benchmarkDate.ToLongDateString
            FormShowDateDetailsFrm.lblLongDate.Text = DateString

            FormShowDateDetailsFrm.lblDesc01.Text = "Processing ""base date"""

            ' Unlike the regular path, the offset text is shown unchanged for both directions, and
            ' only the wording differs.
            If Me.rbAddOffset.Checked = True Then

                'adding an offset value of theOffset to an existing date
                '--------------------------------------------------------
                FormShowDateDetailsFrm.lblDesc02.Text = "by adding an offset value of"
                FormShowDateDetailsFrm.lblData02.Text = Me.txbOffset.Text
                FormShowDateDetailsFrm.lblDesc03.Text = "measured in days."
                FormShowDateDetailsFrm.lblData03.Text = ""

            Else
                'subtracting an offset value of theOffset to an existing date
                '--------------------------------------------------------
                FormShowDateDetailsFrm.lblDesc02.Text = "by subtracting an offset value of"
                FormShowDateDetailsFrm.lblData02.Text = Me.txbOffset.Text
                FormShowDateDetailsFrm.lblDesc03.Text = "measured in days."
                FormShowDateDetailsFrm.lblData03.Text = ""

            End If

        Catch ex As Exception
            MsgBox("Unknown error." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try


        ' The weekday note depends on the flag left by ProcessExclusions, so this routine has to
        ' run straight after that walk.
        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            If modMiscellaneous.blnExclusionListWeekdaysSkipped = True Then
                FormShowDateDetailsFrm.lblDerivedDesc02.Text = " Weekday exclusions skipped"
            Else
                FormShowDateDetailsFrm.lblDerivedDesc02.Text = " No weekday exclusions encountered"
            End If
        Else
            FormShowDateDetailsFrm.lblDerivedDesc02.Text = ""
        End If

        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            FormShowDateDetailsFrm.lblDerivedDesc01.Text = "Exclusion list used in calculations"
        Else
            FormShowDateDetailsFrm.lblDerivedDesc01.Text = "No exclusion list used in calculations"
        End If


        FormShowDateDetailsFrm.lblDesc04.Text = ""
        FormShowDateDetailsFrm.lblDesc05.Text = ""
        FormShowDateDetailsFrm.lblDesc06.Text = ""
        FormShowDateDetailsFrm.lblDesc07.Text = ""

        ' Each weekend line has three outcomes: all such days skipped when its own box is checked,
        ' only listed ones skipped when just the list option is on, and all included otherwise.
        If Me.cbSkipAllSundays.Checked = True Then
            FormShowDateDetailsFrm.lblDesc04.Text = "Skipping all Sundays"
        Else
            If Me.chkboxSkipDaysInExclusionList.Checked = True Then
                FormShowDateDetailsFrm.lblDesc04.Text = "Skipping Sundays in exclusion list"
            Else
                FormShowDateDetailsFrm.lblDesc04.Text = "Including all Sundays"
            End If
        End If

        If Me.cbSkipAllSaturdays.Checked = True Then
            FormShowDateDetailsFrm.lblDesc05.Text = "Skipping all Saturdays"
        Else
            If Me.chkboxSkipDaysInExclusionList.Checked = True Then
                FormShowDateDetailsFrm.lblDesc05.Text = "Skipping Saturdays in exclusion list"
            Else
                FormShowDateDetailsFrm.lblDesc05.Text = "Including all Saturdays"
            End If
        End If

        'exclusion list   skipDaysInEclusionList=True
        If Me.chkboxSkipDaysInExclusionList.Checked = True Then
            ' The bare file name of the open list is shown, not its full path.
            FormShowDateDetailsFrm.lblDesc06.Text = "Skipping days in exclusion list"
            FormShowDateDetailsFrm.lblDesc07.Text = modMiscellaneous.sExclusionListFileName
        Else
            FormShowDateDetailsFrm.lblDesc06.Text = "Exclusion list not used"
            FormShowDateDetailsFrm.lblDesc07.Text = ""
        End If

        FormShowDateDetailsFrm.lblHelp.Text = _
            "The offset value is added to or subtracted from the ""base date"" resulting in a ""derived"" date." & vbCrLf & vbCrLf & _
            "A calendar is displayed for month in which the ""derived"" date falls." & vbCrLf & vbCrLf & _
            "Above the calendar a message is displayed stating whether or not an  ""Exclusion List"" was used in the computations." & vbCrLf & vbCrLf & _
            "Below the calendar a message is displayed, if ""Exclusion List"" weekdays were encountered and skipped.  " & _
                        "No message is displayed for skipped days which fall on weekends." & vbCrLf & vbCrLf & _
            """Derived"" day of month background color:" & vbCrLf & _
            "    White - day eligible to participate in computations" & vbCrLf & _
            "    Aqua  - day excluded from computations"



        ' derivedDateTime is the final date of the walk passed in by ProcessExclusions. The base
        ' date shown above is read again from the picker.
        FormShowDateDetailsFrm.lblDerivedDate.Text = "Derived date:  " & vbCrLf & _
                                derivedDateTime.ToLongDateString

        If modMiscellaneous.blnToolTipsAreActive = True Then
            FormShowDateDetailsFrm.ToolTip2.Active = True
        Else
            FormShowDateDetailsFrm.ToolTip2.Active = False
        End If

        ' Handed to the details form through the module, as on the regular path.
        modMiscellaneous.dtDerivedDateCalendar = derivedDateTime
        'Display calendar
        '++++++++++++++++++
        FormShowDateDetailsFrm.ShowDialog()
        FormShowDateDetailsFrm.Dispose()
        FormShowDateDetailsFrm = Nothing

    End Sub

    ''' <summary>
    ''' Replaces any open list with one chosen by the user, in stages. Everything from the previous
    ''' list is cleared first. The file is then picked, size-checked, read line by line into a local
    ''' ArrayList and validated, and only then copied into
    ''' modMiscellaneous.ArrayOfExclusionListDays. Because the shared list is emptied at the start
    ''' and filled only at the end, any failure or cancel leaves no list open. Success narrows the
    ''' boundaries to the list's range and turns on the list option and both weekend skips.
    ''' </summary>
    Private Sub mnuitmOpenExclusionList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmOpenExclusionList.Click
        '=============
        'Functional purpose: This menu item "opens" an Exclusion List.
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================
        Dim ds1 As System.IO.StreamReader
        Dim fs1 As System.IO.FileStream
        Dim strTemp1 As String
        Dim sDate1 As String
        Dim blnErrorHasBeenEncountered As Boolean = False
        Dim tempDate1 As Date
        Dim tempDate2 As Date
        Dim exclusionArrayListLocal As System.Collections.ArrayList = New System.Collections.ArrayList(20)
        Dim iListYear As Integer
        Dim LoopCountB As Integer
        Dim iPlanYear As Integer

        '-----------------------------------------------------------
        ' delete all existing list data
        '-----------------------------------------------------------
        Me.chkboxSkipDaysInExclusionList.Checked = False
        ' The list option was unchecked just above, so its handler has already restored the
        ' default boundaries before the path and the open flag are cleared here.
        modMiscellaneous.sExclusionListPathAndFilename = ""
        Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
        modMiscellaneous.blnAnExclusionListIsOpen = False
        MenuItemExclusionListGreyOrNot()
        Me.statusbar1.Text = ""

        Me.chkboxSkipDaysInExclusionList.Checked = False
        ' Unchecking the weekend boxes runs their handlers, which clear the skip flags. With all
        ' three options off, the handlers also unlock weeks, months and years.
        Me.cbSkipAllSundays.Checked = False
        Me.cbSkipAllSaturdays.Checked = False
        '
        Me.rbTypeWeeks.Enabled = True
        Me.rbTypeMonths.Enabled = True
        Me.rbTypeYears.Enabled = True
        ' Emptied before the dialog, so cancelling the dialog also leaves no list loaded.
        modMiscellaneous.ArrayOfExclusionListDays.Clear()

        'invoke file open dialog to get file to open
        '------------------------------------------------
        Try
            Dim dlg1 As New System.Windows.Forms.OpenFileDialog
            dlg1.Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            dlg1.FilterIndex = 0
            ' The dialog starts in the folder of the last list chosen, which is updated below when
            ' the user picks a file.
            dlg1.InitialDirectory = modMiscellaneous.sLastDirectory1
            dlg1.ReadOnlyChecked = True
            dlg1.Title = "Find and select one Exclusion List file to be opened."
            dlg1.Multiselect = False

            ' Only an OK result continues. The path, folder and file name are stored together, so
            ' the status bar and clipboard items see a matching set.
            If dlg1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'valid filename received

                modMiscellaneous.sExclusionListPathAndFilename = dlg1.FileName
                modMiscellaneous.sExclusionListPath = System.IO.Path.GetDirectoryName(modMiscellaneous.sExclusionListPathAndFilename)
                modMiscellaneous.sExclusionListFileName = System.IO.Path.GetFileName(modMiscellaneous.sExclusionListPathAndFilename)
                dlg1.Dispose()
                dlg1 = Nothing
                modMiscellaneous.sLastDirectory1 = System.IO.Path.GetDirectoryName(modMiscellaneous.sExclusionListPathAndFilename)
            Else
                'didn't select filename for open
                modMiscellaneous.sExclusionListPathAndFilename = ""
                modMiscellaneous.sExclusionListPath = ""
                modMiscellaneous.sExclusionListFileName = ""
                dlg1.Dispose()
                dlg1 = Nothing
                ' Cancel clears the three names and keeps the no-list state already set above.
                Exit Sub
            End If
        Catch ex As Exception
            ' A failure while showing the dialog is reported, and the routine leaves with no list
            ' open.
            InputFileError(sExclusionListPathAndFilename & vbCrLf & vbCrLf & _
                    "Exclusion List can not be processed and is not ""opened""", ex.Message)
            modMiscellaneous.sExclusionListPathAndFilename = ""
            Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
            modMiscellaneous.blnAnExclusionListIsOpen = False
            MenuItemExclusionListGreyOrNot()
            Me.statusbar1.Text = ""
            Exit Sub
        End Try


        Try

            ' FileLen gives the size in bytes. An empty file, or any file under 10 bytes, is
            ' refused before it is opened, because one date line needs at least 10 characters.
            If FileLen(modMiscellaneous.sExclusionListPathAndFilename) = 0 Then
                MsgBox("Exclusion List file empty.  Check with system administrator." & _
                       vbCrLf & vbCrLf & modMiscellaneous.sExclusionListPathAndFilename & _
                       vbCrLf & vbCrLf & "Exclusion List can not be processed and is not ""opened""", _
                                           MsgBoxStyle.Information)
                modMiscellaneous.sExclusionListPathAndFilename = ""
                Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
                modMiscellaneous.blnAnExclusionListIsOpen = False
                MenuItemExclusionListGreyOrNot()
                Me.statusbar1.Text = ""
                Exit Sub
            End If

            If FileLen(modMiscellaneous.sExclusionListPathAndFilename) < 10 Then
                MsgBox("Exclusion list file length less than 10 characters." & vbCrLf & vbCrLf & _
                        "Check with system administrator." & vbCrLf & vbCrLf & _
                        modMiscellaneous.sExclusionListPathAndFilename & vbCrLf & _
                        vbCrLf & "Exclusion List can not be processed and is not ""opened""", _
                        MsgBoxStyle.Information)

                modMiscellaneous.sExclusionListPathAndFilename = ""
                Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
                modMiscellaneous.blnAnExclusionListIsOpen = False
                MenuItemExclusionListGreyOrNot()
                Me.statusbar1.Text = ""
                Exit Sub
            End If

        Catch ex As Exception
            InputFileError(modMiscellaneous.sExclusionListPathAndFilename, ex.Message)
            modMiscellaneous.sExclusionListPathAndFilename = ""
            Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
            modMiscellaneous.blnAnExclusionListIsOpen = False
            MenuItemExclusionListGreyOrNot()
            Me.statusbar1.Text = ""
            Exit Sub
        End Try

        Try
            ' The outer Try covers opening the file and the inner Try covers reading it. The inner
            ' Finally closes the reader, which also closes the file stream, whether reading ends
            ' normally or by exception.
            fs1 = New System.IO.FileStream(modMiscellaneous.sExclusionListPathAndFilename, _
                    IO.FileMode.Open, IO.FileAccess.Read)

            ds1 = New System.IO.StreamReader(fs1)
            Try
                ' Peek returns -1 at end of file, so every line is read, including a last line
                ' without a line break.
                Do While ds1.Peek <> -1
                    strTemp1 = ds1.ReadLine()
                    ' Blank lines are ignored, and so is any line that does not start with a
                    ' digit, which lets a list file carry headings or notes among its dates.
                    If Not Len(strTemp1) = 0 Then
                        If IsNumeric(strTemp1.Substring(0, 1)) Then
                            'found  value1
                            If Len(strTemp1) < 10 Then
                                ' Only the first 10 characters of a date line are parsed, so text
                                ' after them on the same line is ignored. A line that starts with
                                ' a digit but is shorter than 10 characters stops the whole load.
                                Throw New System.Exception( _
                                    "Exclusion list has an invalid date.  Specifically failed line length requirement of 10 characters minimum." _
                                    & vbCrLf & vbCrLf & strTemp1)
                            End If

                            'make act date of line(s) from exclusion list
                            'process all records in input exclusion list
                            '------------------------------------------------
                            sDate1 = strTemp1.Substring(0, 10)
                            Try
                                ' CDate parses with the thread culture, which Load sets to en-US,
                                ' so the first 10 characters are read as a month/day/year date.
                                tempDate1 = CDate(sDate1)
                            Catch
                                blnErrorHasBeenEncountered = True
                            End Try

                            If blnErrorHasBeenEncountered = True Then
                                Throw New System.Exception( _
                                    "Exclusion List contains an invalid date." & _
                                    vbCrLf & vbCrLf & sDate1)
                            End If

                            'Verify this list is in ascending sequence--else exit method
                            If tempDate2 = CDate(Nothing) Then
                                ' tempDate2 starts as the default Date, so the first parsed date
                                ' is simply taken as the previous date for the next comparison.
                                tempDate2 = tempDate1
                            Else
                                'make sure list is in asc order and NO duplicates present
                                If tempDate1 > tempDate2 Then
                                    ' Each date has to be strictly later than the one before. This
                                    ' rejects descending order and duplicates alike, and gives
                                    ' BinarySearch the sorted, unique list it needs.
                                    tempDate2 = tempDate1  'IS ASC  sequence
                                Else
                                    'IS NOT ASC  sequence
                                    Throw New System.Exception( _
                                                   "Exclusion List is not in ascending date sequence or contains duplicate dates." _
                                                    & vbCrLf & vbCrLf & strTemp1)
                                End If
                            End If

                            Try
                                ' Dates are collected in a local list, so a file that fails
                                ' part-way does not disturb the shared list.
                                exclusionArrayListLocal.Add(tempDate1)
                            Catch ex As Exception
                                MsgBox("Critical error occurred during build of array to hold Exclusion List for: " & _
                                        vbCrLf & vbCrLf & modMiscellaneous.sExclusionListPathAndFilename & vbCrLf & vbCrLf & strTemp1 & vbCrLf & vbCrLf & _
                                        "Maybe:" & vbCrLf & "1. Memory resource constrained" & vbCrLf & vbCrLf & _
                                        "See system administrator" & vbCrLf & vbCrLf & ex.Message, _
                                         MsgBoxStyle.Critical)
                                blnErrorHasBeenEncountered = True
                            End Try

                            ' After an Add failure the loop stops. The Finally still closes the
                            ' reader, and the flag makes the routine exit.
                            If blnErrorHasBeenEncountered = True Then
                                Exit Do
                            End If
                        End If
                    End If
                Loop
            Catch ex As Exception
                ' Each validation failure inside the read loop is thrown as an exception and ends
                ' here, where the message is shown and the no-list state is restored.
                InputFileError(modMiscellaneous.sExclusionListPathAndFilename & _
                    vbCrLf & vbCrLf & "Exclusion List can not be processed and is not ""opened""", ex.Message)

                    modMiscellaneous.sExclusionListPathAndFilename = ""
                    Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
                    modMiscellaneous.blnAnExclusionListIsOpen = False
                    MenuItemExclusionListGreyOrNot()
                    Me.statusbar1.Text = ""
                    blnErrorHasBeenEncountered = True
            Finally
                ds1.Close()
            End Try
            ' Leaves once the reader has been closed. The test after the outer Try checks the same
            ' flag again.
            If blnErrorHasBeenEncountered = True Then
                Exit Sub
            End If
        Catch ex As Exception
            ' Reached when the chosen file can't be opened for reading.
            InputFileError(modMiscellaneous.sExclusionListPathAndFilename & _
                        vbCrLf & vbCrLf & "Exclusion List can not be processed and is not ""opened""", _
                        ex.Message)
            blnErrorHasBeenEncountered = True
            Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
            modMiscellaneous.blnAnExclusionListIsOpen = False
            MenuItemExclusionListGreyOrNot()
            Me.statusbar1.Text = ""
            Exit Sub
        End Try

        If blnErrorHasBeenEncountered = True Then
            Exit Sub
        End If

        ' A file with only non-date lines passes the size checks but yields no dates, and is
        ' abandoned here.
        If exclusionArrayListLocal.Count = 0 Then
            MsgBox("Exclusion List contains no dates in it." & vbCrLf & vbCrLf & _
                    modMiscellaneous.sExclusionListPathAndFilename & vbCrLf & vbCrLf & _
                    "Exclusion List abandoned", MsgBoxStyle.Exclamation)
            Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
            modMiscellaneous.blnAnExclusionListIsOpen = False
            MenuItemExclusionListGreyOrNot()
            Me.statusbar1.Text = ""
            Exit Sub
        End If

        ' Fewer than four dates are accepted only if the user answers Yes; No leaves no list open.
        If exclusionArrayListLocal.Count < 4 Then
            If vbYes = MsgBox("Exclusion List contains less than four dates in it." & _
                    vbCrLf & vbCrLf & modMiscellaneous.sExclusionListPathAndFilename & _
                    vbCrLf & vbCrLf & "Continue and use this List?", MsgBoxStyle.YesNo) Then
                'process normally
            Else
                Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
                modMiscellaneous.blnAnExclusionListIsOpen = False
                MenuItemExclusionListGreyOrNot()
                Me.statusbar1.Text = ""
                Exit Sub
            End If
        End If

        '-----------------
        'validate list
        '-----------------
        'validate that the years in the list have no gaps

        iListYear = 0
        LoopCountB = 0
        ' Checks that every calendar year from the first listed date to the last has at least one
        ' date. The walk runs from the last date backwards, with iPlanYear as the expected year:
        ' each date must fall in that year or the one before, and the earlier year then becomes
        ' expected. With dates in years Y+3 and Y+1, walking back from Y+3 finds Y+1, which is
        ' neither Y+3 nor Y+2, so the list is rejected.
        iPlanYear = DatePart(DateInterval.Year, CType(exclusionArrayListLocal.Item(exclusionArrayListLocal.Count - 1), Date))

        For LoopCountB = exclusionArrayListLocal.Count - 1 To 0 Step -1

            iListYear = DatePart(DateInterval.Year, CType(exclusionArrayListLocal.Item(LoopCountB), Date))

            If iListYear = iPlanYear Then
                'its all right
            ElseIf iListYear = iPlanYear - 1 Then
                iPlanYear = iListYear
            Else
                ' A gap ends the routine without setting the open flag. The label already reads
                ' that no list is open, from the reset at the start.
                MsgBox("Exclusion List contains a ""Year"" gap (which is not allowed)." & vbCrLf & vbCrLf & _
                       Format(exclusionArrayListLocal.Item(LoopCountB), "") & vbCrLf & vbCrLf & _
                       "Exclusion list is not ""opened"".", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        'validate NOT less than date 01/01/1753
        'validate NOT greater than date 12/31/9998 
        '  decided not to require exclusion list start 
        ' on the 1st day of the 1st month of a year
        '---------------------------------------------
        If CDate(exclusionArrayListLocal.Item(0)) < #1/1/1753# Then
            MsgBox("Exclusion List contains a date less than 01/01/1753 (which is not allowed)." & vbCrLf & vbCrLf & _
                   Format(exclusionArrayListLocal.Item(0), "") & vbCrLf & vbCrLf & _
                   "Exclusion list is not ""opened"".", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' 1/1/1753 and 12/31/9998 are the limits the date picker accepts and the default
        ' boundaries, so the list's first and last dates can become the picker's MinDate and
        ' MaxDate. Testing only the first and last elements is enough because the list is
        ' ascending.
        If CDate(exclusionArrayListLocal.Item(exclusionArrayListLocal.Count - 1)) > #12/31/9998# Then
            MsgBox("Exclusion List contains a date greater than 12/31/9998 (which is not allowed)." & vbCrLf & vbCrLf & _
                   Format(exclusionArrayListLocal.Item(exclusionArrayListLocal.Count - 1), "") & vbCrLf & vbCrLf & _
                   "Exclusion list is not ""opened"".", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '--------------------------------------------------
        'exclusionArrayList-- exclusion list is now opened 
        '--------------------------------------------------------
        Me.lblExclusionListOpenOrClose.Text = "Exclusion List open is: "
        ' The open flag is set and the menu refreshed before the list option is checked below,
        ' because that check box's handler refuses to turn on while no list is open.
        modMiscellaneous.blnAnExclusionListIsOpen = True
        MenuItemExclusionListGreyOrNot()
        Me.statusbar1.Text = " " + modMiscellaneous.sExclusionListFileName

        'dtDateBoundaryLow holds the oldest date, which can be chosen
        'dtDateBoundaryHigh holds the more recent date, which can be chosen
        modMiscellaneous.dtDateBoundaryLow = CDate(exclusionArrayListLocal.Item(0))
        ' The list option's handler sets these same boundaries again when it is checked below, and
        ' also applies them to the picker.
        modMiscellaneous.dtDateBoundaryHigh = CDate(exclusionArrayListLocal.Item(exclusionArrayListLocal.Count - 1))

        Me.lblDateBoundaryLow.Text = modMiscellaneous.dtDateBoundaryLow.ToShortDateString
        Me.lblDateBoundaryHigh.Text = modMiscellaneous.dtDateBoundaryHigh.ToShortDateString

        ' clear ArrayOfExclusionListDays of data
        ' transfer data from exclusionArrayListLocal into ArrayOfExclusionListDays
        ' ------------------------------------------------------------------------
        modMiscellaneous.ArrayOfExclusionListDays.Clear()
        ' The validated dates are copied, in ascending order, into the shared list that
        ' ProcessExclusions searches.
        For LoopCountB = 0 To exclusionArrayListLocal.Count - 1
            modMiscellaneous.ArrayOfExclusionListDays.Add(exclusionArrayListLocal.Item(LoopCountB))
        Next

        ' Has to come after the shared list is filled and the open flag is set. The handler reads
        ' both, then narrows the picker and locks the unit to days.
        Me.chkboxSkipDaysInExclusionList.Checked = True
        ' Both weekend boxes are turned on as well, so a newly opened list skips every Saturday
        ' and Sunday until the user unchecks them.
        Me.cbSkipAllSundays.Checked = True
        Me.cbSkipAllSaturdays.Checked = True

        '------------------------------------------------------------------------
        'any effective change of skipWeekDayInExclusionList should result in type=day
        '------------------------------------------------------------------------

        Me.rbTypeDays.Checked = True
        ' Repeats the days-only selection and lock that the check box handlers apply.
        Me.rbTypeWeeks.Checked = False
        Me.rbTypeMonths.Checked = False
        Me.rbTypeYears.Checked = False


        Me.rbTypeWeeks.Enabled = False
        Me.rbTypeMonths.Enabled = False
        Me.rbTypeYears.Enabled = False

    End Sub

    ''' <summary>
    ''' Returns to the no-list state: the flag and menu, the stored names, the shared list, all
    ''' three skip options and the default boundaries. Unchecking the list option runs its handler,
    ''' which already restores the boundaries; the explicit calls at the end set them once more.
    ''' </summary>
    Private Sub mnuitmCloseExclusionList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmCloseExclusionList.Click
        '=============
        'Functional purpose: This menu item "closes" an exclusion list
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================

        Me.lblExclusionListOpenOrClose.Text = "No exclusion list ""open""."
        modMiscellaneous.blnAnExclusionListIsOpen = False
        MenuItemExclusionListGreyOrNot()
        '-----------------------------------------------------------
        ' delete all existing list data
        '-----------------------------------------------------------
        modMiscellaneous.sExclusionListPath = ""
        modMiscellaneous.sExclusionListFileName = ""
        modMiscellaneous.sExclusionListPathAndFilename = ""
        Me.statusbar1.Text = ""
        ' With the shared list empty, the list option can't be turned on again until another list
        ' is opened, because its handler requires the open flag.
        modMiscellaneous.ArrayOfExclusionListDays.Clear()

        Me.chkboxSkipDaysInExclusionList.Checked = False
        Me.cbSkipAllSundays.Checked = False
        Me.cbSkipAllSaturdays.Checked = False
        '
        Me.rbTypeWeeks.Enabled = True
        Me.rbTypeMonths.Enabled = True
        Me.rbTypeYears.Enabled = True

        Call SetDateBoundaryLow("#1/1/1753#")
        Call SetDateBoundaryHigh("#12/31/9998#")

    End Sub

    ''' <summary>
    ''' Copies the box's state into blnSkipAllSundaysInEffect, which btnCalculate_Click reads to
    ''' choose the walk. Checking it forces and locks the unit to days, since the walk steps only by
    ''' days. Unchecking unlocks the units only when the Saturday and list boxes are also clear.
    ''' </summary>
    Private Sub cbSkipAllSundays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSkipAllSundays.CheckedChanged
        '=============
        'Functional purpose: In order to remove Sundays from gregorian calculations, type must be at "day" level
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================

        If Me.cbSkipAllSundays.Checked = True Then
            modMiscellaneous.blnSkipAllSundaysInEffect = True
            Me.rbTypeDays.Checked = True
            Me.rbTypeWeeks.Checked = False
            Me.rbTypeMonths.Checked = False
            Me.rbTypeYears.Checked = False
            Me.rbTypeMonths.Enabled = False
            Me.rbTypeYears.Enabled = False
            Me.rbTypeWeeks.Enabled = False
        Else
            modMiscellaneous.blnSkipAllSundaysInEffect = False
        End If

        If Me.cbSkipAllSundays.Checked = False And _
        Not Me.cbSkipAllSaturdays.Checked And _
        Not Me.chkboxSkipDaysInExclusionList.Checked Then

            Me.rbTypeMonths.Enabled = True
            Me.rbTypeYears.Enabled = True
            Me.rbTypeWeeks.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same as the Sunday handler, for Saturdays and blnSkipAllSaturdaysInEffect.
    ''' </summary>
    Private Sub cbSkipAllSaturdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSkipAllSaturdays.CheckedChanged
        '=============
        'Functional purpose: In order to remove Saturdays from gregorian calculations, type must be at "day" level
        'Inputs:
        'Called subroutines:
        'Output:
        '================================================================================

        If Me.cbSkipAllSaturdays.Checked = True Then
            modMiscellaneous.blnSkipAllSaturdaysInEffect = True
            Me.rbTypeDays.Checked = True
            Me.rbTypeWeeks.Checked = False
            Me.rbTypeMonths.Checked = False
            Me.rbTypeYears.Checked = False
            Me.rbTypeMonths.Enabled = False
            Me.rbTypeYears.Enabled = False
            Me.rbTypeWeeks.Enabled = False
        Else
            modMiscellaneous.blnSkipAllSaturdaysInEffect = False
        End If

        If Me.cbSkipAllSundays.Checked = False And _
        Not Me.cbSkipAllSaturdays.Checked And _
        Not Me.chkboxSkipDaysInExclusionList.Checked Then

            Me.rbTypeMonths.Enabled = True
            Me.rbTypeYears.Enabled = True
            Me.rbTypeWeeks.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the today label on each timer tick, so it changes after midnight while the program
    ''' stays open; how often it fires is the timer's own interval setting.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '--------------------------------------
        'Functional purpose:     Update "Todays date" component on main form at 60 second intervals
        '--------------------------------------

        Me.lblTodaysDate.Text = System.DateTime.Now.ToLongDateString

    End Sub

    ''' <summary>
    ''' Shows the full path of the open list, or a notice when no list is open.
    ''' </summary>
    Private Sub mnuitmShowPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmShowPath.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------
        If modMiscellaneous.blnAnExclusionListIsOpen = False Then
            MsgBox("No exclusion list is currently open.", MsgBoxStyle.Information)
            Exit Sub
        End If

        MsgBox("Open exclusion list is:" & vbCrLf & vbCrLf & _
                modMiscellaneous.sExclusionListPathAndFilename, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Asks for a year through frmGetPlanYear, which returns it in
    ''' modMiscellaneous.iViewThisPlanYear, with 0 meaning nothing to show. It then lists the open
    ''' list's dates in that year in a message box, one month name and day per line. When the year
    ''' has 32 or more dates, the list is not shown and the clipboard copy is suggested instead.
    ''' </summary>
    Private Sub mnuitmListExclusionDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmListExclusionDates.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------
        Dim PlanYearB As Boolean = False
        Dim CountOfListEntriesInThisYear As Integer
        Dim tempDate As Date
        Dim YearFromDate As Integer
        Dim DateString As String
        Dim iSeparatorPosition As Integer
        Dim tempString2 As String
        Dim tempString3 As String
        Dim loopCounter As Integer
        '-------------------------------------------------------------------
        If modMiscellaneous.blnAnExclusionListIsOpen = False Then
            MsgBox("No exclusion list is currently open.", MsgBoxStyle.Information)
            Exit Sub
        End If

        '-------------------------------------------------------------------

        Dim frmYear As New frmGetPlanYear
        frmYear.ShowDialog()

        If modMiscellaneous.iViewThisPlanYear = 0 Then
            frmYear.Dispose()
            frmYear = Nothing
            Exit Sub
        Else
            frmYear.Dispose()
            frmYear = Nothing
        End If
        '-------------------------------------------------------------------

        PlanYearB = False
        ' Format with 0000 pads the year to four digits in the heading.
        Dim sDatesMessage As String = "Exclusion list dates for year: " & _
                Format(modMiscellaneous.iViewThisPlanYear, "0000") & "    " & vbCrLf & vbCrLf & _
                modMiscellaneous.sExclusionListPathAndFilename & _
                vbCrLf & vbCrLf

        For loopCounter = 0 To modMiscellaneous.ArrayOfExclusionListDays.Count - 1
            ' The whole shared list is scanned, and only dates whose year equals the requested one
            ' are added and counted.
            YearFromDate = DatePart(DateInterval.Year, CType(modMiscellaneous.ArrayOfExclusionListDays.Item(loopCounter), Date))
            If YearFromDate = modMiscellaneous.iViewThisPlanYear Then
                'found a day in exclusion list which has VIEW TIS YEAR year
                PlanYearB = True
                CountOfListEntriesInThisYear += 1

                tempDate = CDate(modMiscellaneous.ArrayOfExclusionListDays.Item(loopCounter))
                DateString = tempDate.ToLongDateString

                ' The en-US long date has the form dddd, MMMM d, yyyy. Cutting at the first space
                ' drops the day name, and cutting at the next comma drops the year, leaving a
                ' leading space, the month name and the day.
                iSeparatorPosition = DateString.IndexOf(" ")
                tempString2 = DateString.Substring(iSeparatorPosition)
                iSeparatorPosition = tempString2.IndexOf(",")
                tempString3 = tempString2.Substring(0, iSeparatorPosition)

                sDatesMessage = sDatesMessage & tempString3 & vbCrLf
            End If
        Next

        Try

            If PlanYearB = True Then
                ' The count comes from the loop above, so a year with many dates produces the
                ' suggestion text instead of an oversized message box.
                If CountOfListEntriesInThisYear >= 32 Then
                    Dim msgLocal As String = "Year " & Format(modMiscellaneous.iViewThisPlanYear, "0000") & " dates available exceed capability of this feature."
                    MsgBox(msgLocal & vbCrLf & vbCrLf & _
                        "Suggest using exclusion list ""Copy to clipboard"" feature, and then pasting into a temporary NotePad document.", MsgBoxStyle.Information)
                Else
                    MsgBox(sDatesMessage, MsgBoxStyle.Information)
                End If
            Else
                MsgBox("No exclusion list years match the year input.", _
                                    MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox("Error" & vbCrLf & vbCrLf & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Copies the open list's folder to the clipboard. Any exception from the clipboard call is
    ''' ignored.
    ''' </summary>
    Private Sub mnuitmPathOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmPathOnly.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try

            If modMiscellaneous.blnAnExclusionListIsOpen = True Then
                System.Windows.Forms.Clipboard.SetDataObject(modMiscellaneous.sExclusionListPath)
            Else
                MsgBox("No exclusion list ""open"".", MsgBoxStyle.Information)
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Copies the open list's bare file name to the clipboard, ignoring clipboard exceptions the
    ''' same way.
    ''' </summary>
    Private Sub mnuitmFileNameOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmFileNameOnly.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try

            If modMiscellaneous.blnAnExclusionListIsOpen = True Then
                System.Windows.Forms.Clipboard.SetDataObject(modMiscellaneous.sExclusionListFileName)
            Else
                MsgBox("No exclusion list ""open"".", MsgBoxStyle.Information)
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Copies the open list's full path and file name to the clipboard, ignoring clipboard
    ''' exceptions the same way.
    ''' </summary>
    Private Sub mnuitmBothPathAndFilename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmBothPathAndFilename.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try
            If modMiscellaneous.blnAnExclusionListIsOpen = True Then
                System.Windows.Forms.Clipboard.SetDataObject(modMiscellaneous.sExclusionListPathAndFilename)
            Else
                MsgBox("No exclusion list ""open"".", MsgBoxStyle.Information)
            End If

        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Enables the currently-opened-list submenu only while a list is open. It reads the flag, so
    ''' it has to be called after the flag changes, as the load, open and close routines do.
    ''' </summary>
    Private Sub MenuItemExclusionListGreyOrNot()
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        If modMiscellaneous.blnAnExclusionListIsOpen = True Then
            Me.mnuitmCurrentlyOpenedList.Enabled = True
        Else
            Me.mnuitmCurrentlyOpenedList.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Shows fixed instructions for repairing the installation through the Windows control panel;
    ''' it changes nothing itself.
    ''' </summary>
    Private Sub mnuitmDateWhizRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmDateWhizRepair.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:  
        'Called subroutines:  
        'Output: 
        '--------------------------------------
        Dim sMessage As String
        sMessage = "If the DateWhiz application behavior seems erratic or incorrect," & vbCrLf & _
                     "then repairing DateWhiz has the effect of restoring DateWhiz" & vbCrLf & _
                     "back to its install configuration (files, icons, shortcuts, exe, DLLs, etc.)." _
                    & vbCrLf & vbCrLf & _
                    "Steps to repair DateWhiz:" & vbCrLf & vbCrLf & _
                    "a.  Select ""start"" on Windows task menu bar" & vbCrLf & _
                    "b.  Select ""settings"" next" & vbCrLf & _
                    "c.  Select ""Control Panel"" next" & vbCrLf & _
                    "d.  Find ""Add/Remove programs"" and double click" & ChrW(160) & vbCrLf & _
                    "e.  Scroll thru list and single click on ""DateWhiz""" & vbCrLf & _
                    "f.   Click button ""Change""" & vbCrLf & _
                    "g.  Select radio button titled ""Repair DateWhiz""" & vbCrLf & _
                    "h.  Click ""Finish"" button" & vbCrLf & _
                    "i.   Click ""Close"" button" & vbCrLf & _
                    "j.   Exit ""Add/Remove programs"""

        MsgBox(sMessage, MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Copies the current low boundary as a long date. It holds the default or the open list's
    ''' first date, whichever was set last.
    ''' </summary>
    Private Sub mnuitmDateBoundaryLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmDateBoundaryLow.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try
            System.Windows.Forms.Clipboard.SetDataObject(modMiscellaneous.dtDateBoundaryLow.ToLongDateString)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current high boundary as a long date, either the default or the open list's last
    ''' date.
    ''' </summary>
    Private Sub mnuitmDateBoundaryHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmDateBoundaryHigh.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try
            System.Windows.Forms.Clipboard.SetDataObject(modMiscellaneous.dtDateBoundaryHigh.ToLongDateString)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Copies every listed date to the clipboard, one short date per line. With no list loaded the
    ''' text stays Nothing; any exception from the clipboard call is ignored.
    ''' </summary>
    Private Sub mnuitmListDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmListDates.Click
        '--------------------------------------
        'Functional purpose:
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Try
            Dim DateObj As Date
            Dim sLocal As String

            For i As Integer = 0 To modMiscellaneous.ArrayOfExclusionListDays.Count - 1
                DateObj = CType(modMiscellaneous.ArrayOfExclusionListDays.Item(i), Date)
                sLocal += DateObj.ToShortDateString
                sLocal += vbCrLf
            Next

            System.Windows.Forms.Clipboard.SetDataObject(sLocal)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Runs the list-generation wizard as three modal forms in order. Each form is shown only if
    ''' the previous one was not cancelled. This form is hidden meanwhile and shown again at the
    ''' end, whatever the outcome. The three forms decide what is produced; this routine only
    ''' sequences them.
    ''' </summary>
    Private Sub mnuitmGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmGenerate.Click
        '--------------------------------------
        'Functional purpose: 
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Dim GenFrmA1 As New frmGenGetYear
        Dim GenFrmB1 As New frmGenOptions
        Dim GenFrmC1 As New frmGenFinal
        Me.Hide()

        If GenFrmA1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            GenFrmA1.Dispose()
            GenFrmA1 = Nothing
        Else
            'process next child form--options
            GenFrmA1.Dispose()
            GenFrmA1 = Nothing

            If GenFrmB1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                'user canceled this form--exit back to main window
                GenFrmB1.Dispose()
                GenFrmB1 = Nothing

            Else
                'process next child form--get years
                GenFrmB1.Dispose()
                GenFrmB1 = Nothing

                If GenFrmC1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    'user canceled this form--exit back to main window
                    GenFrmC1.Dispose()
                    GenFrmC1 = Nothing
                Else
                    'end of Generate processing
                    GenFrmC1.Dispose()
                    GenFrmC1 = Nothing
                End If
            End If

        End If
        Me.Show()

    End Sub

    ''' <summary>
    ''' Hides this form while the modal append form is open. Either result disposes that form and
    ''' shows this one again.
    ''' </summary>
    Private Sub mnuitmAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmAppend.Click
        '--------------------------------------
        'Functional purpose: 
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Dim AppendFrmA1 As New frmAppend

        Me.Hide()

        If AppendFrmA1.ShowDialog = _
            Windows.Forms.DialogResult.Cancel Then
            AppendFrmA1.Dispose()
            AppendFrmA1 = Nothing


        Else
            AppendFrmA1.Dispose()
            AppendFrmA1 = Nothing
        End If
        Me.Show()

    End Sub

    ''' <summary>
    ''' Two-step extract wizard, run without hiding this form. The second form's picker range is
    ''' taken from modMiscellaneous.dtExtractDateBoundaryLow and High only after the first form has
    ''' closed with a result other than Cancel.
    ''' </summary>
    Private Sub mnuitmExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmExtract.Click
        '--------------------------------------
        'Functional purpose: 
        'Inputs:
        'Called subroutines:
        'Output:  
        '--------------------------------------
        '----------------------------------------------

        Dim ExtFrmA1 As New frmExtractGetFilenames
        Dim ExtFrmB1 As New frmExtractOptions
        If ExtFrmA1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ExtFrmA1.Dispose()
            ExtFrmA1 = Nothing
        Else
            'process next child form
            ExtFrmA1.Dispose()
            ExtFrmA1 = Nothing

            'Assign lowest and highest date for sEndDate datetimepicker
            'NOTE: this is needed after name has been picked
            'done here so that form ExtFrmB1 is only instanced once and showing dialog once
            ExtFrmB1.DateTimePicker1.MinDate = modMiscellaneous.dtExtractDateBoundaryLow
            ExtFrmB1.DateTimePicker1.MaxDate = modMiscellaneous.dtExtractDateBoundaryHigh

            If ExtFrmB1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                'user canceled this form
                ExtFrmB1.Dispose()
                ExtFrmB1 = Nothing
            Else
                'process next child form 
                ExtFrmB1.Dispose()
                ExtFrmB1 = Nothing
            End If
        End If

    End Sub


    ''' <summary>
    ''' Two-step edit wizard, sequenced like Generate: it hides this form, stops at the first
    ''' Cancel, disposes each form after use and shows this form again.
    ''' </summary>
    Private Sub mnuitemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemEdit.Click
        '--------------------------------------
        'Functional purpose: 
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        Dim EditFrmA1 As New frmEditGetFilename
        Dim EditFrmB1 As New frmEditFinal

        Me.Hide()

        If EditFrmA1.ShowDialog = _
            Windows.Forms.DialogResult.Cancel Then
            'Redisplay mainform---user canceled
            EditFrmA1.Dispose()
            EditFrmA1 = Nothing

        Else
            'process next child form
            EditFrmA1.Dispose()
            EditFrmA1 = Nothing

            If EditFrmB1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                'user canceled this form
                EditFrmB1.Dispose()
                EditFrmB1 = Nothing

            Else
                'end of Edit processing
                EditFrmB1.Dispose()
                EditFrmB1 = Nothing
            End If
        End If
        Me.Show()

    End Sub
#Region "Registration Nag Screen"
    ''' <summary>
    ''' Reports that the program is already registered when modMiscellaneous.blnPgmIsRegistered is
    ''' set; otherwise it shows frmNag modally.
    ''' </summary>
    Public Sub RegisterDateWhiz()
        '--------------------------------------
        'Functional purpose:            
        'Inputs:
        'Called subroutines:
        'Output:
        '--------------------------------------

        If modMiscellaneous.blnPgmIsRegistered Then
            MsgBox("DateWhiz is already registered.  Thank You!!")
        Else
            Dim regNag As New frmNag
            regNag.ShowDialog()
            regNag = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Menu entry that runs the registration check above.
    ''' </summary>
    Private Sub mnuitmRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmRegistration.Click

        RegisterDateWhiz()
    End Sub
#End Region

End Class
