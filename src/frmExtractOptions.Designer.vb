<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtractOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnExtract = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.rbPrior = New System.Windows.Forms.RadioButton
        Me.rbFollowing = New System.Windows.Forms.RadioButton
        Me.cbEqual = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDateBoundaryLow = New System.Windows.Forms.Label
        Me.lblDateBoundaryHigh = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(82, 208)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 26)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Terminate extract process")
        '
        'btnExtract
        '
        Me.btnExtract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExtract.Location = New System.Drawing.Point(168, 208)
        Me.btnExtract.Name = "btnExtract"
        Me.btnExtract.Size = New System.Drawing.Size(102, 26)
        Me.btnExtract.TabIndex = 5
        Me.btnExtract.Text = "Extract dates"
        Me.ToolTip1.SetToolTip(Me.btnExtract, "Perform extraction process")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select extraction cut-off date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "MM/dd/yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(134, 16)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(88, 20)
        Me.DateTimePicker1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DateTimePicker1, "Select pivot date for extraction process")
        '
        'rbPrior
        '
        Me.rbPrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPrior.Location = New System.Drawing.Point(30, 101)
        Me.rbPrior.Name = "rbPrior"
        Me.rbPrior.Size = New System.Drawing.Size(230, 32)
        Me.rbPrior.TabIndex = 2
        Me.rbPrior.Text = "Extract dates prior to cut-off date"
        Me.ToolTip1.SetToolTip(Me.rbPrior, "Copy dates earlier than cut-off (pivot) date")
        '
        'rbFollowing
        '
        Me.rbFollowing.Checked = True
        Me.rbFollowing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFollowing.Location = New System.Drawing.Point(30, 133)
        Me.rbFollowing.Name = "rbFollowing"
        Me.rbFollowing.Size = New System.Drawing.Size(230, 32)
        Me.rbFollowing.TabIndex = 3
        Me.rbFollowing.TabStop = True
        Me.rbFollowing.Text = "Extract dates following cut-off date"
        Me.ToolTip1.SetToolTip(Me.rbFollowing, "Copy dates later than cut-off (pivot) date")
        '
        'cbEqual
        '
        Me.cbEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEqual.Location = New System.Drawing.Point(30, 173)
        Me.cbEqual.Name = "cbEqual"
        Me.cbEqual.Size = New System.Drawing.Size(230, 24)
        Me.cbEqual.TabIndex = 4
        Me.cbEqual.Text = "Extract date equal to cut-off date"
        Me.ToolTip1.SetToolTip(Me.cbEqual, "Copy cut-off (pivot) date if it appears in exclusion list")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Date boundary low"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Date boundary high"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateBoundaryLow
        '
        Me.lblDateBoundaryLow.Location = New System.Drawing.Point(159, 53)
        Me.lblDateBoundaryLow.Name = "lblDateBoundaryLow"
        Me.lblDateBoundaryLow.Size = New System.Drawing.Size(112, 18)
        Me.lblDateBoundaryLow.TabIndex = 9
        Me.lblDateBoundaryLow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateBoundaryHigh
        '
        Me.lblDateBoundaryHigh.Location = New System.Drawing.Point(159, 77)
        Me.lblDateBoundaryHigh.Name = "lblDateBoundaryHigh"
        Me.lblDateBoundaryHigh.Size = New System.Drawing.Size(112, 18)
        Me.lblDateBoundaryHigh.TabIndex = 10
        Me.lblDateBoundaryHigh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(7, 208)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(62, 26)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.Text = "Help"
        '
        'frmExtractOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 237)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnHelp, Me.lblDateBoundaryHigh, Me.lblDateBoundaryLow, Me.Label3, Me.Label2, Me.cbEqual, Me.rbFollowing, Me.rbPrior, Me.DateTimePicker1, Me.Label1, Me.btnExtract, Me.btnCancel})
        Me.Name = "frmExtractOptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Extract dates from exclusion list"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbEqual As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateBoundaryLow As System.Windows.Forms.Label
    Friend WithEvents rbFollowing As System.Windows.Forms.RadioButton
    Friend WithEvents lblDateBoundaryHigh As System.Windows.Forms.Label
    Friend WithEvents rbPrior As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExtract As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
End Class
