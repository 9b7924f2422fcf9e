' Lets the user toggle single days of the shown month into or out of ArrayForGenExclusions by
' clicking the day labels lbl05 to lbl22. Each handler takes the same path: it ignores a cell
' whose text is empty or "00", builds a date from the month and year of dtCurrentCalendarMonthYear
' and the label's day text, and binary-searches the array for it. It then either inserts the date
' and paints the cell Aqua, or deletes it and paints it White. All handlers reuse myLookUpDate and
' iIndexLocnOfArrayEntry as scratch fields, overwritten on every click. dtCurrentCalendarMonthYear
' must hold the shown month before any click, and the array must stay sorted for the search to
' work.
Partial Public Class frmEditFinal
    Inherits System.Windows.Forms.Form

#Region " Global Variables "

    'used to remove weekend & unnecessary cells from edit modal agenda
    'also used for lbl## assignment & datalink use
    Dim dtCurrentCalendarMonthYear As DateTime

    ''' <summary>
    ''' Scratch date shared by every click handler below; each handler overwrites it with the
    ''' clicked cell's date before searching, so its value only means something within a single
    ''' handler call.
    ''' </summary>
    Dim myLookUpDate As Date    'used to find index # for Array to .Add/Remove dates
    ''' <summary>
    ''' Holds the result of the last Array.BinarySearch: zero or more is the position of a matching
    ''' entry, and any negative value means no match, which the handlers read as "not yet in the
    ''' array".
    ''' </summary>
    Dim iIndexLocnOfArrayEntry As Integer
#End Region

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach each label's Click handler; the
    ''' order of these declarations does not matter, since every handler names its own label.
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

#Region " Label Single Click Events "
    ''' <summary>
    ''' A click toggles this cell's date: if the date is absent, it is added and highlighted; if
    ''' present, it is removed and reset to White. Two clicks on the same cell therefore return both
    ''' the array and the color to where they started.
    ''' </summary>
    Private Sub lbl05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl05.Click
        ' Empty or "00" text marks a cell that holds no day of the current month, so clicks on it
        ' change nothing; only these two exact strings are skipped, and any other text goes on to
        ' the date build.
        If lbl05.Text <> "" And lbl05.Text <> "00" Then
            ' The text is built month, day, year: with dtCurrentCalendarMonthYear in March 2024
            ' and this label showing "07", it reads "#03/07/2024#" and is converted implicitly to
            ' a Date when stored in myLookUpDate. The day is used exactly as the label shows it,
            ' with no padding added.
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl05.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find) as long as array is sorted
            ' BinarySearch returns the bitwise complement of the insertion point when the value is
            ' missing, so any result below zero sends the click down the add branch.
            If iIndexLocnOfArrayEntry < 0 Then
                ' Aqua marks a day that is now in the array, and White one that is not; color and
                ' array stay in step only because each branch pairs its color change with the
                ' matching insert or delete.
                lbl05.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl05.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as lbl05_Click, for the lbl06 cell; for example, with a shown month of November
    ''' 2023 and text "12", the date searched for and stored is "#11/12/2023#".
    ''' </summary>
    Private Sub lbl06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl06.Click
        If lbl06.Text <> "" And lbl06.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl06.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl06.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl06.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl07; when its date is already in the array, the search returns its position
    ''' (zero or more), so the click deletes it and turns the cell White.
    ''' </summary>
    Private Sub lbl07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl07.Click
        If lbl07.Text <> "" And lbl07.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl07.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl07.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl07.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl08; a first click on an unlisted day inserts it and shows Aqua, a second finds
    ''' and deletes it, and a third adds it again, so each click flips the state.
    ''' </summary>
    Private Sub lbl08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl08.Click
        If lbl08.Text <> "" And lbl08.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl08.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl08.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl08.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl09; the month comes from DatePart and is formatted to two digits, so January
    ''' contributes "01", and the year is formatted to four digits, such as "2024".
    ''' </summary>
    Private Sub lbl09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl09.Click
        If lbl09.Text <> "" And lbl09.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl09.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl09.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl09.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl10; as in every handler here, the blank and "00" check comes first, so a cell
    ''' with no day never reaches the search or touches the array.
    ''' </summary>
    Private Sub lbl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl10.Click
        If lbl10.Text <> "" And lbl10.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl10.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl10.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl10.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl11; Array.BinarySearch gives a defined answer only on a sorted array, so the
    ''' decision between adding and removing relies on ArrayForGenExclusions being kept in order.
    ''' </summary>
    Private Sub lbl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl11.Click
        If lbl11.Text <> "" And lbl11.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl11.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl11.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl11.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl12; the same myLookUpDate value that was searched for is passed to
    ''' InsertIntoArray or DeleteFromArray, so the date stored or removed is exactly the one looked
    ''' up.
    ''' </summary>
    Private Sub lbl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl12.Click
        If lbl12.Text <> "" And lbl12.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl12.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl12.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl12.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl13; with dtCurrentCalendarMonthYear in July 2025 and text "20", the lookup
    ''' date is "#07/20/2025#", and a negative search result means it is added and the cell turns
    ''' Aqua.
    ''' </summary>
    Private Sub lbl13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl13.Click
        If lbl13.Text <> "" And lbl13.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl13.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl13.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl13.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl14; only the month and year are read from dtCurrentCalendarMonthYear, and its
    ''' own day part plays no role, so the day always comes from this label's text.
    ''' </summary>
    Private Sub lbl14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl14.Click
        If lbl14.Text <> "" And lbl14.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl14.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl14.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl14.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl15; its date replaces whatever myLookUpDate held from an earlier click on
    ''' another cell before the search runs.
    ''' </summary>
    Private Sub lbl15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl15.Click
        If lbl15.Text <> "" And lbl15.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl15.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl15.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl15.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl16; with a shown month of February 2024 and text "29", the lookup is
    ''' "#02/29/2024#", and a found entry sends the click down the delete branch and back to White.
    ''' </summary>
    Private Sub lbl16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl16.Click
        If lbl16.Text <> "" And lbl16.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl16.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl16.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl16.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl17; the color is set before the array call in both branches, so the cell shows
    ''' the new state as soon as the handler runs.
    ''' </summary>
    Private Sub lbl17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl17.Click
        If lbl17.Text <> "" And lbl17.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl17.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl17.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl17.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl18; because iIndexLocnOfArrayEntry is only tested for sign, the actual
    ''' position found is not used beyond choosing between insert and delete.
    ''' </summary>
    Private Sub lbl18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl18.Click
        If lbl18.Text <> "" And lbl18.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl18.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl18.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl18.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl19; with text "3" left unpadded and a shown month of October 2022, the lookup
    ''' text becomes "#10/3/2022#".
    ''' </summary>
    Private Sub lbl19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl19.Click
        If lbl19.Text <> "" And lbl19.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl19.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl19.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl19.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl20; the handler never changes the label's text, only its BackColor and the
    ''' array, so the day shown stays the same across repeated clicks.
    ''' </summary>
    Private Sub lbl20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl20.Click
        If lbl20.Text <> "" And lbl20.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl20.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl20.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl20.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl21; like the others, it builds its date from the label it handles directly
    ''' rather than from sender, so copying it for a new cell means renaming every reference inside.
    ''' </summary>
    Private Sub lbl21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl21.Click
        If lbl21.Text <> "" And lbl21.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl21.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl21.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl21.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggle for lbl22, the last cell handled in this file; it follows the same check, build,
    ''' search, color and insert-or-delete order as lbl05_Click.
    ''' </summary>
    Private Sub lbl22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl22.Click
        If lbl22.Text <> "" And lbl22.Text <> "00" Then
            myLookUpDate = "#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl22.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#"
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)       'BinarySearch(Array that's searched, date to find)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl22.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl22.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

#End Region

End Class
