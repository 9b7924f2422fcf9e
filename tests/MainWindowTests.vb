Public Class MainWindowTests

    <Fact>
    Public Sub Calculate_adds_days_and_shows_the_derived_date_in_its_month()
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   w.DateTimePickerS.Value = #3/15/2024#
                   w.rbAddOffset.Checked = True
                   w.txbOffset.SelectAll()
                   UI.Typed(w.txbOffset, "1")
                   UI.Expect(Of frmShowDateDetails)(
                       Sub(d)
                           Assert.Equal("Friday, March 15, 2024", d.lblLongDate.Text)
                           Assert.Equal("by adding an offset value of", d.lblDesc02.Text)
                           Assert.Equal("1", d.lblData02.Text)
                           Assert.Equal("measured in days.", d.lblDesc03.Text)
                           Assert.Equal("Derived date:  " & vbCrLf & "Saturday, March 16, 2024", d.lblDerivedDate.Text)
                           Assert.Equal("March, 2024", d.lblDerivedMonthAndYear.Text)
                           Assert.Equal({"", "01", "16", "31"}, {d.lbl05.Text, d.lbl06.Text, d.lbl21.Text, d.lbl36.Text})
                           Assert.Equal(Color.Yellow, d.lbl21.BackColor)
                           UI.Click(d.btnCBDateLong)
                           Assert.Equal("Saturday, March 16, 2024", Clipboard.GetText())
                           UI.Click(d.btnCBDateShort)
                           Assert.Equal("3/16/2024", Clipboard.GetText())
                           UI.Click(d.btnForward)
                           Assert.Equal("April, 2024", d.lblDerivedMonthAndYear.Text)
                           UI.Click(d.btnBack)
                           UI.Click(d.btnBack)
                           Assert.Equal("February, 2024", d.lblDerivedMonthAndYear.Text)
                           Assert.StartsWith("The offset value is added to or subtracted from", d.lblHelp.Text)
                           UI.Click(d.btnClose)
                       End Sub)
                   UI.Click(w.btnCalculate)
               End Sub)
    End Sub

End Class
