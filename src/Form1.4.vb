' Keeps the speaker names and the message editor in step, and writes a finished message to the
' day's file. Each speaker name lives in three places: a frmSpeakers text box, My.Settings.ButtonN
' and the text of ButtonN on this form, and each fill or clear below touches all three before
' My.Settings.Save. The buttons form three groups: hosts (4, 5, 8, 9, 12, 13), moderators (6, 10)
' and redaktori (3, 7, 11). ZapsatZpravu joins each group into a semicolon list, appends the
' message through Zapis, advances the counter and then clears the form. The click handlers insert
' a speaker's name, wrapped in that role's prefix and suffix from settings, into the message body.
Option Strict On

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts fixed sample names into eleven slots and pushes them to settings and buttons. Every box
    ''' gets a non-empty name, so each If block below runs.
    ''' </summary>
    Sub FakeFill()
        frmSpeakers.TextBox3.Text = "Jan Tuna"
        frmSpeakers.TextBox4.Text = "Andrej Babiš"
        frmSpeakers.TextBox5.Text = "Karel Schwarzenberg"
        frmSpeakers.TextBox6.Text = "Ray Koranteng"
        frmSpeakers.TextBox7.Text = "Ondřej Malina"
        frmSpeakers.TextBox8.Text = "Miroslav Kalousek"
        frmSpeakers.TextBox9.Text = "Petra Němcová"
        frmSpeakers.TextBox10.Text = "Lucie Borhyová"
        frmSpeakers.TextBox11.Text = "Václav Lipový"
        frmSpeakers.TextBox12.Text = "Renata Chmelová"
        frmSpeakers.TextBox13.Text = "Jiří Kopřiva"


        ' Only a non-empty box overwrites the saved name and enables its button. An empty box
        ' leaves the button's text, its settings value and its enabled state as they were.
        If frmSpeakers.TextBox3.Text <> "" Then
            My.Settings.Button3 = frmSpeakers.TextBox3.Text
            Button3.Text = frmSpeakers.TextBox3.Text
            Button3.Enabled = True
        End If
        If frmSpeakers.TextBox4.Text <> "" Then
            My.Settings.Button4 = frmSpeakers.TextBox4.Text
            Button4.Text = frmSpeakers.TextBox4.Text
            Button4.Enabled = True
        End If
        If frmSpeakers.TextBox5.Text <> "" Then
            My.Settings.Button5 = frmSpeakers.TextBox5.Text
            Button5.Text = frmSpeakers.TextBox5.Text
            Button5.Enabled = True
        End If
        If frmSpeakers.TextBox6.Text <> "" Then
            My.Settings.Button6 = frmSpeakers.TextBox6.Text
            Button6.Text = frmSpeakers.TextBox6.Text
            Button6.Enabled = True
        End If
        If frmSpeakers.TextBox7.Text <> "" Then
            My.Settings.Button7 = frmSpeakers.TextBox7.Text
            Button7.Text = frmSpeakers.TextBox7.Text
            Button7.Enabled = True
        End If
        If frmSpeakers.TextBox8.Text <> "" Then
            My.Settings.Button8 = frmSpeakers.TextBox8.Text
            Button8.Text = frmSpeakers.TextBox8.Text
            Button8.Enabled = True
        End If
        If frmSpeakers.TextBox9.Text <> "" Then
            My.Settings.Button9 = frmSpeakers.TextBox9.Text
            Button9.Text = frmSpeakers.TextBox9.Text
            Button9.Enabled = True
        End If
        If frmSpeakers.TextBox10.Text <> "" Then
            My.Settings.Button10 = frmSpeakers.TextBox10.Text
            Button10.Text = frmSpeakers.TextBox10.Text
            Button10.Enabled = True
        End If
        If frmSpeakers.TextBox11.Text <> "" Then
            My.Settings.Button11 = frmSpeakers.TextBox11.Text
            Button11.Text = frmSpeakers.TextBox11.Text
            Button11.Enabled = True
        End If
        If frmSpeakers.TextBox12.Text <> "" Then
            My.Settings.Button12 = frmSpeakers.TextBox12.Text
            Button12.Text = frmSpeakers.TextBox12.Text
            Button12.Enabled = True
        End If
        If frmSpeakers.TextBox13.Text <> "" Then
            My.Settings.Button13 = frmSpeakers.TextBox13.Text
            Button13.Text = frmSpeakers.TextBox13.Text
            Button13.Enabled = True
        End If

        ' Settings are saved once, after all eleven slots, so none of the changes above is
        ' persisted until this call.
        My.Settings.Save()

    End Sub

    Sub ZapsatZpravu()

        ' Both the title (TextBox1) and the body (Text1) must be non-empty. Otherwise the user is
        ' told, focus moves to the empty box, and nothing is written or cleared.
        If TextBox1.Text = "" Then
            MsgBox("Nemohu zapsat zprávu, není vyplněn název", MsgBoxStyle.Critical, "Relace")
            TextBox1.Focus()
            Exit Sub
        End If

        If Text1.Text = "" Then
            MsgBox("Nemohu zapsat zprávu, protože neobsahuje žádný text", MsgBoxStyle.Critical, "Relace")
            Text1.Focus()
            Exit Sub
        End If

        ' All four lists are reset so names from the previous message never carry over.
        ' strSpeakers is then reused as a scratch buffer for each group in turn.
        strSpeakers = "" : strHoste = "" : strModeratori = "" : strRedaktori = ""

        'SPEAKERI
        Speakers = {Button4, Button5, Button8, Button9, Button12, Button13}
        For Each Speaker As Button In Speakers
            ' Buttons with empty text are skipped, so empty slots leave no blank entries in the
            ' list.
            If Speaker.Text <> "" Then strSpeakers = strSpeakers & Speaker.Text & "; "
        Next

        ' Each name adds "; ", so the last two characters are dropped: "A; B; " (6 characters)
        ' becomes "A; B". With no names the buffer is empty and the list stays empty.
        If Len(strSpeakers) > 2 Then
            strHoste = Mid(strSpeakers, 1, Len(strSpeakers) - 2)
        Else
            strHoste = ""
        End If

        ' The buffer must be cleared between groups, or the moderators would be appended after the
        ' hosts.
        strSpeakers = ""

        'MODERATORI
        Moderatori = {Button6, Button10}

        For Each Moderator As Button In Moderatori
            If Moderator.Text <> "" Then strSpeakers = strSpeakers & Moderator.Text & "; "
        Next

        If Len(strSpeakers) > 2 Then
            strModeratori = Mid(strSpeakers, 1, Len(strSpeakers) - 2)
        Else
            strModeratori = ""
        End If

        strSpeakers = ""

        'REDAKTORI
        Redaktori = {Button3, Button7, Button11}

        For Each Redaktor As Button In Redaktori
            If Redaktor.Text <> "" Then strSpeakers = strSpeakers & Redaktor.Text & "; "
        Next

        If Len(strSpeakers) > 2 Then
            strRedaktori = Mid(strSpeakers, 1, Len(strSpeakers) - 2)
        Else
            strRedaktori = ""
        End If

        ' The path is Path\DateDir\NazevSouboru. Append mode writes at the end and creates the
        ' file if it is absent. File number 1 must be free, because Zapis runs while it is open
        ' and FileClose releases it.
        FileOpen(1, My.Settings.Path & "\" & My.Settings.DateDir & "\" & My.Settings.NazevSouboru, OpenMode.Append)

        Zapis()
        FileClose(1)

        ' The counter advances only after the write has finished. ZacatekZpravy then takes
        ' AktualniCas, so the next message is timed from here.
        My.Settings.Poradi = My.Settings.Poradi + 1

        My.Settings.ZacatekZpravy = AktualniCas
        My.Settings.Save()
        Label11.Text = CStr(My.Settings.Poradi)

        ' Clearing comes after the counter is saved, and TimeCount then runs with the new
        ' ZacatekZpravy.
        VymazatDataPoZapisu()
        TimeCount()

    End Sub

    ''' <summary>
    ''' Empties the title, the body and the saved title, then name slots 3, 4, 5, 7, 8, 9, 11, 12
    ''' and 13 in all three places. Slots 6 and 10, the moderators, are left alone and stay set for
    ''' the next message.
    ''' </summary>
    Sub VymazatDataPoZapisu()

        Text1.Text = ""
        TextBox1.Text = ""
        My.Settings.Nazev = ""

        frmSpeakers.TextBox3.Text = ""
        My.Settings.Button3 = ""
        Button3.Text = ""

        frmSpeakers.TextBox4.Text = ""
        My.Settings.Button4 = ""
        Button4.Text = ""

        frmSpeakers.TextBox5.Text = ""
        My.Settings.Button5 = ""
        Button5.Text = ""

        frmSpeakers.TextBox7.Text = ""
        My.Settings.Button7 = ""
        Button7.Text = ""

        frmSpeakers.TextBox8.Text = ""
        My.Settings.Button8 = ""
        Button8.Text = ""

        frmSpeakers.TextBox9.Text = ""
        My.Settings.Button9 = ""
        Button9.Text = ""

        frmSpeakers.TextBox11.Text = ""
        My.Settings.Button11 = ""
        Button11.Text = ""

        frmSpeakers.TextBox12.Text = ""
        My.Settings.Button12 = ""
        Button12.Text = ""

        frmSpeakers.TextBox13.Text = ""
        My.Settings.Button13 = ""
        Button13.Text = ""

        My.Settings.Save()

        ' backup.txt in the Path folder is removed once a message has been written. If it is
        ' absent, nothing happens.
        If File.Exists(My.Settings.Path & "\backup.txt") Then
            File.Delete(My.Settings.Path & "\backup.txt")
        End If

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click, ZapsatZprávuToolStripMenuItem.Click
        ' RelFinished is reset first, so writing a message marks the session as not finished.
        My.Settings.RelFinished = False
        ' A menu click takes no focus, so the title in the box is saved as leaving the box saves it.
        TextBox1_LostFocus(TextBox1, EventArgs.Empty)
        ZapsatZpravu()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick calls TimeCount, the same routine the write and start handlers call after they
        ' change the saved times.
        TimeCount()
    End Sub

    Private Sub ZačátekRelaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZačátekRelaceToolStripMenuItem.Click
        ZacatekRelaceSub()
    End Sub

    Private Sub ZačátekZprávyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZačátekZprávyToolStripMenuItem.Click
        ZacatekZpravySub()
    End Sub

    Sub ZacatekZpravySub()
        ' ZacatekZpravy takes AktualniCas and is saved at once, so the start of the message
        ' persists even if the app closes before the message is written.
        My.Settings.ZacatekZpravy = AktualniCas
        My.Settings.Save()
        TimeCount()
    End Sub

    Sub ZacatekRelaceSub()
        ' The media player's current position (in seconds, as the player control reports it) is
        ' stored as MediaOffset and saved immediately.
        My.Settings.MediaOffset = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        My.Settings.Save()
        TimeCount()
    End Sub

#Region "PrednastavenyText"

    ''' <summary>
    ''' Appends moderator 6's tag: PredModeratorem, the name saved in My.Settings.Button6,
    ''' ZaModeratorem, then CRLF. The name comes from settings, not from the button text. An empty
    ''' body gets the tag with no leading break.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click


        If Len(Text1.Text) > 0 Then

            ' The last character is vbLf when the body ends in CRLF, and then one CRLF gives a
            ' blank line. Otherwise two are added. So "Hi" and "Hi"+CRLF both become "Hi", CRLF,
            ' CRLF, tag, CRLF.
            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredModeratorem & My.Settings.Button6 & My.Settings.ZaModeratorem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredModeratorem & My.Settings.Button6 & My.Settings.ZaModeratorem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredModeratorem & My.Settings.Button6 & My.Settings.ZaModeratorem & vbCrLf
        End If

        ' Focus and the caret go back to the end of the body, so typing continues after the tag.
        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Same layout as the moderator handler, with PredHostem and ZaHostem around the name in
    ''' My.Settings.Button4.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button4 & My.Settings.ZaHostem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button4 & My.Settings.ZaHostem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button4 & My.Settings.ZaHostem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Host tag for the name in My.Settings.Button5.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button5 & My.Settings.ZaHostem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button5 & My.Settings.ZaHostem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button5 & My.Settings.ZaHostem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Uses the PredRedaktorem and ZaRedaktorem wrappers around the name in My.Settings.Button7.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button7 & My.Settings.ZaRedaktorem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button7 & My.Settings.ZaRedaktorem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredRedaktorem & My.Settings.Button7 & My.Settings.ZaRedaktorem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Host tag for the name in My.Settings.Button8.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button8 & My.Settings.ZaHostem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button8 & My.Settings.ZaHostem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button8 & My.Settings.ZaHostem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Host tag for the name in My.Settings.Button9.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredHostem & My.Settings.Button9 & My.Settings.ZaHostem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredHostem & My.Settings.Button9 & My.Settings.ZaHostem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredHostem & My.Settings.Button9 & My.Settings.ZaHostem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Moderator tag for the name in My.Settings.Button10, the second moderator slot, which also
    ''' survives clearing.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredModeratorem & My.Settings.Button10 & My.Settings.ZaModeratorem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredModeratorem & My.Settings.Button10 & My.Settings.ZaModeratorem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredModeratorem & My.Settings.Button10 & My.Settings.ZaModeratorem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

    ''' <summary>
    ''' Redaktor tag for the name in My.Settings.Button11.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

        If Len(Text1.Text) > 0 Then

            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button11 & My.Settings.ZaRedaktorem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button11 & My.Settings.ZaRedaktorem & vbCrLf
            End If

        Else
            Text1.Text = Text1.Text & My.Settings.PredRedaktorem & My.Settings.Button11 & My.Settings.ZaRedaktorem & vbCrLf
        End If

        Text1.Focus()
        Text1.SelectionStart = Text1.TextLength

    End Sub

#End Region

End Class
