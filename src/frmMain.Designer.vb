<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstMatches = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lstMatches
        '
        Me.lstMatches.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMatches.Name = "lstMatches"
        '
        'frmMain
        '
        Me.Controls.Add(Me.lstMatches)
        Me.Name = "frmMain"
        Me.Text = "Anime Icon Matcher"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lstMatches As System.Windows.Forms.ListBox
End Class
