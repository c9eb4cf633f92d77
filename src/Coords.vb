Public Class Coords

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Writes the edited values back to the row that was double-clicked on Main
        Main.ListBox1.Items(LineSelected) = TextBox1.Text
        Main.ListBox2.Items(LineSelected) = TextBox2.Text
        Main.ListBox3.Items(LineSelected) = TextBox3.Text
        Main.ListBox4.Items(LineSelected) = TextBox4.Text
        Main.ListBox5.Items(LineSelected) = TextBox5.Text
        Main.ListBox6.Items(LineSelected) = TextBox6.Text
        Main.ListBox7.Items(LineSelected) = TextBox7.Text
        Visible = False

    End Sub

End Class
