''' <summary>
''' Clears the list, then calls Finding with the text and 0 if RadioButton1 is checked, else 1.
''' </summary>
Public Class Find

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListView1.Items.Clear()
        Finding(TextBox1.Text, If(RadioButton1.Checked, 0, 1))
    End Sub
End Class
