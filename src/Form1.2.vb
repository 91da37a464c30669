' Drives a form that pairs a text editor with a media player, restoring earlier work and keeping
' it saved. On load it reads settings, the text backup and the last media file and position, then
' opens the serial port whose CD, CTS and DSR lines act as pedal inputs for fast-forward, rewind
' and play/pause. Text is written to backup.txt on close and when playback starts, and the
' position is saved on pause, so AutoLoad can restore both later. Playback speed is kept in
' My.Settings.Rychlost and set through HScrollBar1.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call AutoSave()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' All eleven speaker buttons are blanked, so the second loop disables every one of them at
        ' this point.
        Speakers = New Button() {Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12, Button13}
        For Each sp In Speakers
            sp.Text = ""
        Next
        For Each sp In Speakers
            If sp.Text = "" Then
                sp.Enabled = False
            End If
        Next

        ' The window title is built from the session settings and the full path of the output
        ' file.
        Me.Text = "Přepisovaná relace - " & My.Settings.Zdroj & " - " & My.Settings.RelNazev & " - " & My.Settings.Datum & " - " & My.Settings.Path & "\" & My.Settings.DateDir & "\" & My.Settings.NazevSouboru
        ' A font size of 0 is treated as unset and replaced with 8, which is saved before
        ' ChangeFontSize uses it.
        If My.Settings.FontSize = 0 Then
            My.Settings.FontSize = 8
            My.Settings.Save()
        End If
        Call ChangeFontSize()
        ' The saved speed is applied through the scroll bar, as if the user had set it.
        HScrollBar1.Value = My.Settings.Rychlost * 100
        HScrollBar1_Scroll(HScrollBar1, New ScrollEventArgs(ScrollEventType.EndScroll, HScrollBar1.Value))
        ' This flag must be set before AutoLoad assigns the player URL, so the MediaChange handler
        ' pauses the restored file instead of letting it play.
        FreshlyLoaded = True
        Call AutoLoad()
        Call SetFormElementsSizes()
        Call NacistUlozenaData()
        Call TimeCount()

        Label11.Text = My.Settings.Poradi

        ListBox1.Items.AddRange(New Object() {"znělka", "ukázka", "zvuky", "ruch", "nesrozumitelné", "technický problém", "foneticky", "nejasný přepis", "nevysíláno", "nejasný mluvčí", "smích", "kašel", "[ČAS]"})

        ' Timer1 ticks each second but runs only while the player is playing; Timer2 ticks every
        ' minute from load onward.
        Timer1.Interval = 1000
        Timer2.Interval = 60000
        Timer2.Start()
        Call NactiCOMPort()
    End Sub



    ''' <summary>
    ''' DTR is raised and RTS lowered before opening. Any failure, such as a missing port, only
    ''' shows a message and leaves the port closed.
    ''' </summary>
    Public Sub OpenSerialPort()
        Try
            SerialPort1.PortName = My.Settings.COMPort
            SerialPort1.DtrEnable = True
            SerialPort1.RtsEnable = False
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox("Zařízení není připojeno do sériového portu")
        End Try
    End Sub

    Private Sub SerialPort1_PinChanged(sender As Object, e As IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        ' The port raises this on a worker thread; the controls and the player are used on the form's own.
        If InvokeRequired Then
            BeginInvoke(New IO.Ports.SerialPinChangedEventHandler(AddressOf SerialPort1_PinChanged), sender, e)
            Return
        End If
        ' A held line means the pedal is idle: CD, CTS and DSR pause the player when held, and
        ' start fast-forward, rewind or playback when released.
        If e.EventType = IO.Ports.SerialPinChange.Break Then
            MsgBox("Chyba")
        End If

        If e.EventType = IO.Ports.SerialPinChange.CDChanged Then
            If SerialPort1.CDHolding Then
                Label3.BackColor = BackColor
                AxWindowsMediaPlayer1.Ctlcontrols.pause()
            Else
                Label3.BackColor = Color.Green
                Call FF()
            End If
        End If

        If e.EventType = IO.Ports.SerialPinChange.CtsChanged Then
            If SerialPort1.CtsHolding Then
                Label1.BackColor = BackColor
                AxWindowsMediaPlayer1.Ctlcontrols.pause()

            Else
                Label1.BackColor = Color.Green
                Call REW()
            End If
        End If
        If e.EventType = IO.Ports.SerialPinChange.DsrChanged Then
            If SerialPort1.DsrHolding Then
                Label2.BackColor = BackColor
                AxWindowsMediaPlayer1.Ctlcontrols.pause()
                ' After a pause on DSR, the position steps back one second, so playback resumes
                ' slightly before where it stopped.
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition - 1
            Else
                AxWindowsMediaPlayer1.Ctlcontrols.play()
                Label2.BackColor = Color.Green
            End If
        End If

        TimeCount()
    End Sub

    Public Sub FF()
        Try
            ' Winding starts from the player's current position. The Else branch keeps the loop
            ' waiting without moving once the end of the media is reached.
            PozicePrevijeni = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            While Not SerialPort1.CDHolding
                ' Each pass moves PozicePrevijeni by 0.05 s, but the player gets the truncated whole
                ' second, so from 10.0 it takes 20 passes to reach 11. The loop runs until CD is held
                ' again, and DoEvents keeps the form responsive meanwhile.
                If PozicePrevijeni <= Int(AxWindowsMediaPlayer1.currentMedia.duration) Then
                    PozicePrevijeni = PozicePrevijeni + 0.05
                    SekundaPrevijeni = Int(PozicePrevijeni)
                    AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = SekundaPrevijeni
                    Call TimeCount()
                    Application.DoEvents()
                Else
                    Application.DoEvents()
                End If
            End While

        Catch ex As Exception
            ' Only an exception with this HResult closes the port and resets the pedal labels; any
            ' other exception ends the wind without a message.
            If ex.HResult = -2146233079 Then
                MsgBox("Pedál byl odpojen")
                SerialPort1.Close()
                Label1.BackColor = BackColor
                Label2.BackColor = BackColor
                Label3.BackColor = BackColor
            End If
        End Try

    End Sub

    Public Sub REW()
        Try
            PozicePrevijeni = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            ' The loop exits only when CTS is held again. DoEvents keeps the form responsive while
            ' it runs.
            While Not SerialPort1.CtsHolding
                If Rozsah >= 0 Then
                    PozicePrevijeni = PozicePrevijeni - 0.05
                    SekundaPrevijeni = Int(PozicePrevijeni)
                    AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = SekundaPrevijeni
                    Call TimeCount()
                    Application.DoEvents()
                Else
                    Application.DoEvents()
                End If

            End While
        Catch ex As Exception
            ' Unlike FF, every exception here is treated as a disconnected pedal.
            MsgBox("Pedál byl odpojen")
            SerialPort1.Close()
            Label1.BackColor = BackColor
            Label2.BackColor = BackColor
            Label3.BackColor = BackColor
        End Try
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The new scroll value (Value itself changes only after this event) is cut to tenths of the
        ' normal rate; for example 157 gives Int(15.7) = 15, then 1.5, shown as 150%.
        Dim value As Double = Int(e.NewValue / 10) / 10
        AxWindowsMediaPlayer1.settings.rate = value
        GroupBox2.Text = value * 100 & "%"
        My.Settings.Rychlost = AxWindowsMediaPlayer1.settings.rate
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Setting Value in code does not raise Scroll, so the rate logic is repeated here. Value 100
    ''' gives Int(10) / 10 = 1.0, shown as 100%.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        HScrollBar1.Value = 100
        Dim value As Double = Int(HScrollBar1.Value / 10) / 10
        AxWindowsMediaPlayer1.settings.rate = value
        GroupBox2.Text = value * 100 & "%"
        My.Settings.Rychlost = AxWindowsMediaPlayer1.settings.rate
        My.Settings.Save()
    End Sub

    Private Sub AxWindowsMediaPlayer1_MediaChange(sender As Object, e As AxWMPLib._WMPOCXEvents_MediaChangeEvent) Handles AxWindowsMediaPlayer1.MediaChange
        ' Pauses only the first media change after load, so a file chosen later plays normally.
        If FreshlyLoaded = True Then
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
            FreshlyLoaded = False
        End If
    End Sub

    Private Sub AxWindowsMediaPlayer1_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' The text is backed up each time playback starts. Timer1 runs only in the playing
            ' state.
            Call AutoSave()
            Timer1.Start()
        Else
            Timer1.Stop()
        End If
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' The paused position is what AutoLoad later restores through PoziceSouboru.
            Call SavePosition()
        End If
    End Sub

    Public Sub AutoSave()
        ' An empty editor is not written, so the previous backup.txt stays in place. PrintLine
        ' adds a line break after the text.
        If Text1.Text <> "" Then
            FileOpen(2, My.Settings.Path & "\" & "backup.txt", OpenMode.Output)
            PrintLine(2, Text1.Text)
            FileClose(2)

        End If
        If TextBox1.Text <> "" Then
            My.Settings.Nazev = TextBox1.Text
            My.Settings.Save()
        End If
    End Sub

    Public Sub AutoLoad()
        If File.Exists(My.Settings.Path & "\" & "backup.txt") = True Then
            Dim line As String
            ' Each line is read without its break and joined with vbLf, so the restored text uses
            ' line feeds only.
            FileOpen(3, My.Settings.Path & "\" & "backup.txt", OpenMode.Input)

            Do Until EOF(3) = True
                line = LineInput(3)
                Text1.Text = Text1.Text & line & vbLf
            Loop

            FileClose(3)
        End If

        Try
            Dim mediaFile As String
            mediaFile = My.Settings.myMediaFile
            ' The position is restored right after the URL is set, and FreshlyLoaded then keeps
            ' the file paused there.
            If mediaFile IsNot Nothing Then
                AxWindowsMediaPlayer1.URL = mediaFile
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = My.Settings.PoziceSouboru

            End If
        Catch ex As Exception
            MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
        End Try

        If Len(Text1.Text) > 2 Then
            ' Each line read gets a line feed appended, so the text ends with a break after the last
            ' line; this drops its last character. Texts of two characters or fewer are left as
            ' read.
            Text1.Text = Mid(Text1.Text, 1, Len(Text1.Text) - 1)
            Text1.SelectionStart = Text1.TextLength
        End If
        TextBox1.Text = My.Settings.Nazev
    End Sub
    Public Sub SavePosition()
        My.Settings.PoziceSouboru = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        My.Settings.Save()
    End Sub

    Public Sub LicenseCheck()
        ' A match lifts the editor's length limit to Int32.MaxValue and hides the notice. This
        ' branch does not save settings itself. A mismatch caps the text at 200 characters, clears
        ' the stored License and saves.
        If My.Settings.ReqLicense = My.Settings.License Then
            My.Settings.ValidLicense = True
            ValidLicense = True
            Label15.Visible = False
            LICENCEToolStripMenuItem.Enabled = False
            Text1.MaxLength = 2147483647
        Else
            My.Settings.ValidLicense = False
            ValidLicense = False
            Label15.Visible = True
            LICENCEToolStripMenuItem.Enabled = True
            Text1.MaxLength = 200
            My.Settings.License = ""
            My.Settings.Save()
        End If
    End Sub

#Region "MENU"


#End Region

End Class
