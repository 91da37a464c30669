''' <summary>
''' Drives the main window's transcription tools as a user would: each test starts a session through
''' StartSession, then clicks buttons, picks list items or raises key events on the text box.
''' Speaker names and the texts around them are set in frmSpeakers or straight in the settings
''' before the session starts, and the speaker buttons insert labels built from them. Other tests
''' cover notes and times at the caret, keyboard sentence endings, InsertText, the caret-position
''' label and a font size kept in the settings across a restart.
''' </summary>
Public Class TranscriptTests
    Inherits SessionTest

    <Fact>
    Sub SpeakersAreNamedInTheDialog()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Button2.PerformClick()
                   Dim dialog = Forms.frmSpeakers
                   Assert.True(dialog.Visible)
                   dialog.TextBox3.Text = "Jan Malý"
                   dialog.TextBox6.Text = "Eva Nová"
                   dialog.TextBox15.Text = "Redaktor("
                   dialog.TextBox14.Text = "):"
                   ' Button2 of the dialog stores the names and the editor's label texts in the
                   ' settings and closes it.
                   dialog.Button2.PerformClick()
                   Assert.False(dialog.Visible)
                   Assert.Equal("Jan Malý", Settings.Button3)
                   Assert.Equal("Eva Nová", Settings.Button6)
                   Assert.Equal("Redaktor(", Settings.PredRedaktorem)
                   Assert.Equal("):", Settings.ZaRedaktorem)
                   ' A speaker button with a name is enabled and shows it; the first guest's
                   ' button, with no name, stays disabled.
                   Assert.True(main.Button3.Enabled)
                   Assert.Equal("Jan Malý", main.Button3.Text)
                   Assert.False(main.Button4.Enabled)

                   main.Button2.PerformClick()
                   dialog.TextBox4.Text = "Petr Host"
                   ' Button1 closes the dialog without storing the typed guest.
                   dialog.Button1.PerformClick()
                   Assert.False(dialog.Visible)
                   Assert.Equal("", Settings.Button4)
               End Sub)
    End Sub

    <Fact>
    Sub SpeakerLabelStandsOnItsOwnLine()
        Settings.Button3 = "Jan" : Settings.PredRedaktorem = "R(" : Settings.ZaRedaktorem = "):"
        Settings.Button6 = "Eva" : Settings.PredModeratorem = "M(" : Settings.ZaModeratorem = "):"
        Settings.Button4 = "Petr" : Settings.PredHostem = "H(" : Settings.ZaHostem = "):"
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Button3.PerformClick()
                   ' Into an empty text the label goes without a blank line before it. vbCr is
                   ' stripped so that the check only sees line feeds.
                   Assert.Equal("R(Jan):" & vbLf, main.Text1.Text.Replace(vbCr, ""))
                   main.Text1.AppendText("Dobrý den.")
                   main.Button6.PerformClick()
                   ' After existing text a label gets a blank line before it, and each label ends
                   ' with a line break.
                   Assert.Equal("R(Jan):" & vbLf & "Dobrý den." & vbLf & vbLf & "M(Eva):" & vbLf, main.Text1.Text.Replace(vbCr, ""))
                   main.Button4.PerformClick()
                   Assert.Equal("R(Jan):" & vbLf & "Dobrý den." & vbLf & vbLf & "M(Eva):" & vbLf & vbLf & "H(Petr):" & vbLf, main.Text1.Text.Replace(vbCr, ""))
                   Assert.Equal(main.Text1.TextLength, main.Text1.SelectionStart)
               End Sub)
    End Sub

    <Fact>
    Sub EachSpeakerButtonUsesItsNameAndItsGroupsTexts()
        Settings.PredRedaktorem = "R(" : Settings.PredModeratorem = "M(" : Settings.PredHostem = "H("
        Settings.ZaRedaktorem = ")r" : Settings.ZaModeratorem = ")m" : Settings.ZaHostem = ")h"
        ' These are the groups of Button3 to Button13 in order: editor, guest, guest, moderator,
        ' repeating.
        Dim groups = {"R", "H", "H", "M", "R", "H", "H", "M", "R", "H", "H"}
        For n = 3 To 13
            CallByName(Settings, "Button" & n, CallType.Set, "Mluvčí " & n)
        Next
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Dim buttons = {main.Button3, main.Button4, main.Button5, main.Button6, main.Button7, main.Button8, main.Button9, main.Button10, main.Button11, main.Button12, main.Button13}
                   For n = 3 To 13
                       main.Text1.Text = ""
                       buttons(n - 3).PerformClick()
                       Dim g = groups(n - 3)
                       ' For n = 6 the moderator texts give "M(Mluvčí 6)m" and a line break; each
                       ' button uses its own name with its group's before and after texts.
                       Assert.Equal(g & "(Mluvčí " & n & ")" & g.ToLower() & vbLf, main.Text1.Text.Replace(vbCr, ""))
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub NoteOrTimeIsSplicedAtTheCaret()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Text1.Text = "Dobrý den"
                   main.Text1.SelectionStart = 5
                   main.ListBox1.SelectedItem = "[ČAS]"
                   ' Caret 5 sits right after "Dobrý". [ČAS] inserts the time in brackets with a
                   ' space on each side, and with the player at zero the time is 00:00:00.
                   Assert.Equal("Dobrý [00:00:00] den", main.Text1.Text)
                   Assert.False(Settings.RelFinished)
                   main.Text1.SelectionStart = 5
                   main.ListBox1.SelectedItem = "smích"
                   ' Other list items are inserted in parentheses, again at the caret.
                   Assert.Equal("Dobrý (smích) [00:00:00] den", main.Text1.Text)
                   main.AbsoluteTime.PerformClick()
                   main.Text1.SelectionStart = 5
                   main.ListBox1.SelectedItem = "[ČAS]"
                   ' In absolute mode the same zero position shows as the session list's 10:00:00.
                   Assert.Equal("Dobrý [10:00:00] (smích) [00:00:00] den", main.Text1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub SentenceEndsWithCtrlPeriodOrCtrlEnter()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Text1.Text = "konec věty další slovo"
                   main.Text1.SelectionStart = 10
                   ' "konec věty" is 10 characters, so the caret is at its end; Ctrl+. adds a
                   ' period and a space there and capitalises the next word.
                   Ui.Raise(main.Text1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.OemPeriod))
                   Assert.Equal("konec věty. Další slovo", main.Text1.Text)
                   Assert.Equal(11, main.Text1.SelectionStart)
                   main.Text1.SelectionStart = 17
                   ' Caret 17 is just after "Další"; Ctrl+Enter inserts nothing here but
                   ' capitalises the following word.
                   Ui.Raise(main.Text1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Enter))
                   Assert.Equal("konec věty. Další Slovo", main.Text1.Text)
                   main.Text1.Text = "konec   "
                   main.Text1.SelectionStart = 5
                   Ui.Raise(main.Text1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.OemPeriod))
                   ' Spaces after the caret are folded into the single space that follows the
                   ' period.
                   Assert.Equal("konec. ", main.Text1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub InsertTextLeavesTheEndAloneAndJoinsOverSpaces()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Text1.Text = "ahoj"
                   main.Text1.SelectionStart = 4
                   ' At the very end of the text nothing is inserted, even with the second
                   ' argument True.
                   main.InsertText(". ", True)
                   Assert.Equal("ahoj", main.Text1.Text)
                   main.Text1.Text = "ahoj    světe  "
                   main.Text1.SelectionStart = 6
                   main.InsertText(" - ", False)
                   ' Inserting inside a run of spaces replaces the whole run, and trailing spaces
                   ' are trimmed as well.
                   Assert.Equal("ahoj - světe", main.Text1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CursorPositionIsShownInsideTheText()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.Text1.Text = New String("a"c, 100)
                   Assert.False(main.Label4.Visible)
                   main.Text1.SelectionStart = 50
                   ' After this insertion the caret is at 51 of 101 characters, about half-way,
                   ' and the label shows 50%.
                   main.Text1.SelectedText = "b"
                   Assert.True(main.Label4.Visible)
                   Assert.Equal("Pozice kurzoru se nachází ve 50% textu", main.Label4.Text)
                   main.Text1.SelectionStart = main.Text1.TextLength
                   main.Text1.SelectedText = "c"
                   ' At the end of the text the label is hidden again.
                   Assert.False(main.Label4.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub FontSizeIsChangedAndKept()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Assert.Equal(8, main.Text1.Font.Size)
                   main.Button14.PerformClick()
                   Assert.Equal(9, main.Text1.Font.Size)
                   ' The ninth click, at 1 point, leaves the size as it is.
                   For i = 1 To 9
                       main.Button15.PerformClick()
                   Next
                   ' From 9 points, eight clicks reach 1.
                   Assert.Equal(1, main.Text1.Font.Size)
                   Assert.Equal(1, Settings.FontSize)
                   Restart()
                   Forms.frmStart.Show()
                   ' After Restart the reopened main window takes its size from FontSize.
                   Assert.Equal(1, Forms.Form1.Text1.Font.Size)
               End Sub)
    End Sub
End Class
