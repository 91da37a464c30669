Imports Relace_New

Public Class StartTests
    Inherits SessionTest

    <Fact>
    Sub NewSessionIsSetUpAndTheMainWindowOpens()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Dim day = Date.Today
                   ' Zdroj, RelNazev and RelCasVys come from the third, first and fifth lines of
                   ' the session list that StartSession writes.
                   Assert.Equal("ČT24", Settings.Zdroj)
                   Assert.Equal("Zprávy", Settings.RelNazev)
                   Assert.Equal("10:00:00", Settings.RelCasVys)
                   Assert.Equal(day.ToString("dd.MM.yyyy"), Settings.Datum)
                   Assert.Equal(day.ToString("yyyyMMdd"), Settings.DateDir)
                   Assert.Equal(Folder, Settings.Path)
                   ' The file name is the second line of the list, then the date as yyMMdd, then
                   ' the fourth line, plus .txt.
                   Assert.Equal("CT" & day.ToString("yyMMdd") & "ZPR.txt", Settings.NazevSouboru)
                   Assert.True(Directory.Exists(Path.Combine(Folder, Settings.DateDir)))
                   Assert.True(main.Visible)
                   ' The window title joins source, name and date with " - ", then appends the
                   ' full report path.
                   Assert.Equal("Přepisovaná relace - ČT24 - Zprávy - " & Settings.Datum & " - " & Folder & "\" & Settings.DateDir & "\" & Settings.NazevSouboru, main.Text)
               End Sub)
    End Sub

    <Fact>
    Sub NoSessionChosenGivesAMessageAndOpensNothing()
        Dim shown = Ui.Run(Sub()
                               Forms.frmStart.Show()
                               Forms.frmStart.TextBox1.Text = Folder
                               ' No session list is written and no item is picked, so confirming
                               ' only shows a message. Path stays empty and no main window opens.
                               Forms.frmStart.Button1.PerformClick()
                               Assert.Equal("", Settings.Path)
                               Assert.Empty(Windows.Forms.Application.OpenForms.OfType(Of Form1)())
                           End Sub, MsgBoxResult.Ok)
        Assert.Equal({"Vyberte relaci"}, shown)
    End Sub

    <Fact>
    Sub UnfinishedSessionGoesOnWithItsData()
        ' This is a 120-second silent recording. Its path is the run's only reply, typed into the
        ' first modal dialog that opens, and the player's URL later equals it.
        Dim wav = Recording(120)
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Assert.False(Settings.RelFinished)
                   main.Button2.PerformClick()
                   Forms.frmSpeakers.TextBox6.Text = "Eva Nová"
                   Forms.frmSpeakers.Button2.PerformClick()
                   main.KonecToolStripMenuItem.PerformClick()
                   ' Pumping messages for 100 ms lets the player load the file before it is
                   ' driven.
                   Ui.Wait(100)
                   main.AxWindowsMediaPlayer1.Ctlcontrols.play()
                   main.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 42
                   main.AxWindowsMediaPlayer1.Ctlcontrols.pause()
                   ' A scroll value of 150 sets the playback rate to 1.5 and the group caption to
                   ' 150%, as checked after the restart.
                   main.HScrollBar1.Value = 150
                   Ui.Raise(main.HScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 150))
                   main.Text1.Text = "První řádek." & vbLf & "Druhý řádek."
                   main.TextBox1.Text = "Titulek"
                   ' Closing the main window and then calling Restart leave the settings and files
                   ' in place.
                   main.Close()

                   Restart()
                   ' With an unfinished session, showing frmStart alone reopens the main window
                   ' and hides frmStart.
                   Forms.frmStart.Show()
                   main = Forms.Form1
                   Assert.True(main.Visible)
                   Assert.False(Forms.frmStart.Visible)
                   Ui.Wait(100)
                   Assert.Equal("První řádek." & vbLf & "Druhý řádek.", main.Text1.Text)
                   Assert.Equal("Titulek", main.TextBox1.Text)
                   Assert.Equal("Eva Nová", main.Button6.Text)
                   Assert.Equal(wav, main.AxWindowsMediaPlayer1.URL)
                   ' The range allows up to half a second past the paused position of 42 seconds.
                   Assert.InRange(main.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 42, 42.5)
                   Assert.Equal(1.5, main.AxWindowsMediaPlayer1.settings.rate)
                   Assert.Equal("150%", main.GroupBox2.Text)
               End Sub, wav)
    End Sub

    <Fact>
    Sub WeekdayListIsEditedInFrmConfig()
        Ui.Run(Sub()
                   Dim list = Forms.frmStart.SouborRelaci()
                   File.WriteAllLines(list, {"Zprávy", "CT", "ČT24", "ZPR", "10:00:00"})
                   Forms.frmStart.Show()
                   Forms.frmStart.Button3.PerformClick()
                   Dim config = Forms.frmConfig
                   Assert.Equal(list, config.Text)
                   ' The grid orders a row as name, time, source, then the second and fourth lines
                   ' of the file entry.
                   Assert.Equal({"Zprávy", "10:00:00", "ČT24", "CT", "ZPR"}, config.DataGridView1.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))
                   config.DataGridView1.Rows.Add("Sport", "19:00:00", "ČT sport", "CTS", "SPO")
                   ' The new-row line is turned off before ZapsatKonfiguraci is called directly,
                   ' and the file then holds only the two real rows.
                   config.DataGridView1.AllowUserToAddRows = False
                   config.ZapsatKonfiguraci()
                   ' Each row is written back as five lines in the file's own order, so the grid's
                   ' time moves back to fifth place.
                   Assert.Equal({"Zprávy", "CT", "ČT24", "ZPR", "10:00:00", "Sport", "CTS", "ČT sport", "SPO", "19:00:00"}, File.ReadAllLines(list))
                   config.Button2.PerformClick()
                   Assert.False(config.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub RowWithAnEmptyCellIsNotSaved()
        Dim list As String = Nothing
        Dim shown = Ui.Run(Sub()
                               list = Forms.frmStart.SouborRelaci()
                               File.WriteAllLines(list, {"Zprávy", "CT", "ČT24", "ZPR", "10:00:00"})
                               Forms.frmStart.Show()
                               Forms.frmStart.Button3.PerformClick()
                               ' The source cell of the added row is left empty.
                               Forms.frmConfig.DataGridView1.Rows.Add("Sport", "19:00:00", Nothing, "CTS", "SPO")
                               Forms.frmConfig.Button1.PerformClick()
                               Forms.frmConfig.Button2.PerformClick()
                               Forms.frmStart.Button3.PerformClick()
                               ' Reopening the dialog shows the new-row line again.
                               Assert.True(Forms.frmConfig.DataGridView1.AllowUserToAddRows)
                           End Sub, MsgBoxResult.Ok)
        ' The message counts rows from 1, so the added second row is named as row 2.
        Assert.Equal({"Nelze uložit konfiguraci" & vbCrLf & "Chybějící data na řádku 2" & vbCrLf}, shown)
        ' The refused save leaves the file at the original five lines.
        Assert.Equal(5, File.ReadAllLines(list).Length)
    End Sub

    <Fact>
    Sub NewSessionWipesTheSessionData()
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               main.TextBox1.Text = "Titulek"
                               main.Text1.Text = "Text"
                               main.AutoSave()
                               ' New session asks for confirmation, and the No reply leaves the
                               ' session name in place.
                               main.NovaRelaceToolStripMenuItem.PerformClick()
                               Assert.Equal("Zprávy", Settings.RelNazev)
                               ' Yes wipes the data and restarts the program; the restart itself
                               ' would start the test runner again, so the wipe is called here.
                               main.VymazatDataUplne()
                               Assert.Equal("", Settings.RelNazev)
                               Assert.Equal("", Settings.Nazev)
                               Assert.True(Settings.RelFinished)
                               ' The wipe removes backup.txt from the output folder and marks the
                               ' session finished, while Datum still holds today's date.
                               Assert.False(File.Exists(Path.Combine(Folder, "backup.txt")))
                               Assert.Equal(Date.Today.ToString("dd.MM.yyyy"), Settings.Datum)
                           End Sub, MsgBoxResult.No)
        Assert.Equal({"Opravdu chcete definovat novou relaci?" & vbCrLf & "Všechna data této relace budou vymazána"}, shown)
    End Sub

    <Fact>
    Sub UnlicensedCopyIsADemoLimitedTo200Characters()
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               ' With default settings no licence is stored, so the session runs
                               ' as a demo with a counter label and a 200-character limit.
                               Assert.NotEqual("", Settings.ReqLicense)
                               Assert.True(main.Label15.Visible)
                               Assert.Equal(200, main.Text1.MaxLength)
                               main.Text1.Text = "abc"
                               ' The counter shows the text length over the limit, 3/200 for three
                               ' characters.
                               Assert.Equal("DEMO" & vbCrLf & "3/200", main.Label15.Text)
                               ' The demo-limit message is the first of the two dialogs answered
                               ' Ok, before the licence check.
                               main.Text1.Text = New String("a"c, 200)
                               main.LICENCEToolStripMenuItem.PerformClick()
                               Forms.frmLicense.TextBox2.Text = "neplatny-klic"
                               ' A key not valid for this computer is refused with the second
                               ' message; no licence is stored and the limit stays.
                               Forms.frmLicense.Button1.PerformClick()
                               Assert.Equal("", Settings.License)
                               Assert.Equal(200, main.Text1.MaxLength)
                           End Sub, MsgBoxResult.Ok, MsgBoxResult.Ok)
        Assert.Equal({"Demoverze umožňuje vložení maximálně 200 znaků", "Zadaná licence není pro tento počítač platná"}, shown)
    End Sub
End Class
