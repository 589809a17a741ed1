<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SkyCommon
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New Size(284, 161)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SkyCommon"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Config"
        Me.ResumeLayout(False)
    End Sub
End Class
