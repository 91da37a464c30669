''' <summary>
''' Lets the user edit configuration rows in a grid and save them to the file named by the form's
''' caption. Saving first runs Kontrola, which sets the shared NeuplnaData flag and ChybejiciData
''' message. Only if no row is incomplete does it write the file and restart the application. Cancel
''' clears the grid and hides the form.
''' </summary>
Public Class frmConfig
    Dim ChybejiciData As String = ""
    Dim NeuplnaData As Boolean = False
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DataGridView1.Rows.Clear()
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reset here so a flag or message left by an earlier failed attempt doesn't block or
        ' clutter this one.
        NeuplnaData = False
        ChybejiciData = ""
        ' Turning this off removes the blank new-row placeholder, so validation and writing don't
        ' see it as an empty row.
        DataGridView1.AllowUserToAddRows = False
        Kontrola()
        If NeuplnaData = False Then
            ZapsatKonfiguraci()
            Me.Hide()
            Application.Restart()
        Else
            MsgBox("Nelze uložit konfiguraci" & vbCrLf & ChybejiciData)
        End If
    End Sub
    Sub ZapsatKonfiguraci()
        FileOpen(8, Me.Text, OpenMode.Output)
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Each row becomes five lines in the file, in column order 0, 3, 2, 4, 1 rather than
            ' grid order.
            PrintLine(8, DataGridView1.Rows(i).Cells(0).Value)
            PrintLine(8, DataGridView1.Rows(i).Cells(3).Value)
            PrintLine(8, DataGridView1.Rows(i).Cells(2).Value)
            PrintLine(8, DataGridView1.Rows(i).Cells(4).Value)
            PrintLine(8, DataGridView1.Rows(i).Cells(1).Value)
        Next
        FileClose(8)
    End Sub
    Sub Kontrola()
        For i = 0 To DataGridView1.Rows.Count - 1
            If (DataGridView1.Rows(i).Cells(0).Value = Nothing Or DataGridView1.Rows(i).Cells(3).Value = Nothing Or DataGridView1.Rows(i).Cells(2).Value = Nothing Or DataGridView1.Rows(i).Cells(4).Value = Nothing Or DataGridView1.Rows(i).Cells(1).Value = Nothing) Then
                NeuplnaData = True
                ' Row numbers shown to the user are one-based, so index 0 is reported as row 1.
                ChybejiciData = ChybejiciData & "Chybějící data na řádku " & i + 1 & vbCrLf
            End If
        Next
    End Sub
End Class
