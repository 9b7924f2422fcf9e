Imports System.IO

''' <summary>The main window's jobs: calculate a date, open and use an exclusion list, view and copy it.</summary>
Public Class MainWindowTests

    ' Sets the base date, the direction and the offset, as typed, then calculates; act gets the result dialog.
    Private Shared Sub Calculate(ByVal w As frmDateWhiz, ByVal baseDate As Date, ByVal add As Boolean, ByVal offset As String,
                                 Optional ByVal act As Action(Of frmShowDateDetails) = Nothing)
        ' The picker's value is set directly; only the offset goes through typing, so the
        ' digits-only filter on the box applies.
        w.DateTimePickerS.Value = baseDate
        w.rbAddOffset.Checked = add
        w.rbSubtractOffset.Checked = Not add
        ' Selecting the old text first makes the typed offset replace it.
        w.txbOffset.SelectAll()
        UI.Typed(w.txbOffset, offset)
        ' The result dialog's handler is set up before Calculate is clicked and presses Close when
        ' done. With no act, no handler is set, as in the calls where the calculation is expected
        ' to fail.
        If act IsNot Nothing Then UI.Expect(Of frmShowDateDetails)(Sub(d)
                                                                      act(d)
                                                                      UI.Click(d.btnClose)
                                                                  End Sub)
        UI.Click(w.btnCalculate)
    End Sub

    Private Shared Function DerivedDate(ByVal d As frmShowDateDetails) As String
        ' Strips the fixed caption and its line break, so only the long date remains.
        Return d.lblDerivedDate.Text.Replace("Derived date:  " & vbCrLf, "")
    End Function

    ' Opens the list file through Exclusion list > Open, answering any question with reply.
    Private Shared Sub OpenList(ByVal w As frmDateWhiz, ByVal path As String, ByVal ParamArray replies As String())
        UI.Pick(path)
        UI.Reply(replies)
        w.mnuitmOpenExclusionList.PerformClick()
    End Sub

    ''' <summary>
    ''' A title, five dates and one date followed by a note. The copy test expects only the dates,
    ''' without the title or the note.
    ''' </summary>
    Private Shared ReadOnly List2024 As String() = {"Holidays 2024", "01/01/2024", "05/27/2024", "07/04/2024",
                                                    "09/02/2024 Labor Day", "12/25/2024"}

    <Fact>
    Public Sub Calculate_adds_days_and_shows_the_derived_date_in_its_month()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   Calculate(w, #3/15/2024#, True, "1",
                       Sub(d)
                           Assert.Equal("Friday, March 15, 2024", d.lblLongDate.Text)
                           Assert.Equal("by adding an offset value of", d.lblDesc02.Text)
                           Assert.Equal("1", d.lblData02.Text)
                           Assert.Equal("measured in days.", d.lblDesc03.Text)
                           Assert.Equal("Including all Sundays", d.lblDesc04.Text)
                           Assert.Equal("No exclusion list used in calculations", d.lblDerivedDesc01.Text)
                           Assert.False(d.btnExclusionList.Visible)
                           Assert.Equal("Saturday, March 16, 2024", DerivedDate(d))
                           Assert.Equal("March, 2024", d.lblDerivedMonthAndYear.Text)
                           ' March 1, 2024 is a Friday, so lblN is day N-5: lbl06 is the 1st,
                           ' lbl21 the 16th and lbl36 the 31st.
                           Assert.Equal({"", "01", "16", "31"}, {d.lbl05.Text, d.lbl06.Text, d.lbl21.Text, d.lbl36.Text})
                           ' Yellow marks the derived date; the day after it stays White.
                           Assert.Equal(Color.Yellow, d.lbl21.BackColor)
                           Assert.Equal(Color.White, d.lbl22.BackColor)
                           UI.Click(d.btnCBDateLong)
                           ' The long button copies the weekday form and the short one copies the
                           ' M/d/yyyy form.
                           Assert.Equal("Saturday, March 16, 2024", Clipboard.GetText())
                           UI.Click(d.btnCBDateShort)
                           Assert.Equal("3/16/2024", Clipboard.GetText())
                           UI.Click(d.btnForward)
                           Assert.Equal("April, 2024", d.lblDerivedMonthAndYear.Text)
                           ' One step back returns to March and a second reaches February.
                           UI.Click(d.btnBack)
                           UI.Click(d.btnBack)
                           Assert.Equal("February, 2024", d.lblDerivedMonthAndYear.Text)
                           Assert.StartsWith("The offset value is added to or subtracted from", d.lblHelp.Text)
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub Calculate_subtracts_weeks_and_adds_months_and_years()
        Dim results As New List(Of String)
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' One pass per unit, each with the same base date and an offset of 2. Weeks
                   ' subtract, while months and years add.
                   For Each type In {w.rbTypeWeeks, w.rbTypeMonths, w.rbTypeYears}
                       type.Checked = True
                       Calculate(w, #1/31/2024#, type IsNot w.rbTypeWeeks, "2", Sub(d) results.Add(d.lblDesc03.Text & " " & DerivedDate(d)))
                   Next
               End Sub)
        ' January 31 minus two weeks is January 17. Plus two months lands on March 31 because
        ' March has a 31st. Plus two years is January 31, 2026.
        Assert.Equal({"measured in weeks. Wednesday, January 17, 2024",
                      "measured in months. Sunday, March 31, 2024",
                      "measured in years. Saturday, January 31, 2026"}, results)
    End Sub

    <Fact>
    Public Sub Calculate_stays_within_the_date_boundaries()
        Dim months As New List(Of String)
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' One day past December 31, 9998 is refused with the failure message, so no
                   ' dialog handler is set for this call.
                   Calculate(w, #12/31/9998#, True, "1")
                   ' An offset of 0 shows the boundary date itself, and Forward cannot pass
                   ' December 9998.
                   Calculate(w, #12/31/9998#, True, "0", Sub(d)
                                                             UI.Click(d.btnForward)
                                                             months.Add(d.lblDerivedMonthAndYear.Text)
                                                         End Sub)
                   ' Likewise, Back cannot pass January 1753.
                   Calculate(w, #1/1/1753#, False, "0", Sub(d)
                                                            UI.Click(d.btnBack)
                                                            months.Add(d.lblDerivedMonthAndYear.Text)
                                                        End Sub)
               End Sub)
        ' Only the calculation past the edge shows a message.
        Assert.StartsWith("Date Computation has failed.", UI.Messages.Single())
        Assert.Equal({"December, 9998", "January, 1753"}, months)
    End Sub

    <Fact>
    Public Sub Offset_box_takes_digits_and_backspace_only()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   w.txbOffset.SelectAll()
                   ' The letter, dash, point and space are dropped, leaving 457; Backspace then
                   ' removes the last digit.
                   UI.Typed(w.txbOffset, "4a-.5 7")
                   Assert.Equal("457", w.txbOffset.Text)
                   UI.Typed(w.txbOffset, ControlChars.Back)
                   Assert.Equal("45", w.txbOffset.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Calculate_skipping_weekends_counts_only_weekdays()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   w.rbTypeWeeks.Checked = True
                   w.cbSkipAllSundays.Checked = True
                   w.cbSkipAllSaturdays.Checked = True
                   ' Checking both weekend boxes moves the unit from weeks back to days and
                   ' disables Weeks.
                   Assert.True(w.rbTypeDays.Checked)
                   Assert.False(w.rbTypeWeeks.Enabled)
                   Calculate(w, #3/15/2024#, True, "1",
                       Sub(d)
                           ' Friday, March 15 plus one counted day skips Saturday the 16th and
                           ' Sunday the 17th and lands on Monday the 18th.
                           Assert.Equal("Monday, March 18, 2024", DerivedDate(d))
                           Assert.Equal({"Skipping all Sundays", "Skipping all Saturdays", "Exclusion list not used"},
                                        {d.lblDesc04.Text, d.lblDesc05.Text, d.lblDesc06.Text})
                           ' In March 2024 lblN is day N-5: the skipped 16th and 17th are Aqua,
                           ' the derived 18th is Yellow and the 19th is White.
                           Assert.Equal({Color.Aqua, Color.Aqua, Color.Yellow, Color.White},
                                        {d.lbl21.BackColor, d.lbl22.BackColor, d.lbl23.BackColor, d.lbl24.BackColor})
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub Day_walk_skips_only_the_checked_weekend_days_and_listed_days()
        Dim results As New List(Of String)
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' Back from Monday with only Sundays skipped: Saturday counts.
                   w.cbSkipAllSundays.Checked = True
                   ' March 18, 2024 is a Monday. One day back is Sunday the 17th, which is
                   ' skipped, so the result is Saturday the 16th.
                   Calculate(w, #3/18/2024#, False, "1", Sub(d) results.Add(DerivedDate(d)))
                   ' A listed Sunday is skipped without the weekday message; a listed Monday is skipped with it.
                   OpenList(w, UI.ListFile("03/01/2024", "03/10/2024", "03/18/2024", "04/01/2024"))
                   ' Opening a list checks both weekend boxes, as the next test asserts, so they
                   ' are cleared here and only listed days are skipped.
                   w.cbSkipAllSundays.Checked = False
                   w.cbSkipAllSaturdays.Checked = False
                   ' Saturday, March 9 plus one: the listed Sunday, the 10th, is skipped to Monday
                   ' the 11th, and as a Sunday it draws the no-weekday text.
                   Calculate(w, #3/9/2024#, True, "1", Sub(d) results.Add(DerivedDate(d) & d.lblDerivedDesc02.Text))
                   ' Sunday, March 17 plus one: the listed Monday, the 18th, is skipped to Tuesday
                   ' the 19th, with the weekday text.
                   Calculate(w, #3/17/2024#, True, "1", Sub(d) results.Add(DerivedDate(d) & d.lblDerivedDesc02.Text))
                   ' Walking past the list's last date crosses its high boundary.
                   Calculate(w, #3/31/2024#, True, "2")
               End Sub)
        ' The two later results join the derived date and the description with no separator; the
        ' description itself starts with a space.
        Assert.Equal({"Saturday, March 16, 2024",
                      "Monday, March 11, 2024 No weekday exclusions encountered",
                      "Tuesday, March 19, 2024 Weekday exclusions skipped"}, results)
        ' The last message is the boundary one: walking two days from March 31 goes past April 1,
        ' the list's last date.
        Assert.StartsWith("High date boundary crossed.", UI.Messages.Last())
    End Sub

    <Fact>
    Public Sub Open_list_is_used_in_calculations_and_Close_restores_the_full_range()
        Dim path As String = UI.ListFile(List2024)
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   OpenList(w, path)
                   ' Opening the list checks the skip-days box and both weekend boxes at once.
                   Assert.True(w.chkboxSkipDaysInExclusionList.Checked AndAlso w.cbSkipAllSundays.Checked AndAlso w.cbSkipAllSaturdays.Checked)
                   Assert.False(w.rbTypeWeeks.Enabled)
                   ' The low and high boundaries are the list's first and last dates.
                   Assert.Equal({"Exclusion List open is: ", " list.txt", "1/1/2024", "12/25/2024"},
                                {w.lblExclusionListOpenOrClose.Text, w.statusbar1.Text, w.lblDateBoundaryLow.Text, w.lblDateBoundaryHigh.Text})
                   Calculate(w, #7/3/2024#, True, "1",
                       Sub(d)
                           ' Wednesday, July 3 plus one: July 4 is listed and skipped, so the
                           ' result is Friday, July 5.
                           Assert.Equal("Friday, July 5, 2024", DerivedDate(d))
                           Assert.Equal("Exclusion list used in calculations", d.lblDerivedDesc01.Text)
                           Assert.Equal(" Weekday exclusions skipped", d.lblDerivedDesc02.Text)
                           Assert.Equal("list.txt", d.lblDesc07.Text)
                           ' July 1, 2024 is a Monday, so lbl05 is the skipped 4th (Aqua) and
                           ' lbl06 is the derived 5th (Yellow).
                           Assert.Equal({Color.Aqua, Color.Yellow}, {d.lbl05.BackColor, d.lbl06.BackColor})
                           UI.Click(d.btnExclusionList)
                       End Sub)
                   ' The list button shows only the listed dates of the shown month, here July 4.
                   Assert.Equal("Exclusion List dates for July, 2024" & vbCrLf & vbCrLf & path & vbCrLf & vbCrLf & " July 4" & vbCrLf,
                                UI.Messages.Single())
                   w.mnuitmCloseExclusionList.PerformClick()
                   ' Close unchecks the skip-days box and the Sunday box, enables Weeks again and
                   ' disables the current-list menu item.
                   Assert.False(w.chkboxSkipDaysInExclusionList.Checked OrElse w.cbSkipAllSundays.Checked)
                   Assert.True(w.rbTypeWeeks.Enabled)
                   Assert.False(w.mnuitmCurrentlyOpenedList.Enabled)
                   ' The boundaries return to the full range, 1/1/1753 to 12/31/9998.
                   Assert.Equal({"No exclusion list ""open"".", "1/1/1753", "12/31/9998"},
                                {w.lblExclusionListOpenOrClose.Text, w.lblDateBoundaryLow.Text, w.lblDateBoundaryHigh.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub Open_refuses_each_faulty_list_with_its_message()
        ' Each key is text the single message must contain, and each value is the file's lines.
        ' "1/1/2024" alone is under ten characters, as a second line it breaks the line-length
        ' rule, a repeated date breaks the ascending rule, and going from 2022 to 2024 skips 2023.
        Dim cases As New Dictionary(Of String, String()) From {
            {"Exclusion List file empty.", {}},
            {"Exclusion list file length less than 10 characters.", {"1/1/2024"}},
            {"Specifically failed line length requirement", {"01/01/2024", "1/2/2024"}},
            {"Exclusion List contains an invalid date.", {"01/01/2024", "13/45/2024"}},
            {"not in ascending date sequence or contains duplicate dates", {"01/01/2024", "01/01/2024"}},
            {"Exclusion List contains no dates in it.", {"notes only, no dates"}},
            {"Exclusion List contains less than four dates in it.", {"01/01/2024", "01/02/2024"}},
            {"Exclusion List contains a ""Year"" gap", {"12/25/2021", "12/25/2022", "01/01/2024", "02/01/2024"}},
            {"date less than 01/01/1753", {"12/31/1752", "01/01/1753", "01/02/1753", "01/03/1753"}},
            {"date greater than 12/31/9998", {"12/30/9998", "12/31/9998", "01/01/9999", "01/02/9999"}}}
        For Each c In cases
            UI.Run(Sub()
                       Dim w As frmDateWhiz = UI.MainWindow()
                       ' Only the case with fewer than four dates is given a reply, and answering
                       ' No leaves the list unopened, as the next assertions check.
                       OpenList(w, UI.ListFile(c.Value), If(c.Key.Contains("four"), {"No"}, {}))
                       Assert.False(modMiscellaneous.blnAnExclusionListIsOpen, c.Key)
                       Assert.False(w.chkboxSkipDaysInExclusionList.Checked, c.Key)
                       Assert.Equal("No exclusion list ""open"".", w.lblExclusionListOpenOrClose.Text)
               End Sub)
            ' On failure, the joined messages show what was shown instead.
            Assert.True(UI.Messages.Count = 1 AndAlso UI.Messages(0).Contains(c.Key), String.Join("|", UI.Messages))
        Next
    End Sub

    <Fact>
    Public Sub View_dates_of_a_chosen_year_and_view_path()
        Dim path As String = UI.ListFile("12/25/2023", "01/01/2024", "07/04/2024", "12/25/2024")
        Dim years As String = ""
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' Both menu items are tried first with no list open, which gives the two
                   ' opening messages.
                   w.mnuitmListExclusionDates.PerformClick()
                   w.mnuitmShowPath.PerformClick()
                   OpenList(w, path)
                   ' The year choice offers each year found in the list, 2023 and 2024; index 1
                   ' picks 2024.
                   UI.Expect(Of frmGetPlanYear)(Sub(p)
                                                    years = String.Join(" ", p.DomainUpDown1.Items.Cast(Of String)())
                                                    p.DomainUpDown1.SelectedIndex = 1
                                                    UI.Click(p.btnOK)
                                                End Sub)
                   w.mnuitmListExclusionDates.PerformClick()
                   w.mnuitmShowPath.PerformClick()
               End Sub)
        Assert.Equal("2023 2024", years)
        ' The dates of 2024 are listed without leading zeros or the year, and 12/25/2023 is left
        ' out.
        Assert.Equal({"No exclusion list is currently open.", "No exclusion list is currently open.",
                      "Exclusion list dates for year: 2024    " & vbCrLf & vbCrLf & path & vbCrLf & vbCrLf &
                      " January 1" & vbCrLf & " July 4" & vbCrLf & " December 25" & vbCrLf,
                      "Open exclusion list is:" & vbCrLf & vbCrLf & path}, UI.Messages)
    End Sub

    <Fact>
    Public Sub Copy_to_clipboard_copies_each_part_of_the_open_list()
        Dim path As String = UI.ListFile(List2024)
        Dim copied As New List(Of String)
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' With no list open, the path item draws the single message checked below.
                   w.mnuitmPathOnly.PerformClick()
                   OpenList(w, path)
                   For Each item In {w.mnuitmPathOnly, w.mnuitmFileNameOnly, w.mnuitmBothPathAndFilename,
                                     w.mnuitmDateBoundaryLow, w.mnuitmDateBoundaryHigh, w.mnuitmListDates}
                       item.PerformClick()
                       copied.Add(Clipboard.GetText())
                   Next
               End Sub)
        Assert.Equal("No exclusion list ""open"".", UI.Messages.Single())
        ' The boundary items copy the long dates. The dates item copies each date in M/d/yyyy form
        ' with a line break after every one, dropping the title and the Labor Day note.
        Assert.Equal({IO.Path.GetDirectoryName(path), "list.txt", path, "Monday, January 1, 2024", "Wednesday, December 25, 2024",
                      "1/1/2024" & vbCrLf & "5/27/2024" & vbCrLf & "7/4/2024" & vbCrLf & "9/2/2024" & vbCrLf & "12/25/2024" & vbCrLf},
                     copied)
    End Sub

    <Fact>
    Public Sub Skip_days_box_refuses_a_check_with_no_list_open()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' Checking the box with no list open is undone at once, and the shared flag
                   ' stays False.
                   w.chkboxSkipDaysInExclusionList.Checked = True
                   Assert.False(w.chkboxSkipDaysInExclusionList.Checked)
                   Assert.False(modMiscellaneous.blnChkboxSkipDaysInExclusionListIsChecked)
               End Sub)
        Assert.StartsWith("No exclusion list ""open"".", UI.Messages.Single())
    End Sub

    <Fact>
    Public Sub Exit_closes_the_main_window()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' Exit disposes of the main window rather than just hiding it.
                   w.mnuitemExit.PerformClick()
                   Assert.True(w.IsDisposed)
               End Sub)
    End Sub

End Class
