' Plays up to three media files in Windows Media Player controls, plus a list window, while
' recording audio to MP3. A PCMRecorder hands captured buffers to PCMData, which appends them to a
' WAV writer. On stop the WAV is converted by an external encoder and then deleted. The shared
' integer intWMPStatus decides what the stop, pause and auto-stop handlers do: 0 idle, 1 playing
' the recording, 2 recording, 3 playback paused. Starting opens the writer before RecordingState
' enables writing and the recorder starts; stopping halts the recorder before the writer closes.
' Paths and settings are loaded from the current user's registry on load and partly written back
' on close.
Imports [LIB]
''' <summary>
''' Implements IPCMRecorder so this form can receive captured PCM buffers; Form1_Load passes the
''' form twice to the PCMRecorder constructor.
''' </summary>
Friend Class frmPlayer
    Implements IPCMRecorder

    ''' <summary>
    ''' Created once in Form1_Load. It is started by btnStart_Click_1 or RecordingStart with the
    ''' chosen channel count and rate, and stopped by btnStop_Click.
    ''' </summary>
    Private pcmRecorder As PCMRecorder
    ''' <summary>
    ''' Replaced with a new writer on every start, using the chosen format. PCMData writes to it
    ''' only while bRecording is True, and btnStop_Click closes it after the recorder has stopped.
    ''' </summary>
    Private ww As RIFF.WavWriter
    ''' <summary>
    ''' Gate for PCMData. RecordingState sets it and IdleState clears it, so buffers delivered
    ''' outside a recording are dropped.
    ''' </summary>
    Private bRecording As Boolean

    ''' <summary>
    ''' Client coordinates of the last left-button press on the form or MS1, used by Form1_MouseMove
    ''' as the drag anchor.
    ''' </summary>
    Private mousePoint As Point


    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナに必要なものです。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        AddHandler Me.MouseDown, AddressOf Form1_MouseDown
        ' MouseDown is wired here for both the form and MS1, matching the two sources in
        ' Form1_MouseMove's Handles clause, so a drag can begin on either.
        AddHandler MS1.MouseDown, AddressOf Form1_MouseDown
    End Sub

    ''' <summary>
    ''' Puts the form into recording mode. It clears blnPreStop so WMP1's auto-stop can fire again,
    ''' and sets intWMPStatus to 2 so btnStop_Click takes the recording path.
    ''' </summary>
    Public Sub RecordingState()
        ' =================================================
        ' FUNCTION: RecordingState
        ' 機能: 録音中のフォーム状態設定
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        ' 状態をリセット
        blnPreStop = False

        ' 状態をセット
        bRecording = True
        ' Start, play, save, end and the menu item are disabled so a second recording, playback or
        ' exit cannot begin until IdleState re-enables them.
        btnStart.Enabled = False
        btnPlay.Enabled = False
        btnStop.Enabled = True
        btnSave.Enabled = False
        btnRecording.Visible = True
        btnStart.Visible = False

        btnEnd.Enabled = False
        ToolStripMenuItem1.Enabled = False


        ' 録音中
        intWMPStatus = 2

    End Sub

    ' アイドル状態
    Public Sub IdleState()
        ' =================================================
        ' FUNCTION: IdleState
        ' 機能: アイドル状態時のフォーム状態設定
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        ' 状態をセット
        bRecording = False
        ' Inverse of RecordingState: re-enables the controls, restores the pause caption and sets
        ' intWMPStatus to 0. It also unloads both the recording player and the list player.
        btnStart.Enabled = True
        btnPlay.Enabled = True
        btnStop.Enabled = False
        btnSave.Enabled = True
        btnRecording.Visible = False
        btnStart.Visible = True
        btnTmpStop.Visible = True
        RTStop.Text = "一時停止(&T)"

        btnEnd.Enabled = True
        ToolStripMenuItem1.Enabled = True

        ' 初期状態
        intWMPStatus = 0

        ' ファイルのクリア
        WMP4.URL = Nothing
        ' btnStop_Click likewise clears WMP4's URL just before deleting the temporary WAV, so the
        ' player no longer points at that file.
        frmPlayList.WMP5.URL = Nothing

    End Sub

    ''' <summary>
    ''' The whole buffer is written, its length taken from the array itself. Buffers arriving while
    ''' bRecording is False are discarded, so ww is only touched between RecordingState and
    ''' IdleState.
    ''' </summary>
    Public Sub PCMData(ByVal pcm() As Byte) Implements IPCMRecorder.PCMData
        ' =================================================
        ' FUNCTION: PCMData
        ' 機能: PCMデータ書き込み処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        ' 書き込み処理

        If bRecording Then
            ' Each call appends to the same writer, so the order of PCMData calls is the order of
            ' samples in the file.
            ww.Write(pcm, pcm.Length)
        End If

    End Sub

    ''' <summary>
    ''' Chooses the file for player 1. A missing extension gets ".mp3", and player 1's stored
    ''' autoplay, balance and rate are applied before the URL is assigned.
    ''' </summary>
    Private Sub btnRef1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef1.Click
        ' =================================================
        ' FUNCTION: btnRef1_Click
        ' 機能: WAV1参照ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim strExt As String

        ' Description and pattern alternate, separated by "|". "All files" comes first, so it is
        ' the default filter.
        OFD1.Filter = "全てのファイル (*.*)|*.*|mp3 (*.mp3)|*.mp3|wma (*.wma)|*.wma|wav (*.wav)|*.wav|mpg (*.mpg)|*.mpg|mpeg (*.mpeg)|*.mpeg|avi (*.avi)|*.avi||"

        ' Cleared so the dialog does not open with the previously chosen name.
        OFD1.FileName = ""

        If OFD1.ShowDialog = Windows.Forms.DialogResult.OK Then

            txtRef1.Text = OFD1.FileName

            'ファイル名チェック
            strExt = System.IO.Path.GetExtension(txtRef1.Text)

            '拡張子無しの場合
            If strExt = "" Then
                ' For example, a chosen name "D:\music\song" becomes "D:\music\song.mp3"; names
                ' that already have an extension are kept as they are.
                txtRef1.Text = txtRef1.Text & ".mp3"
            End If


            ' Only the value 1 turns autostart on; 0, or any other stored value, leaves it off.
            If intAutoPlay1 = 1 Then
                WMP1.settings.autoStart = True
            Else
                WMP1.settings.autoStart = False
            End If

            WMP1.settings.balance = intBalance1
            WMP1.settings.rate = sglSpeed1
            WMP1.URL = txtRef1.Text

        End If
    End Sub

    ''' <summary>
    ''' Bringing this form to the front also restores the list window from a minimized state. Any
    ''' exception is ignored.
    ''' </summary>
    Private Sub frmPlayer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' =================================================
        ' FUNCTION: frmPlayer_Activated
        ' 機能: フォームのアクティブ化時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================


        Try
            frmPlayList.WindowState = FormWindowState.Normal

        Catch ex As Exception
            '例外が発生した時の処理
        End Try


    End Sub

    ''' <summary>
    ''' Only a press that includes the left button records the anchor. Other buttons leave the
    ''' previous anchor unchanged.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' =================================================
        ' FUNCTION: Form1_MouseDown
        ' 機能: マウスボタン押下時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            '押下位置を記憶する
            mousePoint = New Point(e.X, e.Y)
        End If

    End Sub

    ''' <summary>
    ''' The first mouse move focuses the form once, tracked by the shared blnFocus flag. While the
    ''' left button is held, the form moves by the pointer's offset from the anchor.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, MS1.MouseMove

        If blnFocus = False Then
            Me.Focus()
            blnFocus = True
        End If

        ' Example: with the anchor at (10,5), the pointer at (25,8) and the form at (100,200), the
        ' form moves to (115,203).
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            'ドラッグで、フォームを移動する
            Me.Location = New Point(Me.Location.X + e.X - mousePoint.X, _
                Me.Location.Y + e.Y - mousePoint.Y)

            ' The list window is kept docked against this form's right edge, with matching tops,
            ' after every drag step.
            frmPlayList.Left = Me.Left + Me.Width
            frmPlayList.Top = Me.Top

        End If

    End Sub

    ''' <summary>
    ''' Same as btnRef1_Click, for player 2 with its own autoplay, balance and speed settings.
    ''' </summary>
    Private Sub btnRef2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef2.Click
        ' =================================================
        ' FUNCTION: btnRef2_Click_1
        ' 機能: WAV2参照ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim strExt As String

        OFD1.Filter = "全てのファイル (*.*)|*.*|mp3 (*.mp3)|*.mp3|wma (*.wma)|*.wma|wav (*.wav)|*.wav|mpg (*.mpg)|*.mpg|mpeg (*.mpeg)|*.mpeg|avi (*.avi)|*.avi||"

        OFD1.FileName = ""

        If OFD1.ShowDialog = Windows.Forms.DialogResult.OK Then

            txtRef2.Text = OFD1.FileName

            'ファイル名チェック
            strExt = System.IO.Path.GetExtension(txtRef2.Text)

            '拡張子無しの場合
            If strExt = "" Then
                txtRef2.Text = txtRef2.Text & ".mp3"
            End If

            If intAutoPlay2 = 1 Then
                WMP2.settings.autoStart = True
            Else
                WMP2.settings.autoStart = False
            End If

            WMP2.settings.balance = intBalance2
            WMP2.settings.rate = sglSpeed2
            WMP2.URL = txtRef2.Text

        End If

    End Sub

    ''' <summary>
    ''' Same as btnRef1_Click, for player 3 with its own autoplay, balance and speed settings.
    ''' </summary>
    Private Sub btnRef3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef3.Click
        ' =================================================
        ' FUNCTION: btnRef3_Click
        ' 機能: WAV3参照ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim strExt As String

        OFD1.Filter = "全てのファイル (*.*)|*.*|mp3 (*.mp3)|*.mp3|wma (*.wma)|*.wma|wav (*.wav)|*.wav|mpg (*.mpg)|*.mpg|mpeg (*.mpeg)|*.mpeg|avi (*.avi)|*.avi||"

        OFD1.FileName = ""

        If OFD1.ShowDialog = Windows.Forms.DialogResult.OK Then

            txtRef3.Text = OFD1.FileName

            'ファイル名チェック
            strExt = System.IO.Path.GetExtension(txtRef3.Text)

            '拡張子無しの場合
            If strExt = "" Then
                txtRef3.Text = txtRef3.Text & ".mp3"
            End If

            If intAutoPlay3 = 1 Then
                WMP3.settings.autoStart = True
            Else
                WMP3.settings.autoStart = False
            End If

            WMP3.settings.balance = intBalance3
            WMP3.settings.rate = sglSpeed3
            WMP3.URL = txtRef3.Text
        End If
    End Sub

    ''' <summary>
    ''' Starts a recording. It validates the target, derives the WAV path and picks the format,
    ''' confirms an overwrite, and optionally starts the players. It then opens the writer, and only
    ''' then enters RecordingState and starts the recorder, so the first buffers already have an
    ''' open writer and an open gate.
    ''' </summary>
    Private Sub btnStart_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' =================================================
        ' FUNCTION: btnStart_Click_1
        ' 機能: 録音開始ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim channels As Integer
        Dim samplingRate As Integer
        ' The format is 16-bit PCM; stereo at 44100 Hz therefore produces 44100 × 2 × 2 = 176400
        ' bytes of sample data per second.
        Dim wfx As MMSYSTEM.WAVEFORMATEX

        ' 録音するファイルが指定されていない場合
        If txtSave.Text = "" Then

            ' Recording needs a target chosen first, either through btnSave_Click or a restored
            ' strRecordFile.
            MsgBox("[参照]で保存ファイルを指定してください。", MsgBoxStyle.Exclamation, strMsgTitle)
            Exit Sub

        End If

        Dim strExt As String

        'ファイル名チェック
        strExt = System.IO.Path.GetExtension(txtSave.Text)

        '拡張子無しの場合
        If strExt = "" Then
            ' Audio is captured to a WAV next to the MP3. For example, "D:\rec\take" becomes
            ' "D:\rec\take.mp3", and strSavePath becomes "D:\rec\take.wav".
            txtSave.Text = txtSave.Text & ".mp3"
        End If


        ' MP3をWav出力に変換
        strSavePath = System.IO.Path.ChangeExtension(txtSave.Text, ".wav")


        ' 44100 Hz unless the 48 kHz option is checked.
        samplingRate = 44100
        If radioButton48.Checked Then
            samplingRate = 48000
        End If

        ' Stereo unless the mono option is checked.
        channels = 2
        If radioButton_mono.Checked Then
            channels = 1
        End If

        ' Any exception up to the writer's creation, including a failed delete, a player error or
        ' the writer itself, ends in the single message below and nothing is started.
        Try

            ' 録音する出力ファイルを開く
            If System.IO.File.Exists(txtSave.Text) Then

                ' The prompt appears only when the target MP3 already exists. Any answer but Yes
                ' aborts before any player or recorder starts.
                If MsgBox("録音を開始します。" & vbCrLf _
                  & "よろしいですか？", _
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                  strMsgTitle) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If

                ' The old MP3 is removed now, so a later existence check in btnStop_Click reflects
                ' only the new conversion.
                System.IO.File.Delete(txtSave.Text)

            End If


            ' 全て再生
            If intPlayAll = 1 Then

                ' With play-all on, each player is reloaded from its text box before playback
                ' starts.
                WMP1.URL = txtRef1.Text
                WMP2.URL = txtRef2.Text
                WMP3.URL = txtRef3.Text

                ' Player 1 is skipped in list mode, where txtRef1 is disabled and the list
                ' window's WMP5 plays instead.
                If WMP1.URL <> "" And chkPlayList.Checked = False Then
                    WMP1.Ctlcontrols.play()
                Else
                    ' An empty or skipped entry is unloaded, so that player stays silent.
                    WMP1.URL = Nothing
                End If

                If WMP2.URL <> "" Then
                    WMP2.Ctlcontrols.play()
                Else
                    WMP2.URL = Nothing
                End If

                If WMP3.URL <> "" Then
                    WMP3.Ctlcontrols.play()
                Else
                    WMP3.URL = Nothing
                End If

                'リスト一覧が表示されている場合
                If frmPlayList.LBX.Items.Count > 0 Then

                    ' Each list item holds ';'-separated fields, and the second field is the path.
                    ' For example "x;C:\m\a.mp3" plays "C:\m\a.mp3", so an item needs at least one
                    ' ';'.
                    Dim data() As String

                    '最初の項目を選択する
                    intSelIndex = 0
                    ' Playback starts from the first item, and intSelIndex records that index for
                    ' the list window.
                    frmPlayList.LBX.SelectedIndex = 0

                    'ファイル表示
                    data = Split(frmPlayList.LBX.Items(0), ";")
                    ' The list player gets its own stored rate and balance before playing.
                    frmPlayList.WMP5.URL = data(1)

                    'リスト再生の場合
                    frmPlayList.WMP5.settings.rate = sglSpeed5
                    frmPlayList.WMP5.settings.balance = intBalance5
                    frmPlayList.WMP5.Ctlcontrols.play()
                    ' blnPlay5 marks the list player as started.
                    blnPlay5 = True

                End If

            End If

            ' フォーマットに設定
            wfx = [LIB].WinMMHelper.WAVEFORMATEX_PCM(channels, samplingRate, 16)

            ' ファイルの書き込み
            ww = New RIFF.WavWriter(strSavePath, wfx)

        Catch

            ' A bare Catch maps every failure above to this one message and leaves the form in its
            ' previous state.
            MsgBox("指定された出力ファイルを開けません。", MsgBoxStyle.Exclamation, strMsgTitle)
            Exit Sub

        End Try

        ' Processes pending window messages so the dialogs and players settle before the controls
        ' switch to recording mode.
        Application.DoEvents()

        '録音状態に設定
        RecordingState()

        ' 録音開始
        pcmRecorder.Start(channels, samplingRate)

    End Sub

    ''' <summary>
    ''' Starts recording without validation, an overwrite prompt or player start-up. It relies on
    ''' strSavePath already being set, by btnSave_Click or btnStart_Click_1. It has no Try, so a
    ''' failure creating the writer reaches the caller.
    ''' </summary>
    Public Sub RecordingStart()
        ' 録音開始処理

        Dim channels As Integer
        Dim samplingRate As Integer
        Dim wfx As MMSYSTEM.WAVEFORMATEX

        samplingRate = 44100
        If radioButton48.Checked Then
            samplingRate = 48000
        End If

        channels = 2
        If radioButton_mono.Checked Then
            channels = 1
        End If

        ' Processes pending window messages before the writer is opened.
        Application.DoEvents()

        ' フォーマットに設定
        wfx = [LIB].WinMMHelper.WAVEFORMATEX_PCM(channels, samplingRate, 16)

        ' ファイルの書き込み
        ww = New RIFF.WavWriter(Replace(strSavePath, ".mp3", ".wav"), wfx)

        '録音状態に設定
        RecordingState()

        ' 録音開始
        pcmRecorder.Start(channels, samplingRate)

    End Sub

    ''' <summary>
    ''' States 1 and 3 (playing back the recording, or paused) take the playback path; every other
    ''' state takes the recording path. This handler is also called from WMP1's auto-stop and the
    ''' stop menu item.
    ''' </summary>
    Public Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnStop.Click

        ' strWavFile is the capture file written by ww.
        Dim strWavFile As String
        ' For example, "D:\rec\take.wav" gives the MP3 path "D:\rec\take.mp3".
        Dim strMp3File As String
        Dim iCnt As Integer

        ' 録音のキャンセル
        strWavFile = strSavePath
        strMp3File = Replace(strSavePath, ".wav", ".mp3")

        ' 状態により分岐
        Select Case intWMPStatus

            ' Playback path: stops WMP4, returns to idle, then retries deleting WAVs that earlier
            ' could not be removed. Failed deletes are ignored, and intWavCnt is not reduced.
            Case 1, 3

                WMP4.Ctlcontrols.stop()

                IdleState()

                '一時ファイルのクリア
                For iCnt = 0 To intWavCnt - 1
                    ' strTmpWav holds intWavCnt paths, queued by the delete fallback further down.
                    If System.IO.File.Exists(strTmpWav(iCnt)) Then
                        Try
                            System.IO.File.Delete(strTmpWav(iCnt))
                        Catch

                        End Try
                    End If
                Next


            ' Recording path: stop the sources and the recorder, close the WAV, convert it to MP3,
            ' then delete or queue the WAV.
            Case Else

                Try

                    ' Set before stopping WMP1, so WMP1_PlayStateChange does not call this handler
                    ' again as WMP1 reports its stop.
                    blnPreStop = True

                    ' 全て停止
                    If intStopAll = 1 Then
                        WMP1.Ctlcontrols.stop()
                        WMP2.Ctlcontrols.stop()
                        WMP3.Ctlcontrols.stop()
                        ' The list window's stop handler is called only while that window is
                        ' shown, and any error from it is ignored.
                        If frmPlayList.Visible Then
                            Try
                                frmPlayList.btnStop_Click(Nothing, Nothing)
                            Catch

                            End Try

                        End If

                    End If

                    ' 録音停止
                    pcmRecorder.Stop()


                    ' The recorder is stopped before the writer is closed, so the closed writer
                    ' receives no further buffers from PCMData.
                    ww.Close()

                    '待機状態に設定
                    IdleState()

                Catch ex As Exception
                    ' If stopping or closing fails, conversion is skipped and the WAV is left
                    ' where it is.
                    MsgBox(ex.Message & vbCrLf & "録音に失敗しました。", _
                        MsgBoxStyle.Exclamation, strMsgTitle)

                    btnRecording.Visible = False
                    btnPlay.Visible = True

                    Exit Sub

                End Try


                Try

                    ' MP3に変換
                    btnMessage.Visible = True
                    ' Play stays disabled and the busy message stays shown while the encoder runs.
                    ' DoEvents lets them paint before the blocking call.
                    btnPlay.Enabled = False

                    Application.DoEvents()

                    ' 一旦削除
                    If System.IO.File.Exists(strMp3File) Then
                        ' Removing any previous MP3 first makes the existence check after
                        ' conversion a reliable success signal for this run.
                        System.IO.File.Delete(strMp3File)
                    End If

                    ' カレントフォルダの変更
                    ChDir(Application.StartupPath)

                    ' Paths are quoted so names with spaces survive. The call waits until lame has
                    ' finished.
                    Shell("lame.exe -h " & """" & strWavFile & """ """ & strMp3File & """", AppWinStyle.MinimizedNoFocus, True, -1)

                    ' Hidden as soon as the encoder call returns, whatever it produced.
                    btnMessage.Visible = False

                    ' 変換に失敗した場合
                    If Not System.IO.File.Exists(strMp3File) Then
                        ' A missing output file is the only failure signal checked. The encoder's
                        ' exit code is not read.
                        MsgBox("録音に失敗しました。", _
                            MsgBoxStyle.Exclamation, strMsgTitle)
                        GoTo NEXTSTEP
                    Else
                        MsgBox("録音を完了しました。", _
                            MsgBoxStyle.Information, strMsgTitle)
                    End If


                Catch ex As Exception
                    btnMessage.Visible = False
                    MsgBox(ex.Message & vbCrLf & "録音に失敗しました。", _
                                MsgBoxStyle.Exclamation, strMsgTitle)

                End Try


' Every conversion outcome, success, missing output or exception, ends up here to clean up the
' WAV.
NEXTSTEP:
                ' wavファイルの削除
                If System.IO.File.Exists(strWavFile) Then
                    Try

                        ' WMP4 is unloaded first so the player no longer points at the file. If
                        ' the delete still throws, the path is queued for retry at the next
                        ' playback stop or at close.
                        WMP4.URL = Nothing
                        System.IO.File.Delete(strWavFile)

                    Catch
                        ' The queue grows by one per failed delete. TSM4_Click resets the count to
                        ' zero.
                        strTmpWav(intWavCnt) = strWavFile
                        intWavCnt = intWavCnt + 1

                    End Try

                End If

                ' Play is re-enabled and the disabled placeholder hidden, because a recording
                ' target now exists.
                btnPlay.Visible = True
                btnPlay.Enabled = True

                btnPlayOff.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' On confirmation, stops all players and saves the four paths and list mode. It clears the
    ''' players, deletes queued temporary WAVs and saves the play list, then ends the whole
    ''' application with End.
    ''' </summary>
    Private Sub frmPlayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' =================================================
        ' FUNCTION: frmPlayer_FormClosing
        ' 機能: フォームの終了時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim iRet As Integer
        Dim j As Integer
        Dim regKey As Microsoft.Win32.RegistryKey

        ' Answering No cancels the close, and nothing is stopped or saved.
        iRet = MsgBox("プログラムを終了しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, strMsgTitle)
        If iRet = MsgBoxResult.No Then
            'キャンセルする
            e.Cancel = True
            Exit Sub

        End If


        ' Players are stopped before their URLs are cleared and the temporary files are deleted.
        WMP1.Ctlcontrols.stop()
        WMP2.Ctlcontrols.stop()
        WMP3.Ctlcontrols.stop()
        WMP4.Ctlcontrols.stop()

        '再生ファイルを記録
        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\BelviZo\MSR")

        ' Only the file paths and the list-mode flag are written here; the other values Form1_Load
        ' reads are not.
        regKey.SetValue("strPlayFile1", txtRef1.Text)
        regKey.SetValue("strPlayFile2", txtRef2.Text)
        regKey.SetValue("strPlayFile3", txtRef3.Text)
        regKey.SetValue("strRecordFile", txtSave.Text)

        ' Stored as 1 or 0; Form1_Load treats only 1 as list mode.
        If chkPlayList.Checked Then
            regKey.SetValue("intDispList", 1)
        Else
            regKey.SetValue("intDispList", 0)
        End If

        ' Unloading every player before the deletes means none of them still points at a queued
        ' WAV.
        WMP1.URL = Nothing
        WMP2.URL = Nothing
        WMP3.URL = Nothing
        WMP4.URL = Nothing

        '一時ファイルのクリア
        For j = 0 To intWavCnt - 1
            If System.IO.File.Exists(strTmpWav(j)) Then
                Try
                    System.IO.File.Delete(strTmpWav(j))
                Catch

                End Try
            End If
        Next

        'リスト一覧を保存

        If frmPlayList.Visible And frmPlayList.LBX.Items.Count > 0 Then

            Dim strPlayListPath As String
            Dim objListWriter As System.IO.StreamWriter

            ' Written to the application folder as Shift-JIS, replacing any existing file, since
            ' append is False.
            strPlayListPath = Application.StartupPath & "\PlayList.txt"

            objListWriter = New System.IO.StreamWriter(strPlayListPath, False, System.Text.Encoding.GetEncoding("shift_jis"))

            Dim strList As String
            Dim i As Integer

            ' Items are joined with commas on one line. For example, items "a;x" and "b;y" give
            ' "a;x,b;y". The file is written only when the list window is visible and non-empty;
            ' otherwise the old file is left untouched.
            strList = frmPlayList.LBX.Items(0)

            For i = 1 To frmPlayList.LBX.Items.Count - 1
                strList = strList & "," & frmPlayList.LBX.Items(i)
            Next

            objListWriter.Write(strList)

            objListWriter.Close()


        End If

        End

    End Sub

    ''' <summary>
    ''' Refuses a second instance, then restores settings from the registry or falls back to
    ''' SetInitialize. It enters idle state, creates the recorder, and shows either Play or its
    ''' placeholder depending on whether a target is set.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' =================================================
        ' FUNCTION: Form1_Load
        ' 機能: フォーム読み込み時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim regKey As Microsoft.Win32.RegistryKey

        ' 既に起動していたら終了する
        If System.Diagnostics.Process.GetProcessesByName( _
            System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length > 1 Then

            ' End terminates at once, so this second instance runs no further code.
            MsgBox("多重起動はできません。", MsgBoxStyle.Exclamation, strMsgTitle)
            End

        End If

        ' レジストリから状態を復元
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\BelviZo\MSR", False)

        ' The key is absent when nothing has been saved yet, so all settings come from
        ' SetInitialize.
        If regKey Is Nothing Then

            '初期化時の設定を行う
            SetInitialize()

        Else

            'Iniファイル情報により処理を分岐
            Try

                'マルチサウンドレコーダー
                intAutoPlay1 = regKey.GetValue("intAutoPlay1")
                ' A missing value comes back as Nothing, which converts to 0 for these numeric
                ' settings and compares equal to "" for the string ones below.
                intAutoPlay2 = regKey.GetValue("intAutoPlay2")
                intAutoPlay3 = regKey.GetValue("intAutoPlay3")
                intAutoPlay5 = regKey.GetValue("intAutoPlay5")

                sglSpeed1 = regKey.GetValue("sglSpeed1")
                sglSpeed2 = regKey.GetValue("sglSpeed2")
                sglSpeed3 = regKey.GetValue("sglSpeed3")
                ' A missing sglSpeed5 reads as 0 and is replaced with the normal rate 1.0 just
                ' below. The other speeds get no such fallback.
                sglSpeed5 = regKey.GetValue("sglSpeed5")
                'リスト一覧

                If sglSpeed5 = 0.0 Then sglSpeed5 = 1.0

                intRepeat1 = regKey.GetValue("intRepeat1")
                intRepeat2 = regKey.GetValue("intRepeat2")
                intRepeat3 = regKey.GetValue("intRepeat3")
                intPlayAll = regKey.GetValue("intPlayAll")
                intStopAll = regKey.GetValue("intStopAll")
                intAutoStop = regKey.GetValue("intAutoStop")
                intBalance1 = regKey.GetValue("intBalance1")
                intBalance2 = regKey.GetValue("intBalance2")
                intBalance3 = regKey.GetValue("intBalance3")
                intBalance5 = regKey.GetValue("intBalance5")

                'リスト一覧は別途

                strPlayFile1 = regKey.GetValue("strPlayFile1")
                '再生できない時は非表示
                If strPlayFile1 <> "" AndAlso chkPlayList.Checked = False Then

                    ' The restored file is loaded with its saved rate and balance, but not played.
                    txtRef1.Text = strPlayFile1
                    WMP1.settings.rate = sglSpeed1
                    WMP1.settings.balance = intBalance1

                    ' Autostart and looping are turned off so restoring a file never starts or
                    ' repeats playback by itself.
                    WMP1.settings.autoStart = False
                    WMP1.settings.setMode("loop", False)

                    WMP1.URL = strPlayFile1

                End If

                strPlayFile2 = regKey.GetValue("strPlayFile2")
                '再生できない時は非表示
                If strPlayFile2 <> "" Then

                    txtRef2.Text = strPlayFile2
                    WMP2.settings.rate = sglSpeed2
                    WMP2.settings.balance = intBalance2

                    WMP2.settings.autoStart = False
                    WMP2.settings.setMode("loop", False)

                    WMP2.URL = strPlayFile2
                End If


                strPlayFile3 = regKey.GetValue("strPlayFile3")
                '再生できない時は非表示
                If strPlayFile3 <> "" Then

                    txtRef3.Text = strPlayFile3
                    WMP3.settings.rate = sglSpeed3
                    WMP3.settings.balance = intBalance3

                    WMP3.settings.autoStart = False
                    WMP3.settings.setMode("loop", False)

                    WMP3.URL = strPlayFile3

                End If


                strRecordFile = regKey.GetValue("strRecordFile")
                '再生できない時は非表示
                If strRecordFile <> "" Then
                    txtSave.Text = strRecordFile
                    ' The recording target is loaded into WMP4 without starting it, so Play can
                    ' use it directly.
                    WMP4.settings.autoStart = False

                    WMP4.URL = strRecordFile

                End If

                strListFolder = regKey.GetValue("strListFolder")
                ' With no saved list folder, the user's Music folder is used.
                If strListFolder = "" Then
                    strListFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                End If

                intDispList = regKey.GetValue("intDispList")

                ' Setting Checked to True raises chkPlayList_CheckedChanged, which also shows the
                ' list window and clears txtRef1.
                If intDispList = 1 Then
                    txtRef1.Enabled = False
                    btnRef1.Enabled = False
                    chkPlayList.Checked = True
                Else
                    txtRef1.Enabled = True
                    btnRef1.Enabled = True
                    chkPlayList.Checked = False
                End If

            Catch ex As Exception
                ' Any read or conversion error discards the partial restore and falls back to
                ' SetInitialize.
                MsgBox("Iniファイルの読み取りに失敗しました。" & vbCrLf _
                    & "初期状態に戻します。", _
                    MsgBoxStyle.Exclamation, strMsgTitle)

                '初期化時の設定を行う
                SetInitialize()

            End Try

        End If


        ' 一時ファイルのクリア
        intWavCnt = 0

        ' The slider starts at 50; WMP4's volume is set from it only when the slider is scrolled.
        VolumeBar.Value = 50

        '待機状態に設定
        IdleState()

        ' The recorder is created after IdleState, so bRecording is already False when it exists.
        pcmRecorder = New PCMRecorder(Me, Me)
        bRecording = False


        ' With a target set, the real Play button is shown; otherwise a disabled-looking
        ' placeholder takes its place.
        If txtSave.Text <> "" Then
            btnPlay.Visible = True
            btnPlayOff.Enabled = False
            btnPlayOff.Visible = False

        Else
            btnPlay.Visible = False
            btnPlayOff.Enabled = True
            btnPlayOff.Visible = True
        End If

        btnSave.Focus()


    End Sub

    ''' <summary>
    ''' Plays the recording target in WMP4. A missing file shows a message and returns to idle.
    ''' </summary>
    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        ' =================================================
        ' FUNCTION: btnPlay_Click
        ' 機能: 録音再生ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim strPathName As String

        ' 保存ファイル
        strPathName = txtSave.Text

        'ファイルが存在しない時
        If Not System.IO.File.Exists(strPathName) Then

            MsgBox("再生ファイルが存在しません。", MsgBoxStyle.Exclamation, strMsgTitle)

            IdleState()

            Exit Sub

        End If

        ' The text box value is checked for empty before playback begins.
        If strPathName = "" Then
            MsgBox("再生ファイルを指定してください。", MsgBoxStyle.Exclamation, strMsgTitle)
            IdleState()
            Exit Sub
        Else

            btnStart.Enabled = False
            btnSave.Enabled = False
            btnStop.Enabled = True

            WMP4.URL = strPathName
            WMP4.Ctlcontrols.play()

            ' Status 1 routes a later stop to btnStop_Click's playback path and allows pausing.
            intWMPStatus = 1

        End If

    End Sub

    ''' <summary>
    ''' Chooses the recording target. A name without an extension gets ".mp3", and strSavePath
    ''' becomes the matching WAV path, for example "take.mp3" to "take.wav".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' =================================================
        ' FUNCTION: btnSave_Click
        ' 機能: 録音設定ボタンクリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================
        Dim strExt As String

        SFD1.Filter = "mp3ファイル (*.mp3)|*.mp3"
        SFD1.Title = "録音するファイル名を設定します。"

        If SFD1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSave.Text = SFD1.FileName

            'ファイル名チェック
            strExt = System.IO.Path.GetExtension(txtSave.Text)

            '拡張子無しの場合
            If strExt = "" Then
                txtSave.Text = txtSave.Text & ".mp3"
            End If

            ' MP3をWav出力に変換
            strSavePath = System.IO.Path.ChangeExtension(txtSave.Text, ".wav")

        End If

    End Sub

    ''' <summary>
    ''' playState 1 is the player's stopped state. When WMP4 stops, through playback end or a stop
    ''' call, the form returns to idle.
    ''' </summary>
    Private Sub WMP4_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles WMP4.PlayStateChange
        ' =================================================
        ' FUNCTION: WMP4_PlayStateChange
        ' 機能: WMP4再生状態変化時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Select Case WMP4.playState

            Case 1
                ' 停止中の場合

                ' 停止させるときの処理

                ' アイドル状態
                IdleState()

        End Select

    End Sub

    Private Sub TSM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM3.Click
        ' =================================================
        ' FUNCTION: TSM3_Click
        ' 機能: 終了メニュークリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Me.Close()
    End Sub

    Private Sub TSM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM2.Click
        ' =================================================
        ' FUNCTION: TSM2_Click
        ' 機能: 環境設定メニュークリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        frmEnvironment.ShowDialog()

    End Sub

    ''' <summary>
    ''' When player 1 stops during a recording with auto-stop on, the recording ends too. blnPreStop
    ''' blocks this once btnStop_Click has begun stopping.
    ''' </summary>
    Private Sub WMP1_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles WMP1.PlayStateChange
        ' =================================================
        ' FUNCTION: WMP1_PlayStateChange
        ' 機能: WMP1再生状態変化時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================


        If WMP1.playState = 1 Then
            ' 停止中の場合

            If intWMPStatus = 2 And intAutoStop = 1 And blnPreStop = False Then
                btnStop_Click(Nothing, Nothing)
            End If

        End If
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' =================================================
        ' FUNCTION: btnEnd_Click
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Close()
    End Sub

    Private Sub VerMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerMenu.Click
        ' =================================================
        ' FUNCTION: VerMenu_Click
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        frmVersion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Menu commands act only when the matching button is usable, so the menu cannot bypass the
    ''' state set by RecordingState and IdleState.
    ''' </summary>
    Private Sub RStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RStart.Click
        ' =================================================
        ' FUNCTION: RStart_Click
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        '録音開始
        If btnStart.Enabled And btnStart.Visible Then
            btnStart_Click_1(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Routes to btnStop_Click only while Stop is enabled, which covers both recording and
    ''' playback.
    ''' </summary>
    Private Sub RStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RStop.Click
        ' =================================================
        ' FUNCTION: RStop_Click
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        '録音を停止する
        If btnStop.Enabled Then
            btnStop_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Same guard as the other menu commands: Play must be both enabled and visible.
    ''' </summary>
    Private Sub RPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPlay.Click

        '再生する
        If btnPlay.Enabled And btnPlay.Visible Then
            btnPlay_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Toggles pause on the recording's playback. playState 3 (playing) pauses and sets status 3;
    ''' playState 2 (paused) resumes and sets status 1. The menu caption switches between the two
    ''' actions.
    ''' </summary>
    Private Sub RTStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTStop.Click
        ' =================================================
        ' FUNCTION: RTStop_Click
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        ' 一時停止（録音中の場合は中止）
        If intWMPStatus = 2 Then
            ' Recording cannot be paused; only playback can.
            MsgBox("録音中は一時停止できません。", MsgBoxStyle.Exclamation, strMsgTitle)
            Exit Sub
        End If


        If WMP4.playState = 3 Then

            WMP4.Ctlcontrols.pause()
            btnTmpStop.Visible = False

            '再生中止状態
            intWMPStatus = 3

            RTStop.Text = "再開(&I)"

        ElseIf WMP4.playState = 2 Then

            btnTmpStop.Visible = True

            '再生状態
            intWMPStatus = 1

            RTStop.Text = "一時停止(&T)"

            WMP4.Ctlcontrols.play()

        End If

    End Sub

    ''' <summary>
    ''' The tooltip is refreshed from the current text on each hover, so it always shows the full
    ''' path typed or chosen. Errors are ignored.
    ''' </summary>
    Private Sub txtRef1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRef1.MouseHover
        ' =================================================
        ' FUNCTION: txtRef1_MouseHover
        ' 機能: txtRef1マウスホバー時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Try
            Me.ToolTip1.SetToolTip(txtRef1, txtRef1.Text)
        Catch

        End Try

    End Sub


    Private Sub txtRef2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRef2.MouseHover
        ' =================================================
        ' FUNCTION: txtRef2_MouseHover
        ' 機能: txtRef2マウスホバー時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Try
            Me.ToolTip1.SetToolTip(txtRef2, txtRef2.Text)
        Catch

        End Try

    End Sub

    Private Sub txtRef3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRef3.MouseHover
        ' =================================================
        ' FUNCTION: txtRef3_MouseHover
        ' 機能: txtRef3マウスホバー時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Try
            Me.ToolTip1.SetToolTip(txtRef3, txtRef3.Text)
        Catch

        End Try

    End Sub

    Private Sub txtSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSave.MouseHover
        ' =================================================
        ' FUNCTION: txtSave_MouseHover
        ' 機能: txtSaveマウスホバー時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Try
            Me.ToolTip1.SetToolTip(txtSave, txtSave.Text)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Pauses only playback that is running, status 1 and playState 3. In any other state the click
    ''' does nothing.
    ''' </summary>
    Private Sub btnTmpStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTmpStop.Click
        ' =================================================
        ' FUNCTION: btnTmpStop_Click
        ' 機能: 一時停止クリック時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        If intWMPStatus <> 1 Then
            Exit Sub
        End If

        If WMP4.playState = 3 Then

            WMP4.Ctlcontrols.pause()

            '再生中止状態
            intWMPStatus = 3

            btnTmpStop.Visible = False

            RTStop.Text = "再開(&I)"

        End If

    End Sub


    ''' <summary>
    ''' Resumes only from the paused playState 2, restoring status 1 and the pause caption.
    ''' </summary>
    Private Sub btnTmpStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTmpStart.Click
        ' =================================================
        ' FUNCTION: btnTmpStart_Click
        ' 機能: 再生再開クリック時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        If WMP4.playState = 2 Then

            WMP4.Ctlcontrols.play()

            '再生状態
            intWMPStatus = 1

            RTStop.Text = "一時停止(&T)"

            btnTmpStop.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' After confirmation, empties all paths, and stops and unloads all five players including the
    ''' list player. It resets the temporary-WAV count to zero without deleting those files.
    ''' </summary>
    Private Sub TSM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM4.Click
        ' =================================================
        ' FUNCTION: TSM4_Click
        ' 機能: 初期化メニュークリック処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Dim iRet As Integer

        iRet = MsgBox("設定を初期化しますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, strMsgTitle)
        If iRet = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        txtRef1.Text = ""
        txtRef2.Text = ""
        txtRef3.Text = ""
        txtSave.Text = ""

        WMP1.Ctlcontrols.stop()
        WMP2.Ctlcontrols.stop()
        WMP3.Ctlcontrols.stop()
        WMP4.Ctlcontrols.stop()
        frmPlayList.WMP5.Ctlcontrols.stop()

        WMP1.URL = Nothing
        WMP2.URL = Nothing
        WMP3.URL = Nothing
        WMP4.URL = Nothing
        frmPlayList.WMP5.URL = Nothing

        intWMPStatus = 0

        intWavCnt = 0

        '待機状態に設定
        IdleState()


    End Sub

    ''' <summary>
    ''' Applies the slider value directly as WMP4's volume, then moves focus to txtSave.
    ''' </summary>
    Private Sub VolumeBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeBar.Scroll
        ' =================================================
        ' FUNCTION: VolumeBar_Scroll
        ' 機能: トラックバースクロール時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        WMP4.settings.volume = VolumeBar.Value
        txtSave.Focus()

    End Sub

    ''' <summary>
    ''' Checking the box shows the list window and takes player 1 out of use. The box is then
    ''' hidden, so it cannot be unchecked from this form; only the checked state is handled.
    ''' </summary>
    Private Sub chkPlayList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkPlayList.CheckedChanged
        ' =================================================
        ' FUNCTION: chkPlayList_CheckedChanged
        ' 機能: 一覧表示チェックボックスチェック状態変化時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        If chkPlayList.Checked = True Then
            '一覧表示時の処理

            Application.DoEvents()
            frmPlayList.Show()

            '無効にする
            txtRef1.Text = ""
            txtRef1.Enabled = False

            btnRef1.Enabled = False
            chkPlayList.Visible = False


        End If

    End Sub

    ''' <summary>
    ''' Minimizes this form and the list window together, so the docked pair stays together.
    ''' </summary>
    Private Sub pbxMini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxMini.Click
        ' =================================================
        ' FUNCTION: pbxMini_Click
        ' 機能: 最小化クリック時の処理
        ' -------------------------------------------------
        ' 戻り値: Void
        ' =================================================

        Me.WindowState = FormWindowState.Minimized
        frmPlayList.WindowState = FormWindowState.Minimized
    End Sub

End Class
