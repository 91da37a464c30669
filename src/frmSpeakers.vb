''' <summary>
''' A dialog for editing stored labels. Its save handler copies each non-empty text box into a
''' matching My.Settings entry, persists them and hides the form. For eleven of the boxes it also
''' sets the text on a matching Form1 button and enables that button, so the main form shows the
''' change at once. Button1 hides the form without saving.
''' </summary>
Public Class frmSpeakers

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nothing is written to settings here, but typed text stays in the boxes for the next time
        ' the form is shown.
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A single-line If covers all three colon-separated statements, so a blank box leaves both
        ' the setting and the Form1 button unchanged; clearing a box never disables a button.
        If TextBox3.Text <> "" Then My.Settings.Button3 = TextBox3.Text : Form1.Button3.Text = TextBox3.Text : Form1.Button3.Enabled = True
        If TextBox4.Text <> "" Then My.Settings.Button4 = TextBox4.Text : Form1.Button4.Text = TextBox4.Text : Form1.Button4.Enabled = True
        If TextBox5.Text <> "" Then My.Settings.Button5 = TextBox5.Text : Form1.Button5.Text = TextBox5.Text : Form1.Button5.Enabled = True
        If TextBox6.Text <> "" Then My.Settings.Button6 = TextBox6.Text : Form1.Button6.Text = TextBox6.Text : Form1.Button6.Enabled = True
        If TextBox7.Text <> "" Then My.Settings.Button7 = TextBox7.Text : Form1.Button7.Text = TextBox7.Text : Form1.Button7.Enabled = True
        If TextBox8.Text <> "" Then My.Settings.Button8 = TextBox8.Text : Form1.Button8.Text = TextBox8.Text : Form1.Button8.Enabled = True
        If TextBox9.Text <> "" Then My.Settings.Button9 = TextBox9.Text : Form1.Button9.Text = TextBox9.Text : Form1.Button9.Enabled = True
        If TextBox10.Text <> "" Then My.Settings.Button10 = TextBox10.Text : Form1.Button10.Text = TextBox10.Text : Form1.Button10.Enabled = True
        If TextBox11.Text <> "" Then My.Settings.Button11 = TextBox11.Text : Form1.Button11.Text = TextBox11.Text : Form1.Button11.Enabled = True
        If TextBox12.Text <> "" Then My.Settings.Button12 = TextBox12.Text : Form1.Button12.Text = TextBox12.Text : Form1.Button12.Enabled = True
        If TextBox13.Text <> "" Then My.Settings.Button13 = TextBox13.Text : Form1.Button13.Text = TextBox13.Text : Form1.Button13.Enabled = True
        ' These six settings are only stored; no Form1 control is updated here.
        If TextBox1.Text <> "" Then My.Settings.PredModeratorem = TextBox1.Text
        If TextBox2.Text <> "" Then My.Settings.ZaModeratorem = TextBox2.Text
        If TextBox15.Text <> "" Then My.Settings.PredRedaktorem = TextBox15.Text
        If TextBox14.Text <> "" Then My.Settings.ZaRedaktorem = TextBox14.Text
        If TextBox17.Text <> "" Then My.Settings.PredHostem = TextBox17.Text
        If TextBox16.Text <> "" Then My.Settings.ZaHostem = TextBox16.Text

        ' Without Save, the changes would last only for the current session.
        My.Settings.Save()
        ' Hide keeps this form instance, so the entered values are still there when it is
        ' reopened.
        Me.Hide()
    End Sub
End Class
