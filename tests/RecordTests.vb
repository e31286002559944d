''' <summary>Recording, stopping and encoding to MP3.</summary>
Public Class RecordTests
    Inherits WindowTest

    ''' <summary>
    ''' Reads the 44-byte RIFF header WavWriter writes first; FileShare.ReadWrite is needed because
    ''' the recorder still holds the WAV open for writing.
    ''' </summary>
    Private Shared Function WavHeader(ByVal path As String) As Byte()
        Using file As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim header(43) As Byte
            file.Read(header, 0, 44)
            Return header
        End Using
    End Function

    <Fact>
    Public Sub RecordingWritesTheInputAndStartsTheTracks()
        Dim take As String = Temp("rec1.mp3")
        ' A file already at the save path makes starting ask whether to overwrite it.
        IO.File.WriteAllText(take, "an older take")
        Seed("strPlayFile2", Media("subA.wav", 5000))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim save As TextBox = Ctl(Of TextBox)(p, "txtSave")
                p.RStart.PerformClick()
                ' RStart with an empty save box only shows "Specify the save file with [Browse]."
                ' and does not record.
                Assert.Equal({"[参照]で保存ファイルを指定してください。"}, Shown)
                Assert.Equal(0, intWMPStatus)

                save.Text = take
                ' Answering No keeps the older take and leaves the status at 0.
                Reply(DialogResult.No)
                Ctl(Of Button)(p, "btnStart").PerformClick()
                Assert.True(IO.File.Exists(take))
                Assert.Equal(0, intWMPStatus)

                Ctl(Of RadioButton)(p, "radioButton48").Checked = True
                Ctl(Of RadioButton)(p, "radioButton_mono").Checked = True
                Reply(DialogResult.Yes)
                Ctl(Of Button)(p, "btnStart").PerformClick()
                ' Answering Yes deletes the older take before recording starts, and the status
                ' becomes 2.
                Assert.False(IO.File.Exists(take))
                Assert.Equal(2, intWMPStatus)
                Assert.True(Ctl(Of Button)(p, "btnRecording").Visible)
                Assert.False(Ctl(Of Button)(p, "btnSave").Enabled)
                Assert.Equal(3, p.WMP2.playState)

                Wait(600)
                Dim header As Byte() = WavHeader(Temp("rec1.wav"))
                ' Bytes 22 and 24 are nChannels and nSamplesPerSec: mono gives 1, and the 48 kHz
                ' button gives 48000.
                Assert.Equal(1, BitConverter.ToInt16(header, 22))
                Assert.Equal(48000, BitConverter.ToInt32(header, 24))
                ' 600 ms of 16-bit mono at 48000 Hz is 48000 × 2 × 0.6 = 57600 bytes; the bounds,
                ' 0.3 s (28800) to 2 s (192000), allow for timer timing.
                Assert.InRange(New IO.FileInfo(Temp("rec1.wav")).Length, 44 + 28800, 44 + 192000)

                p.RTStop.PerformClick()
                ' Pausing is refused while recording, with "Cannot pause while recording.", and
                ' the status stays 2.
                Assert.Equal("録音中は一時停止できません。", Shown.Last())
                Assert.Equal(2, intWMPStatus)
                p.btnStop.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub StoppingEncodesTheRecordingToMp3()
        Dim take As String = Temp("rec2.mp3")
        Seed("strPlayFile3", Media("subB.wav", 5000), "strRecordFile", take)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Ctl(Of Button)(p, "btnStart").PerformClick()
                ' The third track starts together with the recording.
                Assert.Equal(3, p.WMP3.playState)
                Wait(1500)
                p.RStop.PerformClick()
                Assert.Equal({"録音を完了しました。"}, Shown)
                Assert.Equal(1, p.WMP3.playState)
                Assert.Equal(0, intWMPStatus)
                ' The WAV is removed once it has been encoded, and the MP3's duration should lie
                ' near the 1500 ms wait.
                Assert.False(IO.File.Exists(Temp("rec2.wav")))
                Assert.InRange(Duration(take), 1200, 2200)

                ' An upper-case ".MP3" name is also accepted and recorded.
                Ctl(Of TextBox)(p, "txtSave").Text = Temp("REC6.MP3")
                Ctl(Of Button)(p, "btnStart").PerformClick()
                Wait(600)
                p.RStop.PerformClick()
                Assert.Equal("録音を完了しました。", Shown.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub TheMainTrackEndingStopsTheRecordingWithAutoStop()
        Dim take As String = Temp("rec3.mp3")
        Seed("strPlayFile1", Media("short.wav", 800), "strRecordFile", take, "intAutoStop", 1)
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Ctl(Of Button)(p, "btnStart").PerformClick()
                Assert.Equal(2, intWMPStatus)
                ' The main track ending with auto-stop on finishes the recording without a click,
                ' within 8 seconds.
                Assert.True(WaitFor(Function() intWMPStatus = 0, 8000))
                Assert.Equal({"録音を完了しました。"}, Shown)
                Assert.True(IO.File.Exists(take))
            End Sub)
    End Sub
End Class
