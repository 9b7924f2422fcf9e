<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditGetFilename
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnGetFilename = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(88, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Terminate edit process")
        '
        'btnGetFilename
        '
        Me.btnGetFilename.Location = New System.Drawing.Point(53, 8)
        Me.btnGetFilename.Name = "btnGetFilename"
        Me.btnGetFilename.Size = New System.Drawing.Size(174, 56)
        Me.btnGetFilename.TabIndex = 0
        Me.btnGetFilename.Text = "Get exclusion list filename to edit"
        Me.ToolTip1.SetToolTip(Me.btnGetFilename, "Select exclusion list file that is ""basis"" for modifications")
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(53, 80)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(174, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Name new exclusion list file to be created"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Name new exclusion list file to be created")
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(184, 172)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(80, 24)
        Me.btnContinue.TabIndex = 2
        Me.btnContinue.Text = "Continue"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Proceed to next step in edit process")
        '
        'ToolTip1
        '
        '
        'frmEditGetFilename
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 205)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnContinue, Me.btnSave, Me.btnGetFilename, Me.btnCancel})
        Me.Name = "frmEditGetFilename"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Edit exclusion list"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGetFilename As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
