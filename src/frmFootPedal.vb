Public Class frmFootPedal

    Private Sub frmFootPedal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form1.COMPortList fills the list before showing the form; when the form is opened from
        ' the menu instead, the list is still empty, so it is filled here and the saved port shown.
        If ComboBox1.Items.Count = 0 Then
            Form1.COMPortList()
            If My.Settings.COMPort <> "" Then
                ComboBox1.Text = My.Settings.COMPort
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Uložení vybraného portu
        My.Settings.COMPort = ComboBox1.Text
        My.Settings.Save()

        ' An open port cannot be renamed, so it is closed before the chosen one is opened.
        If Form1.SerialPort1.IsOpen Then
            Form1.SerialPort1.Close()
        End If
        'Připojení pedálu; při neúspěchu OpenSerialPort sám zobrazí hlášení
        Form1.OpenSerialPort()

        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
