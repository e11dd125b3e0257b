<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose( _
            ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnIptal As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnIptal = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(16, 8)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(210, 20)
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(16, 34)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(100, 20)
        Me.btnUpdate.Text = "Güncelle"
        '
        'btnIptal
        '
        Me.btnIptal.Location = New System.Drawing.Point(126, 34)
        Me.btnIptal.Name = "btnIptal"
        Me.btnIptal.Size = New System.Drawing.Size(100, 20)
        Me.btnIptal.Text = "İptal"
        '
        'frmUpdate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 60)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnIptal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.Text = "Fenbedor Kozmetik Güncelleme"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
