Partial Class frmShowDateDetails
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tcCalc = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tbHelp = New System.Windows.Forms.TabPage()
        Me.lblDesc01 = New System.Windows.Forms.Label()
        Me.lblLongDate = New System.Windows.Forms.Label()
        Me.lblDesc02 = New System.Windows.Forms.Label()
        Me.lblData02 = New System.Windows.Forms.Label()
        Me.lblDesc03 = New System.Windows.Forms.Label()
        Me.lblData03 = New System.Windows.Forms.Label()
        Me.lblDesc04 = New System.Windows.Forms.Label()
        Me.lblDesc05 = New System.Windows.Forms.Label()
        Me.lblDesc06 = New System.Windows.Forms.Label()
        Me.lblDesc07 = New System.Windows.Forms.Label()
        Me.lblDerivedDate = New System.Windows.Forms.Label()
        Me.btnCBDateLong = New System.Windows.Forms.Button()
        Me.btnCBDateShort = New System.Windows.Forms.Button()
        Me.lblDerivedDesc01 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.lblDerivedMonthAndYear = New System.Windows.Forms.Label()
        Me.btnForward = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSun = New System.Windows.Forms.Label()
        Me.lblMon = New System.Windows.Forms.Label()
        Me.lblTue = New System.Windows.Forms.Label()
        Me.lblWed = New System.Windows.Forms.Label()
        Me.lblThu = New System.Windows.Forms.Label()
        Me.lblFri = New System.Windows.Forms.Label()
        Me.lblSat = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.lbl04 = New System.Windows.Forms.Label()
        Me.lbl05 = New System.Windows.Forms.Label()
        Me.lbl06 = New System.Windows.Forms.Label()
        Me.lbl07 = New System.Windows.Forms.Label()
        Me.lbl08 = New System.Windows.Forms.Label()
        Me.lbl09 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl11 = New System.Windows.Forms.Label()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.lbl13 = New System.Windows.Forms.Label()
        Me.lbl14 = New System.Windows.Forms.Label()
        Me.lbl15 = New System.Windows.Forms.Label()
        Me.lbl16 = New System.Windows.Forms.Label()
        Me.lbl17 = New System.Windows.Forms.Label()
        Me.lbl18 = New System.Windows.Forms.Label()
        Me.lbl19 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.lbl21 = New System.Windows.Forms.Label()
        Me.lbl22 = New System.Windows.Forms.Label()
        Me.lbl23 = New System.Windows.Forms.Label()
        Me.lbl24 = New System.Windows.Forms.Label()
        Me.lbl25 = New System.Windows.Forms.Label()
        Me.lbl26 = New System.Windows.Forms.Label()
        Me.lbl27 = New System.Windows.Forms.Label()
        Me.lbl28 = New System.Windows.Forms.Label()
        Me.lbl29 = New System.Windows.Forms.Label()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.lbl31 = New System.Windows.Forms.Label()
        Me.lbl32 = New System.Windows.Forms.Label()
        Me.lbl33 = New System.Windows.Forms.Label()
        Me.lbl34 = New System.Windows.Forms.Label()
        Me.lbl35 = New System.Windows.Forms.Label()
        Me.lbl36 = New System.Windows.Forms.Label()
        Me.lbl37 = New System.Windows.Forms.Label()
        Me.lbl38 = New System.Windows.Forms.Label()
        Me.lbl39 = New System.Windows.Forms.Label()
        Me.lbl40 = New System.Windows.Forms.Label()
        Me.lbl41 = New System.Windows.Forms.Label()
        Me.lbl42 = New System.Windows.Forms.Label()
        Me.lblDerivedDesc02 = New System.Windows.Forms.Label()
        Me.btnExclusionList = New System.Windows.Forms.Button()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcCalc.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcCalc
        '
        Me.tcCalc.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.tbHelp})
        Me.tcCalc.Location = New System.Drawing.Point(5, 8)
        Me.tcCalc.Name = "tcCalc"
        Me.tcCalc.SelectedIndex = 0
        Me.tcCalc.Size = New System.Drawing.Size(331, 288)
        Me.tcCalc.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDesc01, Me.lblLongDate, Me.lblDesc02, Me.lblData02, Me.lblDesc03, Me.lblData03, Me.lblDesc04, Me.lblDesc05, Me.lblDesc06, Me.lblDesc07, Me.lblDerivedDate, Me.btnCBDateLong, Me.btnCBDateShort})
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(323, 262)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Calculation"
        '
        'lblDesc01
        '
        Me.lblDesc01.Location = New System.Drawing.Point(8, 8)
        Me.lblDesc01.Name = "lblDesc01"
        Me.lblDesc01.Size = New System.Drawing.Size(300, 16)
        Me.lblDesc01.TabIndex = 0
        '
        'lblLongDate
        '
        Me.lblLongDate.Location = New System.Drawing.Point(24, 26)
        Me.lblLongDate.Name = "lblLongDate"
        Me.lblLongDate.Size = New System.Drawing.Size(284, 16)
        Me.lblLongDate.TabIndex = 1
        Me.ToolTip2.SetToolTip(Me.lblLongDate, "The ""base date""")
        '
        'lblDesc02
        '
        Me.lblDesc02.Location = New System.Drawing.Point(8, 50)
        Me.lblDesc02.Name = "lblDesc02"
        Me.lblDesc02.Size = New System.Drawing.Size(184, 16)
        Me.lblDesc02.TabIndex = 2
        '
        'lblData02
        '
        Me.lblData02.Location = New System.Drawing.Point(200, 50)
        Me.lblData02.Name = "lblData02"
        Me.lblData02.Size = New System.Drawing.Size(64, 16)
        Me.lblData02.TabIndex = 3
        '
        'lblDesc03
        '
        Me.lblDesc03.Location = New System.Drawing.Point(8, 70)
        Me.lblDesc03.Name = "lblDesc03"
        Me.lblDesc03.Size = New System.Drawing.Size(184, 16)
        Me.lblDesc03.TabIndex = 4
        '
        'lblData03
        '
        Me.lblData03.Location = New System.Drawing.Point(200, 70)
        Me.lblData03.Name = "lblData03"
        Me.lblData03.Size = New System.Drawing.Size(64, 16)
        Me.lblData03.TabIndex = 5
        '
        'lblDesc04
        '
        Me.lblDesc04.Location = New System.Drawing.Point(8, 96)
        Me.lblDesc04.Name = "lblDesc04"
        Me.lblDesc04.Size = New System.Drawing.Size(300, 16)
        Me.lblDesc04.TabIndex = 6
        '
        'lblDesc05
        '
        Me.lblDesc05.Location = New System.Drawing.Point(8, 114)
        Me.lblDesc05.Name = "lblDesc05"
        Me.lblDesc05.Size = New System.Drawing.Size(300, 16)
        Me.lblDesc05.TabIndex = 7
        '
        'lblDesc06
        '
        Me.lblDesc06.Location = New System.Drawing.Point(8, 132)
        Me.lblDesc06.Name = "lblDesc06"
        Me.lblDesc06.Size = New System.Drawing.Size(300, 16)
        Me.lblDesc06.TabIndex = 8
        '
        'lblDesc07
        '
        Me.lblDesc07.Location = New System.Drawing.Point(8, 150)
        Me.lblDesc07.Name = "lblDesc07"
        Me.lblDesc07.Size = New System.Drawing.Size(300, 16)
        Me.lblDesc07.TabIndex = 9
        '
        'lblDerivedDate
        '
        Me.lblDerivedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDerivedDate.Location = New System.Drawing.Point(8, 176)
        Me.lblDerivedDate.Name = "lblDerivedDate"
        Me.lblDerivedDate.Size = New System.Drawing.Size(300, 36)
        Me.lblDerivedDate.TabIndex = 10
        '
        'btnCBDateLong
        '
        Me.btnCBDateLong.Location = New System.Drawing.Point(8, 226)
        Me.btnCBDateLong.Name = "btnCBDateLong"
        Me.btnCBDateLong.Size = New System.Drawing.Size(150, 24)
        Me.btnCBDateLong.TabIndex = 11
        Me.btnCBDateLong.Text = "Copy long date"
        Me.ToolTip2.SetToolTip(Me.btnCBDateLong, "Copy the derived date, in long form, to the clipboard")
        '
        'btnCBDateShort
        '
        Me.btnCBDateShort.Location = New System.Drawing.Point(166, 226)
        Me.btnCBDateShort.Name = "btnCBDateShort"
        Me.btnCBDateShort.Size = New System.Drawing.Size(150, 24)
        Me.btnCBDateShort.TabIndex = 12
        Me.btnCBDateShort.Text = "Copy short date"
        Me.ToolTip2.SetToolTip(Me.btnCBDateShort, "Copy the derived date, in short form, to the clipboard")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDerivedDesc01, Me.btnBack, Me.lblDerivedMonthAndYear, Me.btnForward, Me.Panel1, Me.lblDerivedDesc02, Me.btnExclusionList})
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(323, 262)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Calendar"
        '
        'lblDerivedDesc01
        '
        Me.lblDerivedDesc01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDerivedDesc01.Location = New System.Drawing.Point(8, 6)
        Me.lblDerivedDesc01.Name = "lblDerivedDesc01"
        Me.lblDerivedDesc01.Size = New System.Drawing.Size(304, 16)
        Me.lblDerivedDesc01.TabIndex = 0
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(54, 26)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(32, 24)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "<--"
        Me.ToolTip2.SetToolTip(Me.btnBack, "Show calendar month before the month currently being displayed")
        '
        'lblDerivedMonthAndYear
        '
        Me.lblDerivedMonthAndYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDerivedMonthAndYear.Location = New System.Drawing.Point(92, 26)
        Me.lblDerivedMonthAndYear.Name = "lblDerivedMonthAndYear"
        Me.lblDerivedMonthAndYear.Size = New System.Drawing.Size(138, 24)
        Me.lblDerivedMonthAndYear.TabIndex = 2
        Me.lblDerivedMonthAndYear.Text = "Month and Year"
        Me.ToolTip2.SetToolTip(Me.lblDerivedMonthAndYear, "The month and year the below calendar represents")
        '
        'btnForward
        '
        Me.btnForward.Location = New System.Drawing.Point(234, 26)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(32, 24)
        Me.btnForward.TabIndex = 3
        Me.btnForward.Text = "-->"
        Me.ToolTip2.SetToolTip(Me.btnForward, "Show calendar month following the month currently being displayed")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSun, Me.lblMon, Me.lblTue, Me.lblWed, Me.lblThu, Me.lblFri, Me.lblSat, Me.lbl01, Me.lbl02, Me.lbl03, Me.lbl04, Me.lbl05, Me.lbl06, Me.lbl07, Me.lbl08, Me.lbl09, Me.lbl10, Me.lbl11, Me.lbl12, Me.lbl13, Me.lbl14, Me.lbl15, Me.lbl16, Me.lbl17, Me.lbl18, Me.lbl19, Me.lbl20, Me.lbl21, Me.lbl22, Me.lbl23, Me.lbl24, Me.lbl25, Me.lbl26, Me.lbl27, Me.lbl28, Me.lbl29, Me.lbl30, Me.lbl31, Me.lbl32, Me.lbl33, Me.lbl34, Me.lbl35, Me.lbl36, Me.lbl37, Me.lbl38, Me.lbl39, Me.lbl40, Me.lbl41, Me.lbl42})
        Me.Panel1.Location = New System.Drawing.Point(54, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 143)
        Me.Panel1.TabIndex = 4
        '
        'lblSun
        '
        Me.lblSun.BackColor = System.Drawing.SystemColors.Window
        Me.lblSun.Enabled = False
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSun.Location = New System.Drawing.Point(6, 8)
        Me.lblSun.Name = "lblSun"
        Me.lblSun.Size = New System.Drawing.Size(24, 16)
        Me.lblSun.TabIndex = 0
        Me.lblSun.Text = "Sun"
        '
        'lblMon
        '
        Me.lblMon.BackColor = System.Drawing.SystemColors.Window
        Me.lblMon.Enabled = False
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMon.Location = New System.Drawing.Point(32, 8)
        Me.lblMon.Name = "lblMon"
        Me.lblMon.Size = New System.Drawing.Size(32, 16)
        Me.lblMon.TabIndex = 1
        Me.lblMon.Text = "Mon"
        '
        'lblTue
        '
        Me.lblTue.BackColor = System.Drawing.SystemColors.Window
        Me.lblTue.Enabled = False
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTue.Location = New System.Drawing.Point(66, 8)
        Me.lblTue.Name = "lblTue"
        Me.lblTue.Size = New System.Drawing.Size(24, 16)
        Me.lblTue.TabIndex = 2
        Me.lblTue.Text = "Tue"
        '
        'lblWed
        '
        Me.lblWed.BackColor = System.Drawing.SystemColors.Window
        Me.lblWed.Enabled = False
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWed.Location = New System.Drawing.Point(92, 8)
        Me.lblWed.Name = "lblWed"
        Me.lblWed.Size = New System.Drawing.Size(32, 16)
        Me.lblWed.TabIndex = 3
        Me.lblWed.Text = "Wed"
        '
        'lblThu
        '
        Me.lblThu.BackColor = System.Drawing.SystemColors.Window
        Me.lblThu.Enabled = False
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblThu.Location = New System.Drawing.Point(126, 8)
        Me.lblThu.Name = "lblThu"
        Me.lblThu.Size = New System.Drawing.Size(24, 16)
        Me.lblThu.TabIndex = 4
        Me.lblThu.Text = "Thu"
        '
        'lblFri
        '
        Me.lblFri.BackColor = System.Drawing.SystemColors.Window
        Me.lblFri.Enabled = False
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFri.Location = New System.Drawing.Point(154, 8)
        Me.lblFri.Name = "lblFri"
        Me.lblFri.Size = New System.Drawing.Size(24, 16)
        Me.lblFri.TabIndex = 5
        Me.lblFri.Text = "Fri"
        '
        'lblSat
        '
        Me.lblSat.BackColor = System.Drawing.SystemColors.Window
        Me.lblSat.Enabled = False
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSat.Location = New System.Drawing.Point(182, 8)
        Me.lblSat.Name = "lblSat"
        Me.lblSat.Size = New System.Drawing.Size(24, 16)
        Me.lblSat.TabIndex = 6
        Me.lblSat.Text = "Sat"
        '
        'lbl01
        '
        Me.lbl01.BackColor = System.Drawing.SystemColors.Window
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl01.Location = New System.Drawing.Point(6, 30)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(24, 16)
        Me.lbl01.TabIndex = 7
        Me.lbl01.Text = "01"
        '
        'lbl02
        '
        Me.lbl02.BackColor = System.Drawing.SystemColors.Window
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl02.Location = New System.Drawing.Point(36, 30)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(24, 16)
        Me.lbl02.TabIndex = 8
        Me.lbl02.Text = "02"
        '
        'lbl03
        '
        Me.lbl03.BackColor = System.Drawing.SystemColors.Window
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl03.Location = New System.Drawing.Point(65, 30)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(24, 16)
        Me.lbl03.TabIndex = 9
        Me.lbl03.Text = "03"
        '
        'lbl04
        '
        Me.lbl04.BackColor = System.Drawing.SystemColors.Window
        Me.lbl04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl04.Location = New System.Drawing.Point(94, 30)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(28, 16)
        Me.lbl04.TabIndex = 10
        Me.lbl04.Text = "04"
        '
        'lbl05
        '
        Me.lbl05.BackColor = System.Drawing.SystemColors.Window
        Me.lbl05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl05.Location = New System.Drawing.Point(126, 30)
        Me.lbl05.Name = "lbl05"
        Me.lbl05.Size = New System.Drawing.Size(24, 16)
        Me.lbl05.TabIndex = 11
        Me.lbl05.Text = "05"
        '
        'lbl06
        '
        Me.lbl06.BackColor = System.Drawing.SystemColors.Window
        Me.lbl06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl06.Location = New System.Drawing.Point(154, 30)
        Me.lbl06.Name = "lbl06"
        Me.lbl06.Size = New System.Drawing.Size(24, 16)
        Me.lbl06.TabIndex = 12
        Me.lbl06.Text = "06"
        '
        'lbl07
        '
        Me.lbl07.BackColor = System.Drawing.SystemColors.Window
        Me.lbl07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl07.Location = New System.Drawing.Point(182, 30)
        Me.lbl07.Name = "lbl07"
        Me.lbl07.Size = New System.Drawing.Size(24, 16)
        Me.lbl07.TabIndex = 13
        Me.lbl07.Text = "07"
        '
        'lbl08
        '
        Me.lbl08.BackColor = System.Drawing.SystemColors.Window
        Me.lbl08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl08.Location = New System.Drawing.Point(6, 48)
        Me.lbl08.Name = "lbl08"
        Me.lbl08.Size = New System.Drawing.Size(24, 16)
        Me.lbl08.TabIndex = 14
        Me.lbl08.Text = "08"
        '
        'lbl09
        '
        Me.lbl09.BackColor = System.Drawing.SystemColors.Window
        Me.lbl09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl09.Location = New System.Drawing.Point(36, 48)
        Me.lbl09.Name = "lbl09"
        Me.lbl09.Size = New System.Drawing.Size(24, 16)
        Me.lbl09.TabIndex = 15
        Me.lbl09.Text = "09"
        '
        'lbl10
        '
        Me.lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl10.Location = New System.Drawing.Point(65, 48)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(24, 16)
        Me.lbl10.TabIndex = 16
        Me.lbl10.Text = "10"
        '
        'lbl11
        '
        Me.lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.lbl11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl11.Location = New System.Drawing.Point(94, 48)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(28, 16)
        Me.lbl11.TabIndex = 17
        Me.lbl11.Text = "11"
        '
        'lbl12
        '
        Me.lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.lbl12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl12.Location = New System.Drawing.Point(126, 48)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(24, 16)
        Me.lbl12.TabIndex = 18
        Me.lbl12.Text = "12"
        '
        'lbl13
        '
        Me.lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.lbl13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl13.Location = New System.Drawing.Point(154, 48)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(24, 16)
        Me.lbl13.TabIndex = 19
        Me.lbl13.Text = "13"
        '
        'lbl14
        '
        Me.lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.lbl14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl14.Location = New System.Drawing.Point(182, 48)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(24, 16)
        Me.lbl14.TabIndex = 20
        Me.lbl14.Text = "14"
        '
        'lbl15
        '
        Me.lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.lbl15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl15.Location = New System.Drawing.Point(6, 66)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(24, 16)
        Me.lbl15.TabIndex = 21
        Me.lbl15.Text = "15"
        '
        'lbl16
        '
        Me.lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.lbl16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl16.Location = New System.Drawing.Point(36, 66)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(24, 16)
        Me.lbl16.TabIndex = 22
        Me.lbl16.Text = "16"
        '
        'lbl17
        '
        Me.lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.lbl17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl17.Location = New System.Drawing.Point(65, 66)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(24, 16)
        Me.lbl17.TabIndex = 23
        Me.lbl17.Text = "17"
        '
        'lbl18
        '
        Me.lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.lbl18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl18.Location = New System.Drawing.Point(94, 66)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(28, 16)
        Me.lbl18.TabIndex = 24
        Me.lbl18.Text = "18"
        '
        'lbl19
        '
        Me.lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.lbl19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl19.Location = New System.Drawing.Point(126, 66)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(24, 16)
        Me.lbl19.TabIndex = 25
        Me.lbl19.Text = "19"
        '
        'lbl20
        '
        Me.lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.lbl20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl20.Location = New System.Drawing.Point(154, 66)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(24, 16)
        Me.lbl20.TabIndex = 26
        Me.lbl20.Text = "20"
        '
        'lbl21
        '
        Me.lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.lbl21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl21.Location = New System.Drawing.Point(182, 66)
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Size = New System.Drawing.Size(24, 16)
        Me.lbl21.TabIndex = 27
        Me.lbl21.Text = "21"
        '
        'lbl22
        '
        Me.lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.lbl22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl22.Location = New System.Drawing.Point(6, 84)
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Size = New System.Drawing.Size(24, 16)
        Me.lbl22.TabIndex = 28
        Me.lbl22.Text = "22"
        '
        'lbl23
        '
        Me.lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.lbl23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl23.Location = New System.Drawing.Point(36, 84)
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Size = New System.Drawing.Size(24, 16)
        Me.lbl23.TabIndex = 29
        Me.lbl23.Text = "23"
        '
        'lbl24
        '
        Me.lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.lbl24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl24.Location = New System.Drawing.Point(65, 84)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(24, 16)
        Me.lbl24.TabIndex = 30
        Me.lbl24.Text = "24"
        '
        'lbl25
        '
        Me.lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.lbl25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl25.Location = New System.Drawing.Point(94, 84)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(28, 16)
        Me.lbl25.TabIndex = 31
        Me.lbl25.Text = "25"
        '
        'lbl26
        '
        Me.lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.lbl26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl26.Location = New System.Drawing.Point(126, 84)
        Me.lbl26.Name = "lbl26"
        Me.lbl26.Size = New System.Drawing.Size(24, 16)
        Me.lbl26.TabIndex = 32
        Me.lbl26.Text = "26"
        '
        'lbl27
        '
        Me.lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.lbl27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl27.Location = New System.Drawing.Point(154, 84)
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Size = New System.Drawing.Size(24, 16)
        Me.lbl27.TabIndex = 33
        Me.lbl27.Text = "27"
        '
        'lbl28
        '
        Me.lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.lbl28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl28.Location = New System.Drawing.Point(182, 84)
        Me.lbl28.Name = "lbl28"
        Me.lbl28.Size = New System.Drawing.Size(24, 16)
        Me.lbl28.TabIndex = 34
        Me.lbl28.Text = "28"
        '
        'lbl29
        '
        Me.lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.lbl29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl29.Location = New System.Drawing.Point(6, 102)
        Me.lbl29.Name = "lbl29"
        Me.lbl29.Size = New System.Drawing.Size(24, 16)
        Me.lbl29.TabIndex = 35
        Me.lbl29.Text = "29"
        '
        'lbl30
        '
        Me.lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl30.Location = New System.Drawing.Point(36, 102)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(24, 16)
        Me.lbl30.TabIndex = 36
        Me.lbl30.Text = "30"
        '
        'lbl31
        '
        Me.lbl31.BackColor = System.Drawing.SystemColors.Window
        Me.lbl31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl31.Location = New System.Drawing.Point(65, 102)
        Me.lbl31.Name = "lbl31"
        Me.lbl31.Size = New System.Drawing.Size(24, 16)
        Me.lbl31.TabIndex = 37
        Me.lbl31.Text = "31"
        '
        'lbl32
        '
        Me.lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.lbl32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl32.Location = New System.Drawing.Point(94, 102)
        Me.lbl32.Name = "lbl32"
        Me.lbl32.Size = New System.Drawing.Size(28, 16)
        Me.lbl32.TabIndex = 38
        Me.lbl32.Text = "32"
        '
        'lbl33
        '
        Me.lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.lbl33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl33.Location = New System.Drawing.Point(126, 102)
        Me.lbl33.Name = "lbl33"
        Me.lbl33.Size = New System.Drawing.Size(24, 16)
        Me.lbl33.TabIndex = 39
        Me.lbl33.Text = "33"
        '
        'lbl34
        '
        Me.lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.lbl34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl34.Location = New System.Drawing.Point(154, 102)
        Me.lbl34.Name = "lbl34"
        Me.lbl34.Size = New System.Drawing.Size(24, 16)
        Me.lbl34.TabIndex = 40
        Me.lbl34.Text = "34"
        '
        'lbl35
        '
        Me.lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.lbl35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl35.Location = New System.Drawing.Point(182, 102)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(24, 16)
        Me.lbl35.TabIndex = 41
        Me.lbl35.Text = "35"
        '
        'lbl36
        '
        Me.lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.lbl36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl36.Location = New System.Drawing.Point(6, 120)
        Me.lbl36.Name = "lbl36"
        Me.lbl36.Size = New System.Drawing.Size(24, 16)
        Me.lbl36.TabIndex = 42
        Me.lbl36.Text = "36"
        '
        'lbl37
        '
        Me.lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.lbl37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl37.Location = New System.Drawing.Point(36, 120)
        Me.lbl37.Name = "lbl37"
        Me.lbl37.Size = New System.Drawing.Size(24, 16)
        Me.lbl37.TabIndex = 43
        Me.lbl37.Text = "37"
        '
        'lbl38
        '
        Me.lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.lbl38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl38.Location = New System.Drawing.Point(65, 120)
        Me.lbl38.Name = "lbl38"
        Me.lbl38.Size = New System.Drawing.Size(24, 16)
        Me.lbl38.TabIndex = 44
        Me.lbl38.Text = "38"
        '
        'lbl39
        '
        Me.lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.lbl39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl39.Location = New System.Drawing.Point(94, 120)
        Me.lbl39.Name = "lbl39"
        Me.lbl39.Size = New System.Drawing.Size(28, 16)
        Me.lbl39.TabIndex = 45
        Me.lbl39.Text = "39"
        '
        'lbl40
        '
        Me.lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.lbl40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl40.Location = New System.Drawing.Point(126, 120)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(24, 16)
        Me.lbl40.TabIndex = 46
        Me.lbl40.Text = "40"
        '
        'lbl41
        '
        Me.lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.lbl41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl41.Location = New System.Drawing.Point(154, 120)
        Me.lbl41.Name = "lbl41"
        Me.lbl41.Size = New System.Drawing.Size(24, 16)
        Me.lbl41.TabIndex = 47
        Me.lbl41.Text = "41"
        '
        'lbl42
        '
        Me.lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.lbl42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl42.Location = New System.Drawing.Point(182, 120)
        Me.lbl42.Name = "lbl42"
        Me.lbl42.Size = New System.Drawing.Size(24, 16)
        Me.lbl42.TabIndex = 48
        Me.lbl42.Text = "42"
        '
        'lblDerivedDesc02
        '
        Me.lblDerivedDesc02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDerivedDesc02.Location = New System.Drawing.Point(8, 204)
        Me.lblDerivedDesc02.Name = "lblDerivedDesc02"
        Me.lblDerivedDesc02.Size = New System.Drawing.Size(304, 16)
        Me.lblDerivedDesc02.TabIndex = 5
        '
        'btnExclusionList
        '
        Me.btnExclusionList.Location = New System.Drawing.Point(96, 226)
        Me.btnExclusionList.Name = "btnExclusionList"
        Me.btnExclusionList.Size = New System.Drawing.Size(130, 24)
        Me.btnExclusionList.TabIndex = 6
        Me.btnExclusionList.Text = "Exclusion list"
        Me.ToolTip2.SetToolTip(Me.btnExclusionList, "List the exclusion list dates of the month shown")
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
        Me.lblHelp.Location = New System.Drawing.Point(8, 8)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(304, 248)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "lblHelp"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(132, 300)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.ToolTip2.SetToolTip(Me.btnClose, "Close this window")
        '
        'frmShowDateDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(338, 332)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.tcCalc})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowDateDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Derived date"
        Me.tcCalc.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tbHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tcCalc As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCBDateLong As System.Windows.Forms.Button
    Friend WithEvents btnCBDateShort As System.Windows.Forms.Button
    Friend WithEvents btnExclusionList As System.Windows.Forms.Button
    Friend WithEvents lblLongDate As System.Windows.Forms.Label
    Friend WithEvents lblDesc01 As System.Windows.Forms.Label
    Friend WithEvents lblDesc02 As System.Windows.Forms.Label
    Friend WithEvents lblData02 As System.Windows.Forms.Label
    Friend WithEvents lblDesc03 As System.Windows.Forms.Label
    Friend WithEvents lblData03 As System.Windows.Forms.Label
    Friend WithEvents lblDesc04 As System.Windows.Forms.Label
    Friend WithEvents lblDesc05 As System.Windows.Forms.Label
    Friend WithEvents lblDesc06 As System.Windows.Forms.Label
    Friend WithEvents lblDesc07 As System.Windows.Forms.Label
    Friend WithEvents lbl42 As System.Windows.Forms.Label
    Friend WithEvents lblDerivedDesc01 As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblDerivedDesc02 As System.Windows.Forms.Label
    Friend WithEvents lbl41 As System.Windows.Forms.Label
    Friend WithEvents lblDerivedDate As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents tbHelp As System.Windows.Forms.TabPage
    Friend WithEvents lbl40 As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents lblDerivedMonthAndYear As System.Windows.Forms.Label
    Friend WithEvents lblSun As System.Windows.Forms.Label
    Friend WithEvents lbl39 As System.Windows.Forms.Label
    Friend WithEvents lblMon As System.Windows.Forms.Label
    Friend WithEvents lblTue As System.Windows.Forms.Label
    Friend WithEvents lblWed As System.Windows.Forms.Label
    Friend WithEvents lbl38 As System.Windows.Forms.Label
    Friend WithEvents lblThu As System.Windows.Forms.Label
    Friend WithEvents lblFri As System.Windows.Forms.Label
    Friend WithEvents lblSat As System.Windows.Forms.Label
    Friend WithEvents lbl37 As System.Windows.Forms.Label
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl03 As System.Windows.Forms.Label
    Friend WithEvents lbl04 As System.Windows.Forms.Label
    Friend WithEvents lbl36 As System.Windows.Forms.Label
    Friend WithEvents lbl05 As System.Windows.Forms.Label
    Friend WithEvents lbl06 As System.Windows.Forms.Label
    Friend WithEvents lbl07 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents lbl08 As System.Windows.Forms.Label
    Friend WithEvents lbl15 As System.Windows.Forms.Label
    Friend WithEvents lbl22 As System.Windows.Forms.Label
    Friend WithEvents lbl35 As System.Windows.Forms.Label
    Friend WithEvents lbl29 As System.Windows.Forms.Label
    Friend WithEvents lbl09 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl11 As System.Windows.Forms.Label
    Friend WithEvents lbl34 As System.Windows.Forms.Label
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents lbl13 As System.Windows.Forms.Label
    Friend WithEvents lbl14 As System.Windows.Forms.Label
    Friend WithEvents lbl33 As System.Windows.Forms.Label
    Friend WithEvents lbl16 As System.Windows.Forms.Label
    Friend WithEvents lbl17 As System.Windows.Forms.Label
    Friend WithEvents lbl18 As System.Windows.Forms.Label
    Friend WithEvents lbl32 As System.Windows.Forms.Label
    Friend WithEvents lbl19 As System.Windows.Forms.Label
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents lbl21 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl31 As System.Windows.Forms.Label
    Friend WithEvents lbl23 As System.Windows.Forms.Label
    Friend WithEvents lbl24 As System.Windows.Forms.Label
    Friend WithEvents lbl25 As System.Windows.Forms.Label
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents lbl26 As System.Windows.Forms.Label
    Friend WithEvents lbl27 As System.Windows.Forms.Label
    Friend WithEvents lbl28 As System.Windows.Forms.Label

End Class
