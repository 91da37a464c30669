Imports System.Xml.Linq

''' <summary>
''' Each test writes its own header.xml, since the SessionTest constructor deletes it before every
''' test.
''' </summary>
Public Class ReportTests
    Inherits SessionTest

    ' header.xml beside the program, as frmHeader saves it; Nothing leaves a row's cell out.
    Private Shared Sub WriteHeader(ParamArray rows As String())
        ' A Nothing entry gives an empty row element without a text_in_header child.
        Dim table As New XElement("Table", rows.Select(Function(r) New XElement("row", If(r Is Nothing, Nothing, New XElement("text_in_header", r)))))
        table.Save(Path.Combine(Windows.Forms.Application.StartupPath, "header.xml"))
    End Sub

    Private Function Report() As String
        ' Reports go to a DateDir subfolder of the folder chosen in frmStart, under the name built
        ' from the session list.
        Return Path.Combine(Folder, Settings.DateDir, Settings.NazevSouboru)
    End Function

    <Fact>
    Sub HeaderIsDefinedAndSaved()
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               main.HlavickuToolStripMenuItem.PerformClick()
                               Dim dialog = Forms.frmHeader
                               Assert.True(dialog.Visible)
                               Dim grid = dialog.DataGridView1
                               ' Only one column is visible, and the typing below addresses it as
                               ' column index 1.
                               Assert.Equal({"Text v hlavičce"}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
                               ' Typed as a user types: into the blank row, then into the new-row line.
                               For Each line In {"Zdroj: [SOURCE]", "Zpráva: [NEWS_NAME]", "[TEXT]"}
                                   ' The first line goes into row 0, the blank row the dialog
                                   ' opens with. Each later line goes into the new-row line, which
                                   ' adds a row, so three rows result.
                                   grid.CurrentCell = grid(1, If(line.StartsWith("Zdroj"), 0, grid.NewRowIndex))
                                   grid.BeginEdit(True)
                                   grid.EditingControl.Text = line
                                   grid.EndEdit()
                               Next
                               ' Button3 saves the table, and its confirmation is the only message
                               ' box, answered Ok.
                               dialog.Button3.PerformClick()
                               main.TextBox1.Text = "Titulek"
                               main.Text1.Text = "Text"
                               main.Button17.PerformClick()
                               ' [SOURCE] takes the third line of the session list, [NEWS_NAME]
                               ' the title box and [TEXT] the text box.
                               Assert.Equal({"Zdroj: ČT24", "Zpráva: Titulek", "Text"}, File.ReadAllLines(Path.Combine(Folder, Settings.DateDir, Settings.NazevSouboru)))
                           End Sub, MsgBoxResult.Ok)
        Assert.Equal({"Data has been saved."}, shown)
        Dim saved = XDocument.Load(Path.Combine(Windows.Forms.Application.StartupPath, "header.xml"))
        ' The file keeps the placeholders as typed; they are filled only when a report is written.
        Assert.Equal({"Zdroj: [SOURCE]", "Zpráva: [NEWS_NAME]", "[TEXT]"}, saved.Descendants("row").Select(Function(e) e.Element("text_in_header").Value))
    End Sub

    <Fact>
    Sub ReportIsWrittenUnderTheHeader()
        WriteHeader("Zdroj: [SOURCE]", "Datum: [DATE]", "Zpráva: [NEWS_NAME]", "Moderátoři: [MODERATORS]", "Hosté: [GUESTS]", "Redaktoři: [EDITORS]", "Pořadí: [ORDER]", "[TEXT]", "Konec")
        ' Button6 feeds the moderator row, Button4 and Button5 the guests joined by "; ", and
        ' Button3 the editor row.
        Settings.Button3 = "Jan" : Settings.Button6 = "Eva" : Settings.Button4 = "Petr" : Settings.Button5 = "Jana"
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.TextBox1.Text = "Titulek"
                   Ui.Raise(main.TextBox1, "OnLostFocus", EventArgs.Empty)
                   main.Text1.Text = "První řádek." & vbLf & "Druhý řádek."
                   main.Button17.PerformClick()
                   ' The two-line text fills two rows before the closing row, and [ORDER] shows
                   ' the counter's starting value of 1.
                   Assert.Equal({"Zdroj: ČT24", "Datum: " & Settings.Datum, "Zpráva: Titulek", "Moderátoři: Eva", "Hosté: Petr; Jana", "Redaktoři: Jan", "Pořadí: 1", "První řádek.", "Druhý řádek.", "Konec"}, File.ReadAllLines(Report()))
                   Assert.Equal(2, Settings.Poradi)
                   Assert.Equal("", main.Text1.Text)
                   Assert.Equal("", main.TextBox1.Text)
                   ' Writing clears the text, the title, the editor's button and the first guest,
                   ' but the moderator's name is kept for the next report.
                   Assert.Equal("", main.Button3.Text)
                   Assert.Equal("", Settings.Button4)
                   Assert.Equal("Eva", main.Button6.Text)
               End Sub)
    End Sub

    <Fact>
    Sub MenuWritesAReportOnlyWithTitleAndText()
        WriteHeader("[NEWS_NAME]", "[TEXT]")
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               main.Text1.Text = "Text zprávy"
                               main.ZapsatZprávuToolStripMenuItem.PerformClick()
                               main.TextBox1.Text = "Titulek"
                               main.Text1.Text = ""
                               ' With a title but an empty text the write is refused again, so no
                               ' report file appears.
                               main.ZapsatZprávuToolStripMenuItem.PerformClick()
                               Assert.False(File.Exists(Report()))
                               main.TextBox1.Text = "Jiný titulek"
                               main.Text1.Text = "Text zprávy"
                               main.ZapsatZprávuToolStripMenuItem.PerformClick()
                               Assert.Equal({"Jiný titulek", "Text zprávy"}, File.ReadAllLines(Report()))
                           End Sub, MsgBoxResult.Ok, MsgBoxResult.Ok)
        ' There is one message per refused write, in the order tried: the missing title first,
        ' then the missing text.
        Assert.Equal({"Nemohu zapsat zprávu, není vyplněn název", "Nemohu zapsat zprávu, protože neobsahuje žádný text"}, shown)
    End Sub

    <Fact>
    Sub HeaderPlaceholdersAreFilledOnePerRow()
        WriteHeader("[BROADCAST_NAME]", "[BROADCAST_TIME]", "[LENGTH]", "[EMPTY_LINE]", "[SOURCE] [DATE]", Nothing, "nad textem [TEXT]")
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.TextBox1.Text = "Titulek"
                   main.Text1.Text = "Text"
                   main.Button17.PerformClick()
                   ' [BROADCAST_TIME] gives 00:00:00 while [LENGTH] gives the session list's
                   ' 10:00:00. [EMPTY_LINE] becomes three spaces and the empty row one space. Only
                   ' the first placeholder in a row is filled, so [DATE] stays, and a [TEXT] row
                   ' is replaced by the text alone, dropping the words before it.
                   Assert.Equal({"Zprávy", "00:00:00", "10:00:00", "   ", "ČT24 [DATE]", " ", "Text"}, File.ReadAllLines(Report()))
               End Sub)
    End Sub

    <Fact>
    Sub LastReportIsWrittenAndTheSessionEnds()
        WriteHeader("[TEXT]")
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               ' The path is built before the click, because ending the session
                               ' clears session settings such as RelNazev.
                               Dim file = Report()
                               main.TextBox1.Text = "Titulek"
                               main.Text1.Text = "Poslední text"
                               ' Button18 asks for confirmation, answered Yes, then writes the
                               ' last report and ends the session.
                               main.Button18.PerformClick()
                               Assert.Equal({"Poslední text"}, IO.File.ReadAllLines(file))
                               Assert.Equal("", Settings.RelNazev)
                               Assert.True(Settings.RelFinished)
                               Assert.False(main.Visible)
                           End Sub, MsgBoxResult.Yes)
        Assert.Equal({"Byla to opravdu poslední zpráva???" & vbCrLf & vbCrLf & "Všechna dočasná data budou vymazána!!!"}, shown)
    End Sub
End Class
