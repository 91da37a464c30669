''' <summary>
''' Drives the main window's menu items and buttons inside Ui.Run, which gives its trailing
''' arguments, in order, as answers to the prompts the action raises and returns the prompt texts,
''' so an index in that list matches the position of its answer. The tests cover quitting with the
''' data kept, with the data wiped and with the quit cancelled, the coded factory reset, the output
''' file name dialog, the about box and the layout after resizing.
''' </summary>
Public Class MenuTests
    Inherits SessionTest

    <Fact>
    Sub QuitKeepsOrWipesTheDataOrStays()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Button19.PerformClick()
                   Assert.True(main.Visible)
               End Sub, MsgBoxResult.No)
        Dim shown = Ui.Run(Sub()
                               ' Showing frmStart after Restart goes straight to Form1, because
                               ' frmStart_Load finds the session from StartSession still
                               ' unfinished.
                               Restart()
                               Forms.frmStart.Show()
                               Dim main = Forms.Form1
                               main.Text1.Text = "Rozepsaný text"
                               main.KonecToolStripMenuItem1.PerformClick()
                               Assert.False(main.Visible)
                               Assert.Equal("Zprávy", Settings.RelNazev)
                               Assert.True(File.Exists(Path.Combine(Folder, "backup.txt")))
                           End Sub, MsgBoxResult.Yes, MsgBoxResult.Yes)
        ' Only the first prompt, the quit question, is checked; the second Yes is the answer that
        ' keeps the session name and backup.txt.
        Assert.Equal("Opravdu chcete skončit?", shown(0))
        Ui.Run(Sub()
                   Restart()
                   Forms.frmStart.Show()
                   Dim main = Forms.Form1
                   ' Here the second answer is No, which wipes the data instead: the session name
                   ' is cleared and backup.txt removed.
                   main.Button19.PerformClick()
                   Assert.False(main.Visible)
                   Assert.Equal("", Settings.RelNazev)
                   Assert.False(File.Exists(Path.Combine(Folder, "backup.txt")))
               End Sub, MsgBoxResult.Yes, MsgBoxResult.No)
    End Sub

    <Fact>
    Sub FactoryResetNeedsTheCode()
        ' header.xml is written only after the first, refused attempt, so the check after the
        ' second attempt shows that the reset deletes it.
        Dim header = Path.Combine(Windows.Forms.Application.StartupPath, "header.xml")
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               ' The answers pair with the prompts in order: "11111" goes to the
                               ' code prompt, Ok to the invalid-code message (shown(1)), "12345"
                               ' to the code prompt again and Yes to the confirmation (shown(3));
                               ' the refused code leaves Path unchanged.
                               main.SMAZATToolStripMenuItem.PerformClick()
                               Assert.Equal(Folder, Settings.Path)
                               File.WriteAllText(header, "<Table />")
                               main.Text1.Text = "Text"
                               main.TextBox1.Text = "Titulek"
                               main.SMAZATToolStripMenuItem.PerformClick()
                               Assert.Equal("", Settings.Nazev)
                               Assert.Equal("", Settings.Path)
                               Assert.Equal("", Settings.RelNazev)
                               Assert.Equal("", Settings.ReqLicense)
                               Assert.False(File.Exists(header))
                               Assert.Empty(Directory.GetFiles(Windows.Forms.Application.StartupPath, "*.ini"))
                               Assert.False(main.Visible)
                           End Sub, "11111", MsgBoxResult.Ok, "12345", MsgBoxResult.Yes)
        Assert.Equal("Zadaný kód není platný", shown(1))
        Assert.Equal("Obnovit tovární nastavení a skončit?", shown(3))
    End Sub

    <Fact>
    Sub OutputFileNameIsShownAndChanged()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Dim dialog = Forms.frmFileName
                   main.NázevSouboruToolStripMenuItem.PerformClick()
                   Assert.Equal(Settings.NazevSouboru, dialog.TextBox1.Text)
                   dialog.TextBox1.Text = "vlastni.txt"
                   dialog.Button1.PerformClick()
                   Assert.Equal("vlastni.txt", Settings.NazevSouboru)
                   ' The dialog is shown again before the box is cleared, because showing it
                   ' refills the box from the setting.
                   main.NázevSouboruToolStripMenuItem.PerformClick()
                   dialog.TextBox1.Text = ""
                   dialog.Button1.PerformClick()
                   Assert.Equal("vlastni.txt", Settings.NazevSouboru)
               End Sub)
    End Sub

    <Fact>
    Sub AboutShowsNameAndVersion()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.OProgramuToolStripMenuItem.PerformClick()
                   Dim about = Forms.AboutBox1
                   Dim info = Relace_New.My.MyProject.Application.Info
                   Assert.True(about.Visible)
                   ' Comparing with ProductName alone holds only while a product name is set; with
                   ' an empty one AboutBox1 shows the assembly title instead.
                   Assert.Equal(info.ProductName, about.Label1.Text)
                   Assert.Equal("Verze " & info.Version.ToString(), about.Label2.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ResizingLaysTheWindowOutAgain()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   ' For a 1300 by 800 window the expected values are CInt(1300 / 3 - 10) = 423
                   ' for the player, 800 - 100 = 700 for the top of Button19, CInt(1300 / 3 * 2 -
                   ' 35) = 832 for GroupBox4 and 832 - 20 = 812 for Text1.
                   For Each size In {New Size(1300, 800), New Size(1600, 950)}
                       main.Size = size
                       Assert.Equal(CInt(main.Width / 3 - 10), main.AxWindowsMediaPlayer1.Width)
                       Assert.Equal(main.Height - 100, main.Button19.Top)
                       Assert.Equal(CInt(main.Width / 3 * 2 - 35), main.GroupBox4.Width)
                       Assert.Equal(main.GroupBox4.Width - 20, main.Text1.Width)
                   Next
               End Sub)
    End Sub
End Class
