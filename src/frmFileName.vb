Public Class frmFileName

    Private Sub frmFileName_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The form is only hidden, so the box is refilled on every show to display the current name.
        If Me.Visible Then
            TextBox1.Text = My.Settings.NazevSouboru
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty box keeps the stored name, so the name cannot be cleared here.
        If TextBox1.Text <> "" Then
            My.Settings.NazevSouboru = TextBox1.Text
            My.Settings.Save()
        End If
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
