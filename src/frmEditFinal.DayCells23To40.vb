Option Strict On
Option Explicit On

Partial Public Class frmEditFinal
	Inherits System.Windows.Forms.Form



#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Day cells lbl23 to lbl40 each have their own Click handler with the same toggle logic. A
    ''' change to one handler must be made in all eighteen.
    ''' </summary>
    Friend WithEvents lbl40 As System.Windows.Forms.Label
    Friend WithEvents lbl29 As System.Windows.Forms.Label
    Friend WithEvents lbl39 As System.Windows.Forms.Label
    Friend WithEvents lbl38 As System.Windows.Forms.Label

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

#End Region

#Region " Code For Individual Value Clicking "


    ''' <summary>
    ''' Toggles the date shown in lbl23 in or out of ArrayForGenExclusions and recolours the cell to
    ''' match.
    ''' </summary>
    Private Sub lbl23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl23.Click
        ' Empty text and "00" mark placeholder cells, and clicking one changes neither the colour
        ' nor the array. Any other text must be a day that exists in the displayed month, or the
        ' date conversion below throws.
        If lbl23.Text <> "" And lbl23.Text <> "00" Then
            ' The date text is built month first, then day, then year, from the displayed month
            ' and the cell's text. For example, a displayed month of March 2024 and a cell showing
            ' 7 give "#03/7/2024#". The result has no time of day, and BinarySearch compares the
            ' whole Date value, so an entry stored with a time of day is never matched here.
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl23.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            ' Array.BinarySearch returns a negative number when the date is absent, so a negative
            ' result means this click adds the date. The search is only reliable while
            ' ArrayForGenExclusions is sorted ascending. If a date is stored out of order, a later
            ' click can miss an entry that exists and add it a second time.
            If iIndexLocnOfArrayEntry < 0 Then
                ' The cell colour follows the new membership: aqua once the date is added, white
                ' once it is removed. Clicking the same cell twice restores both the colour and
                ' the array.
                lbl23.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                ' A non-negative result means the date is already in the array, so this click
                ' removes it.
                lbl23.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl24.
    ''' </summary>
    Private Sub lbl24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl24.Click
        If lbl24.Text <> "" And lbl24.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl24.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl24.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl24.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl25.
    ''' </summary>
    Private Sub lbl25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl25.Click
        If lbl25.Text <> "" And lbl25.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl25.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl25.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl25.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl26.
    ''' </summary>
    Private Sub lbl26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl26.Click
        If lbl26.Text <> "" And lbl26.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl26.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl26.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl26.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl27.
    ''' </summary>
    Private Sub lbl27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl27.Click
        If lbl27.Text <> "" And lbl27.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl27.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl27.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl27.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl28.
    ''' </summary>
    Private Sub lbl28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl28.Click
        If lbl28.Text <> "" And lbl28.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl28.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl28.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl28.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl29.
    ''' </summary>
    Private Sub lbl29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl29.Click
        If lbl29.Text <> "" And lbl29.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl29.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl29.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl29.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl30.
    ''' </summary>
    Private Sub lbl30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl30.Click
        If lbl30.Text <> "" And lbl30.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl30.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl30.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl30.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl31.
    ''' </summary>
    Private Sub lbl31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl31.Click
        If lbl31.Text <> "" And lbl31.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl31.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl31.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl31.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl32.
    ''' </summary>
    Private Sub lbl32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl32.Click
        If lbl32.Text <> "" And lbl32.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl32.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl32.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl32.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl33.
    ''' </summary>
    Private Sub lbl33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl33.Click
        If lbl33.Text <> "" And lbl33.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl33.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl33.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl33.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl34.
    ''' </summary>
    Private Sub lbl34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl34.Click
        If lbl34.Text <> "" And lbl34.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl34.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl34.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl34.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl35.
    ''' </summary>
    Private Sub lbl35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl35.Click
        If lbl35.Text <> "" And lbl35.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl35.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl35.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl35.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl36.
    ''' </summary>
    Private Sub lbl36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl36.Click
        If lbl36.Text <> "" And lbl36.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl36.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl36.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl36.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl37.
    ''' </summary>
    Private Sub lbl37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl37.Click
        If lbl37.Text <> "" And lbl37.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl37.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl37.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl37.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl38.
    ''' </summary>
    Private Sub lbl38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl38.Click
        If lbl38.Text <> "" And lbl38.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl38.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl38.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl38.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl39.
    ''' </summary>
    Private Sub lbl39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl39.Click
        If lbl39.Text <> "" And lbl39.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl39.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl39.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl39.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as lbl23_Click, applied to cell lbl40.
    ''' </summary>
    Private Sub lbl40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl40.Click
        If lbl40.Text <> "" And lbl40.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl40.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            'find it in the array of dates to be highlighted, and update the array accordingly
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl40.BackColor = System.Drawing.Color.Aqua
                'if not in the array, then add it to the array
                InsertIntoArray(myLookUpDate)
            Else
                lbl40.BackColor = System.Drawing.Color.White
                'if in the array, then take it out (make it not aqua)
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

#End Region

End Class
