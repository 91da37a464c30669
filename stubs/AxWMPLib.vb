' Stand-in for the Windows Media Player ActiveX control (AxWMPLib/WMPLib), which is not available
' here: a plain control with a Play/Pause button and a position label. It plays no sound; the
' position follows the wall clock times the rate. The length is read from a WAV file's header.

Imports System.IO
Imports WMPLib

Namespace AxWMPLib

    Public Class _WMPOCXEvents_MediaChangeEvent
        Inherits EventArgs
    End Class

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Inherits EventArgs
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits UserControl
        Implements IWMPControls3, IWMPMedia, IWMPSettings

        Public Event MediaChange(sender As Object, e As _WMPOCXEvents_MediaChangeEvent)
        Public Event PlayStateChange(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)

        Private mediaUrl As String = ""
        Private mediaLoaded As Boolean
        Private mediaDuration As Double        ' seconds; 0 = unknown, no end limit
        Private state As WMPPlayState = WMPPlayState.wmppsUndefined
        Private playRate As Double = 1.0
        ' The position is basePosition plus the time the clock has run (only while playing) times the rate.
        Private basePosition As Double
        Private ReadOnly clock As New Stopwatch()

        Private ReadOnly playButton As New Button()
        Private ReadOnly positionLabel As New Label()
        Private ReadOnly loadTimer As New Timer() With {.Interval = 1}     ' raises the events after URL is set
        Private ReadOnly endTimer As New Timer()                          ' pauses at the end of the media
        Private ReadOnly labelTimer As New Timer() With {.Interval = 250} ' refreshes the position label

        Public Sub New()
            playButton.Location = New Point(8, 8)
            playButton.Size = New Size(90, 28)
            BorderStyle = BorderStyle.FixedSingle
            positionLabel.Location = New Point(8, 44)
            positionLabel.AutoSize = True
            Controls.Add(playButton)
            Controls.Add(positionLabel)
            AddHandler playButton.Click, AddressOf PlayButton_Click
            AddHandler loadTimer.Tick, AddressOf LoadTimer_Tick
            AddHandler endTimer.Tick, AddressOf EndTimer_Tick
            AddHandler labelTimer.Tick, Sub() UpdateLabel()
            UpdateLabel()
            labelTimer.Start()
        End Sub

        ''' <summary>Loads the file; it then starts playing and MediaChange follows (asynchronously).</summary>
        Public Property URL As String
            Get
                Return mediaUrl
            End Get
            Set(value As String)
                mediaUrl = If(value, "")
                clock.Reset()
                endTimer.Stop()
                basePosition = 0
                mediaLoaded = mediaUrl <> "" AndAlso File.Exists(mediaUrl)
                ' Only a WAV header yields a length in this stub, so other files report 0 and play
                ' with no end; Windows Media Player gives the length of any format it can decode,
                ' such as MP3.
                mediaDuration = If(mediaLoaded, ReadWavDuration(mediaUrl), 0)
                state = If(mediaLoaded, WMPPlayState.wmppsStopped, WMPPlayState.wmppsUndefined)
                UpdateLabel()
                loadTimer.Start()
            End Set
        End Property

        Public ReadOnly Property Ctlcontrols As IWMPControls3
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property currentMedia As IWMPMedia
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property settings As IWMPSettings
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return state
            End Get
        End Property

        Private Property CurrentPosition As Double Implements IWMPControls3.currentPosition
            Get
                Dim position = basePosition + clock.Elapsed.TotalSeconds * playRate
                If mediaDuration > 0 Then position = Math.Min(position, mediaDuration)
                Return Math.Max(position, 0)
            End Get
            Set(value As Double)
                If mediaDuration > 0 Then value = Math.Min(value, mediaDuration)
                Rebase(Math.Max(value, 0))
            End Set
        End Property

        Private Property Rate As Double Implements IWMPSettings.rate
            Get
                Return playRate
            End Get
            Set(value As Double)
                Dim position = CurrentPosition
                playRate = value
                Rebase(position)
            End Set
        End Property

        Private ReadOnly Property Duration As Double Implements IWMPMedia.duration
            Get
                Return mediaDuration
            End Get
        End Property

        Private Function IsAvailable(item As String) As Boolean Implements IWMPControls3.isAvailable
            ' The item argument is ignored here, unlike Windows Media Player, where isAvailable
            ' answers only for the one named action or property, such as "currentPosition".
            Return mediaLoaded
        End Function

        Private Sub Play() Implements IWMPControls3.play
            If Not mediaLoaded OrElse state = WMPPlayState.wmppsPlaying Then Return
            If mediaDuration > 0 AndAlso CurrentPosition >= mediaDuration Then basePosition = 0
            clock.Restart()
            SetState(WMPPlayState.wmppsPlaying)
            ScheduleEnd()
        End Sub

        Private Sub Pause() Implements IWMPControls3.pause
            If state <> WMPPlayState.wmppsPlaying Then Return
            basePosition = CurrentPosition
            clock.Reset()
            endTimer.Stop()
            SetState(WMPPlayState.wmppsPaused)
        End Sub

        ' Takes the position as the new base; the clock keeps running only if it was.
        Private Sub Rebase(position As Double)
            basePosition = position
            If clock.IsRunning Then clock.Restart() Else clock.Reset()
            ScheduleEnd()
            UpdateLabel()
        End Sub

        Private Sub SetState(newState As WMPPlayState)
            state = newState
            UpdateLabel()
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent())
        End Sub

        ' Arms endTimer for the moment the position reaches the end of the media.
        Private Sub ScheduleEnd()
            endTimer.Stop()
            If state <> WMPPlayState.wmppsPlaying OrElse mediaDuration <= 0 OrElse playRate <= 0 Then Return
            Dim milliseconds = (mediaDuration - CurrentPosition) / playRate * 1000
            endTimer.Interval = CInt(Math.Max(1, Math.Min(milliseconds + 1, Integer.MaxValue)))
            endTimer.Start()
        End Sub

        Private Sub EndTimer_Tick(sender As Object, e As EventArgs)
            endTimer.Stop()
            ' At the end the state becomes wmppsPaused here, whereas Windows Media Player goes
            ' through wmppsMediaEnded to wmppsStopped.
            If CurrentPosition >= mediaDuration Then Pause() Else ScheduleEnd()
        End Sub

        ' Runs once after URL was set, from the message loop: autostart, then MediaChange.
        Private Sub LoadTimer_Tick(sender As Object, e As EventArgs)
            loadTimer.Stop()
            If mediaLoaded Then
                ' Playback always starts here; Windows Media Player starts a new URL only when
                ' settings.autoStart is true (its default), and this stub has no such setting.
                Play()
                RaiseEvent MediaChange(Me, New _WMPOCXEvents_MediaChangeEvent())
            Else
                RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent())
            End If
        End Sub

        Private Sub PlayButton_Click(sender As Object, e As EventArgs)
            If state = WMPPlayState.wmppsPlaying Then Pause() Else Play()
        End Sub

        Private Sub UpdateLabel()
            playButton.Text = If(state = WMPPlayState.wmppsPlaying, "Pozastavit", "Přehrát")
            positionLabel.Text = FormatTime(CurrentPosition) & " / " & FormatTime(mediaDuration)
        End Sub

        Private Shared Function FormatTime(seconds As Double) As String
            Return TimeSpan.FromSeconds(Math.Floor(seconds)).ToString("hh\:mm\:ss")
        End Function

        ' Length of a WAV file from its RIFF header: data chunk size / byte rate. 0 if not a WAV.
        Private Shared Function ReadWavDuration(path As String) As Double
            Try
                Using reader As New BinaryReader(File.OpenRead(path))
                    Dim stream = reader.BaseStream
                    If ReadId(reader) <> "RIFF" Then Return 0
                    reader.ReadUInt32()
                    If ReadId(reader) <> "WAVE" Then Return 0
                    Dim byteRate As Long = 0
                    Do While stream.Position + 8 <= stream.Length
                        Dim chunkId = ReadId(reader)
                        Dim chunkSize As Long = reader.ReadUInt32()
                        Dim chunkStart = stream.Position
                        If chunkId = "fmt " Then
                            stream.Seek(8, SeekOrigin.Current)     ' format tag, channels, sample rate
                            byteRate = reader.ReadUInt32()
                        ElseIf chunkId = "data" Then
                            If byteRate <= 0 Then Return 0
                            Return Math.Min(chunkSize, stream.Length - chunkStart) / byteRate
                        End If
                        stream.Position = chunkStart + chunkSize + (chunkSize And 1)   ' chunks are word-aligned
                    Loop
                End Using
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
            Return 0
        End Function

        Private Shared Function ReadId(reader As BinaryReader) As String
            Return System.Text.Encoding.ASCII.GetString(reader.ReadBytes(4))
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                loadTimer.Dispose()
                endTimer.Dispose()
                labelTimer.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
