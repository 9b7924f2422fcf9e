Imports System.IO

''' <summary>The list file jobs of the Exclusion list menu: Generate, Edit, Append and Extract.</summary>
Public Class ListFileTests

    ' The lines of a written list file between its Begin and End lines, which must match.
    Private Shared Function Written(ByVal path As String, ByVal job As String) As String()
        ' Reads the whole file, checks its two framing lines and returns what lies between them. A
        ' five-line file with a Begin line, three dates and an End line yields just the three
        ' dates.
        Dim lines As String() = File.ReadAllLines(path)
        ' The first line must be "** DateWhiz", then a long date, a time with AM or PM, two
        ' spaces, the job name, three spaces and Begin. A wrong job name therefore fails here
        ' rather than in the caller's comparison.
        Assert.Matches("^\*\* DateWhiz \w+, \w+ \d+, \d{4} [\d:]+ [AP]M  " & job & "   Begin$", lines.First())
        ' The End line is the Begin line with only that word changed, so both lines carry the same
        ' date and time.
        Assert.Equal(lines.First().Replace("Begin", "End"), lines.Last())
        ' Drops the first and last lines. A file written with nothing between them yields an empty
        ' array, which the Extract cut-off test relies on.
        Return lines.Skip(1).Take(lines.Length - 2).ToArray()
    End Function

    Private Shared Function SaveName() As String
        ' Each call uses a fresh folder, so no earlier test's output can make a later test pass.
        Return Path.Combine(UI.NewFolder(), "saved.txt")
    End Function

    <Fact>
    Public Sub Generate_writes_the_chosen_days_of_the_year()
        Dim saved As String = SaveName()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   ' The three form handlers are set up in the order the forms appear, ahead of
                   ' the menu click at the end of the run that starts the job.
                   UI.Expect(Of frmGenGetYear)(Sub(g)
                                                   ' The box is emptied before typing, so the typed
                                                   ' year is the whole entry.
                                                   g.tbYear.Text = ""
                                                   UI.Typed(g.tbYear, "2024")
                                                   UI.Click(g.btnContinue)
                                               End Sub)
                   UI.Expect(Of frmGenOptions)(Sub(o)
                                                   o.cbSkipFederalHolidays.Checked = True
                                                   o.cbSkipChristmasEve.Checked = True
                                                   o.cbSkipNewYearsEve.Checked = True
                                                   UI.Click(o.btnContinue)
                                               End Sub)
                   UI.Expect(Of frmGenFinal)(
                       Sub(f)
                           ' The calendar opens on January of the chosen year. January 1, 2024 is
                           ' a Monday, so the grid starts on Sunday in lbl01 and lblN shows day
                           ' N-1: lbl02 is the 1st and lbl16 is the 15th.
                           Assert.Equal("January, 2024", f.lblDerivedMonthAndYear.Text)
                           Assert.Equal({"", "01", "15"}, {f.lbl01.Text, f.lbl02.Text, f.lbl16.Text})
                           ' Aqua marks a chosen day and White an unchosen one. The 1st and 15th
                           ' come preselected from the checked boxes; the 2nd does not.
                           Assert.Equal({Color.Aqua, Color.White, Color.Aqua}, {f.lbl02.BackColor, f.lbl03.BackColor, f.lbl16.BackColor})
                           ' Each click toggles a cell: the 2nd becomes chosen and the 15th is
                           ' dropped. That is why the written list has 01/02 and lacks 01/15.
                           UI.Click(f.lbl03)
                           UI.Click(f.lbl16)
                           Assert.Equal({Color.Aqua, Color.White}, {f.lbl03.BackColor, f.lbl16.BackColor})
                           ' Eleven steps forward from January reach December.
                           For i As Integer = 1 To 11
                               UI.Click(f.btnForward)
                           Next
                           Assert.Equal("December, 2024", f.lblDerivedMonthAndYear.Text)
                           ' December 1, 2024 is a Sunday, so lblN is day N there. The 24th and
                           ' 31st come from the Christmas Eve and New Year's Eve boxes, and the
                           ' 26th stays unchosen.
                           Assert.Equal({Color.Aqua, Color.Aqua, Color.White, Color.Aqua},
                                        {f.lbl24.BackColor, f.lbl25.BackColor, f.lbl26.BackColor, f.lbl31.BackColor})
                           UI.Pick(saved)
                           UI.Click(f.btnGenerateList)
                       End Sub)
                   w.mnuitmGenerate.PerformClick()
                   ' The main window is still shown after Generate finishes.
                   Assert.True(w.Visible)
               End Sub)
        ' Single also asserts that exactly one message was shown during the whole job.
        Assert.Equal("Generate successful." & vbCrLf & vbCrLf & saved, UI.Messages.Single())
        ' The written dates are in calendar order, with the clicked 01/02 in place and 01/15
        ' absent, and the file is framed by Generate lines.
        Assert.Equal({"01/01/2024", "01/02/2024", "02/22/2024", "05/27/2024", "07/04/2024", "09/02/2024", "10/14/2024",
                      "11/11/2024", "11/28/2024", "12/24/2024", "12/25/2024", "12/31/2024"}, Written(saved, "Generate"))
    End Sub

    <Fact>
    Public Sub Year_entry_refuses_years_out_of_range_until_one_fits()
        Dim result As DialogResult
        UI.Run(Sub()
                   Dim g As New frmGenGetYear
                   g.Show()
                   ' The FYI button's text is the first message, checked below by its quoted
                   ' title.
                   UI.Click(g.btnFYI)
                   ' Both out-of-range years are refused before 2024 is accepted, so one form
                   ' takes all three tries.
                   For Each typed In {"1752", "9999", "2024"}
                       g.tbYear.Text = typed
                       UI.Click(g.btnContinue)
                   Next
                   ' Read inside the run, while the form still exists.
                   result = g.DialogResult
               End Sub)
        Assert.Contains("""Creating an exclusion list (Manually)""", UI.Messages(0))
        ' Exactly two refusals follow the FYI text: 1752 is too low and 9999 too high, while 2024
        ' draws none.
        Assert.Equal({"Year must be greater than 1752.", "Year must be less than 9999."}, UI.Messages.Skip(1))
        Assert.Equal(DialogResult.OK, result)
        ' The accepted year is left in the shared module, where the Options and Final tests set it
        ' directly.
        Assert.Equal(2024, modMiscellaneous.iYearToBeGenerated)
    End Sub

    ' The dates that frmGenOptions chooses for the year with these boxes checked.
    Private Shared Function Chosen(ByVal year As Integer, ByVal check As Func(Of frmGenOptions, CheckBox())) As String()
        Dim dates As String() = Nothing
        UI.Run(Sub()
                   ' The form is given no year directly; this shared field is the only place the
                   ' helper sets it.
                   modMiscellaneous.iYearToBeGenerated = year
                   Dim o As New frmGenOptions
                   For Each box As CheckBox In check(o)
                       box.Checked = True
                   Next
                   UI.Click(o.btnContinue)
                   ' Only the first iNbrOfEntriesInExclusionListArray entries count, so any slots
                   ' past the count are ignored. Each date is cut to MM/dd because the year is
                   ' fixed by the caller.
                   dates = modMiscellaneous.ArrayForGenExclusions.Take(modMiscellaneous.iNbrOfEntriesInExclusionListArray) _
                       .Select(Function(d) d.ToString("MM/dd")).ToArray()
               End Sub)
        Return dates
    End Function

    <Fact>
    Public Sub Options_choose_the_holidays_and_weekends_of_a_known_year()
        ' The expected dates are in calendar order, not in the order of the checked boxes.
        Assert.Equal({"01/01", "01/15", "02/12", "02/14", "02/19", "02/22", "03/17", "05/03", "05/28", "06/14", "07/04",
                      "09/03", "10/08", "11/06", "11/11", "11/22", "11/23", "12/24", "12/25", "12/26", "12/31"},
                     Chosen(2018, Function(o) {o.cbSkipFederalHolidays, o.cbSkipLincolnsBirthday, o.cbSkipPresidentsDay,
                                               o.cbSkipValentinesDay, o.cbSkipStPatricksDay, o.cbSkipNationalDayOfPrayer,
                                               o.cbSkipFlagDay, o.cbSkipElectionDay, o.cbSkipDayAfterThanksgiving,
                                               o.cbSkipChristmasEve, o.cbSkipDayAfterChristmas, o.cbSkipNewYearsEve}))
        ' 2016 is a leap year that ends on a Saturday.
        Dim weekends As String() = Chosen(2016, Function(o) {o.cbSkipAllSundays, o.cbSkipAllSaturdays})
        ' 2016 has 366 days starting on Friday, January 1. It holds 53 Saturdays (January 2
        ' through December 31) and 52 Sundays (January 3 through December 25), 105 in all.
        Assert.Equal(105, weekends.Length)
        ' Saturdays and Sundays are interleaved by date: indexes 0 and 1 are the first weekend,
        ' and 103 and 104 are the last Sunday and the last Saturday.
        Assert.Equal({"01/02", "01/03", "12/25", "12/31"}, {weekends(0), weekends(1), weekends(103), weekends(104)})
    End Sub

    <Fact>
    Public Sub Calendar_clicks_keep_the_chosen_days_in_order_within_the_year()
        Dim saved As String() = Nothing
        UI.Run(Sub()
                   modMiscellaneous.iYearToBeGenerated = 2024
                   ' One preset date, January 10, stands as the days already chosen for 2024, with
                   ' the count set to match.
                   modMiscellaneous.ArrayForGenExclusions = {#1/10/2024#}
                   modMiscellaneous.iNbrOfEntriesInExclusionListArray = 1
                   Dim f As New frmGenFinal
                   f.Show()
                   ' Back from January does not leave the year, as the next line checks.
                   UI.Click(f.btnBack)
                   Assert.Equal("January, 2024", f.lblDerivedMonthAndYear.Text)
                   ' In January 2024 lblN is day N-1, so these cells are the 5th, 20th, 15th and
                   ' the preset 10th. The last click removes the preset date.
                   For Each cell In {f.lbl06, f.lbl21, f.lbl16, f.lbl11}
                       UI.Click(cell)
                   Next
                   ' Captured before Clear, so it holds the array as the clicks left it: sorted
                   ' 5th, 15th, 20th, although the clicks came as 5th, 20th, 15th.
                   saved = modMiscellaneous.ArrayForGenExclusions.Select(Function(d) d.ToString("MM/dd")).ToArray()
                   Assert.Equal({Color.Aqua, Color.White}, {f.lbl06.BackColor, f.lbl11.BackColor})
                   UI.Click(f.btnClear)
                   ' Clear empties the chosen days by bringing the count to zero.
                   Assert.Equal(0, modMiscellaneous.iNbrOfEntriesInExclusionListArray)
                   Assert.Equal(Color.White, f.lbl06.BackColor)
                   ' Twelve steps forward from January, one more than needed, still end at
                   ' December, so Forward stops at the year's last month.
                   For i As Integer = 1 To 12
                       UI.Click(f.btnForward)
                   Next
                   Assert.Equal("December, 2024", f.lblDerivedMonthAndYear.Text)
                   ' With nothing chosen, Generate's only message is the refusal checked below.
                   UI.Click(f.btnGenerateList)
               End Sub)
        Assert.Equal({"01/05", "01/15", "01/20"}, saved)
        Assert.StartsWith("No selections have been provided.", UI.Messages.Single())
    End Sub

    ' Picks the list and the save file as the Edit and Extract forms' buttons do, then continues.
    Private Shared Sub PickNames(ByVal form As Form, ByVal list As String, ByVal saved As String)
        UI.Pick(list)
        ' The buttons are found by name among the form's direct controls. This works for both the
        ' Edit and Extract forms as long as each names its buttons btnGetFilename, btnSave and
        ' btnContinue. Each name is picked just before its button is pressed.
        UI.Click(form.Controls("btnGetFilename"))
        UI.Pick(saved)
        UI.Click(form.Controls("btnSave"))
        UI.Click(form.Controls("btnContinue"))
    End Sub

    <Fact>
    Public Sub Edit_writes_the_list_with_the_days_added_and_removed()
        ' The list holds a title line and three dates across two years. The title is not carried
        ' into the written list.
        Dim list As String = UI.ListFile("Company list", "12/25/2023", "01/01/2024", "07/04/2024")
        Dim saved As String = SaveName()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   UI.Expect(Of frmEditGetFilename)(Sub(g) PickNames(g, list, saved))
                   UI.Expect(Of frmEditFinal)(
                       Sub(f)
                           ' The calendar opens on the month of the list's first date, January
                           ' 2023.
                           Assert.Equal("January, 2023", f.lblDerivedMonthAndYear.Text)
                           For i As Integer = 1 To 11
                               UI.Click(f.btnForward)
                           Next
                           ' December 1, 2023 is a Friday, so lblN is day N-5: lbl30 is the listed
                           ' 25th (Aqua) and lbl31 is the 26th, not yet chosen.
                           Assert.Equal({"25", "Aqua", "White"}, {f.lbl30.Text, f.lbl30.BackColor.Name, f.lbl31.BackColor.Name})
                           UI.Click(f.lbl31)
                           UI.Click(f.btnForward)
                           ' In January 2024 lbl02 is the listed 1st, which this click removes,
                           ' and lbl03 is the 2nd, which the next click adds.
                           UI.Click(f.lbl02)
                           UI.Click(f.lbl03)
                           Assert.Equal({Color.White, Color.Aqua}, {f.lbl02.BackColor, f.lbl03.BackColor})
                           For i As Integer = 1 To 6
                               UI.Click(f.btnForward)
                           Next
                           ' July 1, 2024 is a Monday, so lbl05 is the listed 4th.
                           Assert.Equal({"July, 2024", "04", "Aqua"}, {f.lblDerivedMonthAndYear.Text, f.lbl05.Text, f.lbl05.BackColor.Name})
                           ' Clear removes the 4th, yet 12/25, 12/26 and 01/02 still reach the
                           ' file, so the choices made in earlier months stay in place.
                           UI.Click(f.btnClear)
                           Assert.Equal(Color.White, f.lbl05.BackColor)
                           UI.Click(f.btnSaveList)
                       End Sub)
                   w.mnuitemEdit.PerformClick()
               End Sub)
        Assert.Equal("Edit successful." & vbCrLf & vbCrLf & saved, UI.Messages.Single())
        ' The added days sit in date order among the kept ones; the removed days and the title are
        ' absent.
        Assert.Equal({"12/25/2023", "12/26/2023", "01/02/2024"}, Written(saved, "Edit"))
    End Sub

    <Fact>
    Public Sub Edit_refuses_missing_or_equal_names_and_faulty_lists()
        Dim good As String = UI.ListFile("01/01/2024")
        ' Each row holds the list name, the save name and text that the single message must
        ' contain. The unsorted list puts 01/02 before 01/01.
        Dim cases As String()() = {
            ({"", "x", "No exclusion list file selected for editing."}),
            ({good, "", "No save file selected."}),
            ({good, good, "Edit exclusion list and save file names may not be identical."}),
            ({UI.ListFile("01/02/2024", "01/01/2024"), SaveName(), "Exclusion list dates are not in ascending sequence."}),
            ({UI.ListFile("no dates here"), SaveName(), "No dates in exclusion list."})}
        For Each c In cases
            ' The names are set in the shared module before the form is made, so Continue checks
            ' them without any file being picked.
            Assert.Contains(c(2), Refusal(Sub()
                                              modMiscellaneous.sEditListFilename = c(0)
                                              modMiscellaneous.sEditListSavename = c(1)
                                          End Sub, Function() New frmEditGetFilename().btnContinue))
        Next
    End Sub

    ' Sets the file names, presses the form's Continue, checks that the form stays open, and gives the message shown.
    Private Shared Function Refusal(ByVal setNames As Action, ByVal continueButton As Func(Of Button)) As String
        UI.Run(Sub()
                   ' The names go in before continueButton creates the form.
                   setNames()
                   Dim button As Button = continueButton()
                   UI.Click(button)
                   ' DialogResult None means Continue neither accepted nor cancelled, so the form
                   ' stays open for another try.
                   Assert.Equal(DialogResult.None, button.FindForm().DialogResult)
               End Sub)
        ' Exactly one message must have been shown for the refusal.
        Return UI.Messages.Single()
    End Function

    ' Picks the participants and the save file in frmAppend, as its buttons do, then appends.
    Private Shared Sub Append(ByVal a As frmAppend, ByVal first As String, ByVal second As String, ByVal save As String)
        For Each pick In {Tuple.Create(first, a.btnGetFile1), Tuple.Create(second, a.btnGetFile2), Tuple.Create(save, a.btnGetFile3)}
            ' A Nothing name leaves that file unpicked, which lets a row stop short of the second
            ' participant or the save file.
            If pick.Item1 Is Nothing Then Continue For
            UI.Pick(pick.Item1)
            UI.Click(pick.Item2)
        Next
        UI.Click(a.btnAppend)
    End Sub

    <Fact>
    Public Sub Append_writes_the_first_list_then_the_second()
        Dim first As String() = {"Part one", "12/25/2023", "12/31/2023"}
        ' The note after the last date is expected verbatim in the output.
        Dim second As String() = {"01/01/2024", "07/04/2024 Independence Day"}
        Dim saved As String = SaveName()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   UI.Expect(Of frmAppend)(Sub(a) Append(a, UI.ListFile(first), UI.ListFile(second), saved))
                   w.mnuitmAppend.PerformClick()
               End Sub)
        Assert.Equal("Append successful." & vbCrLf & vbCrLf & saved, UI.Messages.Single())
        ' The output is the first file's lines, title included, followed by the second file's
        ' lines, with no reordering.
        Assert.Equal(first.Concat(second), Written(saved, "Append"))
    End Sub

    <Fact>
    Public Sub Append_refuses_faulty_participants_and_leaves_no_file()
        Dim list2023 As String = UI.ListFile("12/25/2023")
        Dim list2024 As String = UI.ListFile("01/01/2024")
        ' Each row holds participant 1, participant 2, the save file and text one message must
        ' contain. "1/1/2024" is eight characters, under the ten-character minimum, and 2023
        ' followed by 2025 skips 2024.
        Dim cases As String()() = {
            ({Nothing, Nothing, Nothing, "No participant file 1."}),
            ({list2023, list2023, SaveName(), "Exclusion list participants may not be the same."}),
            ({list2023, list2024, list2024, "Save file may not be the same as either exclusion list participant."}),
            ({UI.ListFile(), Nothing, Nothing, "Exclusion List file empty."}),
            ({UI.ListFile("1/1/2024"), Nothing, Nothing, "Exclusion list file length less than 10 characters."}),
            ({UI.ListFile("13/45/2023"), list2024, SaveName(), "Participant file 1 has an invalid date."}),
            ({UI.ListFile("no dates here"), list2024, SaveName(), "No dates in file."}),
            ({list2023, UI.ListFile("01/01/2025"), SaveName(), """Gap"" in years is not allowed."})}
        For Each c In cases
            UI.Run(Sub()
                       Dim a As New frmAppend
                       a.Show()
                       ' Only the row whose save file is an existing participant is given the OK
                       ' reply.
                       If c(2) = list2024 Then UI.Reply("OK")
                       Append(a, c(0), c(1), c(2))
                       ' A refusal leaves the Append form open.
                       Assert.False(a.IsDisposed)
                   End Sub)
            ' Any of the shown messages may carry the expected text, unlike the Edit and Extract
            ' checks, which demand exactly one message.
            Assert.Contains(UI.Messages, Function(m) m.Contains(c(3)))
            ' A refused append must create no save file. The row that names an existing
            ' participant as the save file is left out of this check.
            If c(2) IsNot Nothing AndAlso c(2) <> list2024 Then Assert.False(File.Exists(c(2)), c(3))
        Next
        ' The refusals leave no participant open, so it can be written again.
        File.AppendAllText(list2023, "")
    End Sub

    ''' <summary>
    ''' Six lines: a title, four dates and a note between the second and third dates. Each cut-off
    ''' therefore shows whether non-date lines go with the dates around them.
    ''' </summary>
    Private Shared ReadOnly ExtractList As String() = {"Extract me", "01/01/2024", "05/27/2024", "note in the middle",
                                                       "07/04/2024", "12/25/2024"}

    <Fact>
    Public Sub Extract_writes_the_dates_prior_to_the_cut_off()
        Dim list As String = UI.ListFile(ExtractList)
        Dim saved As String = SaveName()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   UI.Expect(Of frmExtractGetFilenames)(Sub(g) PickNames(g, list, saved))
                   UI.Expect(Of frmExtractOptions)(Sub(o)
                                                       ' The boundaries are the list's first and last
                                                       ' dates, shown without leading zeros.
                                                       Assert.Equal({"1/1/2024", "12/25/2024"}, {o.lblDateBoundaryLow.Text, o.lblDateBoundaryHigh.Text})
                                                       ' Prior with Equal checked keeps the title, 01/01,
                                                       ' 05/27, the note and 07/04 itself.
                                                       o.DateTimePicker1.Value = #7/4/2024#
                                                       o.rbPrior.Checked = True
                                                       o.cbEqual.Checked = True
                                                       ' Yes is the answer to the cut-off verification
                                                       ' prompt, which appears as the first message below.
                                                       UI.Reply("Yes")
                                                       UI.Click(o.btnExtract)
                                                   End Sub)
                   w.mnuitmExtract.PerformClick()
               End Sub)
        Assert.Equal({"Please verify cut-off date desired is: 7/4/2024", "Extract successful." & vbCrLf & vbCrLf & saved}, UI.Messages)
        ' The written lines are exactly the first five lines of ExtractList.
        Assert.Equal(ExtractList.Take(5), Written(saved, "Extract"))
    End Sub

    <Fact>
    Public Sub Extract_takes_the_cut_off_date_only_when_equal_is_checked()
        Dim list As String = UI.ListFile(ExtractList)
        Dim results As New List(Of String())
        ' Each tuple holds the cut-off date, Prior (True) or Following (False), and whether Equal
        ' is checked.
        For Each c In {Tuple.Create(#7/4/2024#, True, False), Tuple.Create(#7/4/2024#, False, True), Tuple.Create(#12/25/2024#, False, False)}
            Dim saved As String = SaveName()
            UI.Run(Sub()
                       ' The names and boundaries go straight into the module, so the Options form
                       ' runs without the file-name form.
                       modMiscellaneous.sExtractionListFilename = list
                       modMiscellaneous.sExtractionListSavename = saved
                       modMiscellaneous.dtExtractDateBoundaryLow = #1/1/2024#
                       modMiscellaneous.dtExtractDateBoundaryHigh = #12/25/2024#
                       Dim o As New frmExtractOptions
                       o.Show()
                       o.DateTimePicker1.Value = c.Item1
                       o.rbPrior.Checked = c.Item2
                       o.rbFollowing.Checked = Not c.Item2
                       o.cbEqual.Checked = c.Item3
                       UI.Reply("Yes")
                       UI.Click(o.btnExtract)
                   End Sub)
            results.Add(Written(saved, "Extract"))
        Next
        ' Prior without Equal stops before 07/04, keeping the title, 01/01, 05/27 and the note.
        Assert.Equal(ExtractList.Take(4), results(0))
        ' Following with Equal starts at 07/04 and takes 12/25, without the title or the note.
        Assert.Equal(ExtractList.Skip(4), results(1))
        ' Following 12/25 without Equal leaves nothing after the cut-off. The file still gets its
        ' Begin and End lines, and the last message says that no dates were extracted.
        Assert.Empty(results(2))
        Assert.Equal("No dates extracted.", UI.Messages.Last())
    End Sub

    <Fact>
    Public Sub Extract_refuses_missing_or_equal_names_and_a_list_without_dates()
        Dim good As String = UI.ListFile("01/01/2024")
        ' Same row layout as the Edit refusals, but here each message must match exactly rather
        ' than merely contain the text.
        Dim cases As String()() = {
            ({"", "x", "No exclusion list file selected for extraction."}),
            ({good, "", "No save file selected."}),
            ({good, good, "Exclusion list file and save file names are identical.  This is invalid."}),
            ({UI.ListFile("no dates here"), SaveName(), "Exclusion list file has no dates."})}
        For Each c In cases
            Assert.Equal(c(2), Refusal(Sub()
                                           modMiscellaneous.sExtractionListFilename = c(0)
                                           modMiscellaneous.sExtractionListSavename = c(1)
                                       End Sub, Function() New frmExtractGetFilenames().btnContinue))
        Next
    End Sub

End Class
