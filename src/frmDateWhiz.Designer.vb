Partial Public Class frmDateWhiz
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents rbTypeMonths As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuitmRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitemEdit As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuitmExtract As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmAppend As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmGenerate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmListDates As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmDateBoundaryHigh As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuitmDateBoundaryLow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gbOffset As System.Windows.Forms.GroupBox
    Friend WithEvents mnuitmBothPathAndFilename As System.Windows.Forms.MenuItem
    Friend WithEvents txbOffset As System.Windows.Forms.TextBox
    Friend WithEvents rbSubtractOffset As System.Windows.Forms.RadioButton
    Friend WithEvents mnuitmFileNameOnly As System.Windows.Forms.MenuItem
    Friend WithEvents rbAddOffset As System.Windows.Forms.RadioButton
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents mnuitmPathOnly As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmHelpTips As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmShowPath As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmTurnOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmTurnOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmListExclusionDates As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitemExit As System.Windows.Forms.MenuItem
    Friend WithEvents DateTimePickerS As System.Windows.Forms.DateTimePicker
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents gbTypeOfOffset As System.Windows.Forms.GroupBox
    Friend WithEvents mnuitmCurrentlyOpenedList As System.Windows.Forms.MenuItem
    Friend WithEvents rbTypeDays As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeYears As System.Windows.Forms.RadioButton
    Friend WithEvents mnuitmCloseExclusionList As System.Windows.Forms.MenuItem
    Friend WithEvents lblRangeStart As System.Windows.Forms.Label
    Friend WithEvents lblDateExplanationLower As System.Windows.Forms.Label
    Friend WithEvents mnuitmOpenExclusionList As System.Windows.Forms.MenuItem
    Friend WithEvents lblDateExplanationGreater As System.Windows.Forms.Label
    Friend WithEvents mnuitmHelpHtml As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmExclusionList As System.Windows.Forms.MenuItem
    Friend WithEvents rbTypeWeeks As System.Windows.Forms.RadioButton
    Friend WithEvents cbSkipAllSundays As System.Windows.Forms.CheckBox
    Friend WithEvents mnuitmDateWhizRepair As System.Windows.Forms.MenuItem
    Friend WithEvents cbSkipAllSaturdays As System.Windows.Forms.CheckBox
    Friend WithEvents statusbar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblExclusionListOpenOrClose As System.Windows.Forms.Label
    Friend WithEvents gbExclusions As System.Windows.Forms.GroupBox
    Friend WithEvents lblTodaysDate As System.Windows.Forms.Label
    Friend WithEvents lblDateBoundaryLow As System.Windows.Forms.Label
    Friend WithEvents lblDateBoundaryHigh As System.Windows.Forms.Label
    Friend WithEvents chkboxSkipDaysInExclusionList As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateWhiz As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDateWhiz))
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuitemExit = New System.Windows.Forms.MenuItem
        Me.mnuitmExclusionList = New System.Windows.Forms.MenuItem
        Me.mnuitmOpenExclusionList = New System.Windows.Forms.MenuItem
        Me.mnuitmCloseExclusionList = New System.Windows.Forms.MenuItem
        Me.mnuitmCurrentlyOpenedList = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuitmPathOnly = New System.Windows.Forms.MenuItem
        Me.mnuitmFileNameOnly = New System.Windows.Forms.MenuItem
        Me.mnuitmBothPathAndFilename = New System.Windows.Forms.MenuItem
        Me.mnuitmDateBoundaryLow = New System.Windows.Forms.MenuItem
        Me.mnuitmDateBoundaryHigh = New System.Windows.Forms.MenuItem
        Me.mnuitmListDates = New System.Windows.Forms.MenuItem
        Me.mnuitmListExclusionDates = New System.Windows.Forms.MenuItem
        Me.mnuitmShowPath = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuitmAppend = New System.Windows.Forms.MenuItem
        Me.mnuitemEdit = New System.Windows.Forms.MenuItem
        Me.mnuitmExtract = New System.Windows.Forms.MenuItem
        Me.mnuitmGenerate = New System.Windows.Forms.MenuItem
        Me.mnuitmOptions = New System.Windows.Forms.MenuItem
        Me.mnuitmAbout = New System.Windows.Forms.MenuItem
        Me.mnuitmHelpHtml = New System.Windows.Forms.MenuItem
        Me.mnuitmDateWhizRepair = New System.Windows.Forms.MenuItem
        Me.mnuitmHelpTips = New System.Windows.Forms.MenuItem
        Me.mnuitmTurnOn = New System.Windows.Forms.MenuItem
        Me.mnuitmTurnOff = New System.Windows.Forms.MenuItem
        Me.mnuitmRegistration = New System.Windows.Forms.MenuItem
        Me.gbOffset = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txbOffset = New System.Windows.Forms.TextBox
        Me.rbAddOffset = New System.Windows.Forms.RadioButton
        Me.rbSubtractOffset = New System.Windows.Forms.RadioButton
        Me.lblRangeStart = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DateTimePickerS = New System.Windows.Forms.DateTimePicker
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbTypeYears = New System.Windows.Forms.RadioButton
        Me.rbTypeMonths = New System.Windows.Forms.RadioButton
        Me.rbTypeDays = New System.Windows.Forms.RadioButton
        Me.lblDateExplanationLower = New System.Windows.Forms.Label
        Me.lblDateExplanationGreater = New System.Windows.Forms.Label
        Me.rbTypeWeeks = New System.Windows.Forms.RadioButton
        Me.chkboxSkipDaysInExclusionList = New System.Windows.Forms.CheckBox
        Me.cbSkipAllSundays = New System.Windows.Forms.CheckBox
        Me.cbSkipAllSaturdays = New System.Windows.Forms.CheckBox
        Me.gbExclusions = New System.Windows.Forms.GroupBox
        Me.gbTypeOfOffset = New System.Windows.Forms.GroupBox
        Me.lblExclusionListOpenOrClose = New System.Windows.Forms.Label
        Me.statusbar1 = New System.Windows.Forms.StatusBar
        Me.lblDateBoundaryLow = New System.Windows.Forms.Label
        Me.lblDateBoundaryHigh = New System.Windows.Forms.Label
        Me.lblDateWhiz = New System.Windows.Forms.Label
        Me.lblTodaysDate = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.gbOffset.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbExclusions.SuspendLayout()
        Me.gbTypeOfOffset.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(208, 120)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(192, 64)
        Me.btnCalculate.TabIndex = 4
        Me.btnCalculate.Text = "Calculate new date"
        Me.ToolTip1.SetToolTip(Me.btnCalculate, "Show date computed after applying selections")
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuitmExclusionList, Me.mnuitmOptions})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuitemExit
        '
        Me.mnuitemExit.Index = 0
        Me.mnuitemExit.Text = "&Exit"
        '
        'mnuitmExclusionList
        '
        Me.mnuitmExclusionList.Index = 1
        Me.mnuitmExclusionList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmOpenExclusionList, Me.mnuitmCloseExclusionList, Me.mnuitmCurrentlyOpenedList, Me.MenuItem3, Me.mnuitmAppend, Me.mnuitemEdit, Me.mnuitmExtract, Me.mnuitmGenerate})
        Me.mnuitmExclusionList.Text = "&Exclusion list"
        '
        'mnuitmOpenExclusionList
        '
        Me.mnuitmOpenExclusionList.Index = 0
        Me.mnuitmOpenExclusionList.Text = "&Open"
        '
        'mnuitmCloseExclusionList
        '
        Me.mnuitmCloseExclusionList.Index = 1
        Me.mnuitmCloseExclusionList.Text = "&Close"
        '
        'mnuitmCurrentlyOpenedList
        '
        Me.mnuitmCurrentlyOpenedList.Index = 2
        Me.mnuitmCurrentlyOpenedList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.mnuitmListExclusionDates, Me.mnuitmShowPath})
        Me.mnuitmCurrentlyOpenedList.Text = "Curren&tly opened list"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmPathOnly, Me.mnuitmFileNameOnly, Me.mnuitmBothPathAndFilename, Me.mnuitmDateBoundaryLow, Me.mnuitmDateBoundaryHigh, Me.mnuitmListDates})
        Me.MenuItem2.Text = "Copy to &clipboard"
        '
        'mnuitmPathOnly
        '
        Me.mnuitmPathOnly.Index = 0
        Me.mnuitmPathOnly.Text = "&Path only"
        '
        'mnuitmFileNameOnly
        '
        Me.mnuitmFileNameOnly.Index = 1
        Me.mnuitmFileNameOnly.Text = "&Filename only"
        '
        'mnuitmBothPathAndFilename
        '
        Me.mnuitmBothPathAndFilename.Index = 2
        Me.mnuitmBothPathAndFilename.Text = "&Both path and filename"
        '
        'mnuitmDateBoundaryLow
        '
        Me.mnuitmDateBoundaryLow.Index = 3
        Me.mnuitmDateBoundaryLow.Text = "Date boundary lo&w"
        '
        'mnuitmDateBoundaryHigh
        '
        Me.mnuitmDateBoundaryHigh.Index = 4
        Me.mnuitmDateBoundaryHigh.Text = "Date boundary &high"
        '
        'mnuitmListDates
        '
        Me.mnuitmListDates.Index = 5
        Me.mnuitmListDates.Text = "&Dates in list"
        '
        'mnuitmListExclusionDates
        '
        Me.mnuitmListExclusionDates.Index = 1
        Me.mnuitmListExclusionDates.Text = "View &dates"
        '
        'mnuitmShowPath
        '
        Me.mnuitmShowPath.Index = 2
        Me.mnuitmShowPath.Text = "View &path"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'mnuitmAppend
        '
        Me.mnuitmAppend.Index = 4
        Me.mnuitmAppend.Text = "Append"
        '
        'mnuitemEdit
        '
        Me.mnuitemEdit.Index = 5
        Me.mnuitemEdit.Text = "Edit"
        '
        'mnuitmExtract
        '
        Me.mnuitmExtract.Index = 6
        Me.mnuitmExtract.Text = "Extract"
        '
        'mnuitmGenerate
        '
        Me.mnuitmGenerate.Index = 7
        Me.mnuitmGenerate.Text = "Generate"
        '
        'mnuitmOptions
        '
        Me.mnuitmOptions.Index = 2
        Me.mnuitmOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmAbout, Me.mnuitmHelpHtml, Me.mnuitmDateWhizRepair, Me.mnuitmHelpTips, Me.mnuitmRegistration})
        Me.mnuitmOptions.Text = "&Help"
        '
        'mnuitmAbout
        '
        Me.mnuitmAbout.Index = 0
        Me.mnuitmAbout.Text = "&About"
        '
        'mnuitmHelpHtml
        '
        Me.mnuitmHelpHtml.Index = 1
        Me.mnuitmHelpHtml.Text = "DateWhiz &help"
        '
        'mnuitmDateWhizRepair
        '
        Me.mnuitmDateWhizRepair.Index = 2
        Me.mnuitmDateWhizRepair.Text = "DateWhiz &repair"
        '
        'mnuitmHelpTips
        '
        Me.mnuitmHelpTips.Index = 3
        Me.mnuitmHelpTips.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmTurnOn, Me.mnuitmTurnOff})
        Me.mnuitmHelpTips.Text = "Help &tips"
        '
        'mnuitmTurnOn
        '
        Me.mnuitmTurnOn.Index = 0
        Me.mnuitmTurnOn.Text = "Turn &on"
        '
        'mnuitmTurnOff
        '
        Me.mnuitmTurnOff.Index = 1
        Me.mnuitmTurnOff.Text = "Turn of&f"
        '
        'mnuitmRegistration
        '
        Me.mnuitmRegistration.Index = 4
        Me.mnuitmRegistration.Text = "Registration"
        '
        'gbOffset
        '
        Me.gbOffset.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txbOffset, Me.rbAddOffset, Me.rbSubtractOffset})
        Me.gbOffset.Location = New System.Drawing.Point(8, 7)
        Me.gbOffset.Name = "gbOffset"
        Me.gbOffset.Size = New System.Drawing.Size(184, 89)
        Me.gbOffset.TabIndex = 1
        Me.gbOffset.TabStop = False
        Me.gbOffset.Text = "Offset value"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Number"
        Me.ToolTip1.SetToolTip(Me.Label1, "Enter up to a 4 digit number representing the value to be added or subtracted fro" & _
                "m the ""base date""")
        '
        'txbOffset
        '
        Me.txbOffset.Location = New System.Drawing.Point(8, 20)
        Me.txbOffset.MaxLength = 4
        Me.txbOffset.Name = "txbOffset"
        Me.txbOffset.Size = New System.Drawing.Size(34, 20)
        Me.txbOffset.TabIndex = 0
        Me.txbOffset.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txbOffset, "Enter up to a 4 digit number representing the value to be added or subtracted fro" & _
                "m the ""base date""")
        '
        'rbAddOffset
        '
        Me.rbAddOffset.Location = New System.Drawing.Point(8, 47)
        Me.rbAddOffset.Name = "rbAddOffset"
        Me.rbAddOffset.Size = New System.Drawing.Size(168, 16)
        Me.rbAddOffset.TabIndex = 2
        Me.rbAddOffset.Text = "Add offset to date"
        Me.ToolTip1.SetToolTip(Me.rbAddOffset, "Compute a new date, based on offset type,  by adding the offset value to the ""ba" & _
                "se date""")
        '
        'rbSubtractOffset
        '
        Me.rbSubtractOffset.Checked = True
        Me.rbSubtractOffset.Location = New System.Drawing.Point(8, 67)
        Me.rbSubtractOffset.Name = "rbSubtractOffset"
        Me.rbSubtractOffset.Size = New System.Drawing.Size(160, 16)
        Me.rbSubtractOffset.TabIndex = 3
        Me.rbSubtractOffset.TabStop = True
        Me.rbSubtractOffset.Text = "Subtract offset from date"
        Me.ToolTip1.SetToolTip(Me.rbSubtractOffset, "Compute a new date, based on offset type,  by subtracting the offset value from t" & _
                "he ""base date""")
        '
        'lblRangeStart
        '
        Me.lblRangeStart.Enabled = False
        Me.lblRangeStart.Location = New System.Drawing.Point(8, 6)
        Me.lblRangeStart.Name = "lblRangeStart"
        Me.lblRangeStart.Size = New System.Drawing.Size(88, 16)
        Me.lblRangeStart.TabIndex = 0
        Me.lblRangeStart.Text = """Base Date"""
        Me.lblRangeStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRangeStart, Me.DateTimePickerS})
        Me.Panel1.Location = New System.Drawing.Point(208, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(112, 56)
        Me.Panel1.TabIndex = 0
        '
        'DateTimePickerS
        '
        Me.DateTimePickerS.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePickerS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerS.Location = New System.Drawing.Point(8, 26)
        Me.DateTimePickerS.Name = "DateTimePickerS"
        Me.DateTimePickerS.Size = New System.Drawing.Size(88, 20)
        Me.DateTimePickerS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateTimePickerS, "Enter a month/day/year within the lower and upper date boundaries.  The starting " & _
                "point for calculating past or future dates   ")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 9999
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'rbTypeYears
        '
        Me.rbTypeYears.Location = New System.Drawing.Point(96, 45)
        Me.rbTypeYears.Name = "rbTypeYears"
        Me.rbTypeYears.Size = New System.Drawing.Size(64, 16)
        Me.rbTypeYears.TabIndex = 2
        Me.rbTypeYears.Text = "Year(s)"
        Me.ToolTip1.SetToolTip(Me.rbTypeYears, "The offset value represents years")
        '
        'rbTypeMonths
        '
        Me.rbTypeMonths.Location = New System.Drawing.Point(96, 17)
        Me.rbTypeMonths.Name = "rbTypeMonths"
        Me.rbTypeMonths.Size = New System.Drawing.Size(80, 16)
        Me.rbTypeMonths.TabIndex = 1
        Me.rbTypeMonths.Text = "Month(s)"
        Me.ToolTip1.SetToolTip(Me.rbTypeMonths, "The offset value represents months")
        '
        'rbTypeDays
        '
        Me.rbTypeDays.Checked = True
        Me.rbTypeDays.Location = New System.Drawing.Point(8, 17)
        Me.rbTypeDays.Name = "rbTypeDays"
        Me.rbTypeDays.Size = New System.Drawing.Size(72, 16)
        Me.rbTypeDays.TabIndex = 0
        Me.rbTypeDays.TabStop = True
        Me.rbTypeDays.Text = "Day(s)"
        Me.ToolTip1.SetToolTip(Me.rbTypeDays, "The offset value represents days")
        '
        'lblDateExplanationLower
        '
        Me.lblDateExplanationLower.Enabled = False
        Me.lblDateExplanationLower.Location = New System.Drawing.Point(208, 70)
        Me.lblDateExplanationLower.Name = "lblDateExplanationLower"
        Me.lblDateExplanationLower.Size = New System.Drawing.Size(112, 16)
        Me.lblDateExplanationLower.TabIndex = 7
        Me.lblDateExplanationLower.Text = "Low date boundary"
        Me.ToolTip1.SetToolTip(Me.lblDateExplanationLower, "This is the lowest ""base date"" which is valid")
        '
        'lblDateExplanationGreater
        '
        Me.lblDateExplanationGreater.Enabled = False
        Me.lblDateExplanationGreater.Location = New System.Drawing.Point(208, 94)
        Me.lblDateExplanationGreater.Name = "lblDateExplanationGreater"
        Me.lblDateExplanationGreater.Size = New System.Drawing.Size(120, 16)
        Me.lblDateExplanationGreater.TabIndex = 8
        Me.lblDateExplanationGreater.Text = "High date boundary"
        Me.ToolTip1.SetToolTip(Me.lblDateExplanationGreater, "This is the highest ""base date"" which is valid")
        '
        'rbTypeWeeks
        '
        Me.rbTypeWeeks.Location = New System.Drawing.Point(8, 45)
        Me.rbTypeWeeks.Name = "rbTypeWeeks"
        Me.rbTypeWeeks.Size = New System.Drawing.Size(72, 16)
        Me.rbTypeWeeks.TabIndex = 3
        Me.rbTypeWeeks.Text = "Week(s)"
        Me.ToolTip1.SetToolTip(Me.rbTypeWeeks, "The offset value represents weeks")
        '
        'chkboxSkipDaysInExclusionList
        '
        Me.chkboxSkipDaysInExclusionList.Location = New System.Drawing.Point(7, 64)
        Me.chkboxSkipDaysInExclusionList.Name = "chkboxSkipDaysInExclusionList"
        Me.chkboxSkipDaysInExclusionList.Size = New System.Drawing.Size(161, 16)
        Me.chkboxSkipDaysInExclusionList.TabIndex = 3
        Me.chkboxSkipDaysInExclusionList.Text = "Skip days in Exclusion List"
        Me.ToolTip1.SetToolTip(Me.chkboxSkipDaysInExclusionList, "Any day present in the Exclusion List does not participate in calculations")
        '
        'cbSkipAllSundays
        '
        Me.cbSkipAllSundays.Location = New System.Drawing.Point(7, 23)
        Me.cbSkipAllSundays.Name = "cbSkipAllSundays"
        Me.cbSkipAllSundays.Size = New System.Drawing.Size(113, 16)
        Me.cbSkipAllSundays.TabIndex = 1
        Me.cbSkipAllSundays.Text = "Skip All Sundays"
        Me.ToolTip1.SetToolTip(Me.cbSkipAllSundays, "Sundays do not participate in calculations")
        '
        'cbSkipAllSaturdays
        '
        Me.cbSkipAllSaturdays.Location = New System.Drawing.Point(7, 43)
        Me.cbSkipAllSaturdays.Name = "cbSkipAllSaturdays"
        Me.cbSkipAllSaturdays.Size = New System.Drawing.Size(121, 16)
        Me.cbSkipAllSaturdays.TabIndex = 2
        Me.cbSkipAllSaturdays.Text = "Skip All Saturdays"
        Me.ToolTip1.SetToolTip(Me.cbSkipAllSaturdays, "Saturdays do not participate in calculations")
        '
        'gbExclusions
        '
        Me.gbExclusions.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkboxSkipDaysInExclusionList, Me.cbSkipAllSaturdays, Me.cbSkipAllSundays})
        Me.gbExclusions.Location = New System.Drawing.Point(8, 176)
        Me.gbExclusions.Name = "gbExclusions"
        Me.gbExclusions.Size = New System.Drawing.Size(184, 88)
        Me.gbExclusions.TabIndex = 3
        Me.gbExclusions.TabStop = False
        Me.gbExclusions.Text = "Exclusions"
        Me.ToolTip1.SetToolTip(Me.gbExclusions, "These dates are not included in calculations")
        '
        'gbTypeOfOffset
        '
        Me.gbTypeOfOffset.Controls.AddRange(New System.Windows.Forms.Control() {Me.rbTypeWeeks, Me.rbTypeYears, Me.rbTypeMonths, Me.rbTypeDays})
        Me.gbTypeOfOffset.Location = New System.Drawing.Point(8, 104)
        Me.gbTypeOfOffset.Name = "gbTypeOfOffset"
        Me.gbTypeOfOffset.Size = New System.Drawing.Size(184, 64)
        Me.gbTypeOfOffset.TabIndex = 2
        Me.gbTypeOfOffset.TabStop = False
        Me.gbTypeOfOffset.Text = "Type of Offset:"
        '
        'lblExclusionListOpenOrClose
        '
        Me.lblExclusionListOpenOrClose.Enabled = False
        Me.lblExclusionListOpenOrClose.Location = New System.Drawing.Point(8, 264)
        Me.lblExclusionListOpenOrClose.Name = "lblExclusionListOpenOrClose"
        Me.lblExclusionListOpenOrClose.Size = New System.Drawing.Size(168, 16)
        Me.lblExclusionListOpenOrClose.TabIndex = 15
        Me.lblExclusionListOpenOrClose.Text = "lblNoExclusionListOpen"
        Me.lblExclusionListOpenOrClose.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'statusbar1
        '
        Me.statusbar1.Enabled = False
        Me.statusbar1.Location = New System.Drawing.Point(0, 287)
        Me.statusbar1.Name = "statusbar1"
        Me.statusbar1.Size = New System.Drawing.Size(410, 16)
        Me.statusbar1.SizingGrip = False
        Me.statusbar1.TabIndex = 16
        Me.statusbar1.Text = "StatusBar1"
        '
        'lblDateBoundaryLow
        '
        Me.lblDateBoundaryLow.Enabled = False
        Me.lblDateBoundaryLow.Location = New System.Drawing.Point(336, 70)
        Me.lblDateBoundaryLow.Name = "lblDateBoundaryLow"
        Me.lblDateBoundaryLow.Size = New System.Drawing.Size(64, 16)
        Me.lblDateBoundaryLow.TabIndex = 20
        Me.lblDateBoundaryLow.Text = "low"
        '
        'lblDateBoundaryHigh
        '
        Me.lblDateBoundaryHigh.Enabled = False
        Me.lblDateBoundaryHigh.Location = New System.Drawing.Point(336, 94)
        Me.lblDateBoundaryHigh.Name = "lblDateBoundaryHigh"
        Me.lblDateBoundaryHigh.Size = New System.Drawing.Size(64, 16)
        Me.lblDateBoundaryHigh.TabIndex = 21
        Me.lblDateBoundaryHigh.Text = "high"
        '
        'lblDateWhiz
        '
        Me.lblDateWhiz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDateWhiz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateWhiz.Enabled = False
        Me.lblDateWhiz.Font = New System.Drawing.Font("Beanie", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateWhiz.Location = New System.Drawing.Point(220, 191)
        Me.lblDateWhiz.Name = "lblDateWhiz"
        Me.lblDateWhiz.Size = New System.Drawing.Size(168, 33)
        Me.lblDateWhiz.TabIndex = 22
        Me.lblDateWhiz.Text = "DateWhiz"
        Me.lblDateWhiz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTodaysDate
        '
        Me.lblTodaysDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblTodaysDate.Enabled = False
        Me.lblTodaysDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaysDate.Location = New System.Drawing.Point(216, 256)
        Me.lblTodaysDate.Name = "lblTodaysDate"
        Me.lblTodaysDate.Size = New System.Drawing.Size(184, 24)
        Me.lblTodaysDate.TabIndex = 23
        Me.lblTodaysDate.Text = "lblTodaysDate"
        Me.lblTodaysDate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(224, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Copyright © 2003 Pat Example."
        '
        'frmDateWhiz
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 303)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.lblTodaysDate, Me.lblDateWhiz, Me.lblDateBoundaryHigh, Me.lblDateBoundaryLow, Me.gbExclusions, Me.statusbar1, Me.lblExclusionListOpenOrClose, Me.lblDateExplanationGreater, Me.lblDateExplanationLower, Me.gbTypeOfOffset, Me.Panel1, Me.gbOffset, Me.btnCalculate})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmDateWhiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Calculate a date"
        Me.gbOffset.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.gbExclusions.ResumeLayout(False)
        Me.gbTypeOfOffset.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
