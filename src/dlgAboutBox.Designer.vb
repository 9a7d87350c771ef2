<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAboutBox
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCopyright = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.OK_Button = New PaddedButton
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        'KryptonPanel1
        Me.KryptonPanel1.Controls.Add(Me.lblTitle)
        Me.KryptonPanel1.Controls.Add(Me.lblVersion)
        Me.KryptonPanel1.Controls.Add(Me.lblCopyright)
        Me.KryptonPanel1.Controls.Add(Me.OK_Button)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Name = "KryptonPanel1"
        'lblTitle
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(250, 19)
        'lblVersion
        Me.lblVersion.Location = New System.Drawing.Point(12, 37)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(250, 19)
        'lblCopyright
        Me.lblCopyright.Location = New System.Drawing.Point(12, 62)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(250, 19)
        'OK_Button
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(195, 95)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.Values.Text = "OK"
        'dlgAboutBox
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(274, 130)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAboutBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCopyright As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OK_Button As PaddedButton

End Class
