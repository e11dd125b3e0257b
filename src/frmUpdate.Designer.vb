Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose( _
            ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private pbProgress As System.Windows.Forms.ProgressBar

    Private Sub InitializeComponent()
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(16, 8)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(210, 20)
        '
        'frmUpdate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 60)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.Text = "Fenbedor Kozmetik Güncelleme"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
