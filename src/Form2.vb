Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The fields start from what the main window shows now, in the order of focus.ini.
        TextBox1.Text = Form1.Button5.Text
        TextBox2.Text = Form1.Focuser1.Text
        TextBox3.Text = Form1.Focuser2.Text
        TextBox4.Text = Form1.Focus_IN.Text
        TextBox5.Text = Form1.Focus_OUT.Text
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' One comma-separated row: port, focuser 1, focuser 2, FOCUS IN, FOCUS OUT.
        System.IO.File.WriteAllText("focus.ini", TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & TextBox5.Text)
        ' The main window re-reads the file; a new port takes effect at the next start, since the
        ' worker opens the port once.
        Form1.Button5_Click(Button1, e)
        Me.Close()
    End Sub

End Class
