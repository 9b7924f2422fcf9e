Partial Public Class frmAppend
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

    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGetFile3 As System.Windows.Forms.Button
    Friend WithEvents btnGetFile2 As System.Windows.Forms.Button
    Friend WithEvents btnGetFile1 As System.Windows.Forms.Button
    Friend WithEvents Labelp2 As System.Windows.Forms.Label
    Friend WithEvents btnAppend As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnGetFile1 = New System.Windows.Forms.Button
        Me.btnAppend = New System.Windows.Forms.Button
        Me.btnGetFile2 = New System.Windows.Forms.Button
        Me.btnGetFile3 = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Labelp2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnGetFile1
        '
        Me.btnGetFile1.Location = New System.Drawing.Point(16, 32)
        Me.btnGetFile1.Name = "btnGetFile1"
        Me.btnGetFile1.Size = New System.Drawing.Size(272, 42)
        Me.btnGetFile1.TabIndex = 0
        Me.btnGetFile1.Text = "btnGetFile1"
        Me.ToolTip1.SetToolTip(Me.btnGetFile1, "Select beginning portion of new list file to be created")
        '
        'btnAppend
        '
        Me.btnAppend.Location = New System.Drawing.Point(176, 214)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(112, 24)
        Me.btnAppend.TabIndex = 3
        Me.btnAppend.Text = "Perform Append"
        Me.ToolTip1.SetToolTip(Me.btnAppend, "Combine selected exclusion lists to create a new exclusion list")
        '
        'btnGetFile2
        '
        Me.btnGetFile2.Location = New System.Drawing.Point(16, 104)
        Me.btnGetFile2.Name = "btnGetFile2"
        Me.btnGetFile2.Size = New System.Drawing.Size(272, 42)
        Me.btnGetFile2.TabIndex = 1
        Me.btnGetFile2.Text = "btnGetFile2"
        Me.ToolTip1.SetToolTip(Me.btnGetFile2, "Select ending portion of new list file to be created")
        '
        'btnGetFile3
        '
        Me.btnGetFile3.Location = New System.Drawing.Point(16, 160)
        Me.btnGetFile3.Name = "btnGetFile3"
        Me.btnGetFile3.Size = New System.Drawing.Size(272, 42)
        Me.btnGetFile3.TabIndex = 2
        Me.btnGetFile3.Text = "btnGetFile3"
        Me.ToolTip1.SetToolTip(Me.btnGetFile3, "Name new exclusion list file to be created")
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(98, 214)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Terminate Append process")
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(17, 214)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(66, 24)
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.Text = "Help"
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(17, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Participant File 1:"
        '
        'Labelp2
        '
        Me.Labelp2.Enabled = False
        Me.Labelp2.Location = New System.Drawing.Point(15, 80)
        Me.Labelp2.Name = "Labelp2"
        Me.Labelp2.Size = New System.Drawing.Size(96, 16)
        Me.Labelp2.TabIndex = 8
        Me.Labelp2.Text = "Participant File 2:"
        '
        'frmAppend
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 255)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Labelp2, Me.Label1, Me.btnHelp, Me.btnCancel, Me.btnGetFile3, Me.btnGetFile2, Me.btnAppend, Me.btnGetFile1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppend"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz     Append exclusion lists"
        Me.ResumeLayout(False)

    End Sub

End Class
