Option Strict On
Option Explicit On

Partial Public Class frmEditFinal
    Inherits System.Windows.Forms.Form

    Private Sub frmEditFinal_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help text shows sEditListFilename and sEditListSavename as they are when the form
        ' loads.
        Dim sHelp As String = "Click a date to either select it or deselect it." & vbNewLine & _
                                                        vbNewLine & _
                                                        "A date with an aqua background will be included in the " & _
                                                        "exclusion list to be generated." & vbNewLine & _
                                                        vbNewLine & _
                                                        "A date with a white background will not be included in " & _
                                                        "the exclusion list to be generated." & vbNewLine & _
                                                        vbNewLine & _
                                                        "Verify all months contain the exclusion days desired, " & _
                                                        "before clicking ""Save list"" button." & vbNewLine & _
                                                        vbNewLine & _
                                                        "Edit filename:" & vbNewLine & _
                                                        sEditListFilename & _
                                                        vbNewLine & vbNewLine & _
                                                        "Save filename:" & vbNewLine & _
                                                        sEditListSavename


        If blnToolTipsAreActive = True Then
            ToolTip2.Active = True
        Else
            ToolTip2.Active = False
        End If
        lblHelp.Text = sHelp

        'Extend the boundary dates to the start of the low year and the end of the high year.
        dtEditDateBoundaryLow = CDate("01/01/" & Format(dtEditDateBoundaryLow.Year, "0000"))
        dtEditDateBoundaryHigh = CDate("12/31/" & Format(dtEditDateBoundaryHigh.Year, "0000"))

        ' Navigation starts at January of the low year.
        dtCurrentCalendarMonthYear = dtEditDateBoundaryLow
        ' The label collection must be filled before BuildCalendar walks it.
        BuildLabelControlCollection()
        BuildCalendar(dtEditDateBoundaryLow)
    End Sub
    ''' <summary>
    ''' The order of adding fixes each label's place in the grid: 42 cells, six rows of seven, read
    ''' row by row, with Sunday in the first column. BuildCalendar fills them in this order.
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
        Catch ex As Exception
            MsgBox("Error." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    Private Sub BuildCalendar(ByVal TheDate As Date)

        Dim iNbrDaysInMonth As Integer
        Dim iMonthNbr As Integer
        Dim iYearNbr As Integer
        Dim sMonthDayYearValue As String
        Dim dtDate As Date
        Dim iDayNbr As Integer
        Dim sMonthAndYear As String
        Dim sTheDate As String
        Dim sMonthSpec As String

        Try
            iMonthNbr = DatePart(DateInterval.Month, TheDate)
            iYearNbr = DatePart(DateInterval.Year, TheDate)

            Select Case iMonthNbr
                Case 1
                    sMonthSpec = "January"
                Case 2
                    sMonthSpec = "February"
                Case 3
                    sMonthSpec = "March"
                Case 4
                    sMonthSpec = "April"
                Case 5
                    sMonthSpec = "May"
                Case 6
                    sMonthSpec = "June"
                Case 7
                    sMonthSpec = "July"
                Case 8
                    sMonthSpec = "August"
                Case 9
                    sMonthSpec = "September"
                Case 10
                    sMonthSpec = "October"
                Case 11
                    sMonthSpec = "November"
                Case 12
                    sMonthSpec = "December"
                Case Else
                    Throw New Exception("Calendar Month invalid.")
            End Select
            ' "0000" pads the year to four digits in the heading.
            sMonthAndYear = sMonthSpec & ", " & _
                            Format(iYearNbr, "0000")

            lblDerivedMonthAndYear.Text = sMonthAndYear

            'Put month on calendar.
            iNbrDaysInMonth = DateTime.DaysInMonth(DatePart(DateInterval.Year, TheDate), _
                                                   DatePart(DateInterval.Month, TheDate))
            ' The first of the month is rebuilt as a string and parsed back so its weekday can be
            ' read.
            sTheDate = CStr(DatePart(DateInterval.Month, TheDate)) & _
                                                    "/01/" & _
                                                    CStr(DatePart(DateInterval.Year, TheDate))
            dtDate = CDate(sTheDate)
            sMonthDayYearValue = dtDate.ToLongDateString

            ' The weekday is read from the leading letters of the long date string of day 1. Each
            ' branch sets the day number of the first cell: 1 for Sunday, 0 for Monday, down to -5
            ' for Saturday. A month starting on Wednesday therefore leaves cells 1 to 3 blank and
            ' puts "01" in cell 4. Cells below 1 or above the month length are blanked.
            If sMonthDayYearValue.StartsWith("Sun") Then
                sMonthAndYear = "Sun"
                iDayNbr = 1
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Mon") Then
                sMonthAndYear = "Mon"
                iDayNbr = 0
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr = 0 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Tue") Then
                sMonthAndYear = "Tue"
                iDayNbr = -1
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Wed") Then
                sMonthAndYear = "Wed"
                iDayNbr = -2
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Thu") Then
                sMonthAndYear = "Thu"
                iDayNbr = -3
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Fri") Then
                sMonthAndYear = "Fri"
                iDayNbr = -4
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            ElseIf sMonthDayYearValue.StartsWith("Sat") Then
                sMonthAndYear = "Sat"
                iDayNbr = -5
                For Each myLblDay In myLblDays
                    myLblDay.Text = Format(iDayNbr, "00")
                    If iDayNbr < 1 Then
                        myLblDay.Text = ""
                    Else
                    End If
                    If iDayNbr > iNbrDaysInMonth Then
                        myLblDay.Text = ""
                    Else
                    End If
                    iDayNbr = iDayNbr + 1
                Next
            End If

            ' All highlighting is cleared first, so cells do not keep colours from the month shown
            ' before.
            For Each myLblDay In myLblDays
                myLblDay.BackColor = Color.White
            Next

            'Trow in coercing the last 7 blocks of the calendar to black backgromnd 
            '(to give the calendar some depth).
            iDayNbr = 0
            For Each myLblDay In myLblDays
                iDayNbr = iDayNbr + 1
                ' The 36th cell is the first cell of the sixth row. It is blank only when the
                ' month ends within five rows. For example, a 30-day month starting on Sunday
                ' fills cells 1 to 30, leaves 31 to 35 white and turns 36 to 42 black.
                If iDayNbr = 36 AndAlso myLblDay.Text = "" Then
                    myLblDay.BackColor = Color.Black
                    ' Stepping the counter back keeps it at 36 for every later cell. So once the
                    ' 36th cell is blank, the whole sixth row turns black. If the 36th cell holds
                    ' a day, the counter passes 36 and no cell is blackened.
                    iDayNbr = iDayNbr - 1
                End If
            Next


            ' With an empty list the array still holds one leftover slot, so lookups are skipped
            ' and every day stays white.
            If iNbrOfEntriesInExclusionListArray > 0 Then
                For Each myLblDay In myLblDays
                    ' Blank cells are padding outside the month and carry no date.
                    If Not myLblDay.Text = "" And Not myLblDay.Text = "00" Then
                        ' The label text is already two digits, so this yields "#MM/dd/yyyy#" for
                        ' CDate.
                        sTheDate = "#" & _
                                    Format(iMonthNbr, "00") & _
                                    "/" & _
                                    myLblDay.Text & _
                                    "/" & _
                                    Format(iYearNbr, "0000") & _
                                    "#"

                        myLookUpDate = CDate(sTheDate)

                        ' BinarySearch needs ArrayForGenExclusions in ascending order, which
                        ' InsertIntoArray and DeleteFromArray keep. A non-negative index means the
                        ' day is in the list.
                        iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, _
                                                                    myLookUpDate)

                        If iIndexLocnOfArrayEntry < 0 Then
                            myLblDay.BackColor = Color.White
                        Else
                            myLblDay.BackColor = Color.Aqua
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ' Any failure is shown in a message box and not rethrown, so the grid may be left
            ' partly built.
            MsgBox("Error." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click
        ' Errors here are swallowed and the current month stays shown.
        Try
            Dim iMonth As Integer
            Dim iYear As Integer

            iYear = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            iMonth = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            ' Load moved the low boundary to January 1, so January of the low year is the earliest
            ' month shown.
            If iYear = DatePart(DateInterval.Year, dtEditDateBoundaryLow) And _
                iMonth = DatePart(DateInterval.Month, dtEditDateBoundaryLow) Then
                Exit Sub
            End If

            ' The current date is always day 1 of a month, so adding months never clips the day.
            dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, -1, dtCurrentCalendarMonthYear)
            BuildCalendar(dtCurrentCalendarMonthYear)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnForward_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btnForward.Click
        Try
            Dim iMonth As Integer
            Dim iYear As Integer

            iYear = DatePart(DateInterval.Year, dtCurrentCalendarMonthYear)
            iMonth = DatePart(DateInterval.Month, dtCurrentCalendarMonthYear)

            ' Load moved the high boundary to December 31, so December of the high year is the
            ' last month shown.
            If iYear = DatePart(DateInterval.Year, dtEditDateBoundaryHigh) And _
                iMonth = DatePart(DateInterval.Month, dtEditDateBoundaryHigh) Then
                Exit Sub
            End If

            dtCurrentCalendarMonthYear = DateAdd(DateInterval.Month, 1, dtCurrentCalendarMonthYear)
            BuildCalendar(dtCurrentCalendarMonthYear)

        Catch ex As Exception
        End Try

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds ThisDate to ArrayForGenExclusions in ascending order and raises the count by one.
    ''' Callers only call it after BinarySearch found no match, so the date is never already
    ''' present. When the count is nonzero, the array length is taken to equal the count.
    ''' </summary>
    Private Sub InsertIntoArray(ByVal ThisDate As Date)

        Dim blnInsertedItemIntoArray As Boolean = True
        ' VB array bounds are inclusive, so this holds count + 1 dates, leaving room for the new
        ' one.
        Dim TempArray(iNbrOfEntriesInExclusionListArray) As Date
        Dim iTempArrayCounter As Integer
        Dim iainArrayCounter As Integer
        Dim i As Integer

        ' The first entry goes into the single existing slot, and the array is not resized.
        If iNbrOfEntriesInExclusionListArray = 0 Then
            ArrayForGenExclusions(0) = ThisDate
            iNbrOfEntriesInExclusionListArray = 1
            Exit Sub
        End If

        iTempArrayCounter = 0
        For iainArrayCounter = 0 To ArrayForGenExclusions.GetUpperBound(0)
            ' Entries not later than ThisDate are copied in order, and the first later entry marks
            ' where ThisDate goes. For example, inserting d2 into [d1, d3] gives [d1, d2, d3].
            If ArrayForGenExclusions(iainArrayCounter) > ThisDate Then
                ' Insert item in TempArray.
                TempArray(iTempArrayCounter) = ThisDate
                iTempArrayCounter = iTempArrayCounter + 1
                blnInsertedItemIntoArray = False
                Exit For
            Else
                ' Append itmes to TempArray.
                TempArray(iTempArrayCounter) = ArrayForGenExclusions(iainArrayCounter)
                iTempArrayCounter = iTempArrayCounter + 1
            End If
        Next

        ' Still True means no later entry exists, so ThisDate goes last.
        If blnInsertedItemIntoArray = True Then
            TempArray(iTempArrayCounter) = ThisDate
        Else
            ' After Exit For the counter still points at the first later entry, so copying resumes
            ' there.
            For iainArrayCounter = iainArrayCounter To ArrayForGenExclusions.GetUpperBound(0)
                TempArray(iTempArrayCounter) = ArrayForGenExclusions(iainArrayCounter)
                iTempArrayCounter = iTempArrayCounter + 1
            Next
        End If

        iNbrOfEntriesInExclusionListArray = iNbrOfEntriesInExclusionListArray + 1
        ' ReDim without Preserve clears the array, so all of TempArray is copied back.
        ReDim ArrayForGenExclusions(iNbrOfEntriesInExclusionListArray - 1)

        For i = 0 To TempArray.GetUpperBound(0)
            ArrayForGenExclusions(i) = TempArray(i)
        Next
    End Sub
    ''' <summary>
    ''' Removes ThisDate from ArrayForGenExclusions. Callers only call it after BinarySearch found
    ''' the date. It must appear exactly once, since TempArray has room for one fewer entry than the
    ''' list.
    ''' </summary>
    Private Sub DeleteFromArray(ByVal ThisDate As Date)

        Dim blnInsertedItemIntoArray As Boolean = True
        Dim TempArray(0) As Date
        Dim j As Integer
        Dim i As Integer
        Dim Iter As Integer

        ' With one entry left it must be ThisDate. The list drops to one empty slot and a count of
        ' zero, the state InsertIntoArray expects.
        If iNbrOfEntriesInExclusionListArray < 2 Then
            ReDim ArrayForGenExclusions(0)
            iNbrOfEntriesInExclusionListArray = 0
            Exit Sub
        End If

        ReDim TempArray(iNbrOfEntriesInExclusionListArray - 2)

        blnInsertedItemIntoArray = True
        Iter = 0
        ' The count is rebuilt from the entries actually kept.
        iNbrOfEntriesInExclusionListArray = 0
        For i = 0 To ArrayForGenExclusions.GetUpperBound(0)
            If ArrayForGenExclusions(i) = ThisDate Then
                blnInsertedItemIntoArray = False
            Else
                TempArray(Iter) = ArrayForGenExclusions(i)
                Iter = Iter + 1
                iNbrOfEntriesInExclusionListArray = iNbrOfEntriesInExclusionListArray + 1
            End If
        Next

        If blnInsertedItemIntoArray = True Then
            MsgBox("Delete from array failed.")
        End If

        ReDim ArrayForGenExclusions(iNbrOfEntriesInExclusionListArray - 1)
        For j = 0 To TempArray.GetUpperBound(0)
            ArrayForGenExclusions(j) = TempArray(j)
        Next

    End Sub
    ''' <summary>
    ''' Toggles the date in the first cell. A date not in the list turns aqua and is inserted; one
    ''' already in it turns white and is removed. Blank and "00" cells are ignored.
    ''' </summary>
    Private Sub lbl01_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles lbl01.Click


        If Not lbl01.Text = "" And Not lbl01.Text = "00" Then
            ' Month and year come from the month being shown and the day from the label text, in
            ' "#MM/dd/yyyy#" form.
            myLookUpDate = CDate("#" & _
            Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & _
            "/" & _
            lbl01.Text & _
            "/" & _
            Format(dtCurrentCalendarMonthYear.Year, "0000") & _
            "#")

            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, _
                                                        myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl01.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl01.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Same toggle as lbl01_Click, for the second cell.
    ''' </summary>
    Private Sub lbl02_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles lbl02.Click

        If Not lbl02.Text = "" And Not lbl02.Text = "00" Then
            myLookUpDate = CDate("#" & _
                        Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & _
                        "/" & _
                        lbl02.Text & _
                        "/" & _
                        Format(dtCurrentCalendarMonthYear.Year, "0000") & _
                        "#")

            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, _
                                                        myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl02.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl02.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If


    End Sub
    Private Sub lbl03_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles lbl03.Click

        If Not lbl03.Text = "" And Not lbl03.Text = "00" Then
            myLookUpDate = CDate("#" & _
                Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & _
                "/" & _
                lbl03.Text & _
                "/" & _
                Format(dtCurrentCalendarMonthYear.Year, "0000") & _
                "#")

            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, _
                                                        myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl03.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl03.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub
    Private Sub lbl04_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles lbl04.Click

        If Not lbl04.Text = "" And Not lbl04.Text = "00" Then
            myLookUpDate = CDate("#" & _
                        Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & _
                        "/" & _
                        lbl04.Text & _
                        "/" & _
                        Format(dtCurrentCalendarMonthYear.Year, "0000") & _
                        "#")

            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, _
                                                        myLookUpDate)
            If iIndexLocnOfArrayEntry < 0 Then
                lbl04.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl04.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If

    End Sub

End Class
