Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CW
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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(CW))
        Me.Button1 = New Button
        Me.GroupBox1 = New GroupBox
        Me.NumericUpDown4 = New NumericUpDown
        Me.Label2 = New Label
        Me.NumericUpDown3 = New NumericUpDown
        Me.Label1 = New Label
        Me.NumericUpDown2 = New NumericUpDown
        Me.NumericUpDown1 = New NumericUpDown
        Me.Label5 = New Label
        Me.Label4 = New Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown4, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New Point(80, 157)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New Size(75, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "&Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(221, 139)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CryWolf Event Extra Config"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New Point(145, 105)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {511, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New Size(57, 20)
        Me.NumericUpDown4.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(16, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(105, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Reward Item 2 Index"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New Point(145, 77)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New Size(57, 20)
        Me.NumericUpDown3.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(16, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(103, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Reward Item 2 Type"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New Point(145, 49)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {511, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New Size(57, 20)
        Me.NumericUpDown2.TabIndex = 13
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New Point(145, 21)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New Size(57, 20)
        Me.NumericUpDown1.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New Point(16, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Size(105, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Reward Item 1 Index"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(16, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Size(103, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Reward Item 1 Type"
        '
        'CW
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(245, 184)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), Global.System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CW"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "CryWolf"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown4, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents NumericUpDown4 As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents NumericUpDown3 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
End Class
