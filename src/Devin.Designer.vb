<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Devin
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New Size(284, 161)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Devin"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Priest Devin"
        Me.ResumeLayout(False)
    End Sub
End Class
