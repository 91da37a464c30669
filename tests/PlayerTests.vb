Imports WMPLib

Public Class PlayerTests
    Inherits SessionTest

    <Fact>
    Sub RecordingIsOpenedFromTheMenu()
        Dim wav = Recording(60)
        ' The wav path passed last is the answer to the dialog the menu item opens; the test
        ' checks that it reaches both the player and myMediaFile while the session stays
        ' unfinished.
        Ui.Run(Sub()
                   Dim main = StartSession()
                   main.KonecToolStripMenuItem.PerformClick()
                   Assert.Equal(wav, main.AxWindowsMediaPlayer1.URL)
                   Assert.Equal(wav, Settings.myMediaFile)
                   Assert.False(Settings.RelFinished)
               End Sub, wav)
    End Sub

    <Fact>
    Sub PlayPauseSeekAndSpeed()
        ' The stub player clamps every position to the length read from the WAV header, so the
        ' seek to 30 later stays exact only if the recording is at least that long.
        Dim wav = Recording(60)
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Dim player = main.AxWindowsMediaPlayer1
                   player.URL = wav
                   ' The wait lets the stub's one-millisecond load timer tick, which starts
                   ' playback and raises MediaChange; only after that can the pause asserted next
                   ' be seen.
                   Ui.Wait(100)
                   ' The first media after the start is paused instead of played.
                   Assert.Equal(WMPPlayState.wmppsPaused, player.playState)

                   ' As in WinForms, the event comes before Value changes.
                   Ui.Raise(main.HScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 157))
                   ' Setting the stub's rate rebases the position first, so changing the speed
                   ' while paused does not move the position.
                   Assert.Equal(1.5, player.settings.rate)
                   Assert.Equal("150%", main.GroupBox2.Text)
                   Assert.Equal(1.5, Settings.Rychlost)

                   Dim played = Stopwatch.StartNew()
                   player.Controls.OfType(Of Button)().Single().PerformClick()
                   Assert.True(main.Timer1.Enabled)
                   Ui.Wait(600)
                   player.Controls.OfType(Of Button)().Single().PerformClick()
                   played.Stop()
                   Assert.False(main.Timer1.Enabled)
                   ' The stopwatch runs from before the play click until after the pause click, so
                   ' it covers all the time the stub's clock ran; at rate 1.5 the position can
                   ' grow by at most 1.5 times that, and by at least 1.5 × 0.6 s = 0.9 s from the
                   ' wait.
                   Assert.InRange(player.Ctlcontrols.currentPosition, 0.9, 1.5 * played.Elapsed.TotalSeconds)
                   ' Exact equality holds because the stub's Pause stores the position in
                   ' basePosition and resets the clock, so every read after the pause returns the
                   ' same value.
                   Assert.Equal(player.Ctlcontrols.currentPosition, Settings.PoziceSouboru)

                   player.Ctlcontrols.currentPosition = 30
                   ' While paused the clock stays reset, so the seek lands on exactly 30 with no
                   ' drift.
                   Assert.Equal(30, player.Ctlcontrols.currentPosition)

                   main.Button1.PerformClick()
                   Assert.Equal(1.0, player.settings.rate)
                   Assert.Equal("100%", main.GroupBox2.Text)
                   Assert.Equal(1.0, Settings.Rychlost)
               End Sub)
    End Sub

    <Fact>
    Sub PedalPortIsSavedAndAMissingDeviceReported()
        Dim shown = Ui.Run(Sub()
                               Dim main = StartSession()
                               ' The list is still empty here, so frmFootPedal_Load calls
                               ' Form1.COMPortList; the items are then the system's serial ports,
                               ' and the text is expected to be the first of them, or empty when
                               ' there are none.
                               main.PedalToolStripMenuItem.PerformClick()
                               Dim pedal = Forms.frmFootPedal
                               Assert.True(pedal.Visible)
                               Dim ports = IO.Ports.SerialPort.GetPortNames()
                               Assert.Equal(ports, pedal.ComboBox1.Items.Cast(Of String)())
                               Assert.Equal(If(ports.FirstOrDefault(), ""), pedal.ComboBox1.Text)
                               ' A port name that does not exist makes the open fail; the setting
                               ' is saved before the open is tried, so it is kept, and the only
                               ' prompt is the not-connected message, answered with Ok.
                               pedal.ComboBox1.Text = "/dev/relace-zadny-port"
                               pedal.Button1.PerformClick()
                               Assert.Equal("/dev/relace-zadny-port", Settings.COMPort)
                               Assert.False(pedal.Visible)
                           End Sub, MsgBoxResult.Ok)
        Assert.Equal({"Zařízení není připojeno do sériového portu"}, shown)
    End Sub

    <Fact>
    Sub SessionClockFollowsThePlayer()
        ' A longer recording leaves room for the seeks up to 95, which the stub would otherwise
        ' clamp to the length from the WAV header.
        Dim wav = Recording(600)
        Ui.Run(Sub()
                   Dim main = StartSession()
                   Dim player = main.AxWindowsMediaPlayer1
                   player.URL = wav
                   Ui.Wait(100)
                   player.Ctlcontrols.currentPosition = 5
                   ' Starting the session at position 5 stores 5 as MediaOffset, and the session
                   ' clock then shows the start time plus position minus offset: 65 - 5 = 60 s
                   ' gives 10:01:00, and 95 - 5 = 90 s gives 10:01:30.
                   main.ZačátekRelaceToolStripMenuItem.PerformClick()
                   Assert.Equal(5, Settings.MediaOffset)
                   Assert.Equal("10:00:00", main.Label13.Text)

                   player.Ctlcontrols.currentPosition = 65
                   ' The tick is raised directly, so the labels refresh without waiting for
                   ' Timer1's interval.
                   Ui.Raise(main.Timer1, "OnTick", EventArgs.Empty)
                   Assert.Equal("10:01:00", main.Label13.Text)
                   ' The news item starts at 10:01:00 on the session clock, and Label9 counts from
                   ' there, so position 95 gives 95 - 65 = 30 s.
                   main.ZačátekZprávyToolStripMenuItem.PerformClick()
                   Assert.Equal("10:01:00", main.Label8.Text)
                   Assert.Equal("00:00:00", main.Label9.Text)

                   player.Ctlcontrols.currentPosition = 95
                   Ui.Raise(main.Timer1, "OnTick", EventArgs.Empty)
                   Assert.Equal("10:01:30", main.Label13.Text)
                   Assert.Equal("00:00:30", main.Label9.Text)
               End Sub)
    End Sub

    <Fact>
    Sub AutosaveKeepsTextAndTitle()
        Ui.Run(Sub()
                   Dim main = StartSession()
                   ' 60000 ms is one minute, so the test raises the tick itself instead of waiting
                   ' that long.
                   Assert.Equal(60000, main.Timer2.Interval)
                   Assert.True(main.Timer2.Enabled)
                   main.Text1.Text = "Záloha textu"
                   main.TextBox1.Text = "Titulek"
                   Ui.Raise(main.Timer2, "OnTick", EventArgs.Empty)
                   ' TrimEnd allows the backup to end with a line break or spaces after the text.
                   Assert.Equal("Záloha textu", File.ReadAllText(Path.Combine(Folder, "backup.txt")).TrimEnd())
                   Assert.Equal("Titulek", Settings.Nazev)
               End Sub)
    End Sub
End Class
