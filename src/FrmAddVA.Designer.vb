<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddVa
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAddVaName = New System.Windows.Forms.TextBox()
        Me.TxtAddVaWebsite = New System.Windows.Forms.TextBox()
        Me.TxtAddVaApiKey = New System.Windows.Forms.TextBox()
        Me.BtnAddVaSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VA Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "VA Website"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "VA API Key"
        '
        'TxtAddVaName
        '
        Me.TxtAddVaName.Location = New System.Drawing.Point(86, 2)
        Me.TxtAddVaName.Name = "TxtAddVaName"
        Me.TxtAddVaName.Size = New System.Drawing.Size(270, 20)
        Me.TxtAddVaName.TabIndex = 3
        '
        'TxtAddVaWebsite
        '
        Me.TxtAddVaWebsite.Location = New System.Drawing.Point(86, 29)
        Me.TxtAddVaWebsite.Name = "TxtAddVaWebsite"
        Me.TxtAddVaWebsite.Size = New System.Drawing.Size(270, 20)
        Me.TxtAddVaWebsite.TabIndex = 4
        '
        'TxtAddVaApiKey
        '
        Me.TxtAddVaApiKey.Location = New System.Drawing.Point(86, 55)
        Me.TxtAddVaApiKey.Name = "TxtAddVaApiKey"
        Me.TxtAddVaApiKey.Size = New System.Drawing.Size(270, 20)
        Me.TxtAddVaApiKey.TabIndex = 5
        '
        'BtnAddVaSave
        '
        Me.BtnAddVaSave.Location = New System.Drawing.Point(146, 81)
        Me.BtnAddVaSave.Name = "BtnAddVaSave"
        Me.BtnAddVaSave.Size = New System.Drawing.Size(84, 23)
        Me.BtnAddVaSave.TabIndex = 6
        Me.BtnAddVaSave.Text = "Save"
        Me.BtnAddVaSave.UseVisualStyleBackColor = True
        '
        'FrmAddVa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 112)
        Me.Controls.Add(Me.BtnAddVaSave)
        Me.Controls.Add(Me.TxtAddVaApiKey)
        Me.Controls.Add(Me.TxtAddVaWebsite)
        Me.Controls.Add(Me.TxtAddVaName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAddVa"
        Me.Text = "Add New Virtual Airline"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtAddVaName As TextBox
    Friend WithEvents TxtAddVaWebsite As TextBox
    Friend WithEvents TxtAddVaApiKey As TextBox
    Friend WithEvents BtnAddVaSave As Button
End Class
