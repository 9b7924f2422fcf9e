Partial Class frmGenOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbSkipAllSundays As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipAllSaturdays As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipFederalHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipDayAfterThanksgiving As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipChristmasEve As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnListFederalHolidays As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbSkipElectionDay As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipFlagDay As System.Windows.Forms.CheckBox
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents cbSkipNationalDayOfPrayer As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbSkipStPatricksDay As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipValentinesDay As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipPresidentsDay As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipLincolnsBirthday As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipDayAfterChristmas As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkipNewYearsEve As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.cbSkipAllSundays = New System.Windows.Forms.CheckBox
        Me.cbSkipAllSaturdays = New System.Windows.Forms.CheckBox
        Me.cbSkipFederalHolidays = New System.Windows.Forms.CheckBox
        Me.cbSkipDayAfterThanksgiving = New System.Windows.Forms.CheckBox
        Me.cbSkipChristmasEve = New System.Windows.Forms.CheckBox
        Me.cbSkipDayAfterChristmas = New System.Windows.Forms.CheckBox
        Me.cbSkipNewYearsEve = New System.Windows.Forms.CheckBox
        Me.cbSkipLincolnsBirthday = New System.Windows.Forms.CheckBox
        Me.cbSkipPresidentsDay = New System.Windows.Forms.CheckBox
        Me.cbSkipValentinesDay = New System.Windows.Forms.CheckBox
        Me.cbSkipStPatricksDay = New System.Windows.Forms.CheckBox
        Me.cbSkipNationalDayOfPrayer = New System.Windows.Forms.CheckBox
        Me.cbSkipFlagDay = New System.Windows.Forms.CheckBox
        Me.cbSkipElectionDay = New System.Windows.Forms.CheckBox
        Me.btnListFederalHolidays = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(167, 218)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Terminate the exclusion list generation process")
        '
        'btnContinue
        '
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.Location = New System.Drawing.Point(278, 218)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(80, 24)
        Me.btnContinue.TabIndex = 14
        Me.btnContinue.Text = "Continue"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Proceed with the exclusion list generation process")
        '
        'cbSkipAllSundays
        '
        Me.cbSkipAllSundays.Location = New System.Drawing.Point(16, 8)
        Me.cbSkipAllSundays.Name = "cbSkipAllSundays"
        Me.cbSkipAllSundays.Size = New System.Drawing.Size(128, 24)
        Me.cbSkipAllSundays.TabIndex = 0
        Me.cbSkipAllSundays.Text = "Skip All Sundays"
        Me.ToolTip1.SetToolTip(Me.cbSkipAllSundays, "Do not use Sundays in computations")
        '
        'cbSkipAllSaturdays
        '
        Me.cbSkipAllSaturdays.Location = New System.Drawing.Point(16, 32)
        Me.cbSkipAllSaturdays.Name = "cbSkipAllSaturdays"
        Me.cbSkipAllSaturdays.Size = New System.Drawing.Size(128, 24)
        Me.cbSkipAllSaturdays.TabIndex = 1
        Me.cbSkipAllSaturdays.Text = "Skip All Saturdays"
        Me.ToolTip1.SetToolTip(Me.cbSkipAllSaturdays, "Do not use Sarurdays in computations")
        '
        'cbSkipFederalHolidays
        '
        Me.cbSkipFederalHolidays.Location = New System.Drawing.Point(16, 56)
        Me.cbSkipFederalHolidays.Name = "cbSkipFederalHolidays"
        Me.cbSkipFederalHolidays.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipFederalHolidays.TabIndex = 2
        Me.cbSkipFederalHolidays.Text = "Skip Federal Holidays (U.S.)"
        Me.ToolTip1.SetToolTip(Me.cbSkipFederalHolidays, "Do not use Federal holidays in computations")
        '
        'cbSkipDayAfterThanksgiving
        '
        Me.cbSkipDayAfterThanksgiving.Location = New System.Drawing.Point(200, 80)
        Me.cbSkipDayAfterThanksgiving.Name = "cbSkipDayAfterThanksgiving"
        Me.cbSkipDayAfterThanksgiving.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipDayAfterThanksgiving.TabIndex = 10
        Me.cbSkipDayAfterThanksgiving.Text = "Skip day after Thanksgiving"
        Me.ToolTip1.SetToolTip(Me.cbSkipDayAfterThanksgiving, "Do not use 4th Friday in November")
        '
        'cbSkipChristmasEve
        '
        Me.cbSkipChristmasEve.Location = New System.Drawing.Point(200, 104)
        Me.cbSkipChristmasEve.Name = "cbSkipChristmasEve"
        Me.cbSkipChristmasEve.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipChristmasEve.TabIndex = 11
        Me.cbSkipChristmasEve.Text = "Skip Christmas Eve"
        Me.ToolTip1.SetToolTip(Me.cbSkipChristmasEve, "Do not use December 24th")
        '
        'cbSkipDayAfterChristmas
        '
        Me.cbSkipDayAfterChristmas.Location = New System.Drawing.Point(200, 128)
        Me.cbSkipDayAfterChristmas.Name = "cbSkipDayAfterChristmas"
        Me.cbSkipDayAfterChristmas.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipDayAfterChristmas.TabIndex = 12
        Me.cbSkipDayAfterChristmas.Text = "Skip day after Christmas"
        Me.ToolTip1.SetToolTip(Me.cbSkipDayAfterChristmas, "Do not use December 26th")
        '
        'cbSkipNewYearsEve
        '
        Me.cbSkipNewYearsEve.Location = New System.Drawing.Point(200, 152)
        Me.cbSkipNewYearsEve.Name = "cbSkipNewYearsEve"
        Me.cbSkipNewYearsEve.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipNewYearsEve.TabIndex = 13
        Me.cbSkipNewYearsEve.Text = "Skip New Year's Eve"
        Me.ToolTip1.SetToolTip(Me.cbSkipNewYearsEve, "Do not use December 31st")
        '
        'cbSkipLincolnsBirthday
        '
        Me.cbSkipLincolnsBirthday.Location = New System.Drawing.Point(16, 80)
        Me.cbSkipLincolnsBirthday.Name = "cbSkipLincolnsBirthday"
        Me.cbSkipLincolnsBirthday.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipLincolnsBirthday.TabIndex = 3
        Me.cbSkipLincolnsBirthday.Text = "Skip Lincoln's Birthday"
        Me.ToolTip1.SetToolTip(Me.cbSkipLincolnsBirthday, "Do not use February 12th")
        '
        'cbSkipPresidentsDay
        '
        Me.cbSkipPresidentsDay.Location = New System.Drawing.Point(16, 104)
        Me.cbSkipPresidentsDay.Name = "cbSkipPresidentsDay"
        Me.cbSkipPresidentsDay.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipPresidentsDay.TabIndex = 4
        Me.cbSkipPresidentsDay.Text = "Skip President's Day"
        Me.ToolTip1.SetToolTip(Me.cbSkipPresidentsDay, "Do not use 3rd Monday of February")
        '
        'cbSkipValentinesDay
        '
        Me.cbSkipValentinesDay.Location = New System.Drawing.Point(16, 128)
        Me.cbSkipValentinesDay.Name = "cbSkipValentinesDay"
        Me.cbSkipValentinesDay.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipValentinesDay.TabIndex = 5
        Me.cbSkipValentinesDay.Text = "Skip Valentine's Day"
        Me.ToolTip1.SetToolTip(Me.cbSkipValentinesDay, "Do not use February 14th")
        '
        'cbSkipStPatricksDay
        '
        Me.cbSkipStPatricksDay.Location = New System.Drawing.Point(16, 152)
        Me.cbSkipStPatricksDay.Name = "cbSkipStPatricksDay"
        Me.cbSkipStPatricksDay.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipStPatricksDay.TabIndex = 6
        Me.cbSkipStPatricksDay.Text = "Skip St. Patrick's Day"
        Me.ToolTip1.SetToolTip(Me.cbSkipStPatricksDay, "Do not use March 17th")
        '
        'cbSkipNationalDayOfPrayer
        '
        Me.cbSkipNationalDayOfPrayer.Location = New System.Drawing.Point(200, 8)
        Me.cbSkipNationalDayOfPrayer.Name = "cbSkipNationalDayOfPrayer"
        Me.cbSkipNationalDayOfPrayer.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipNationalDayOfPrayer.TabIndex = 7
        Me.cbSkipNationalDayOfPrayer.Text = "Skip National Day of Prayer"
        Me.ToolTip1.SetToolTip(Me.cbSkipNationalDayOfPrayer, "Do not use 1st Thursday of May")
        '
        'cbSkipFlagDay
        '
        Me.cbSkipFlagDay.Location = New System.Drawing.Point(200, 32)
        Me.cbSkipFlagDay.Name = "cbSkipFlagDay"
        Me.cbSkipFlagDay.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipFlagDay.TabIndex = 8
        Me.cbSkipFlagDay.Text = "Skip Flag Day"
        Me.ToolTip1.SetToolTip(Me.cbSkipFlagDay, "Do not use June 14th")
        '
        'cbSkipElectionDay
        '
        Me.cbSkipElectionDay.Location = New System.Drawing.Point(200, 56)
        Me.cbSkipElectionDay.Name = "cbSkipElectionDay"
        Me.cbSkipElectionDay.Size = New System.Drawing.Size(174, 24)
        Me.cbSkipElectionDay.TabIndex = 9
        Me.cbSkipElectionDay.Text = "Skip Election Day"
        Me.ToolTip1.SetToolTip(Me.cbSkipElectionDay, "Do not use 1st Tuesday of November")
        '
        'btnListFederalHolidays
        '
        Me.btnListFederalHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListFederalHolidays.Location = New System.Drawing.Point(16, 217)
        Me.btnListFederalHolidays.Name = "btnListFederalHolidays"
        Me.btnListFederalHolidays.Size = New System.Drawing.Size(128, 24)
        Me.btnListFederalHolidays.TabIndex = 15
        Me.btnListFederalHolidays.Text = "Federal Holidays"
        Me.ToolTip1.SetToolTip(Me.btnListFederalHolidays, "List Federal Holidays used by DateWhiz")
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(16, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 24)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "All above choices are optional.  There is no requirement to select any of the abo" & _
            "ve choices."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGenOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 253)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.btnListFederalHolidays, Me.cbSkipElectionDay, Me.cbSkipFlagDay, Me.cbSkipNationalDayOfPrayer, Me.cbSkipStPatricksDay, Me.cbSkipValentinesDay, Me.cbSkipPresidentsDay, Me.cbSkipLincolnsBirthday, Me.cbSkipNewYearsEve, Me.cbSkipDayAfterChristmas, Me.cbSkipChristmasEve, Me.cbSkipDayAfterThanksgiving, Me.cbSkipFederalHolidays, Me.cbSkipAllSaturdays, Me.cbSkipAllSundays, Me.btnContinue, Me.btnCancel})
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenOptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Generate an exclusion list"
        Me.ResumeLayout(False)

    End Sub

End Class
