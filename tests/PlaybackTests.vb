''' <summary>Backing tracks, the recording file, playback of the recording, volume and settings.</summary>
Public Class PlaybackTests
    Inherits WindowTest

    <Fact>
    Public Sub ChoosingABackingTrackSetsTheBoxAndThePlayer()
        Dim track As String = Media("track", 2000)
        ' The assertions expect the box and the player to hold track & ".mp3" after choosing
        ' track, so this copy makes that file exist for the stub to read its length and start it.
        IO.File.Copy(track, track & ".mp3", True)
        ' Speeds are seeded as strings, as the settings store keeps them; "0.5" should reach WMP1
        ' as rate 0.5.
        Seed("intAutoPlay1", 1, "intBalance1", 300, "sglSpeed1", "0.5")
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Choose(track)
                p.btnRef1.PerformClick()
                Assert.Equal(track & ".mp3", p.txtRef1.Text)
                Assert.Equal(track & ".mp3", p.WMP1.URL)
                Assert.True(p.WMP1.settings.autoStart)
                Assert.Equal(300, p.WMP1.settings.balance)
                Assert.Equal(0.5, p.WMP1.settings.rate)
                ' Setting the URL with autoStart on starts playback at once in the stub, so state
                ' 3 shows the track began.
                Assert.Equal(3, p.WMP1.playState)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingTheRecordingFileNamesTheWavBesideIt()
        ' The name has no extension; the box is expected to get ".mp3" appended and strSavePath
        ' the same base with ".wav".
        Dim take As String = Temp("take")
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Choose(take)
                Ctl(Of Button)(p, "btnSave").PerformClick()
                Assert.Equal(take & ".mp3", Ctl(Of TextBox)(p, "txtSave").Text)
                Assert.Equal(take & ".wav", strSavePath)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayingTheRecordingReturnsToIdleAtItsEnd()
        Dim take As String = Media("played.mp3", 600)
        Seed("strRecordFile", take)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Ctl(Of Button)(p, "btnPlay").PerformClick()
                Assert.Equal(take, p.WMP4.URL)
                Assert.Equal(3, p.WMP4.playState)
                ' In these tests intWMPStatus 0 is idle, 1 playing the recording back, 2 recording
                ' and 3 paused.
                Assert.Equal(1, intWMPStatus)
                Assert.True(p.btnStop.Enabled)
                ' The status falls back to 0 only after WMP4 reports the media's end.
                Assert.True(WaitFor(Function() intWMPStatus = 0))
                Assert.False(p.btnStop.Enabled)

                ' A path that does not exist makes the play menu item show "The playback file does
                ' not exist." and leave the status at 0.
                Ctl(Of TextBox)(p, "txtSave").Text = take & ".gone.mp3"
                p.RPlay.PerformClick()
                Assert.Equal({"再生ファイルが存在しません。"}, Shown)
                Assert.Equal(0, intWMPStatus)
            End Sub)
    End Sub

    <Fact>
    Public Sub PauseAndResumeThePlayback()
        Seed("strRecordFile", Media("paused.mp3", 5000))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim pause As Button = Ctl(Of Button)(p, "btnTmpStop")
                Ctl(Of Button)(p, "btnPlay").PerformClick()
                ' Pausing sets WMP4 to paused (2), the status to 3, hides the pause button and
                ' relabels the menu item "Resume".
                pause.PerformClick()
                Assert.Equal(2, p.WMP4.playState)
                Assert.Equal(3, intWMPStatus)
                Assert.False(pause.Visible)
                Assert.Equal("再開(&I)", p.RTStop.Text)

                Ctl(Of Button)(p, "btnTmpStart").PerformClick()
                Assert.Equal(3, p.WMP4.playState)
                Assert.Equal(1, intWMPStatus)
                Assert.True(pause.Visible)

                ' The RTStop menu item toggles: the first click pauses, the second resumes and
                ' restores the "Pause" label.
                p.RTStop.PerformClick()
                Assert.Equal(2, p.WMP4.playState)
                p.RTStop.PerformClick()
                Assert.Equal(3, p.WMP4.playState)
                Assert.Equal("一時停止(&T)", p.RTStop.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopOnPausedPlaybackReturnsToIdle()
        Seed("strRecordFile", Media("stopped.mp3", 5000))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Ctl(Of Button)(p, "btnPlay").PerformClick()
                Ctl(Of Button)(p, "btnTmpStop").PerformClick()
                ' Stopping paused playback shows no message, unlike stopping a recording, and
                ' leaves WMP4 stopped (1) with the pause button visible again.
                p.RStop.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(0, intWMPStatus)
                Assert.Equal(1, p.WMP4.playState)
                Assert.False(p.btnStop.Enabled)
                Assert.True(Ctl(Of Button)(p, "btnTmpStop").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub VolumeBarSetsThePlaybackVolume()
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                p.VolumeBar.Value = 80
                ' Setting Value does not raise the track bar's Scroll event, so the test raises
                ' OnScroll itself to run the handler that copies the value to WMP4.
                Raise(p.VolumeBar, "OnScroll", EventArgs.Empty)
                Assert.Equal(80, p.WMP4.settings.volume)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowTheValuesAndSaveAppliesAndKeepsThem()
        Dim main As String = Media("loop.wav", 300)
        Seed("strPlayFile1", main, "sglSpeed1", "1.5", "intBalance2", -100, "intPlayAll", 1, "intStopAll", 0)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                ' The values the dialog showed on opening are captured before any change: speed
                ' 1.5, balance -100, play-all on, stop-all off.
                Dim before As Object() = Nothing
                Answer(Sub(f)
                           Dim env As frmEnvironment = CType(f, frmEnvironment)
                           before = {env.NUD1.Value, env.BUD2.Value, env.chkPlayAll.Checked, env.chkStopAll.Checked}
                           env.chkPlay2.Checked = True
                           env.NUD3.Value = 1.2D
                           env.chkRepeat1.Checked = True
                           env.BUD1.Value = 250
                           env.chkAutoStop.Checked = True
                           Ctl(Of Button)(env, "btnSetting").PerformClick()
                           Ctl(Of Button)(env, "btnClose").PerformClick()
                       End Sub)
                p.TSM2.PerformClick()
                ' NumericUpDown values are Decimal, so the expected speed and balance are written
                ' 1.5D and -100D.
                Assert.Equal(New Object() {1.5D, -100D, True, False}, before)
                ' The dialog's own title message ("Environment settings") comes first, then
                ' "Settings saved." from btnSetting.
                Assert.Equal({"環境設定", "設定を保存しました。"}, Shown)
                Assert.True(p.WMP2.settings.autoStart)
                ' Both sides go through Single: 1.2 passes through a Single setting into a Double
                ' rate, and Double 1.2 would not equal Single 1.2 widened.
                Assert.Equal(CSng(1.2), CSng(p.WMP3.settings.rate))
                Assert.Equal(250, p.WMP1.settings.balance)
                p.WMP1.Ctlcontrols.play()
                Wait(800)
                ' With repeat on, WMP1 is in the stub's loop mode, so it stays in state 3 past its
                ' end instead of passing through 8 to 1.
                Assert.Equal(3, p.WMP1.playState)

                ' Clearing the globals and starting again shows the saved values are read back
                ' from the settings store, not kept in memory.
                intBalance1 = 0
                intAutoStop = 0
                p = StartPlayer()
                Assert.Equal(250, p.WMP1.settings.balance)
                Assert.Equal(1, intAutoStop)
                Assert.Equal(1, intAutoPlay2)
                Assert.Equal(CSng(1.2), sglSpeed3)
                Assert.Equal(1, intRepeat1)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsCloseDiscardsChangesButKeepsTheListFolderAtOnce()
        Dim folder As String = IO.Path.GetDirectoryName(Media("tree/song.wav", 100))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim shownFolder As String = ""
                Answer(Sub(f)
                           Dim env As frmEnvironment = CType(f, frmEnvironment)
                           env.NUD1.Value = 2
                           Choose(folder)
                           Ctl(Of Button)(env, "btnRef1").PerformClick()
                           shownFolder = env.txtRef1.Text
                           Ctl(Of Button)(env, "btnClose").PerformClick()
                       End Sub)
                p.TSM2.PerformClick()
                ' Close without Save drops the speed change: sglSpeed1 stays 1.0 and the stored
                ' value stays "1".
                Assert.Equal(1.0F, sglSpeed1)
                Assert.Equal("1", Settings().GetValue("sglSpeed1"))
                Assert.Equal(folder, shownFolder)
                ' The folder chosen with the browse button is applied and stored at once, although
                ' Close discards the other change.
                Assert.Equal(folder, strListFolder)
                Assert.Equal(folder, Settings().GetValue("strListFolder"))
            End Sub)
    End Sub
End Class
