Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNag
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.btnRegisterNow = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.lblNag = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnRegisterNow
        '
        Me.btnRegisterNow.Location = New System.Drawing.Point(24, 224)
        Me.btnRegisterNow.Name = "btnRegisterNow"
        Me.btnRegisterNow.Size = New System.Drawing.Size(96, 32)
        Me.btnRegisterNow.TabIndex = 0
        Me.btnRegisterNow.Text = "Register Now"
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(168, 224)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(96, 32)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.Text = "Register Later"
        '
        'lblNag
        '
        Me.lblNag.Location = New System.Drawing.Point(16, 8)
        Me.lblNag.Name = "lblNag"
        Me.lblNag.Size = New System.Drawing.Size(256, 208)
        Me.lblNag.TabIndex = 0
        Me.lblNag.Text = "Message here to nag the user to send $10"
        '
        'frmNag
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(281, 270)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNag, Me.btnContinue, Me.btnRegisterNow})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNag"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " DateWhiz    Registration request"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNag As System.Windows.Forms.Label
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnRegisterNow As System.Windows.Forms.Button

End Class
