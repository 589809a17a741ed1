<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KSkills
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New Size(284, 161)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "KSkills"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Knight"
        Me.ResumeLayout(False)
    End Sub
End Class
