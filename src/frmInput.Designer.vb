<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInput
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.ListBoxShow = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(12, 12)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(360, 20)
        Me.txtInput.TabIndex = 0
        '
        'ListBoxShow
        '
        Me.ListBoxShow.Location = New System.Drawing.Point(12, 38)
        Me.ListBoxShow.Name = "ListBoxShow"
        Me.ListBoxShow.Size = New System.Drawing.Size(360, 186)
        Me.ListBoxShow.TabIndex = 1
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 230)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(360, 20)
        Me.ProgressBar1.TabIndex = 2
        '
        'frmInput
        '
        Me.ClientSize = New System.Drawing.Size(384, 262)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.ListBoxShow)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "frmInput"
        Me.Text = "KAI Telberio"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxShow As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

End Class
