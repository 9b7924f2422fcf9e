' Shows one month at a time of the year in iYearToBeGenerated on a 7-by-6 grid of day labels, and
' lets the user toggle days into or out of the shared exclusion array ArrayForGenExclusions. Load
' sets the year boundaries and the current month, fills myLblDays with the 42 labels in grid
' order, then draws January. BuildCalendar numbers and colours the labels for
' dtCurrentCalendarMonthYear; the Back and Forward buttons step that month within the year and
' redraw it. Each day-label click binary-searches the array and then inserts or deletes that date
' through InsertIntoArray or DeleteFromArray. That search only works because both helpers keep the
' array sorted ascending, with iNbrOfEntriesInExclusionListArray equal to its length.
Partial Public Class frmGenFinal
    Inherits System.Windows.Forms.Form

    Private Sub frmGenFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Help text is rebuilt on every load so that it shows the year currently being generated.
        Dim sMessageToUser As String = "Click a date to either select it or deselect it." & vbCrLf & vbCrLf & _
            "A date with an aqua background will be included in the exclusion list to be generated." & vbCrLf & vbCrLf & _
            "A date with a white background will not be included in the exclusion list to be generated." & vbCrLf & vbCrLf & _
            "Calendar dates are restricted to year " & Format(iYearToBeGenerated, "0000") & vbCrLf & vbCrLf & _
            "Verify all months contain the exclusion days desired, before clicking ""Generate List"" button."

        ' The shared blnToolTipsAreActive flag turns this form's tooltips on or off.
        If blnToolTipsAreActive = True Then
            ToolTip2.Active = True
        Else
            ToolTip2.Active = False
        End If

        lblHelp.Text = sMessageToUser

        '### Global Variable Assignment Section ###
        dtListBoundaryLow = CDate("01/01/" & Format(iYearToBeGenerated, "0000"))
        ' Both boundaries fall in the same year, so navigation can never leave iYearToBeGenerated.
        ' The click handlers depend on this, because they build dates from iYearToBeGenerated
        ' rather than from the displayed month's year.
        dtListBoundaryHigh = CDate("12/31/" & Format(iYearToBeGenerated, "0000"))

        ' Navigation starts at January 1. DateAdd by whole months from the first of a month always
        ' lands on the first of another month.
        dtCurrentCalendarMonthYear = dtListBoundaryLow
        '### End of Global Variable Assignment Section ###

        Call BuildLabelControlCollection()
        ' The label collection must be filled before the calendar is built, because BuildCalendar
        ' only walks myLblDays.
        Call BuildCalendar(dtListBoundaryLow)

    End Sub

    ''' <summary>
    ''' Adds the 42 day labels (six weeks of seven days) in grid order. Each label's position in
    ''' myLblDays is its cell number, which BuildCalendar uses to place day numbers. Calling this a
    ''' second time would append duplicates.
    ''' </summary>
    Private Sub BuildLabelControlCollection()

        Try

            ' The order must run from lbl01 (top-left, Sunday of the first row) to lbl42
            ' (bottom-right).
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

        Catch ex As Exception
            MsgBox("Critical err." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid for the month containing TheDate. First it shifts the day numbers by the
    ''' weekday of the 1st and blanks the cells outside the month. Then it paints trailing blank
    ''' cells black and marks aqua every shown day that is present in ArrayForGenExclusions. Any
    ''' exception is reported in a message box rather than rethrown.
    ''' </summary>
    Private Sub BuildCalendar(ByVal TheDate As Date)

        Dim sWeekDay As String
        Dim iDayNbr As Integer
        Dim iYear, iMonth As Integer
        Dim sLookUpDate As String
        Dim sCompiledDate As String
        Dim sMonth As String
        Dim dt As Date
        Dim sFirstOfMonthLongDate As String
        Dim iLastDayOfMonth As Integer

        Try

            iMonth = DatePart(DateInterval.Month, TheDate)
            iYear = DatePart(DateInterval.Year, TheDate)

            '### Print month and year label
            Select Case iMonth
                Case 1
                    sMonth = "January"
                Case 2
                    sMonth = "February"
                Case 3
                    sMonth = "March"
                Case 4
                    sMonth = "April"
                Case 5
                    sMonth = "May"
                Case 6
                    sMonth = "June"
                Case 7
                    sMonth = "July"
                Case 8
                    sMonth = "August"
                Case 9
                    sMonth = "September"
                Case 10
                    sMonth = "October"
                Case 11
                    sMonth = "November"
                Case 12
                    sMonth = "December"
                Case Else
                    ' DatePart always returns 1 to 12 for a valid Date, so this branch only guards
                    ' the Select.
                    Throw New Exception("Calendar Month invalid.")
            End Select

            lblDerivedMonthAndYear.Text = sMonth & ", " & Format(iYear, "0000")

            ' The day count sets the upper cut-off for the label numbering, for example 29 for
            ' February in a leap year.
            iLastDayOfMonth = Date.DaysInMonth(DatePart(DateInterval.Year, TheDate), _
                DatePart(DateInterval.Month, TheDate))

            '### Derive first day of month value ### 
            sCompiledDate = CStr(DatePart(DateInterval.Month, TheDate)) & "/01/" & _
                CStr(DatePart(DateInterval.Year, TheDate))
            ' The first of the month is rebuilt from text, so CDate parses it with the current
            ' culture's date order.
            dt = CDate(sCompiledDate)

            '### Now obtain the weekday name for first day of month
            sFirstOfMonthLongDate = dt.ToLongDateString

            '### Using weekday name for day of month, process to print month
            If sFirstOfMonthLongDate.StartsWith("Sun") Then
                ' The weekday is read from the first three letters of the long date string. This
                ' assumes English day names at the start of that string; with no match, no branch
                ' runs and the labels keep their old numbers.
                sWeekDay = "Sun"
                ' Each branch starts the counter at 1 minus the number of cells before the 1st.
                ' Sunday gives 1, Monday 0, and so on down to Saturday -5, so label k shows day k
                ' minus that offset.
                iDayNbr = 1 'Actual day number is one
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Mon") Then

                sWeekDay = "Mon"
                ' Label 1 gets day 0 and is blanked, so the 1st lands in the Monday cell, label 2.
                iDayNbr = 0
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr = 0 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Tue") Then

                sWeekDay = "Tue"
                iDayNbr = -1
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Wed") Then

                sWeekDay = "Wed"
                ' Worked example for a 31-day month starting Wednesday: labels 1–3 are blank,
                ' label 4 shows "01", label 34 shows "31", and labels 35–42 are blank.
                iDayNbr = -2
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Thu") Then

                sWeekDay = "Thu"
                iDayNbr = -3
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Fri") Then

                sWeekDay = "Fri"
                iDayNbr = -4
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            ElseIf sFirstOfMonthLongDate.StartsWith("Sat") Then

                sWeekDay = "Sat"
                ' Saturday start: day 1 is label 6, so a 31-day month reaches label 36 and fills
                ' part of a sixth row.
                iDayNbr = -5
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then myLblDay.Text = ""
                    If iDayNbr > iLastDayOfMonth Then myLblDay.Text = ""
                    iDayNbr += 1
                Next

            End If

            ' Every cell is reset to white first, so colours from the previously shown month do
            ' not carry over.
            For Each myLblDay In myLblDays
                myLblDay.BackColor = System.Drawing.Color.White
            Next

            '### Derive last day of month and select cell in control array labels ###
            iDayNbr = 0
            ' Paints black the blank cells from the 36th onward, which make up the unused sixth
            ' row. When label 36 is blank, the counter is pulled back to 35, so the next label
            ' again counts as 36 and is tested too. Labels 36–42 then all turn black. If label 36
            ' holds a date, the counter moves past 36 and nothing is blacked.
            For Each myLblDay In myLblDays
                iDayNbr += 1
                If iDayNbr = 36 Then
                    If myLblDay.Text = "" Then
                        myLblDay.BackColor = Color.Black
                        iDayNbr = iDayNbr - 1
                    End If
                End If
            Next
            '### End of Derive last day of month ###

            '### Found one or more entries in array for Exclusion for the selected year ###
            '### Next identify if any of these are on display for the calendar month and year
            ' being displayed, and highlight them
            If iNbrOfEntriesInExclusionListArray > 0 Then
                ' Only non-blank cells are looked up, so blank and black cells keep their colour.
                For Each myLblDay In myLblDays
                    ' Cells that stayed blank have empty text. The "00" test also skips a day-0
                    ' cell.
                    If myLblDay.Text <> "" And myLblDay.Text <> "00" Then
                        sLookUpDate = "#" & Format(iMonth, "00") & "/" & myLblDay.Text & "/" & _
                            Format(iYear, "0000") & "#"
                        myLookUpDate = CDate(sLookUpDate)
                        ' BinarySearch returns a non-negative index only on an exact match, and it
                        ' is correct only because the array is kept sorted ascending.
                        iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
                        If iIndexLocnOfArrayEntry < 0 Then
                            myLblDay.BackColor = System.Drawing.Color.White
                        Else
                            myLblDay.BackColor = System.Drawing.Color.Aqua
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            MsgBox("Critical err." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the view back one month, but stops at the January of the generated year. The empty
    ''' Catch silently ignores any error during the rebuild.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Try

            Dim iYear As Integer = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            Dim iMonth As Integer = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            ' Year and month must both match the lower boundary. Comparing only the month would
            ' wrongly stop in other years.
            If iYear = DatePart(DateInterval.Year, dtListBoundaryLow) And _
                iMonth = DatePart(DateInterval.Month, dtListBoundaryLow) Then
                Return
            Else

                ' Stepping back from the first of a month stays on the first, for example 1 March
                ' becomes 1 February.
                dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, -1, dtCurrentCalendarMonthYear)

                '### Rebuild calendar
                Call BuildCalendar(dtCurrentCalendarMonthYear)

            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of btnBack_Click, bounded by December of the generated year.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click

        Try

            Dim iYear As Integer = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            Dim iMonth As Integer = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            If iYear = DatePart(DateInterval.Year, dtListBoundaryHigh) And _
                iMonth = DatePart(DateInterval.Month, dtListBoundaryHigh) Then
                Return
            Else

                dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, 1, dtCurrentCalendarMonthYear)

                '### Rebuild calendar
                Call BuildCalendar(dtCurrentCalendarMonthYear)

            End If

        Catch
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cancel tells the caller to discard the result. Edits already made to the shared array
        ' are not rolled back here.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds ThisDate to ArrayForGenExclusions in ascending date order. It copies entries into a
    ''' working array one slot larger, inserts the new date ahead of the first later entry, then
    ''' resizes and copies back. Example: [5 Jan, 20 Jan] plus 10 Jan becomes [5 Jan, 10 Jan, 20
    ''' Jan], with the count at 3.
    ''' </summary>
    Private Sub InsertIntoArray(ByVal ThisDate As Date)

        Dim blnActionTaken As Boolean = True
        ' Declaring the array with upper bound equal to the current count gives count+1 slots,
        ' which is room for the new date.
        Dim dtWorkingArray(iNbrOfEntriesInExclusionListArray) As Date   'Date Array used for Date entries
        Dim i, iInsertLocn As Integer

        ' An empty list still keeps one slot (DeleteFromArray leaves ReDim (0)), so the first date
        ' goes directly into slot 0.
        If iNbrOfEntriesInExclusionListArray = 0 Then
            ArrayForGenExclusions(0) = ThisDate
            iNbrOfEntriesInExclusionListArray = 1
        Else

            '### Copy current listing to a working array, inserting ThisDate in date order
            Dim iArrayPointer As Integer = 0
            For iInsertLocn = 0 To ArrayForGenExclusions.GetUpperBound(0)

                ' The strict ">" means an equal date would be placed after the existing one. The
                ' click handlers only insert dates that were not found.
                If ArrayForGenExclusions(iInsertLocn) > ThisDate Then
                    ' iInsertLocn is now at a date later than ThisDate so insert ThisDate value
                    dtWorkingArray(iArrayPointer) = ThisDate
                    iArrayPointer += 1
                    blnActionTaken = False
                    ' Exit For leaves iInsertLocn on the later entry, so the copy of the remaining
                    ' entries starts with that entry.
                    Exit For
                Else
                    dtWorkingArray(iArrayPointer) = ArrayForGenExclusions(iInsertLocn)
                    iArrayPointer += 1
                End If

            Next

            '### Beyond the Exit For loop, test to see if ThisDate has been inserted
            If blnActionTaken = True Then
                '### ThisDate was not inserted. Instead it is expected as this is the spot to write it to
                dtWorkingArray(iArrayPointer) = ThisDate
            Else
                '### Transfer the remaining entries from the original array
                For iInsertLocn = iInsertLocn To ArrayForGenExclusions.GetUpperBound(0)
                    ' This continues from the entry that triggered the insert, shifting each
                    ' remaining entry one slot to the right.
                    dtWorkingArray(iArrayPointer) = ArrayForGenExclusions(iInsertLocn)
                    iArrayPointer += 1
                Next
            End If

            '### Increase array size by 1 to facilitate the insert
            iNbrOfEntriesInExclusionListArray += 1
            ' ReDim without Preserve clears the array, so the loop below must copy every entry
            ' back.
            ReDim ArrayForGenExclusions(iNbrOfEntriesInExclusionListArray - 1)

            '### Copy from working array the updated list back to main array
            For i = 0 To dtWorkingArray.GetUpperBound(0)
                ArrayForGenExclusions(i) = dtWorkingArray(i)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Removes ThisDate from the sorted array by copying every other entry into a working array one
    ''' slot smaller. Remaining entries keep their order, so the array stays valid for BinarySearch.
    ''' The count is rebuilt from the entries kept.
    ''' </summary>
    Private Sub DeleteFromArray(ByVal ThisDate As Date)

        Dim blnActionTaken As Boolean = True
        Dim dtWorkingArray(0) As Date   'Date Array used for Date entries
        Dim i, iInsertLocn As Integer

        '### Determine if just one entry exists. If only entry is to be deleted,
        ' array needs to be destroyed, otherwise an error occurs on main array
        If iNbrOfEntriesInExclusionListArray < 2 Then
            ' With one or no entries, the list is simply emptied to a single default slot and the
            ' count set to zero. ThisDate is not compared here.
            ReDim ArrayForGenExclusions(0)
            iNbrOfEntriesInExclusionListArray = 0
            Exit Sub
        End If

        ' Upper bound count-2 gives count-1 slots, for example 3 entries become 2 slots.
        ReDim dtWorkingArray(iNbrOfEntriesInExclusionListArray - 2)
        blnActionTaken = True

        Dim iArrayPointer As Integer = 0
        ' The count is recomputed below as entries are copied, so it ends at the number kept.
        iNbrOfEntriesInExclusionListArray = 0

        For iInsertLocn = 0 To ArrayForGenExclusions.GetUpperBound(0)

            ' Every entry equal to ThisDate is dropped.
            If ArrayForGenExclusions(iInsertLocn) = ThisDate Then
                blnActionTaken = False
            Else
                dtWorkingArray(iArrayPointer) = ArrayForGenExclusions(iInsertLocn)
                iArrayPointer += 1
                iNbrOfEntriesInExclusionListArray += 1
            End If

        Next

        ' The message appears when no entry equalled ThisDate.
        If blnActionTaken = True Then MsgBox("Delete from array failed.")

        '### Decrease array size by 1 to complete the deletion
        ReDim ArrayForGenExclusions(iNbrOfEntriesInExclusionListArray - 1)

        '### Copy from working array the updated list back to main array
        For i = 0 To dtWorkingArray.GetUpperBound(0)
            ' The working array already holds the kept entries in their original ascending order.
            ArrayForGenExclusions(i) = dtWorkingArray(i)
        Next

    End Sub

    ''' <summary>
    ''' Toggles the date in this cell. A date not in the list is painted aqua and inserted; one
    ''' already listed is painted white and removed. Blank cells do nothing.
    ''' </summary>
    Private Sub lbl01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl01.Click

        If lbl01.Text <> "" And lbl01.Text <> "00" Then

            ' The date is built from the displayed month, the label's two-digit day and
            ' iYearToBeGenerated. In the form's default layout, lbl01 shows "01" only when the
            ' month starts on a Sunday.
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl01.Text & "/" & _
                Format(iYearToBeGenerated, "0000") & "#")
            ' The search runs even when the count is zero, in which case the array holds one
            ' default slot.
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

            ' A negative result means not found, so the date is added. The colour is set before
            ' the array changes.
            If iIndexLocnOfArrayEntry < 0 Then
                lbl01.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl01.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl01_Click, for the second grid cell.
    ''' </summary>
    Private Sub lbl02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl02.Click

        If lbl02.Text <> "" And lbl02.Text <> "00" Then

            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl02.Text & "/" & _
                Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl02.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl02.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl01_Click, for the third grid cell.
    ''' </summary>
    Private Sub lbl03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl03.Click

        If lbl03.Text <> "" And lbl03.Text <> "00" Then

            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl03.Text & "/" & _
                Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl03.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl03.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl01_Click, for the fourth grid cell (Wednesday of the first row).
    ''' </summary>
    Private Sub lbl04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl04.Click

        If lbl04.Text <> "" And lbl04.Text <> "00" Then

            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl04.Text & "/" & _
                Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl04.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl04.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If

        End If

    End Sub
End Class
