''' <summary>
''' Fills the about dialog on load with the program name, window caption and version from the
''' assembly information, and closes it on OK.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The product name is shown when set; otherwise the assembly title.
        Dim NazevProgramu As String
        If My.Application.Info.ProductName <> "" Then
            NazevProgramu = My.Application.Info.ProductName
        Else
            NazevProgramu = My.Application.Info.Title
        End If

        Me.Text = "O programu " & NazevProgramu
        Me.Label1.Text = NazevProgramu
        Me.Label2.Text = "Verze " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
