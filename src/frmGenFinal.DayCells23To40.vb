' Lets the user mark or unmark days of the displayed month as exclusions by clicking the day-cell
' labels lbl23 to lbl40. Each of the eighteen click handlers builds a date from the label's day
' text, the month of dtCurrentCalendarMonthYear and the year in iYearToBeGenerated. It then looks
' the date up in ArrayForGenExclusions. A miss adds the date and paints the cell Aqua, and a hit
' removes it and paints the cell White, so the colour mirrors membership. The handlers share the
' myLookUpDate and iIndexLocnOfArrayEntry fields, and each click overwrites them.
' Array.BinarySearch only returns a correct result while ArrayForGenExclusions stays sorted in
' ascending date order.
Partial Public Class frmGenFinal
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Day-cell labels of the calendar grid. They are declared WithEvents because the click
    ''' handlers below attach to them through Handles clauses, and removing WithEvents would stop
    ''' those clauses from compiling. Each label's Text holds the day number it shows. A cell whose
    ''' Text is empty or "00" is treated as holding no day.
    ''' </summary>
    Friend WithEvents lbl29 As System.Windows.Forms.Label
    Friend WithEvents lbl23 As System.Windows.Forms.Label
    Friend WithEvents lbl24 As System.Windows.Forms.Label
    Friend WithEvents lbl25 As System.Windows.Forms.Label
    Friend WithEvents lbl26 As System.Windows.Forms.Label
    Friend WithEvents lbl27 As System.Windows.Forms.Label
    Friend WithEvents lbl28 As System.Windows.Forms.Label
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents lbl31 As System.Windows.Forms.Label
    Friend WithEvents lbl32 As System.Windows.Forms.Label
    Friend WithEvents lbl33 As System.Windows.Forms.Label
    Friend WithEvents lbl34 As System.Windows.Forms.Label
    Friend WithEvents lbl35 As System.Windows.Forms.Label
    Friend WithEvents lbl36 As System.Windows.Forms.Label
    Friend WithEvents lbl37 As System.Windows.Forms.Label
    Friend WithEvents lbl38 As System.Windows.Forms.Label
    Friend WithEvents lbl39 As System.Windows.Forms.Label
    Friend WithEvents lbl40 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Toggles the exclusion state of the day shown in lbl23. Nothing is returned; the result is
    ''' the changed BackColor and the array change made by InsertIntoArray or DeleteFromArray.
    ''' </summary>
    Private Sub lbl23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl23.Click

        ' Cells with no day, meaning empty text or "00", are ignored, so clicking them changes
        ' neither the colour nor the array. VB's And evaluates both comparisons, which does no
        ' harm here because both are plain string tests.
        If lbl23.Text <> "" And lbl23.Text <> "00" Then
            ' The string is built month first, then day, then year. Format pads the month to two
            ' digits and the year to four, so month 3 becomes "03" and year 987 becomes "0987".
            ' The day text is inserted exactly as the label shows it. Only the month is read from
            ' dtCurrentCalendarMonthYear; the year comes from iYearToBeGenerated.
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl23.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            ' BinarySearch returns the index of a matching element, or a negative number (the
            ' complement of the insertion point) when the date is absent. With an unsorted array a
            ' present date can be reported as absent.
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            ' A negative index means the day is not yet excluded, so this click adds it.
            If iIndexLocnOfArrayEntry < 0 Then
                lbl23.BackColor = Color.Aqua
                ' The cell turns Aqua before the insert, so the colour already shows the new state
                ' when InsertIntoArray runs.
                InsertIntoArray(myLookUpDate)
            Else
                lbl23.BackColor = Color.White
                ' A non-negative index means the date is already present, so this click removes it
                ' and restores the White background.
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl24. Clicking the cell twice first adds the date and then removes it,
    ''' leaving the cell White and the array as it was.
    ''' </summary>
    Private Sub lbl24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl24.Click

        If lbl24.Text <> "" And lbl24.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl24.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl24.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl24.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl25. myLookUpDate and iIndexLocnOfArrayEntry are shared form fields rather
    ''' than locals, so they hold this click's values until the next handler overwrites them.
    ''' </summary>
    Private Sub lbl25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl25.Click

        If lbl25.Text <> "" And lbl25.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl25.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl25.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl25.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl26. If dtCurrentCalendarMonthYear and iYearToBeGenerated disagree on the
    ''' year, the date is built with the year in iYearToBeGenerated.
    ''' </summary>
    Private Sub lbl26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl26.Click

        If lbl26.Text <> "" And lbl26.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl26.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl26.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl26.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl27. The lookup compares complete Date values, so the date built here must
    ''' equal the stored entry exactly to be found and removed.
    ''' </summary>
    Private Sub lbl27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl27.Click

        If lbl27.Text <> "" And lbl27.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl27.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl27.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl27.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl28. The branch is chosen only by the search result, not by the cell's
    ''' current colour. A cell whose colour was set elsewhere is therefore corrected by the next
    ''' click.
    ''' </summary>
    Private Sub lbl28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl28.Click

        If lbl28.Text <> "" And lbl28.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl28.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl28.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl28.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl29. If the day text does not form a valid day for the month, for example
    ''' 31 in a 30-day month, CDate raises an exception and neither the colour nor the array
    ''' changes.
    ''' </summary>
    Private Sub lbl29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl29.Click

        If lbl29.Text <> "" And lbl29.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl29.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl29.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl29.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl30. In a month with fewer than 30 days, this cell needs empty or "00"
    ''' text to stay inert.
    ''' </summary>
    Private Sub lbl30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl30.Click

        If lbl30.Text <> "" And lbl30.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl30.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl30.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl30.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl31. This is the highest day any month has, so a 31 here is valid only for
    ''' 31-day months.
    ''' </summary>
    Private Sub lbl31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl31.Click

        If lbl31.Text <> "" And lbl31.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl31.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl31.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl31.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl32. The handler does not check the day text against the month's length,
    ''' so it relies on the text set for this cell.
    ''' </summary>
    Private Sub lbl32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl32.Click

        If lbl32.Text <> "" And lbl32.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl32.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl32.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl32.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl33. The date passes through the shared myLookUpDate field before reaching
    ''' InsertIntoArray or DeleteFromArray.
    ''' </summary>
    Private Sub lbl33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl33.Click

        If lbl33.Text <> "" And lbl33.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl33.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl33.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl33.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl34. A search result of 0, meaning a match at the first element, takes the
    ''' removal branch, because only negative values count as not found.
    ''' </summary>
    Private Sub lbl34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl34.Click

        If lbl34.Text <> "" And lbl34.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl34.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl34.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl34.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl35. The colour change and the array change are paired in each branch, so
    ''' they stay in step as long as both calls complete.
    ''' </summary>
    Private Sub lbl35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl35.Click

        If lbl35.Text <> "" And lbl35.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl35.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl35.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl35.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl36. Only the sign of iIndexLocnOfArrayEntry is used here; the index
    ''' itself is not passed on to the insert or delete.
    ''' </summary>
    Private Sub lbl36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl36.Click

        If lbl36.Text <> "" And lbl36.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl36.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl36.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl36.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl37. The date handed to InsertIntoArray or DeleteFromArray is the same
    ''' value that was searched for.
    ''' </summary>
    Private Sub lbl37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl37.Click

        If lbl37.Text <> "" And lbl37.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl37.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl37.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl37.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl38. Two-digit day texts such as "12" fit the built string the same way as
    ''' single-digit ones such as "5".
    ''' </summary>
    Private Sub lbl38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl38.Click

        If lbl38.Text <> "" And lbl38.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl38.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl38.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl38.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl39. The month part is re-read from dtCurrentCalendarMonthYear on every
    ''' click, so the month in force at click time applies.
    ''' </summary>
    Private Sub lbl39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl39.Click

        If lbl39.Text <> "" And lbl39.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl39.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl39.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl39.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Last of the day-cell handlers, same toggle for lbl40. Any change to the date format or the
    ''' colours has to be repeated in all eighteen handlers to keep the cells consistent.
    ''' </summary>
    Private Sub lbl40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl40.Click

        If lbl40.Text <> "" And lbl40.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl40.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl40.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl40.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

End Class
