''' <summary>Start, window handling, version dialog, reset and exit.</summary>
Public Class StartTests
    Inherits WindowTest

    <Fact>
    Public Sub FirstStartWritesTheDefaults()
        Run(Sub()
                StartPlayer()
                Dim key As RegistryKey = Settings()
                ' Defaults: play-all and stop-all 1, auto-stop 0, speed kept as the string "1", no
                ' track path, list window hidden.
                Assert.Equal(1, key.GetValue("intPlayAll"))
                Assert.Equal(1, key.GetValue("intStopAll"))
                Assert.Equal(0, key.GetValue("intAutoStop"))
                Assert.Equal("1", key.GetValue("sglSpeed1"))
                Assert.Equal("", key.GetValue("strPlayFile1"))
                Assert.Equal(0, key.GetValue("intDispList"))
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub LaterStartRestoresTheSettingsIntoTheWindow()
        Dim main As String = Media("main.wav", 1000)
        Dim take As String = Media("take.mp3", 1000)
        ' Speed is seeded as a string and balance as a number, matching how the defaults are
        ' stored.
        Seed("strPlayFile1", main, "strRecordFile", take, "sglSpeed1", "1.5", "intBalance1", -200, "intAutoStop", 1, "intPlayAll", 0)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Assert.Equal(main, p.txtRef1.Text)
                Assert.Equal(main, p.WMP1.URL)
                Assert.Equal(1.5, p.WMP1.settings.rate)
                Assert.Equal(-200, p.WMP1.settings.balance)
                Assert.False(p.WMP1.settings.autoStart)
                Assert.Equal(take, Ctl(Of TextBox)(p, "txtSave").Text)
                Assert.True(Ctl(Of Button)(p, "btnPlay").Visible)
                Assert.Equal(1, intAutoStop)
                Assert.Equal(0, intPlayAll)
                ' With no stored list folder, strListFolder falls back to the user's Music folder.
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), strListFolder)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnreadableSettingsStartOverWithNoPathOrListLeft()
        ' "fast" cannot be read as a speed, so reading the settings fails.
        Seed("strPlayFile2", Media("subA.wav", 1000), "intDispList", 1, "sglSpeed1", "fast")
        Run(Sub()
                StartPlayer()
                ' The message reads "Failed to read the Ini file. Returning to the initial state."
                Assert.Equal({"Iniファイルの読み取りに失敗しました。" & vbCrLf & "初期状態に戻します。"}, Shown)
                Dim p As frmPlayer = StartPlayer()
                ' The second start finds defaults: the seeded sub-track path and the list flag are
                ' gone.
                Assert.Equal("", Ctl(Of TextBox)(p, "txtRef2").Text)
                Assert.False(p.chkPlayList.Checked)
                Assert.False(ListWindow().Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub DraggingMovesTheBorderlessWindows()
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                p.Location = New Point(100, 100)
                Raise(p, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                Raise(p, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 7, 0))
                ' Down at (10, 5) and move to (14, 7) shifts the window by (4, 2), from (100, 100)
                ' to (104, 102); the list window follows to the right edge.
                Assert.Equal(New Point(104, 102), p.Location)
                Assert.Equal(New Point(p.Right, p.Top), ListWindow().Location)

                Raise(p.MS1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 400, 10, 0))
                Raise(p.MS1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 390, 10, 0))
                ' Dragging on the menu strip from x 400 to 390 moves the window 10 left, from 104
                ' to 94.
                Assert.Equal(New Point(94, 102), p.Location)

                Dim moved As Point
                Answer(Sub(f)
                           Dim env As frmEnvironment = CType(f, frmEnvironment)
                           env.Location = New Point(50, 50)
                           Raise(env.pbx1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 10, 0))
                           Raise(env.pbx1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 25, 18, 0))
                           moved = env.Location
                           env.Close()
                       End Sub)
                p.TSM2.PerformClick()
                ' From (50, 50), down at (30, 10) and move to (25, 18) shifts by (−5, 8), giving
                ' (45, 58).
                Assert.Equal(New Point(45, 58), moved)
            End Sub)
    End Sub

    <Fact>
    Public Sub MinimizingTakesBothWindowsAndTooltipsShowTheFullPath()
        ' The path need not exist; the tooltip only shows the box's full text.
        Seed("strPlayFile1", "/music/a long folder/track.mp3")
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Raise(p.txtRef1, "OnMouseHover", EventArgs.Empty)
                Assert.Equal("/music/a long folder/track.mp3", p.ToolTip1.GetToolTip(p.txtRef1))

                Raise(p.pbxMini, "OnClick", EventArgs.Empty)
                Assert.Equal(FormWindowState.Minimized, ListWindow().WindowState)
                Raise(p, "OnActivated", EventArgs.Empty)
                ' pbxMini minimizes the list window too, and activating the main window restores
                ' it.
                Assert.Equal(FormWindowState.Normal, ListWindow().WindowState)
            End Sub)
    End Sub

    <Fact>
    Public Sub VersionMenuOpensTheVersionDialog()
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim dialog As Form = Nothing
                Answer(Sub(f)
                           dialog = f
                           f.Close()
                       End Sub)
                p.VerMenu.PerformClick()
                Assert.IsType(Of frmVersion)(dialog)
                Assert.NotNull(dialog.BackgroundImage)
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetClearsThePathsAndThePlayersAfterTheQuestion()
        Dim track As String = Media("track.wav", 3000)
        Seed("strPlayFile1", track, "strPlayFile2", track, "strPlayFile3", track, "strRecordFile", track)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                p.WMP1.Ctlcontrols.play()
                Reply(DialogResult.Cancel)
                p.TSM4.PerformClick()
                Assert.Equal(track, p.txtRef1.Text)
                ' Cancel leaves the paths and WMP1's playback untouched.
                Assert.Equal(3, p.WMP1.playState)

                Reply(DialogResult.OK)
                p.TSM4.PerformClick()
                ' The question "Initialize settings?" is asked on each click, so it appears twice.
                Assert.Equal({"設定を初期化しますか？", "設定を初期化しますか？"}, Shown)
                For Each box As String In {"txtRef1", "txtRef2", "txtRef3", "txtSave"}
                    Assert.Equal("", Ctl(Of TextBox)(p, box).Text)
                Next
                For Each player As AxWMPLib.AxWindowsMediaPlayer In {p.WMP1, p.WMP2, p.WMP3, p.WMP4, ListWindow().WMP5}
                    Assert.Equal("", player.URL)
                Next
                ' The stub's URL setter stops playing media before clearing it, so WMP1 ends
                ' stopped (1).
                Assert.Equal(1, p.WMP1.playState)
                Assert.Equal(0, intWMPStatus)
            End Sub)
    End Sub

    ''' <summary>
    ''' Exit ends the process, so the built program runs in its own, with a registry of its own
    ''' (Mono keeps it in $HOME/.mono/registry), driven by xdotool as a user would.
    ''' </summary>
    <Fact>
    Public Sub ASecondCopyDoesNotStartAndExitAsksThenSavesAndEnds()
        Dim track As String = Media("exit.wav", 1000)
        Dim home As String = Temp("home")
        Dim values As String = IO.Path.Combine(home, ".mono/registry/CurrentUser/software/belvizo/msr/values.xml")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(values))
        ' The settings are seeded straight into Mono's XML registry store under the new HOME, with
        ' intDispList 1 so the list window opens.
        IO.File.WriteAllText(values, "<values><value name=""strPlayFile1"" type=""string"">" & track & "</value>" _
            & "<value name=""strPlayFile2"" type=""string"">" & track & "</value><value name=""intDispList"" type=""int"">1</value></values>")
        Dim list As String = "a;" & track & ",b;" & track
        IO.File.WriteAllText(ListFile(), list, Text.Encoding.GetEncoding("shift_jis"))
        Dim endButton As Point
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim b As Button = Ctl(Of Button)(p, "btnEnd")
                ' xdotool's mousemove --window takes coordinates relative to the window, so the
                ' button's centre is converted to the main window's client coordinates.
                endButton = p.PointToClient(b.PointToScreen(New Point(b.Width \ 2, b.Height \ 2)))
                CloseWindows()
            End Sub)

        Dim start As New ProcessStartInfo("mono", "BrainFusion.exe") With {.UseShellExecute = False, .WorkingDirectory = Application.StartupPath}
        ' HOME points Mono's registry at the values seeded above.
        start.EnvironmentVariables("HOME") = home
        Using program As Process = Process.Start(start)
            Dim window As String = ""
            Assert.True(WaitFor(Function()
                                    window = Xdo("search --name ""Multi Sounds Recorder""")
                                    Return window <> ""
                                End Function, 20000))
            Using second As Process = Process.Start(start)
                ' The second copy must end by itself within 15 s while the first is still running.
                Assert.True(second.WaitForExit(15000))
            End Using
            ' Deleting the list file lets the last assertion show that exiting writes it again.
            IO.File.Delete(ListFile())

            Xdo("mousemove --window " & window & " " & endButton.X & " " & endButton.Y & " click 1")
            Assert.True(WaitFor(Function() Xdo("search --name ""^ BrainFusion Ver.2.0$""") <> "", 10000))
            ' The program still runs while its exit question is open; Return accepts it.
            Assert.False(program.HasExited)
            Xdo("key Return")
            Assert.True(program.WaitForExit(15000))
        End Using

        Dim saved As XElement = XElement.Load(values)
        Dim value = Function(name As String) saved.Elements("value").Single(Function(v) v.@name = name).Value
        ' After exit the first track path is empty while the second path and intDispList keep
        ' their seeded values, and the list file holds the same two items.
        Assert.Equal("", value("strPlayFile1"))
        Assert.Equal(track, value("strPlayFile2"))
        Assert.Equal("1", value("intDispList"))
        Assert.Equal(list, IO.File.ReadAllText(ListFile(), Text.Encoding.GetEncoding("shift_jis")))
    End Sub

    ''' <summary>
    ''' Returns xdotool's trimmed standard output; an empty string means a search found no window,
    ''' which WaitFor keeps retrying on.
    ''' </summary>
    Private Shared Function Xdo(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p As Process = Process.Start(info)
            Dim text As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return text
        End Using
    End Function
End Class
