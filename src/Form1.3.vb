' Form1's helpers for layout, media, speaker buttons, session reset and timing.
' SetFormElementsSizes recomputes control bounds from the form size on every resize. Saved
' settings feed the speaker buttons, their prefix and suffix texts and the stored media path.
' Quitting either keeps the data through AutoSave or wipes settings, text and backup file through
' VymazatDataUplne. TimeCount combines the player position with the session start time in
' settings, then pushes formatted times to labels through a thread-aware setter.
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports System.Xml.XPath
Imports WMPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Positions depend on earlier assignments in this method: GroupBox2 follows the player,
    ''' GroupBox5 needs GroupBox3's width, GroupBox6 needs both, and Button14/15 need Button17's
    ''' top, so reordering breaks the layout. VB's / yields a Double that is rounded when assigned
    ''' to these Integer properties.
    ''' </summary>
    Public Sub SetFormElementsSizes()

        ' The player fills the right third of the form: for Width 1200 it is 390 wide with Left
        ' 1200-400-15 = 785, and Height 800 gives it 390 high.
        AxWindowsMediaPlayer1.Width = (Me.Width / 3) - 10
        AxWindowsMediaPlayer1.Left = Me.Width - (Me.Width / 3) - 15
        AxWindowsMediaPlayer1.Height = (Me.Height / 2) - 10
        AxWindowsMediaPlayer1.Top = 10

        ' GroupBox1 is pinned to the bottom-right corner, and Label15 sits above it at half its
        ' height.
        GroupBox1.Left = Me.Width - GroupBox1.Width - 25
        GroupBox1.Top = Me.Height - GroupBox1.Height - 50
        Label15.Left = GroupBox1.Left
        Label15.Height = GroupBox1.Height / 2
        Label15.Width = GroupBox1.Width
        Label15.Top = GroupBox1.Top - Label15.Height - 10

        GroupBox2.Width = AxWindowsMediaPlayer1.Width
        GroupBox2.Left = AxWindowsMediaPlayer1.Left
        GroupBox2.Top = AxWindowsMediaPlayer1.Height + 20

        HScrollBar1.Left = 10
        HScrollBar1.Top = 20
        HScrollBar1.Width = GroupBox2.Width - 20

        GroupBox3.Left = 10
        GroupBox3.Top = 30
        GroupBox3.Height = 200
        GroupBox3.Width = Button2.Width + Button6.Width + Button10.Width + 35

        ' GroupBox4 spans two thirds of the form width under the top row, from Top 240 to 50 px
        ' above the bottom.
        GroupBox4.Width = (Me.Width / 3 * 2) - 35
        GroupBox4.Left = 10
        GroupBox4.Top = 240
        GroupBox4.Height = Me.Height - 290

        GroupBox5.Top = 30
        GroupBox5.Left = GroupBox3.Width + 20
        GroupBox5.Height = GroupBox3.Height
        ' GroupBox5 takes two thirds of the width left after the player, GroupBox3 and margins;
        ' GroupBox6 below gets the remainder.
        GroupBox5.Width = ((Me.Width - AxWindowsMediaPlayer1.Width - GroupBox3.Width - 55) / 3 * 2)

        GroupBox7.Width = GroupBox5.Width - 20
        Label5.Top = GroupBox5.Height / 10
        ' Each row is stacked under the previous one with a gap of one fortieth of GroupBox5's
        ' height, starting a tenth of the way down.
        GroupBox7.Top = (GroupBox5.Height / 40) + Label5.Top + Label5.Height
        Label7.Top = (GroupBox5.Height / 40) + GroupBox7.Top + GroupBox7.Height
        Label14.Top = (GroupBox5.Height / 40) + Label7.Top + Label7.Height
        Label10.Top = (GroupBox5.Height / 40) + Label14.Top + Label14.Height
        Label12.Top = (GroupBox5.Height / 40) + Label10.Top + Label10.Height

        GroupBox6.Left = GroupBox3.Width + GroupBox5.Width + 30
        GroupBox6.Top = GroupBox5.Top
        GroupBox6.Height = GroupBox5.Height
        GroupBox6.Width = Me.Width - GroupBox3.Width - GroupBox5.Width - AxWindowsMediaPlayer1.Width - 65

        ListBox1.Top = 20
        ListBox1.Left = 10
        ListBox1.Width = GroupBox6.Width - 20
        ListBox1.Height = GroupBox6.Height - 20

        Label5.Left = 15
        Label7.Left = Label5.Left
        Label14.Left = Label5.Left
        Label10.Left = Label5.Left
        Label12.Left = Label5.Left

        ' The value labels form a second column just right of the caption labels, each aligned to
        ' the top of its caption row.
        Label6.Left = Label5.Left + Label5.Width
        Label8.Left = Label6.Left
        Label9.Left = Label6.Left
        Label13.Left = Label6.Left
        Label11.Left = Label6.Left

        Label6.Top = Label5.Top
        Label8.Top = Label7.Top
        Label13.Top = Label14.Top
        Label9.Top = Label10.Top
        Label11.Top = Label12.Top

        ' The three bottom buttons share equally the width right of GroupBox4 minus GroupBox1's
        ' width and 80 px of margins, and sit 10 px apart.
        Button17.Width = (Me.Width - GroupBox1.Width - GroupBox4.Width - 80) / 3
        Button18.Width = (Me.Width - GroupBox1.Width - GroupBox4.Width - 80) / 3
        Button19.Width = (Me.Width - GroupBox1.Width - GroupBox4.Width - 80) / 3

        Button17.Top = Me.Height - 100
        Button18.Top = Me.Height - 100
        Button19.Top = Me.Height - 100

        Button17.Left = GroupBox4.Width + 20
        Button18.Left = Button17.Left + Button17.Width + 10
        Button19.Left = Button18.Left + Button18.Width + 10

        TextBox1.Width = GroupBox7.Width - 20
        TextBox1.Left = 10

        Text1.Left = 10
        Text1.Top = 20
        Text1.Width = GroupBox4.Width - 20
        Text1.Height = GroupBox4.Height - 30

        Button1.Top = GroupBox2.Height - Button1.Height - 10
        Button1.Left = (GroupBox2.Width / 2) - (Button1.Width / 2)

        Button14.Left = Button17.Left
        Button15.Left = Button17.Left

        ' Button14 ends 5 px above and Button15 starts 5 px below the midpoint between GroupBox2's
        ' bottom and Button17's top.
        Button14.Top = GroupBox2.Top + GroupBox2.Height + ((Button17.Top - GroupBox2.Top - GroupBox2.Height) / 2) - 5 - Button14.Height
        Button15.Top = GroupBox2.Top + GroupBox2.Height + ((Button17.Top - GroupBox2.Top - GroupBox2.Height) / 2) + 5


        Label4.Top = GroupBox2.Height + GroupBox2.Top + 20
        Label4.Left = Me.Width - 250

    End Sub

    ''' <summary>
    ''' Every size change reruns the full layout.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        SetFormElementsSizes()
    End Sub

    ''' <summary>
    ''' Fills the pedal form's list from SerialPort.GetPortNames; with no ports the list stays empty
    ''' and the form is not shown.
    ''' </summary>
    Sub COMPortList()
        frmFootPedal.ComboBox1.Items.Clear()

        Dim Port As String
        Dim Ports() As String = SerialPort.GetPortNames()

        For Each Port In Ports
            frmFootPedal.ComboBox1.Items.Add(Port)
        Next

        ' The first port is preselected whenever one exists.
        If Ports.Count > 0 Then
            frmFootPedal.ComboBox1.Text = frmFootPedal.ComboBox1.Items(0)
        End If

        If Ports.Count > 0 Then
            frmFootPedal.Show()
            frmFootPedal.Focus()
        End If

    End Sub

    Private Sub KonecToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonecToolStripMenuItem.Click

        ' The session is marked unfinished and saved before the media dialog opens, so this holds
        ' even if the dialog is cancelled.
        My.Settings.RelFinished = False
        My.Settings.Save()

        OpenMediaFile()

    End Sub

    ''' <summary>
    ''' Any file type is accepted; the chosen path goes straight to the player and is persisted so
    ''' it can be reopened later.
    ''' </summary>
    Public Sub OpenMediaFile()
        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                If OpenFileDialog1.FileName IsNot Nothing Then
                    AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
                    My.Settings.myMediaFile = OpenFileDialog1.FileName
                    My.Settings.Save()
                End If

            Catch ex As Exception
                ' A failure while setting the URL or saving is only reported; the stored path
                ' keeps its previous value if the failure came first.
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Queries three player controls and shows a summary only when at least one is unavailable for
    ''' the opened media; when all are available nothing is shown.
    ''' </summary>
    Sub MediaControlsTest()
        Dim zpet, vpred, prehravani As String
        ' isAvailable is on IWMPControls3, hence the cast.
        Dim ovladani = DirectCast(AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)

        Dim nedostupne = False

        If ovladani.isAvailable("fastReverse") = True Then
            zpet = "je dostupné"
        Else
            zpet = "není dostupné"
            nedostupne = True
        End If
        If ovladani.isAvailable("fastForward") = True Then
            vpred = "je dostupné"
        Else
            vpred = "není dostupné"
            nedostupne = True
        End If

        If ovladani.isAvailable("Play") = True Then
            prehravani = "je dostupné"
        Else
            prehravani = "není dostupné"
            nedostupne = True
        End If

        If nedostupne = True Then
            MsgBox("Výsledek na základě otevřeného média souboru:" & vbCrLf & "Převíjení zpět " & zpet & vbCrLf & "Převíjení vpřed " & vpred & vbCrLf & "Přehrávání " & prehravani)
        End If
    End Sub

    Private Sub KonfiguracePedáluToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmFootPedal.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Text ending in a line feed gets one line break before the entry, other non-empty text
        ' gets two (a blank line), and empty text gets none; the entry is the editor prefix, the
        ' Button3 name and the editor suffix.
        If Len(Text1.Text) > 0 Then
            If Mid(Text1.Text, Len(Text1.Text), 1) = vbLf Then
                Text1.Text = Text1.Text & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button3 & My.Settings.ZaRedaktorem & vbCrLf
            Else
                Text1.Text = Text1.Text & vbCrLf & vbCrLf & My.Settings.PredRedaktorem & My.Settings.Button3 & My.Settings.ZaRedaktorem & vbCrLf
            End If
        Else
            Text1.Text = Text1.Text & My.Settings.PredRedaktorem & My.Settings.Button3 & My.Settings.ZaRedaktorem & vbCrLf
        End If

        Text1.Focus()
        ' Moves the caret to the end so typing continues after the inserted entry.
        Text1.SelectionStart = Text1.TextLength

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Settings.RelFinished = False
        My.Settings.Save()
        frmSpeakers.Show()
    End Sub

    ''' <summary>
    ''' Each non-empty saved name enables its button, labels it and is mirrored into the matching
    ''' frmSpeakers box; empty settings leave the button as it was.
    ''' </summary>
    Public Sub NacistUlozenaData()
        If My.Settings.Button3 <> "" Then
            Button3.Text = My.Settings.Button3
            Button3.Enabled = True
            frmSpeakers.TextBox3.Text = My.Settings.Button3
        End If
        If My.Settings.Button4 <> "" Then
            Button4.Text = My.Settings.Button4
            Button4.Enabled = True
            frmSpeakers.TextBox4.Text = My.Settings.Button4
        End If
        If My.Settings.Button5 <> "" Then
            Button5.Text = My.Settings.Button5
            Button5.Enabled = True
            frmSpeakers.TextBox5.Text = My.Settings.Button5
        End If
        If My.Settings.Button6 <> "" Then
            Button6.Text = My.Settings.Button6
            Button6.Enabled = True
            frmSpeakers.TextBox6.Text = My.Settings.Button6
        End If
        If My.Settings.Button7 <> "" Then
            Button7.Text = My.Settings.Button7
            Button7.Enabled = True
            frmSpeakers.TextBox7.Text = My.Settings.Button7
        End If
        If My.Settings.Button8 <> "" Then
            Button8.Text = My.Settings.Button8
            Button8.Enabled = True
            frmSpeakers.TextBox8.Text = My.Settings.Button8
        End If
        If My.Settings.Button9 <> "" Then
            Button9.Text = My.Settings.Button9
            Button9.Enabled = True
            frmSpeakers.TextBox9.Text = My.Settings.Button9
        End If
        If My.Settings.Button10 <> "" Then
            Button10.Text = My.Settings.Button10
            Button10.Enabled = True
            frmSpeakers.TextBox10.Text = My.Settings.Button10
        End If
        If My.Settings.Button11 <> "" Then
            Button11.Text = My.Settings.Button11
            Button11.Enabled = True
            frmSpeakers.TextBox11.Text = My.Settings.Button11
        End If
        If My.Settings.Button12 <> "" Then
            Button12.Text = My.Settings.Button12
            Button12.Enabled = True
            frmSpeakers.TextBox12.Text = My.Settings.Button12
        End If
        If My.Settings.Button13 <> "" Then
            Button13.Text = My.Settings.Button13
            Button13.Enabled = True
            frmSpeakers.TextBox13.Text = My.Settings.Button13
        End If
        If My.Settings.PredModeratorem <> "" Then
            frmSpeakers.TextBox1.Text = My.Settings.PredModeratorem
        End If
        If My.Settings.ZaModeratorem <> "" Then
            frmSpeakers.TextBox2.Text = My.Settings.ZaModeratorem
        End If
        ' Note the crossed box numbers: the editor prefix goes to TextBox15 and suffix to
        ' TextBox14, the host prefix to TextBox17 and suffix to TextBox16.
        If My.Settings.PredRedaktorem <> "" Then
            frmSpeakers.TextBox15.Text = My.Settings.PredRedaktorem
        End If
        If My.Settings.ZaRedaktorem <> "" Then
            frmSpeakers.TextBox14.Text = My.Settings.ZaRedaktorem
        End If
        If My.Settings.PredHostem <> "" Then
            frmSpeakers.TextBox17.Text = My.Settings.PredHostem
        End If
        If My.Settings.ZaHostem <> "" Then
            frmSpeakers.TextBox16.Text = My.Settings.ZaHostem
        End If

    End Sub

    Public Sub NactiCOMPort()
        ' In VB a string compared with Nothing equals "", so an empty COMPort also falls through
        ' to the port list.
        If My.Settings.COMPort <> Nothing Then
            OpenSerialPort()
        Else
            COMPortList()
        End If
    End Sub

    ''' <summary>
    ''' Resets every session setting to empty or its start value (Poradi 1, Rychlost 1, offsets 0),
    ''' marks the session finished, saves, and then removes the backup file.
    ''' </summary>
    Public Sub VymazatDataUplne()
        My.Settings.Button2 = ""
        My.Settings.Button3 = ""
        My.Settings.Button4 = ""
        My.Settings.Button5 = ""
        My.Settings.Button6 = ""
        My.Settings.Button7 = ""
        My.Settings.Button8 = ""
        My.Settings.Button9 = ""
        My.Settings.Button10 = ""
        My.Settings.Button11 = ""
        My.Settings.Button12 = ""
        My.Settings.Button13 = ""
        My.Settings.myMediaFile = ""
        My.Settings.Nazev = ""
        My.Settings.NazevSouboru = ""
        My.Settings.OpenFileDlgInitialDirectory = ""
        My.Settings.Poradi = 1
        My.Settings.PoziceSouboru = 0
        My.Settings.Rychlost = 1
        My.Settings.ZacatekRelace = ""

        My.Settings.DateDir = ""
        My.Settings.Datum = ""
        My.Settings.varDD = ""
        My.Settings.varMM = ""
        My.Settings.varYY = ""
        My.Settings.varYYYY = ""
        My.Settings.Zdroj = ""

        My.Settings.RelCasVys = ""
        My.Settings.RelCode = ""
        My.Settings.RelDate = ""
        My.Settings.RelFinished = True
        My.Settings.RelNazev = ""
        My.Settings.RelPrefix = ""
        My.Settings.MediaOffset = 0

        ' The text and title go too, or closing the window would save them again (AutoSave).
        Text1.Text = ""
        TextBox1.Text = ""

        My.Settings.Save()

        ' The backup file lives in the folder given by the Path setting; it is deleted only if
        ' present.
        If System.IO.File.Exists(My.Settings.Path & "\backup.txt") = True Then
            System.IO.File.Delete(My.Settings.Path & "\backup.txt")
        End If

        frmStart.TemporaryData()
    End Sub

    Public Sub Konec()

        ' The first question defaults to No, and a No leaves the application running with nothing
        ' changed.
        Dim Answer = MsgBox("Opravdu chcete skončit?", vbDefaultButton2 Or vbYesNo Or vbQuestion, "Dotaz")
        If Answer = vbNo Then
        Else

            Answer = MsgBox("Budete příště pokračovat v tomto přepisu," & vbCrLf & "respektive přejete si uchovat již zadaná data" & vbCrLf & "pro příští spuštění?", vbYesNo Or vbQuestion, "Dotaz")

            ' Yes keeps the data for the next start through AutoSave; No wipes it before exiting.
            Select Case Answer
                Case vbYes
                    AutoSave()
                    Application.Exit()
                Case vbNo
                    VymazatDataUplne()

                    Application.Exit()
            End Select
        End If
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Konec()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim Answer = MsgBox("Byla to opravdu poslední zpráva???" & vbCrLf & vbCrLf & "Všechna dočasná data budou vymazána!!!", vbDefaultButton2 Or vbYesNo Or vbQuestion, "Dotaz")
        If Answer = vbNo Then
        Else
            ' The message is written before the wipe, while the text and settings still hold their
            ' values.
            ZapsatZpravu()
            VymazatDataUplne()
            Application.Exit()
        End If

    End Sub

    Public Sub TimeCount()
        ' RelCasVys must be in hh:mm:ss form, as characters 1-2, 4-5 and 7-8 are read as hours,
        ' minutes and seconds: "01:02:03" gives 3723 seconds.
        CasVys = (CDbl(Mid(My.Settings.RelCasVys, 1, 2))) * 3600 + (CDbl(Mid(My.Settings.RelCasVys, 4, 2))) * 60 + (CDbl(Mid(My.Settings.RelCasVys, 7, 2)))

        ' The media offset is subtracted so position 0 of the session lines up with the recording:
        ' position 100 with offset 10 gives 90.
        varMediaPosition = (AxWindowsMediaPlayer1.Ctlcontrols.currentPosition) - My.Settings.MediaOffset

        ' Session clock time in seconds: 3723 + 90 = 3813, shown as 01:03:33.
        AktualniCas = varMediaPosition + CasVys

        Dim AktualniCasSpan As TimeSpan = TimeSpan.FromSeconds(AktualniCas)

        ' Length of the current message so far: with ZacatekZpravy 3700 this is 113 seconds, shown
        ' as 00:01:53.
        Rozsah = AktualniCas - My.Settings.ZacatekZpravy

        Dim RozsahSpan As TimeSpan = TimeSpan.FromSeconds(Rozsah)

        Dim ZacatekZpravySpan As TimeSpan = TimeSpan.FromSeconds(My.Settings.ZacatekZpravy)

        ' Each span is shown as its two-digit hours, minutes and seconds parts.
        strRozsah = RozsahSpan.Hours.ToString.PadLeft(2, "0") & ":" & RozsahSpan.Minutes.ToString.PadLeft(2, "0") & ":" & RozsahSpan.Seconds.ToString.PadLeft(2, "0")
        strCasRelace = AktualniCasSpan.Hours.ToString.PadLeft(2, "0") & ":" & AktualniCasSpan.Minutes.ToString.PadLeft(2, "0") & ":" & AktualniCasSpan.Seconds.ToString.PadLeft(2, "0")
        strZacatekZpravy = ZacatekZpravySpan.Hours.ToString.PadLeft(2, "0") & ":" & ZacatekZpravySpan.Minutes.ToString.PadLeft(2, "0") & ":" & ZacatekZpravySpan.Seconds.ToString.PadLeft(2, "0")

        TimeFill()

    End Sub
    ''' <summary>
    ''' Reads the strings left by TimeCount, so it shows stale values if called without it.
    ''' </summary>
    Public Sub TimeFill()
        ChangeLabelText(Label13, strCasRelace)
        ChangeLabelText(Label8, strZacatekZpravy)
        ChangeLabelText(Label9, strRozsah)
    End Sub

    ''' <summary>
    ''' Label updates may arrive from a thread other than the UI thread, so the call is marshalled
    ''' through Invoke. ChangeLabelTextDelegate must take (Label, String) to match this method.
    ''' </summary>
    Private Sub ChangeLabelText(ByVal LBL As Label, ByVal txt As String)
        If LBL.InvokeRequired Then
            ' Invoke reruns this same method on the UI thread, where InvokeRequired is false and
            ' the text is set directly.
            LBL.Invoke(New ChangeLabelTextDelegate(AddressOf ChangeLabelText), LBL, txt)
        Else
            LBL.Text = txt
        End If
    End Sub
End Class
