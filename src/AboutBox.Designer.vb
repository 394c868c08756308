<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AboutBox
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LblTitle.Location = New System.Drawing.Point(12, 12)
        Me.LblTitle.Size = New System.Drawing.Size(300, 20)
        Me.LblVersion.Location = New System.Drawing.Point(12, 36)
        Me.LblVersion.Size = New System.Drawing.Size(300, 20)
        Me.LblDescription.Location = New System.Drawing.Point(12, 60)
        Me.LblDescription.Size = New System.Drawing.Size(300, 40)
        Me.LblCopyright.Location = New System.Drawing.Point(12, 104)
        Me.LblCopyright.Size = New System.Drawing.Size(300, 20)
        Me.BtnOK.Location = New System.Drawing.Point(237, 132)
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.Text = "OK"
        Me.AcceptButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(324, 167)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.LblCopyright)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LblTitle As Label
    Friend WithEvents LblVersion As Label
    Friend WithEvents LblDescription As Label
    Friend WithEvents LblCopyright As Label
    Friend WithEvents BtnOK As Button
End Class
