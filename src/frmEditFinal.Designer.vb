<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditFinal
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.tbValidate = New System.Windows.Forms.TabPage()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl42 = New System.Windows.Forms.Label()
        Me.lbl41 = New System.Windows.Forms.Label()
        Me.lbl40 = New System.Windows.Forms.Label()
        Me.lbl39 = New System.Windows.Forms.Label()
        Me.lbl38 = New System.Windows.Forms.Label()
        Me.lbl37 = New System.Windows.Forms.Label()
        Me.lbl36 = New System.Windows.Forms.Label()
        Me.lbl35 = New System.Windows.Forms.Label()
        Me.lbl34 = New System.Windows.Forms.Label()
        Me.lbl33 = New System.Windows.Forms.Label()
        Me.lbl32 = New System.Windows.Forms.Label()
        Me.lbl31 = New System.Windows.Forms.Label()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.lbl28 = New System.Windows.Forms.Label()
        Me.lbl27 = New System.Windows.Forms.Label()
        Me.lbl26 = New System.Windows.Forms.Label()
        Me.lbl25 = New System.Windows.Forms.Label()
        Me.lbl24 = New System.Windows.Forms.Label()
        Me.lbl23 = New System.Windows.Forms.Label()
        Me.lbl21 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.lbl19 = New System.Windows.Forms.Label()
        Me.lbl18 = New System.Windows.Forms.Label()
        Me.lbl17 = New System.Windows.Forms.Label()
        Me.lbl16 = New System.Windows.Forms.Label()
        Me.lbl14 = New System.Windows.Forms.Label()
        Me.lbl13 = New System.Windows.Forms.Label()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.lbl11 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl09 = New System.Windows.Forms.Label()
        Me.lbl07 = New System.Windows.Forms.Label()
        Me.lbl06 = New System.Windows.Forms.Label()
        Me.lbl05 = New System.Windows.Forms.Label()
        Me.lbl04 = New System.Windows.Forms.Label()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl29 = New System.Windows.Forms.Label()
        Me.lbl22 = New System.Windows.Forms.Label()
        Me.lbl15 = New System.Windows.Forms.Label()
        Me.lbl08 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lblSat = New System.Windows.Forms.Label()
        Me.lblFri = New System.Windows.Forms.Label()
        Me.lblThu = New System.Windows.Forms.Label()
        Me.lblWed = New System.Windows.Forms.Label()
        Me.lblTue = New System.Windows.Forms.Label()
        Me.lblMon = New System.Windows.Forms.Label()
        Me.lblSun = New System.Windows.Forms.Label()
        Me.lblDerivedMonthAndYear = New System.Windows.Forms.Label()
        Me.btnForward = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.tbHelp = New System.Windows.Forms.TabPage()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabControl.SuspendLayout()
        Me.tbValidate.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveList
        '
        Me.btnSaveList.Location = New System.Drawing.Point(220, 298)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(84, 24)
        Me.btnSaveList.TabIndex = 7
        Me.btnSaveList.Text = "Save list"
        Me.ToolTip2.SetToolTip(Me.btnSaveList, "Save changes to exclusion list")
        '
        'tabControl
        '
        Me.tabControl.Controls.AddRange(New System.Windows.Forms.Control() {Me.tbValidate, Me.tbHelp})
        Me.tabControl.Location = New System.Drawing.Point(5, 8)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(331, 288)
        Me.tabControl.TabIndex = 1
        '
        'tbValidate
        '
        Me.tbValidate.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClear, Me.Label1, Me.Panel1, Me.lblDerivedMonthAndYear, Me.btnForward, Me.btnBack})
        Me.tbValidate.Location = New System.Drawing.Point(4, 22)
        Me.tbValidate.Name = "tbValidate"
        Me.tbValidate.Size = New System.Drawing.Size(323, 262)
        Me.tbValidate.TabIndex = 1
        Me.tbValidate.Text = "Edit"
        Me.ToolTip2.SetToolTip(Me.tbValidate, "Add or delete days to be in exclusion list")
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(80, 232)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(160, 24)
        Me.btnClear.TabIndex = 26
        Me.btnClear.Text = "Clear/Reset all days in month"
        Me.ToolTip2.SetToolTip(Me.btnClear, "Change aqua backgrounds, if any, to white")
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(69, 188)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 36)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "To switch between above tabs, simply click on the tab you want to see."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl42, Me.lbl41, Me.lbl40, Me.lbl39, Me.lbl38, Me.lbl37, Me.lbl36, Me.lbl35, Me.lbl34, Me.lbl33, Me.lbl32, Me.lbl31, Me.lbl30, Me.lbl28, Me.lbl27, Me.lbl26, Me.lbl25, Me.lbl24, Me.lbl23, Me.lbl21, Me.lbl20, Me.lbl19, Me.lbl18, Me.lbl17, Me.lbl16, Me.lbl14, Me.lbl13, Me.lbl12, Me.lbl11, Me.lbl10, Me.lbl09, Me.lbl07, Me.lbl06, Me.lbl05, Me.lbl04, Me.lbl03, Me.lbl02, Me.lbl29, Me.lbl22, Me.lbl15, Me.lbl08, Me.lbl01, Me.lblSat, Me.lblFri, Me.lblThu, Me.lblWed, Me.lblTue, Me.lblMon, Me.lblSun})
        Me.Panel1.Location = New System.Drawing.Point(54, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 143)
        Me.Panel1.TabIndex = 22
        '
        'lbl42
        '
        Me.lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.lbl42.Location = New System.Drawing.Point(182, 120)
        Me.lbl42.Name = "lbl42"
        Me.lbl42.Size = New System.Drawing.Size(24, 16)
        Me.lbl42.TabIndex = 47
        Me.lbl42.Text = "42"
        Me.lbl42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl41
        '
        Me.lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.lbl41.Location = New System.Drawing.Point(154, 120)
        Me.lbl41.Name = "lbl41"
        Me.lbl41.Size = New System.Drawing.Size(24, 16)
        Me.lbl41.TabIndex = 46
        Me.lbl41.Text = "41"
        Me.lbl41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl40
        '
        Me.lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.lbl40.Location = New System.Drawing.Point(126, 120)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(24, 16)
        Me.lbl40.TabIndex = 40
        Me.lbl40.Text = "40"
        Me.lbl40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl39
        '
        Me.lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.lbl39.Location = New System.Drawing.Point(94, 120)
        Me.lbl39.Name = "lbl39"
        Me.lbl39.Size = New System.Drawing.Size(28, 16)
        Me.lbl39.TabIndex = 45
        Me.lbl39.Text = "39"
        Me.lbl39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl38
        '
        Me.lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.lbl38.Location = New System.Drawing.Point(65, 120)
        Me.lbl38.Name = "lbl38"
        Me.lbl38.Size = New System.Drawing.Size(24, 16)
        Me.lbl38.TabIndex = 44
        Me.lbl38.Text = "38"
        Me.lbl38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl37
        '
        Me.lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.lbl37.Location = New System.Drawing.Point(36, 120)
        Me.lbl37.Name = "lbl37"
        Me.lbl37.Size = New System.Drawing.Size(24, 16)
        Me.lbl37.TabIndex = 43
        Me.lbl37.Text = "37"
        Me.lbl37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl36
        '
        Me.lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.lbl36.Location = New System.Drawing.Point(6, 120)
        Me.lbl36.Name = "lbl36"
        Me.lbl36.Size = New System.Drawing.Size(24, 16)
        Me.lbl36.TabIndex = 42
        Me.lbl36.Text = "36"
        Me.lbl36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl35
        '
        Me.lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.lbl35.Location = New System.Drawing.Point(182, 102)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(24, 16)
        Me.lbl35.TabIndex = 41
        Me.lbl35.Text = "35"
        Me.lbl35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl34
        '
        Me.lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.lbl34.Location = New System.Drawing.Point(154, 102)
        Me.lbl34.Name = "lbl34"
        Me.lbl34.Size = New System.Drawing.Size(24, 16)
        Me.lbl34.TabIndex = 40
        Me.lbl34.Text = "34"
        Me.lbl34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl33
        '
        Me.lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.lbl33.Location = New System.Drawing.Point(126, 102)
        Me.lbl33.Name = "lbl33"
        Me.lbl33.Size = New System.Drawing.Size(24, 16)
        Me.lbl33.TabIndex = 39
        Me.lbl33.Text = "33"
        Me.lbl33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl32
        '
        Me.lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.lbl32.Location = New System.Drawing.Point(94, 102)
        Me.lbl32.Name = "lbl32"
        Me.lbl32.Size = New System.Drawing.Size(28, 16)
        Me.lbl32.TabIndex = 38
        Me.lbl32.Text = "32"
        Me.lbl32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl31
        '
        Me.lbl31.BackColor = System.Drawing.SystemColors.Window
        Me.lbl31.Location = New System.Drawing.Point(65, 102)
        Me.lbl31.Name = "lbl31"
        Me.lbl31.Size = New System.Drawing.Size(24, 16)
        Me.lbl31.TabIndex = 37
        Me.lbl31.Text = "31"
        Me.lbl31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl30
        '
        Me.lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.lbl30.Location = New System.Drawing.Point(36, 102)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(24, 16)
        Me.lbl30.TabIndex = 36
        Me.lbl30.Text = "30"
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl28
        '
        Me.lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.lbl28.Location = New System.Drawing.Point(182, 84)
        Me.lbl28.Name = "lbl28"
        Me.lbl28.Size = New System.Drawing.Size(24, 16)
        Me.lbl28.TabIndex = 35
        Me.lbl28.Text = "28"
        Me.lbl28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl27
        '
        Me.lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.lbl27.Location = New System.Drawing.Point(154, 84)
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Size = New System.Drawing.Size(24, 16)
        Me.lbl27.TabIndex = 34
        Me.lbl27.Text = "27"
        Me.lbl27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl26
        '
        Me.lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.lbl26.Location = New System.Drawing.Point(126, 84)
        Me.lbl26.Name = "lbl26"
        Me.lbl26.Size = New System.Drawing.Size(24, 16)
        Me.lbl26.TabIndex = 33
        Me.lbl26.Text = "26"
        Me.lbl26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl25
        '
        Me.lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.lbl25.Location = New System.Drawing.Point(94, 84)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(28, 16)
        Me.lbl25.TabIndex = 32
        Me.lbl25.Text = "25"
        Me.lbl25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl24
        '
        Me.lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.lbl24.Location = New System.Drawing.Point(65, 84)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(24, 16)
        Me.lbl24.TabIndex = 31
        Me.lbl24.Text = "24"
        Me.lbl24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl23
        '
        Me.lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.lbl23.Location = New System.Drawing.Point(36, 84)
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Size = New System.Drawing.Size(24, 16)
        Me.lbl23.TabIndex = 30
        Me.lbl23.Text = "23"
        Me.lbl23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl21
        '
        Me.lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.lbl21.Location = New System.Drawing.Point(182, 66)
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Size = New System.Drawing.Size(24, 16)
        Me.lbl21.TabIndex = 29
        Me.lbl21.Text = "21"
        Me.lbl21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl20
        '
        Me.lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.lbl20.Location = New System.Drawing.Point(154, 66)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(24, 16)
        Me.lbl20.TabIndex = 28
        Me.lbl20.Text = "20"
        Me.lbl20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl19
        '
        Me.lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.lbl19.Location = New System.Drawing.Point(126, 66)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(24, 16)
        Me.lbl19.TabIndex = 27
        Me.lbl19.Text = "19"
        Me.lbl19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl18
        '
        Me.lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.lbl18.Location = New System.Drawing.Point(94, 66)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(28, 16)
        Me.lbl18.TabIndex = 26
        Me.lbl18.Text = "18"
        Me.lbl18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl17
        '
        Me.lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.lbl17.Location = New System.Drawing.Point(65, 66)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(24, 16)
        Me.lbl17.TabIndex = 25
        Me.lbl17.Text = "17"
        Me.lbl17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl16
        '
        Me.lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.lbl16.Location = New System.Drawing.Point(36, 66)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(24, 16)
        Me.lbl16.TabIndex = 24
        Me.lbl16.Text = "16"
        Me.lbl16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl14
        '
        Me.lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.lbl14.Location = New System.Drawing.Point(182, 48)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(24, 16)
        Me.lbl14.TabIndex = 23
        Me.lbl14.Text = "14"
        Me.lbl14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl13
        '
        Me.lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.lbl13.Location = New System.Drawing.Point(154, 48)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(24, 16)
        Me.lbl13.TabIndex = 22
        Me.lbl13.Text = "13"
        Me.lbl13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl12
        '
        Me.lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.lbl12.Location = New System.Drawing.Point(126, 48)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(24, 16)
        Me.lbl12.TabIndex = 21
        Me.lbl12.Text = "12"
        Me.lbl12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl11
        '
        Me.lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.lbl11.Location = New System.Drawing.Point(94, 48)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(28, 16)
        Me.lbl11.TabIndex = 20
        Me.lbl11.Text = "11"
        Me.lbl11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl10
        '
        Me.lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.lbl10.Location = New System.Drawing.Point(65, 48)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(24, 16)
        Me.lbl10.TabIndex = 19
        Me.lbl10.Text = "10"
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl09
        '
        Me.lbl09.BackColor = System.Drawing.SystemColors.Window
        Me.lbl09.Location = New System.Drawing.Point(36, 48)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(24, 16)
        Me.lbl09.TabIndex = 18
        Me.lbl09.Text = "09"
        Me.lbl09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl07
        '
        Me.lbl07.BackColor = System.Drawing.SystemColors.Window
        Me.lbl07.Location = New System.Drawing.Point(182, 30)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(24, 16)
        Me.lbl07.TabIndex = 17
        Me.lbl07.Text = "07"
        Me.lbl07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl06
        '
        Me.lbl06.BackColor = System.Drawing.SystemColors.Window
        Me.lbl06.Location = New System.Drawing.Point(154, 30)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(24, 16)
        Me.lbl06.TabIndex = 16
        Me.lbl06.Text = "06"
        Me.lbl06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl05
        '
        Me.lbl05.BackColor = System.Drawing.SystemColors.Window
        Me.lbl05.Location = New System.Drawing.Point(126, 30)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(24, 16)
        Me.lbl05.TabIndex = 15
        Me.lbl05.Text = "05"
        Me.lbl05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl04
        '
        Me.lbl04.BackColor = System.Drawing.SystemColors.Window
        Me.lbl04.Location = New System.Drawing.Point(94, 30)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(28, 16)
        Me.lbl04.TabIndex = 14
        Me.lbl04.Text = "04"
        Me.lbl04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl03
        '
        Me.lbl03.BackColor = System.Drawing.SystemColors.Window
        Me.lbl03.Location = New System.Drawing.Point(65, 30)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(24, 16)
        Me.lbl03.TabIndex = 13
        Me.lbl03.Text = "03"
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl02
        '
        Me.lbl02.BackColor = System.Drawing.SystemColors.Window
        Me.lbl02.Location = New System.Drawing.Point(36, 30)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(24, 16)
        Me.lbl02.TabIndex = 12
        Me.lbl02.Text = "02"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl29
        '
        Me.lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.lbl29.Location = New System.Drawing.Point(6, 102)
        Me.lbl29.Name = "lbl29"
        Me.lbl29.Size = New System.Drawing.Size(24, 16)
        Me.lbl29.TabIndex = 11
        Me.lbl29.Text = "29"
        Me.lbl29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl22
        '
        Me.lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.lbl22.Location = New System.Drawing.Point(6, 84)
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Size = New System.Drawing.Size(24, 16)
        Me.lbl22.TabIndex = 10
        Me.lbl22.Text = "22"
        Me.lbl22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl15
        '
        Me.lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.lbl15.Location = New System.Drawing.Point(6, 66)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(24, 16)
        Me.lbl15.TabIndex = 9
        Me.lbl15.Text = "15"
        Me.lbl15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl08
        '
        Me.lbl08.BackColor = System.Drawing.SystemColors.Window
        Me.lbl08.Location = New System.Drawing.Point(6, 48)
        Me.lbl08.Name = "lbl08"
        Me.lbl08.Size = New System.Drawing.Size(24, 16)
        Me.lbl08.TabIndex = 8
        Me.lbl08.Text = "08"
        Me.lbl08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl01
        '
        Me.lbl01.BackColor = System.Drawing.SystemColors.Window
        Me.lbl01.Location = New System.Drawing.Point(6, 30)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(24, 16)
        Me.lbl01.TabIndex = 7
        Me.lbl01.Text = "01"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSat
        '
        Me.lblSat.BackColor = System.Drawing.SystemColors.Window
        Me.lblSat.Enabled = False
        Me.lblSat.Location = New System.Drawing.Point(182, 8)
        Me.lblSat.Name = "lblSat"
        Me.lblSat.Size = New System.Drawing.Size(24, 16)
        Me.lblSat.TabIndex = 6
        Me.lblSat.Text = "Sat"
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFri
        '
        Me.lblFri.BackColor = System.Drawing.SystemColors.Window
        Me.lblFri.Enabled = False
        Me.lblFri.Location = New System.Drawing.Point(154, 8)
        Me.lblFri.Name = "lblFri"
        Me.lblFri.Size = New System.Drawing.Size(24, 16)
        Me.lblFri.TabIndex = 5
        Me.lblFri.Text = "Fri"
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThu
        '
        Me.lblThu.BackColor = System.Drawing.SystemColors.Window
        Me.lblThu.Enabled = False
        Me.lblThu.Location = New System.Drawing.Point(126, 8)
        Me.lblThu.Name = "lblThu"
        Me.lblThu.Size = New System.Drawing.Size(24, 16)
        Me.lblThu.TabIndex = 4
        Me.lblThu.Text = "Thu"
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWed
        '
        Me.lblWed.BackColor = System.Drawing.SystemColors.Window
        Me.lblWed.Enabled = False
        Me.lblWed.Location = New System.Drawing.Point(92, 8)
        Me.lblWed.Name = "lblWed"
        Me.lblWed.Size = New System.Drawing.Size(32, 16)
        Me.lblWed.TabIndex = 3
        Me.lblWed.Text = "Wed"
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTue
        '
        Me.lblTue.BackColor = System.Drawing.SystemColors.Window
        Me.lblTue.Enabled = False
        Me.lblTue.Location = New System.Drawing.Point(66, 8)
        Me.lblTue.Name = "lblTue"
        Me.lblTue.Size = New System.Drawing.Size(24, 16)
        Me.lblTue.TabIndex = 2
        Me.lblTue.Text = "Tue"
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMon
        '
        Me.lblMon.BackColor = System.Drawing.SystemColors.Window
        Me.lblMon.Enabled = False
        Me.lblMon.Location = New System.Drawing.Point(32, 8)
        Me.lblMon.Name = "lblMon"
        Me.lblMon.Size = New System.Drawing.Size(32, 16)
        Me.lblMon.TabIndex = 1
        Me.lblMon.Text = "Mon"
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSun
        '
        Me.lblSun.BackColor = System.Drawing.SystemColors.Window
        Me.lblSun.Enabled = False
        Me.lblSun.Location = New System.Drawing.Point(6, 8)
        Me.lblSun.Name = "lblSun"
        Me.lblSun.Size = New System.Drawing.Size(24, 16)
        Me.lblSun.TabIndex = 0
        Me.lblSun.Text = "Sun"
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDerivedMonthAndYear
        '
        Me.lblDerivedMonthAndYear.Location = New System.Drawing.Point(92, 11)
        Me.lblDerivedMonthAndYear.Name = "lblDerivedMonthAndYear"
        Me.lblDerivedMonthAndYear.Size = New System.Drawing.Size(138, 24)
        Me.lblDerivedMonthAndYear.TabIndex = 0
        Me.lblDerivedMonthAndYear.Text = "Month and Year"
        Me.lblDerivedMonthAndYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip2.SetToolTip(Me.lblDerivedMonthAndYear, "The month and year the below calendar represents")
        '
        'btnForward
        '
        Me.btnForward.Location = New System.Drawing.Point(234, 11)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(32, 24)
        Me.btnForward.TabIndex = 3
        Me.btnForward.Text = "-->"
        Me.ToolTip2.SetToolTip(Me.btnForward, "Show calendar month following the month currently being displayed")
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(54, 11)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(32, 24)
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "<--"
        Me.ToolTip2.SetToolTip(Me.btnBack, "Show calendar month before the month currently being displayed")
        '
        'tbHelp
        '
        Me.tbHelp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHelp})
        Me.tbHelp.Location = New System.Drawing.Point(4, 22)
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Size = New System.Drawing.Size(323, 262)
        Me.tbHelp.TabIndex = 2
        Me.tbHelp.Text = "Help"
        '
        'lblHelp
        '
        Me.lblHelp.Enabled = False
        Me.lblHelp.Location = New System.Drawing.Point(8, 8)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(304, 248)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "lblHelp"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(140, 298)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip2.SetToolTip(Me.btnCancel, "Terminate the exclusion list generation process")
        '
        'frmEditFinal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(338, 323)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.tabControl, Me.btnSaveList})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditFinal"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Edit exclusion list"
        Me.tabControl.ResumeLayout(False)
        Me.tbValidate.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tbHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl03 As System.Windows.Forms.Label
    Friend WithEvents lbl04 As System.Windows.Forms.Label
    Friend WithEvents lblDerivedMonthAndYear As System.Windows.Forms.Label
    Friend WithEvents lblSun As System.Windows.Forms.Label
    Friend WithEvents lblMon As System.Windows.Forms.Label
    Friend WithEvents lblTue As System.Windows.Forms.Label
    Friend WithEvents lblWed As System.Windows.Forms.Label
    Friend WithEvents lblThu As System.Windows.Forms.Label
    Friend WithEvents lblFri As System.Windows.Forms.Label
    Friend WithEvents lblSat As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents tbValidate As System.Windows.Forms.TabPage
    Friend WithEvents tbHelp As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip

End Class
