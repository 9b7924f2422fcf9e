' Lets the user pick or unpick calendar days by clicking the day labels lbl05 to lbl22, keeping
' ArrayForGenExclusions in step with what the labels show. Each Click handler follows the same
' path. It skips blank or "00" cells, then builds a date from three parts: the month of
' dtCurrentCalendarMonthYear, the label's text and iYearToBeGenerated. It searches the sorted
' exclusion array for that date, then flips both the label's colour and the array entry. The
' handlers share three form-level fields, and each click overwrites all of them.
Option Explicit On 

Partial Public Class frmGenFinal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Day-number cells of the calendar grid. They are declared WithEvents so the Handles clauses
    ''' below can attach their Click events.
    ''' </summary>
    Friend WithEvents lbl05 As System.Windows.Forms.Label
    Friend WithEvents lbl06 As System.Windows.Forms.Label
    Friend WithEvents lbl07 As System.Windows.Forms.Label
    Friend WithEvents lbl08 As System.Windows.Forms.Label
    Friend WithEvents lbl15 As System.Windows.Forms.Label
    Friend WithEvents lbl22 As System.Windows.Forms.Label
    Friend WithEvents lbl09 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl11 As System.Windows.Forms.Label
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents lbl13 As System.Windows.Forms.Label
    Friend WithEvents lbl14 As System.Windows.Forms.Label
    Friend WithEvents lbl16 As System.Windows.Forms.Label
    Friend WithEvents lbl17 As System.Windows.Forms.Label
    Friend WithEvents lbl18 As System.Windows.Forms.Label
    Friend WithEvents lbl19 As System.Windows.Forms.Label
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents lbl21 As System.Windows.Forms.Label

#Region " Free-flying variables "
    ''' <summary>
    ''' Only the month part of this value is read here. The year of each lookup comes from
    ''' iYearToBeGenerated instead.
    ''' </summary>
    Dim dtCurrentCalendarMonthYear As Date
    ''' <summary>
    ''' Scratch value shared by every handler, so it always holds the date of the most recently
    ''' clicked cell.
    ''' </summary>
    Dim myLookUpDate As Date

    ''' <summary>
    ''' Result of the last Array.BinarySearch. Only its sign is used: zero or more means the date is
    ''' already listed, and negative means it is not.
    ''' </summary>
    Dim iIndexLocnOfArrayEntry As Integer
#End Region

#Region " Label Click Events "
    ''' <summary>
    ''' Toggles one day in or out of the exclusion list. After two clicks on the same cell, the
    ''' label is White again and the entry is gone.
    ''' </summary>
    Private Sub lbl05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05.Click
        ' Cells with no text or with "00" do not stand for a real day, so clicking them does
        ' nothing. And evaluates both comparisons, which is harmless here.
        If lbl05.Text <> "" And lbl05.Text <> "00" Then
            ' Builds text such as "#03/14/0987#": month 3 is padded to "03", the label text "14"
            ' is copied verbatim, and year 987 is padded to "0987". The text is then converted
            ' implicitly when stored in a Date, so the label text must form a valid day for that
            ' month.
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl05.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            ' BinarySearch only gives a correct answer if ArrayForGenExclusions is sorted
            ' ascending. Anything that fills or changes that array must keep it in that order.
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            ' A negative result is the bitwise complement of the insertion point, so the date is
            ' not yet excluded.
            If iIndexLocnOfArrayEntry < 0 Then
                ' Aqua marks a selected day. The colour is set before the array changes, so the
                ' label and the array only match once the following call completes.
                lbl05.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                ' White is treated as the unselected colour. Any colour the cell had before the
                ' first click is not restored.
                lbl05.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as lbl05_Click, bound to lbl06. The sender argument is ignored and the label is
    ''' named directly, so a copied handler must rename every reference to its label.
    ''' </summary>
    Private Sub lbl06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl06.Click
        If lbl06.Text <> "" And lbl06.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl06.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl06.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl06.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A first click on lbl07 makes it Aqua and adds the date. A second click finds the date, makes
    ''' the label White and removes it.
    ''' </summary>
    Private Sub lbl07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl07.Click
        If lbl07.Text <> "" And lbl07.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl07.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl07.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl07.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for lbl08. The day part is always the label text, never a computed number, so
    ''' what the cell displays decides which date is toggled.
    ''' </summary>
    Private Sub lbl08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl08.Click
        If lbl08.Text <> "" And lbl08.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl08.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl08.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl08.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl09. Because the text is copied verbatim, the day field takes whatever
    ''' width the label shows, for example "9" rather than "09".
    ''' </summary>
    Private Sub lbl09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl09.Click
        If lbl09.Text <> "" And lbl09.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl09.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl09.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl09.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl10. The month comes from dtCurrentCalendarMonthYear at click time, so
    ''' after that field changes, this cell toggles a date in the new month.
    ''' </summary>
    Private Sub lbl10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl10.Click
        If lbl10.Text <> "" And lbl10.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl10.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl10.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl10.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl11, using the same shared fields. Each click overwrites them completely
    ''' before reading them, so values left over from an earlier click are never used.
    ''' </summary>
    Private Sub lbl11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl11.Click
        If lbl11.Text <> "" And lbl11.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl11.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl11.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl11.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl12. The search compares Date values, so the exclusion array must hold
    ''' Dates. Comparing a boxed Date with another type throws during the search.
    ''' </summary>
    Private Sub lbl12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl12.Click
        If lbl12.Text <> "" And lbl12.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl12.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl12.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl12.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl13. The index found by the search is not passed on; the insert and delete
    ''' calls receive only the date.
    ''' </summary>
    Private Sub lbl13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl13.Click
        If lbl13.Text <> "" And lbl13.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl13.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl13.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl13.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl14. Colour and array stay in step only if every change to the array for
    ''' this month also goes through these handlers.
    ''' </summary>
    Private Sub lbl14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl14.Click
        If lbl14.Text <> "" And lbl14.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl14.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl14.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl14.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl15. If the array already holds this date, the first click removes it and
    ''' turns the label White, even when the label was not Aqua.
    ''' </summary>
    Private Sub lbl15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl15.Click
        If lbl15.Text <> "" And lbl15.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl15.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl15.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl15.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl16, with the same blank and "00" guard before any lookup.
    ''' </summary>
    Private Sub lbl16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl16.Click
        If lbl16.Text <> "" And lbl16.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl16.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl16.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl16.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl17. The year is padded to four digits by the "0000" format, so a small
    ''' year such as 987 becomes "0987".
    ''' </summary>
    Private Sub lbl17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl17.Click
        If lbl17.Text <> "" And lbl17.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl17.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl17.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl17.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl18. Its date is built from the current month, this label's text and
    ''' iYearToBeGenerated.
    ''' </summary>
    Private Sub lbl18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl18.Click
        If lbl18.Text <> "" And lbl18.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl18.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl18.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl18.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl19. Whether the date is added or removed depends only on the search
    ''' result, not on the label's current colour.
    ''' </summary>
    Private Sub lbl19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl19.Click
        If lbl19.Text <> "" And lbl19.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl19.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl19.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl19.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl20, sharing myLookUpDate and iIndexLocnOfArrayEntry with every other
    ''' handler.
    ''' </summary>
    Private Sub lbl20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl20.Click
        If lbl20.Text <> "" And lbl20.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl20.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl20.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl20.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl21. As with the others, a "00" cell is treated the same as an empty one.
    ''' </summary>
    Private Sub lbl21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl21.Click
        If lbl21.Text <> "" And lbl21.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl21.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl21.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl21.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for lbl22, the last cell handled here. Any new cell needs its own WithEvents
    ''' label and a handler of this shape.
    ''' </summary>
    Private Sub lbl22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl22.Click
        If lbl22.Text <> "" And lbl22.Text <> "00" Then
            myLookUpDate = "#" + Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") + "/" + lbl22.Text + "/" + Format(iYearToBeGenerated, "0000") + "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl22.BackColor = Color.Aqua
                Call InsertIntoArray(myLookUpDate)
            Else
                lbl22.BackColor = Color.White
                Call DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
#End Region
End Class
