<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.lblDateWhiz = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDateWhiz
        '
        Me.lblDateWhiz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDateWhiz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateWhiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateWhiz.Location = New System.Drawing.Point(56, 16)
        Me.lblDateWhiz.Name = "lblDateWhiz"
        Me.lblDateWhiz.Size = New System.Drawing.Size(168, 33)
        Me.lblDateWhiz.TabIndex = 0
        Me.lblDateWhiz.Text = "DateWhiz"
        Me.lblDateWhiz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(52, 64)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(176, 16)
        Me.lblCopyright.TabIndex = 1
        Me.lblCopyright.Text = "Copyright © 2003 Pat Example."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(100, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 136)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.lblCopyright, Me.lblDateWhiz})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    About"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDateWhiz As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button

End Class
