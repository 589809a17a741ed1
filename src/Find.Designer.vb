<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Find
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New TextBox
        Me.Button1 = New Button
        Me.RadioButton1 = New RadioButton
        Me.RadioButton2 = New RadioButton
        Me.ListView1 = New ListView
        Me.ColumnHeader1 = New ColumnHeader
        Me.ColumnHeader2 = New ColumnHeader
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Point(12, 12)
        Me.TextBox1.Size = New Size(195, 20)
        '
        'Button1
        '
        Me.Button1.Location = New Point(213, 10)
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.Text = "&Find"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New Point(12, 38)
        Me.RadioButton1.Size = New Size(85, 20)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Text = "Character"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New Point(100, 38)
        Me.RadioButton2.Size = New Size(85, 20)
        Me.RadioButton2.Text = "Account"
        '
        'ListView1
        '
        Me.ListView1.Location = New Point(12, 62)
        Me.ListView1.Size = New Size(276, 186)
        Me.ListView1.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.View = View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 130
        Me.ColumnHeader1.Text = "Account"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 130
        Me.ColumnHeader2.Text = "Name"
        '
        'Find
        '
        Me.ClientSize = New Size(300, 260)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Find"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Find"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
End Class
