''' <summary>
''' Stores a registration key typed by the user and shows My.Settings.MachineID. Button1 saves the
''' key, runs Form1.LicenseCheck and warns when My.Settings.ValidLicense is still false afterwards.
''' </summary>
Public Class frmLicense

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Pokud byla zadána nová licence, pak ji uložit
        My.Settings.License = Me.TextBox2.Text
        ' Save persists the key so that the check and later runs can see it.
        My.Settings.Save()

        'Checkne, zda je počítač licencován
        Form1.LicenseCheck()

        If Not My.Settings.ValidLicense Then
            MsgBox("Zadaná licence není pro tento počítač platná", MsgBoxStyle.Information, "Program na přepis relací")
        End If

        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()

    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Nastavení licence
        Me.TextBox1.Text = "Vložte registrační klíč, který jste obdrželi po zaslání unikátního čísla počítače." & vbCrLf & vbCrLf & _
            "Unikátní číslo počítače je: " & My.Settings.MachineID

        ' Places the caret after the text so that nothing in the box starts out selected.
        Me.TextBox1.SelectionStart = Me.TextBox1.TextLength


    End Sub
End Class
