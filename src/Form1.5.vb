' Handles the transcription editor's buttons, menus and keys. Guest lines are appended at the end
' of Text1 from stored prefix, name and suffix settings, while moderator names, time stamps and
' sentence breaks are spliced in at the caret through InsertText. Text1_TextChanged keeps the demo
' character counter and the caret-position label current, and the font buttons store the size in
' settings before ChangeFontSize applies it. Zapis writes the frmHeader grid to the already open
' file number 1, filling placeholders from settings and form fields and putting the transcript
' where the [TEXT] row stands. TotalErase deletes the working files and resets the settings, and
' the menu handlers ask for confirmation before erasing or restarting.
Imports System.IO 'umožní nám pracovat se soubory. Import Input output
Imports System.Management 'Diky tomu muzeme pouzit WMI query

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends the guest stored in My.Settings.Button12, wrapped in PredHostem and ZaHostem, as its
    ''' own paragraph at the end of Text1, wherever the caret currently is.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If Len(Text1.Text) > 0 Then 'pokud uz nejaky text exituje
            ' Mid starting at position Len returns only the last character of the text.
            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then 'Pokud dosdud napsany text konci znakem nove radky, vloz nove hosta
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button12 & My.Settings.ZaHostem & vbCrLf
            Else
                ' Here the text ends mid-line, so two line breaks are needed: "Hello" becomes
                ' "Hello", CRLF, an empty line, then the guest line and a closing CRLF.
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button12 & My.Settings.ZaHostem & vbCrLf
            End If
        Else
            ' With empty text the guest line starts at the very top, with no break before it.
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button12 & My.Settings.ZaHostem & vbCrLf
        End If
        ' The caret moves to the end, so typing continues on the line after the guest.
        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength
    End Sub

    ''' <summary>
    ''' Same as Button12_Click but with the Button13 setting, so any change to one should be made in
    ''' both.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If Len(Text1.Text) > 0 Then 'pokud uz nejaky text exituje
            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then 'Pokud dosdud napsany text konci znakem nove radky, vloz nove hosta
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button13 & My.Settings.ZaHostem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button13 & My.Settings.ZaHostem & vbCrLf
            End If
        Else
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button13 & My.Settings.ZaHostem & vbCrLf
        End If
        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Every insertion from the list marks the session as unfinished and persists that flag
        ' immediately.
        My.Settings.RelFinished = False
        My.Settings.Save()


        Dim strModer As String
        ' The "[ČAS]" item stands for a time stamp rather than a name, and AbsolutniCas supplies
        ' it.
        If ListBox1.Text = "[ČAS]" Then
            strModer = " " & AbsolutniCas(CasAbsolutni) & " " 'promenna pouzita pro zapis meno moderatora z Listu, blok textu nutno dat do mezer
        Else
            strModer = " (" & ListBox1.Text & ") "
        End If
        ' Upper is False, so the text after the caret keeps its case. When the caret is at the
        ' end, InsertText does nothing.
        InsertText(strModer, False)
    End Sub

    ''' <summary>
    ''' Splits Text1 at the caret, trims both halves and joins them as head + Text + tail, so Text
    ''' must carry its own spaces. It only acts when the caret is not at the end. Example: "Ahoj
    ''' svete" with the caret at 4 and Text ". " with Upper gives "Ahoj. Svete". Trim also strips
    ''' whitespace at the very start and end of the whole text.
    ''' </summary>
    Sub InsertText(ByVal Text As String, ByVal Upper As Boolean)
        If Text1.SelectionStart <> Len(Text1.Text) Then
            'vypocet pozice kurzoru
            Dim cursorPos As Integer = Text1.SelectionStart 'ulozeni pozice kurzoru od zacatku

            ' Mid is 1-based, so cursorPos + 1 starts the tail at the character right after the
            ' caret. In the example this gives " svete".
            Dim konec As String = Mid(Text1.Text, cursorPos + 1) 'Ziskani predchoziho textu az do konce retezce pred kurzorem
            Dim konecLen = Len(konec)
            Dim textLen = Len(Text1.Text)
            ' The head is the text before the caret: 10 - 6 = 4 characters, "Ahoj".
            Dim zacatek As String = Mid(Text1.Text, 1, textLen - konecLen)

            Dim konecTrimed As String = Trim(konec)

            Dim konecTrim As String
            If Upper = True And konecTrimed <> "" Then
                ' With Upper the first non-space character after the caret, if any, is
                ' capitalised, starting a new sentence.
                konecTrim = konecTrimed.Substring(0, 1).ToUpper() & konecTrimed.Substring(1, konecTrimed.Length - 1)
            Else
                konecTrim = konecTrimed
            End If

            'Vypocet finalniho textu
            Dim zacatekTrim As String = Trim(zacatek)
            Dim strMod = zacatekTrim & Text & konecTrim
            Text1.Text = strMod
            ' The caret lands one character past the trimmed head. In the example that is position
            ' 5, just after the period.
            Text1.SelectionStart = Len(Trim(zacatek)) + 1
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Each tick of Timer2 runs AutoSave.
        AutoSave()
    End Sub

    Private Sub KonecToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KonecToolStripMenuItem1.Click
        Konec()
    End Sub

    Private Sub Text1_KeyDown(sender As Object, e As KeyEventArgs) Handles Text1.KeyDown
        ' Modifiers must equal Control alone, so Ctrl+Shift+period does not match. Ctrl+period
        ' ends a sentence and Ctrl+Enter inserts a space; both capitalise the word after the
        ' caret.
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.OemPeriod Then
            InsertText(". ", True)
        End If
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.Enter Then
            InsertText(" ", True)
        End If

    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
        'ZPRACOVANI RADKY UPLNE DOLE
        If ValidLicense <> True Then 'kontrola platnosti licence
            ' Without a valid license the label shows the current length against the demo limit of
            ' 200.
            Label15.Text = "DEMO" & vbNewLine & Text1.TextLength & "/200"
            ' The message appears on every text change once the length has reached the box's
            ' MaxLength.
            If Text1.TextLength >= Text1.MaxLength Then
                MsgBox("Demoverze umožňuje vložení maximálně 200 znaků", vbInformation, "Program na přepis relací")
            End If
        End If

        'Pokud kurzor neni na konci ani na zacatku textWindow - vypocet pozice v procentech
        If Text1.SelectionStart <> Len(Text1.Text) And Text1.SelectionStart <> 0 Then
            'Procentualni vyjadreni pozice v textu
            Dim delkaTextu As Integer = Len(Text1.Text)
            ' Mid is 1-based, so the tail starts at SelectionStart + 1. Example: length 200, caret
            ' 50 gives a tail of 150, 1 - 150/200 = 0.25, shown as 25%. Int truncates.
            Dim delkaZaKurzorem As Integer = Len(Mid(Text1.Text, Text1.SelectionStart + 1))
            Label4.Text = "Pozice kurzoru se nachází ve " & Int(((1 - (delkaZaKurzorem / delkaTextu)) * 100)) & "% textu"
            Label4.Visible = True
        Else
            Label4.Visible = False
        End If
    End Sub

    Sub ChangeFontSize()
        ' Builds a new font from the form's family, with the point size kept in settings.
        Text1.Font = New Font(Me.Font.FontFamily, My.Settings.FontSize)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' There is no upper limit; each click adds one point and saves it before applying.
        My.Settings.FontSize = My.Settings.FontSize + 1
        My.Settings.Save()
        ChangeFontSize()
        Text1.Focus()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' The size stays at 1 point or more: a font takes no size of 0.
        If My.Settings.FontSize > 1 Then My.Settings.FontSize = My.Settings.FontSize - 1
        My.Settings.Save()
        ChangeFontSize()
        Text1.Focus()
    End Sub

    Private Sub LICENCEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LICENCEToolStripMenuItem.Click
        If ValidLicense = True Then
            MsgBox("Produkt již byl řádně zaregistrován." & vbNewLine & "Limity programu byly odstraněny.", vbInformation, "Program na přepis relací")
        Else
            frmLicense.Show()
        End If
    End Sub

    Sub TotalErase()
        ' The backup is deleted first because its folder comes from My.Settings.Path, which is
        ' cleared below; after that the lookup would use an empty path.
        If System.IO.File.Exists(My.Settings.Path & "\backup.txt") = True Then System.IO.File.Delete(My.Settings.Path & "\backup.txt")
        ' The header file and the seven weekday ini files are looked up in the program's own
        ' folder.
        If System.IO.File.Exists(Application.StartupPath & "\header.xml") = True Then System.IO.File.Delete(Application.StartupPath & "\header.xml")
        If System.IO.File.Exists(Application.StartupPath & "\pondeli.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\pondeli.ini")
        If System.IO.File.Exists(Application.StartupPath & "\utery.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\utery.ini")
        If System.IO.File.Exists(Application.StartupPath & "\streda.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\streda.ini")
        If System.IO.File.Exists(Application.StartupPath & "\ctvrtek.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\ctvrtek.ini")
        If System.IO.File.Exists(Application.StartupPath & "\patek.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\patek.ini")
        If System.IO.File.Exists(Application.StartupPath & "\sobota.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\sobota.ini")
        If System.IO.File.Exists(Application.StartupPath & "\nedele.ini") = True Then System.IO.File.Delete(Application.StartupPath & "\nedele.ini")

        ' Text settings are emptied, and numeric or flag settings get starting values: FontSize 8,
        ' Poradi 1, Rychlost 1 and RelFinished True.
        My.Settings.Button10 = ""
        My.Settings.Button11 = ""
        My.Settings.Button12 = ""
        My.Settings.Button13 = ""
        My.Settings.Button2 = ""
        My.Settings.Button3 = ""
        My.Settings.Button4 = ""
        My.Settings.Button5 = ""
        My.Settings.Button6 = ""
        My.Settings.Button7 = ""
        My.Settings.Button8 = ""
        My.Settings.Button9 = ""
        My.Settings.COMPort = ""
        My.Settings.DateDir = ""
        My.Settings.Datum = ""
        My.Settings.FontSize = 8
        My.Settings.License = ""
        My.Settings.MachineID = ""
        My.Settings.MediaOffset = 0
        My.Settings.myMediaFile = ""
        My.Settings.Nazev = ""
        My.Settings.NazevSouboru = ""
        My.Settings.OpenFileDlgInitialDirectory = ""
        My.Settings.Path = ""
        My.Settings.Poradi = 1
        My.Settings.PoziceSouboru = 0
        My.Settings.PredHostem = ""
        My.Settings.PredModeratorem = ""
        My.Settings.PredRedaktorem = ""
        My.Settings.RelCasVys = ""
        My.Settings.RelCode = ""
        My.Settings.RelDate = ""
        My.Settings.RelFinished = True
        My.Settings.RelNazev = ""
        My.Settings.RelPrefix = ""
        My.Settings.ReqLicense = ""
        My.Settings.Rychlost = 1
        My.Settings.ZacatekRelace = ""
        My.Settings.ZacatekZpravy = 0
        My.Settings.ZaHostem = ""
        My.Settings.ZaModeratorem = ""
        My.Settings.ZaRedaktorem = ""
        My.Settings.Zdroj = ""
        My.Settings.FileNameCFG = ""

        My.Settings.varDD = ""
        My.Settings.varMM = ""
        My.Settings.varYY = ""
        My.Settings.varYYYY = ""
        My.Settings.ValidLicense = False
        ' The text and title go too, or closing the window would save them again (AutoSave).
        Text1.Text = ""
        TextBox1.Text = ""

        ' None of the resets above persist until this Save.
        My.Settings.Save()
    End Sub

    Private Sub SMAZATToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMAZATToolStripMenuItem.Click
        Dim strResponse As String
        Dim Response As Object
        ' The typed code guards against an accidental click. Any other entry, including Cancel,
        ' which returns an empty string, ends in the invalid-code message.
        strResponse = InputBox("Pokud opravdu chcete smazat vše" & vbNewLine & "do továrního nastavení," & vbNewLine & "zadejte do pole níže kód: 12345" & vbNewLine & vbNewLine & "Bude smazáno vše, včetně konfigurace hlaviček!!!", "Ochrana proti překlepu")
        If strResponse = "12345" Then
            ' vbDefaultButton2 makes No the default, so pressing Enter does not erase anything.
            Response = MsgBox("Obnovit tovární nastavení a skončit?", vbQuestion + vbYesNo + vbDefaultButton2, "Dotaz")
            If Response = vbYes Then
                TotalErase()
                Application.Exit()
            End If
        Else
            MsgBox("Zadaný kód není platný", , "Program na přepis relací")
        End If
    End Sub


    ''' <summary>
    ''' Writes with PrintLine to file number 1, so the caller must have opened that file for output
    ''' before calling this and close it afterwards.
    ''' </summary>
    Sub Zapis()

        'Zamezeni zadani noveho radku v DataGrid - jen prochazime a neni nutne zadavat noveho clena. Mohlo by to znepokojovat uzivatele
        ' The header is read from header.xml here when the header dialog has not been opened yet.
        If Not frmHeader.DataGridView1.Columns.Contains("text_in_header") Then frmHeader.Start()
        ' With adding disabled, Rows.Count no longer includes the grid's trailing new-row
        ' placeholder, so the loop reads only real header rows.
        frmHeader.DataGridView1.AllowUserToAddRows = False

        Dim radek As Integer 'pocitadlo radku
        Dim radekTXT As String 'zpracovavany radek
        Dim radekTXTVystup As String 'konecny vypocet radku
        Dim indexTextu As Boolean = False 'Aktivace psani relace do zvoleneho textu, 0 - neaktivni, 1 - aktivni
        ' Count - 1 is the last index, because the For bound is inclusive.
        Dim pocetRadkuHeader As Integer = frmHeader.DataGridView1.Rows.Count - 1 'Pocet radku hlavicky

        'PRochazeni radku DataGrid
        For radek = 0 To pocetRadkuHeader


            'Nacteni jednotlivych radku hlavicky do promenne radekTXT
            If IsDBNull(frmHeader.DataGridView1.Item(1, radek).Value) = True Then 'Pokud je policko prazdne, dej tam prazdne pole
                ' An empty cell is written as a single space.
                radekTXT = " "
            Else
                radekTXT = frmHeader.DataGridView1.Item(1, radek).Value 'radek textu pro analyzu
            End If

            'kontrola a zamena textu za ziskane promenne
            Select Case True
                Case radekTXT.Contains("[SOURCE]")
                    radekTXTVystup = radekTXT.Replace("[SOURCE]", My.Settings.Zdroj) 'Kontroluj na overovaci klicove slovo a nahrazuj ho. Nektere texty maji klicove slovo nekde mezi obycejnym textem
                Case radekTXT.Contains("[DATE]")
                    radekTXTVystup = radekTXT.Replace("[DATE]", My.Settings.Datum)
                Case radekTXT.Contains("[BROADCAST_TIME]")
                    radekTXTVystup = radekTXT.Replace("[BROADCAST_TIME]", Label8.Text)
                Case radekTXT.Contains("[BROADCAST_NAME]")
                    radekTXTVystup = radekTXT.Replace("[BROADCAST_NAME]", My.Settings.RelNazev)
                Case radekTXT.Contains("[NEWS_NAME]")
                    radekTXTVystup = radekTXT.Replace("[NEWS_NAME]", My.Settings.Nazev)
                Case radekTXT.Contains("[EDITORS]")
                    radekTXTVystup = radekTXT.Replace("[EDITORS]", strRedaktori)
                Case radekTXT.Contains("[MODERATORS]")
                    radekTXTVystup = radekTXT.Replace("[MODERATORS]", strModeratori)
                Case radekTXT.Contains("[GUESTS]")
                    radekTXTVystup = radekTXT.Replace("[GUESTS]", strHoste)
                Case radekTXT.Contains("[LENGTH]")
                    radekTXTVystup = radekTXT.Replace("[LENGTH]", strRozsah)
                Case radekTXT.Contains("[ORDER]")
                    ' Poradi is converted to text implicitly before the replacement.
                    radekTXTVystup = radekTXT.Replace("[ORDER]", My.Settings.Poradi)
                Case radekTXT.Contains("[EMPTY_LINE]")
                    radekTXTVystup = radekTXT.Replace("[EMPTY_LINE]", "   ")
                Case radekTXT.Contains("[TEXT]")
                    indexTextu = True
                    ' The [TEXT] row itself is not written; the transcript takes its place.
                    radekTXTVystup = ""
                Case Else
                    radekTXTVystup = radekTXT
            End Select

            'Zapis do souboru - do bloku radkuHeaderu dame i zapis textu
            If indexTextu = True Then
                ' Each line of Text1 is written as its own output line. Resetting the flag lets
                ' the following header rows be written normally again.
                For j As Integer = 0 To Text1.Lines.Length - 1
                    PrintLine(1, Text1.Lines(j))
                Next
                indexTextu = False
            Else
                PrintLine(1, radekTXTVystup)
            End If

        Next

    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' An empty title is not saved, so clearing the box keeps the previously stored name.
        If Not TextBox1.Text = "" Then
            My.Settings.Nazev = TextBox1.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub OProgramuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OProgramuToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub HlavickuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HlavickuToolStripMenuItem.Click
        frmHeader.Show()
    End Sub

    Private Sub NovaRelaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovaRelaceToolStripMenuItem.Click
        Dim Zpet As Object
        Zpet = MsgBox("Opravdu chcete definovat novou relaci?" & vbNewLine & "Všechna data této relace budou vymazána", vbQuestion + vbYesNo + vbDefaultButton2, "Dotaz")
        If Zpet = vbYes Then
            ' The session data is erased before the restart, so the form reloads with nothing from
            ' the old session.
            VymazatDataUplne()
            Application.Restart()
        End If
    End Sub

    Private Sub NázevSouboruToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NázevSouboruToolStripMenuItem.Click
        frmFileName.Show()
    End Sub

    Private Sub PedalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedalToolStripMenuItem.Click
        frmFootPedal.Show()
    End Sub

    Private Sub ModeratorsOnEnd_Click(sender As Object, e As EventArgs) Handles ModeratorsOnEnd.Click
        ' Each click flips ModeratoriNaKonec.
        If ModeratoriNaKonec = False Then
            ModeratoriNaKonec = True
        Else
            ModeratoriNaKonec = False
        End If
    End Sub

    Private Sub AbsoluteTime_Click(sender As Object, e As EventArgs) Handles AbsoluteTime.Click
        ' Each click flips CasAbsolutni, which decides the form of the next time stamp from
        ' AbsolutniCas.
        If CasAbsolutni = False Then
            CasAbsolutni = True
        Else
            CasAbsolutni = False
        End If
    End Sub


    ''' <summary>
    ''' Returns a time stamp in square brackets for insertion into the text. The form is chosen by
    ''' the CasAbsolutni field, not by the argument.
    ''' </summary>
    Public Function AbsolutniCas(AbsoluteCas As Boolean) As String
        Dim pozice As Double = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition

        Dim casStr As String

        ' Create a TimeSpan from the seconds.
        Dim time As TimeSpan = TimeSpan.FromSeconds(pozice)

        Dim poziceStr As String
        poziceStr = _
            time.Hours.ToString().PadLeft(2, "0"c) & ":" & time.Minutes.ToString().PadLeft(2, "0"c) & ":" & _
            time.Seconds.ToString().PadLeft(2, "0"c)

        If CasAbsolutni = True Then
            ' In absolute mode the stamp copies whatever Label13 currently shows.
            casStr = "[" & Label13.Text & "]"
        Else
            casStr = "[" & poziceStr & "]"
        End If

        Return casStr
    End Function

    Private Delegate Sub ChangeLabelTextDelegate(ByVal LBL As System.Windows.Forms.Label, ByVal txt As String)

End Class
