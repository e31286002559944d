<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayer
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayer))
        Me.btnRef1 = New System.Windows.Forms.Button()
        Me.txtRef1 = New System.Windows.Forms.TextBox()
        Me.SFD1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.btnRecording = New System.Windows.Forms.Button()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.gbx1 = New System.Windows.Forms.GroupBox()
        Me.chkPlayList = New System.Windows.Forms.CheckBox()
        Me.WMP1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.btnMessage = New System.Windows.Forms.Button()
        Me.gbx3 = New System.Windows.Forms.GroupBox()
        Me.btnRef3 = New System.Windows.Forms.Button()
        Me.WMP3 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.txtRef3 = New System.Windows.Forms.TextBox()
        Me.gbx2 = New System.Windows.Forms.GroupBox()
        Me.btnRef2 = New System.Windows.Forms.Button()
        Me.WMP2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.txtRef2 = New System.Windows.Forms.TextBox()
        Me.gbx4 = New System.Windows.Forms.GroupBox()
        Me.lblVol = New System.Windows.Forms.Label()
        Me.VolumeBar = New System.Windows.Forms.TrackBar()
        Me.btnTmpStop = New System.Windows.Forms.Button()
        Me.btnTmpStart = New System.Windows.Forms.Button()
        Me.btnPlayOff = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtSave = New System.Windows.Forms.TextBox()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.radioButton48 = New System.Windows.Forms.RadioButton()
        Me.radioButton44 = New System.Windows.Forms.RadioButton()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.radioButton_stereo = New System.Windows.Forms.RadioButton()
        Me.radioButton_mono = New System.Windows.Forms.RadioButton()
        Me.WMP4 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.CMS1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSM1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MS1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RPlay = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.RStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.RStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.pbxMini = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gbx1.SuspendLayout()
        CType(Me.WMP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx3.SuspendLayout()
        CType(Me.WMP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx2.SuspendLayout()
        CType(Me.WMP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx4.SuspendLayout()
        CType(Me.VolumeBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        CType(Me.WMP4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS1.SuspendLayout()
        Me.MS1.SuspendLayout()
        CType(Me.pbxMini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRef1
        '
        Me.btnRef1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRef1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRef1.Image = CType(resources.GetObject("btnRef1.Image"), System.Drawing.Image)
        Me.btnRef1.Location = New System.Drawing.Point(371, 17)
        Me.btnRef1.Name = "btnRef1"
        Me.btnRef1.Size = New System.Drawing.Size(41, 23)
        Me.btnRef1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnRef1, "メイン再生のファイルを参照します。")
        Me.btnRef1.UseVisualStyleBackColor = True
        '
        'txtRef1
        '
        Me.txtRef1.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtRef1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRef1.Location = New System.Drawing.Point(13, 18)
        Me.txtRef1.Multiline = True
        Me.txtRef1.Name = "txtRef1"
        Me.txtRef1.Size = New System.Drawing.Size(352, 19)
        Me.txtRef1.TabIndex = 1
        '
        'btnStop
        '
        Me.btnStop.BackgroundImage = CType(resources.GetObject("btnStop.BackgroundImage"), System.Drawing.Image)
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.Location = New System.Drawing.Point(191, 55)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(71, 25)
        Me.btnStop.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnStop, "録音や再生を停止します。")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.BackgroundImage = CType(resources.GetObject("btnStart.BackgroundImage"), System.Drawing.Image)
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Location = New System.Drawing.Point(25, 55)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(71, 25)
        Me.btnStart.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnStart, "mp3形式で録音します。")
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnPlay
        '
        Me.btnPlay.BackgroundImage = CType(resources.GetObject("btnPlay.BackgroundImage"), System.Drawing.Image)
        Me.btnPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlay.Enabled = False
        Me.btnPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlay.Location = New System.Drawing.Point(274, 55)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(71, 25)
        Me.btnPlay.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnPlay, "録音したファイルを再生します。")
        Me.btnPlay.UseVisualStyleBackColor = True
        '
        'btnRecording
        '
        Me.btnRecording.BackgroundImage = CType(resources.GetObject("btnRecording.BackgroundImage"), System.Drawing.Image)
        Me.btnRecording.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecording.Location = New System.Drawing.Point(25, 55)
        Me.btnRecording.Name = "btnRecording"
        Me.btnRecording.Size = New System.Drawing.Size(71, 25)
        Me.btnRecording.TabIndex = 3
        Me.btnRecording.UseVisualStyleBackColor = True
        Me.btnRecording.Visible = False
        '
        'OFD1
        '
        Me.OFD1.FileName = "OpenFileDialog1"
        Me.OFD1.RestoreDirectory = True
        '
        'gbx1
        '
        Me.gbx1.BackColor = System.Drawing.Color.Black
        Me.gbx1.Controls.Add(Me.chkPlayList)
        Me.gbx1.Controls.Add(Me.WMP1)
        Me.gbx1.Controls.Add(Me.btnRef1)
        Me.gbx1.Controls.Add(Me.txtRef1)
        Me.gbx1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx1.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx1.Location = New System.Drawing.Point(6, 27)
        Me.gbx1.Name = "gbx1"
        Me.gbx1.Size = New System.Drawing.Size(426, 118)
        Me.gbx1.TabIndex = 1
        Me.gbx1.TabStop = False
        Me.gbx1.Text = " [ メイン再生 ] "
        '
        'chkPlayList
        '
        Me.chkPlayList.AutoSize = True
        Me.chkPlayList.Location = New System.Drawing.Point(263, 43)
        Me.chkPlayList.Name = "chkPlayList"
        Me.chkPlayList.Size = New System.Drawing.Size(147, 16)
        Me.chkPlayList.TabIndex = 3
        Me.chkPlayList.Text = "リスト一覧による連続再生"
        Me.chkPlayList.UseVisualStyleBackColor = True
        '
        'WMP1
        '
        Me.WMP1.Enabled = True
        Me.WMP1.Location = New System.Drawing.Point(13, 43)
        Me.WMP1.Name = "WMP1"
        Me.WMP1.OcxState = CType(resources.GetObject("WMP1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMP1.Size = New System.Drawing.Size(399, 64)
        Me.WMP1.TabIndex = 2
        '
        'btnMessage
        '
        Me.btnMessage.BackColor = System.Drawing.Color.Black
        Me.btnMessage.BackgroundImage = CType(resources.GetObject("btnMessage.BackgroundImage"), System.Drawing.Image)
        Me.btnMessage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMessage.ForeColor = System.Drawing.Color.Black
        Me.btnMessage.Location = New System.Drawing.Point(12, 18)
        Me.btnMessage.Name = "btnMessage"
        Me.btnMessage.Size = New System.Drawing.Size(409, 70)
        Me.btnMessage.TabIndex = 8
        Me.btnMessage.UseVisualStyleBackColor = False
        Me.btnMessage.Visible = False
        '
        'gbx3
        '
        Me.gbx3.Controls.Add(Me.btnRef3)
        Me.gbx3.Controls.Add(Me.WMP3)
        Me.gbx3.Controls.Add(Me.txtRef3)
        Me.gbx3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx3.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx3.Location = New System.Drawing.Point(6, 382)
        Me.gbx3.Name = "gbx3"
        Me.gbx3.Size = New System.Drawing.Size(426, 124)
        Me.gbx3.TabIndex = 4
        Me.gbx3.TabStop = False
        Me.gbx3.Text = " [ サブ再生B ] "
        '
        'btnRef3
        '
        Me.btnRef3.BackColor = System.Drawing.Color.Black
        Me.btnRef3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRef3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRef3.Image = CType(resources.GetObject("btnRef3.Image"), System.Drawing.Image)
        Me.btnRef3.Location = New System.Drawing.Point(371, 20)
        Me.btnRef3.Name = "btnRef3"
        Me.btnRef3.Size = New System.Drawing.Size(41, 23)
        Me.btnRef3.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnRef3, "[サブ再生B] のファイルを参照します。")
        Me.btnRef3.UseVisualStyleBackColor = False
        '
        'WMP3
        '
        Me.WMP3.Enabled = True
        Me.WMP3.Location = New System.Drawing.Point(13, 42)
        Me.WMP3.Name = "WMP3"
        Me.WMP3.OcxState = CType(resources.GetObject("WMP3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMP3.Size = New System.Drawing.Size(399, 64)
        Me.WMP3.TabIndex = 2
        '
        'txtRef3
        '
        Me.txtRef3.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtRef3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRef3.Location = New System.Drawing.Point(13, 21)
        Me.txtRef3.Name = "txtRef3"
        Me.txtRef3.Size = New System.Drawing.Size(352, 19)
        Me.txtRef3.TabIndex = 1
        '
        'gbx2
        '
        Me.gbx2.Controls.Add(Me.btnRef2)
        Me.gbx2.Controls.Add(Me.WMP2)
        Me.gbx2.Controls.Add(Me.txtRef2)
        Me.gbx2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx2.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx2.Location = New System.Drawing.Point(6, 252)
        Me.gbx2.Name = "gbx2"
        Me.gbx2.Size = New System.Drawing.Size(426, 124)
        Me.gbx2.TabIndex = 3
        Me.gbx2.TabStop = False
        Me.gbx2.Text = " [ サブ再生A ] "
        '
        'btnRef2
        '
        Me.btnRef2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRef2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRef2.Image = CType(resources.GetObject("btnRef2.Image"), System.Drawing.Image)
        Me.btnRef2.Location = New System.Drawing.Point(371, 17)
        Me.btnRef2.Name = "btnRef2"
        Me.btnRef2.Size = New System.Drawing.Size(41, 23)
        Me.btnRef2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnRef2, "[サブ再生A] のファイルを参照します。")
        Me.btnRef2.UseVisualStyleBackColor = True
        '
        'WMP2
        '
        Me.WMP2.Enabled = True
        Me.WMP2.Location = New System.Drawing.Point(13, 42)
        Me.WMP2.Name = "WMP2"
        Me.WMP2.OcxState = CType(resources.GetObject("WMP2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMP2.Size = New System.Drawing.Size(399, 64)
        Me.WMP2.TabIndex = 2
        '
        'txtRef2
        '
        Me.txtRef2.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtRef2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRef2.Location = New System.Drawing.Point(13, 19)
        Me.txtRef2.Name = "txtRef2"
        Me.txtRef2.Size = New System.Drawing.Size(352, 19)
        Me.txtRef2.TabIndex = 1
        '
        'gbx4
        '
        Me.gbx4.Controls.Add(Me.btnMessage)
        Me.gbx4.Controls.Add(Me.lblVol)
        Me.gbx4.Controls.Add(Me.VolumeBar)
        Me.gbx4.Controls.Add(Me.btnTmpStop)
        Me.gbx4.Controls.Add(Me.btnTmpStart)
        Me.gbx4.Controls.Add(Me.btnPlay)
        Me.gbx4.Controls.Add(Me.btnPlayOff)
        Me.gbx4.Controls.Add(Me.btnSave)
        Me.gbx4.Controls.Add(Me.txtSave)
        Me.gbx4.Controls.Add(Me.btnStart)
        Me.gbx4.Controls.Add(Me.btnRecording)
        Me.gbx4.Controls.Add(Me.btnStop)
        Me.gbx4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx4.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx4.Location = New System.Drawing.Point(6, 151)
        Me.gbx4.Name = "gbx4"
        Me.gbx4.Size = New System.Drawing.Size(426, 96)
        Me.gbx4.TabIndex = 2
        Me.gbx4.TabStop = False
        Me.gbx4.Text = " [ 多重録音と再生 ] "
        '
        'lblVol
        '
        Me.lblVol.AutoSize = True
        Me.lblVol.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVol.Location = New System.Drawing.Point(390, 78)
        Me.lblVol.Name = "lblVol"
        Me.lblVol.Size = New System.Drawing.Size(22, 11)
        Me.lblVol.TabIndex = 10
        Me.lblVol.Text = "Vol."
        '
        'VolumeBar
        '
        Me.VolumeBar.AutoSize = False
        Me.VolumeBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VolumeBar.Location = New System.Drawing.Point(360, 60)
        Me.VolumeBar.Maximum = 100
        Me.VolumeBar.Name = "VolumeBar"
        Me.VolumeBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VolumeBar.Size = New System.Drawing.Size(60, 20)
        Me.VolumeBar.TabIndex = 9
        Me.VolumeBar.TickFrequency = 10
        Me.VolumeBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.VolumeBar, "音量を設定します。")
        '
        'btnTmpStop
        '
        Me.btnTmpStop.BackgroundImage = CType(resources.GetObject("btnTmpStop.BackgroundImage"), System.Drawing.Image)
        Me.btnTmpStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTmpStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTmpStop.Location = New System.Drawing.Point(108, 55)
        Me.btnTmpStop.Name = "btnTmpStop"
        Me.btnTmpStop.Size = New System.Drawing.Size(71, 25)
        Me.btnTmpStop.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnTmpStop, "再生を一時停止します。")
        Me.btnTmpStop.UseVisualStyleBackColor = True
        '
        'btnTmpStart
        '
        Me.btnTmpStart.BackgroundImage = CType(resources.GetObject("btnTmpStart.BackgroundImage"), System.Drawing.Image)
        Me.btnTmpStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTmpStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTmpStart.Location = New System.Drawing.Point(108, 55)
        Me.btnTmpStart.Name = "btnTmpStart"
        Me.btnTmpStart.Size = New System.Drawing.Size(71, 25)
        Me.btnTmpStart.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnTmpStart, "一時停止から再開します。")
        Me.btnTmpStart.UseVisualStyleBackColor = True
        '
        'btnPlayOff
        '
        Me.btnPlayOff.BackgroundImage = CType(resources.GetObject("btnPlayOff.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayOff.Enabled = False
        Me.btnPlayOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlayOff.Location = New System.Drawing.Point(274, 55)
        Me.btnPlayOff.Name = "btnPlayOff"
        Me.btnPlayOff.Size = New System.Drawing.Size(71, 25)
        Me.btnPlayOff.TabIndex = 6
        Me.btnPlayOff.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(371, 18)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(41, 23)
        Me.btnSave.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnSave, "録音・再生のファイルを参照します。")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtSave
        '
        Me.txtSave.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSave.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSave.Location = New System.Drawing.Point(13, 20)
        Me.txtSave.Name = "txtSave"
        Me.txtSave.Size = New System.Drawing.Size(352, 19)
        Me.txtSave.TabIndex = 0
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.radioButton48)
        Me.groupBox1.Controls.Add(Me.radioButton44)
        Me.groupBox1.Location = New System.Drawing.Point(479, 382)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(119, 57)
        Me.groupBox1.TabIndex = 31
        Me.groupBox1.TabStop = False
        '
        'radioButton48
        '
        Me.radioButton48.AutoSize = True
        Me.radioButton48.Location = New System.Drawing.Point(7, 36)
        Me.radioButton48.Name = "radioButton48"
        Me.radioButton48.Size = New System.Drawing.Size(66, 16)
        Me.radioButton48.TabIndex = 7
        Me.radioButton48.Text = "48000Hz"
        Me.radioButton48.UseVisualStyleBackColor = True
        '
        'radioButton44
        '
        Me.radioButton44.AutoSize = True
        Me.radioButton44.Checked = True
        Me.radioButton44.Location = New System.Drawing.Point(7, 14)
        Me.radioButton44.Name = "radioButton44"
        Me.radioButton44.Size = New System.Drawing.Size(66, 16)
        Me.radioButton44.TabIndex = 6
        Me.radioButton44.TabStop = True
        Me.radioButton44.Text = "44100Hz"
        Me.radioButton44.UseVisualStyleBackColor = True
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.radioButton_stereo)
        Me.groupBox2.Controls.Add(Me.radioButton_mono)
        Me.groupBox2.Location = New System.Drawing.Point(479, 449)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(119, 57)
        Me.groupBox2.TabIndex = 32
        Me.groupBox2.TabStop = False
        '
        'radioButton_stereo
        '
        Me.radioButton_stereo.AutoSize = True
        Me.radioButton_stereo.Checked = True
        Me.radioButton_stereo.Location = New System.Drawing.Point(7, 35)
        Me.radioButton_stereo.Name = "radioButton_stereo"
        Me.radioButton_stereo.Size = New System.Drawing.Size(59, 16)
        Me.radioButton_stereo.TabIndex = 7
        Me.radioButton_stereo.TabStop = True
        Me.radioButton_stereo.Text = "ステレオ"
        Me.radioButton_stereo.UseVisualStyleBackColor = True
        '
        'radioButton_mono
        '
        Me.radioButton_mono.AutoSize = True
        Me.radioButton_mono.Location = New System.Drawing.Point(7, 14)
        Me.radioButton_mono.Name = "radioButton_mono"
        Me.radioButton_mono.Size = New System.Drawing.Size(58, 16)
        Me.radioButton_mono.TabIndex = 6
        Me.radioButton_mono.Text = "モノラル"
        Me.radioButton_mono.UseVisualStyleBackColor = True
        '
        'WMP4
        '
        Me.WMP4.Enabled = True
        Me.WMP4.Location = New System.Drawing.Point(19, 589)
        Me.WMP4.Name = "WMP4"
        Me.WMP4.OcxState = CType(resources.GetObject("WMP4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMP4.Size = New System.Drawing.Size(397, 64)
        Me.WMP4.TabIndex = 33
        '
        'CMS1
        '
        Me.CMS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM1})
        Me.CMS1.Name = "CMS1"
        Me.CMS1.Size = New System.Drawing.Size(95, 26)
        Me.CMS1.Text = "環境設定"
        '
        'TSM1
        '
        Me.TSM1.Name = "TSM1"
        Me.TSM1.Size = New System.Drawing.Size(94, 22)
        Me.TSM1.Text = "終了"
        '
        'MS1
        '
        Me.MS1.BackColor = System.Drawing.Color.Transparent
        Me.MS1.BackgroundImage = CType(resources.GetObject("MS1.BackgroundImage"), System.Drawing.Image)
        Me.MS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.MS1.Location = New System.Drawing.Point(0, 0)
        Me.MS1.Name = "MS1"
        Me.MS1.Size = New System.Drawing.Size(439, 24)
        Me.MS1.Stretch = False
        Me.MS1.TabIndex = 0
        Me.MS1.Text = "メニュー"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM2, Me.TSM4, Me.TSM3})
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeyDisplayString = "M"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripMenuItem1.Text = "メニュー(&M)"
        '
        'TSM2
        '
        Me.TSM2.BackColor = System.Drawing.SystemColors.Control
        Me.TSM2.ForeColor = System.Drawing.Color.Black
        Me.TSM2.Image = CType(resources.GetObject("TSM2.Image"), System.Drawing.Image)
        Me.TSM2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSM2.ImageTransparentColor = System.Drawing.Color.White
        Me.TSM2.Name = "TSM2"
        Me.TSM2.Size = New System.Drawing.Size(134, 22)
        Me.TSM2.Text = "環境設定(&O)"
        Me.TSM2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSM2.ToolTipText = "環境設定を行ないます。"
        '
        'TSM4
        '
        Me.TSM4.ForeColor = System.Drawing.Color.Black
        Me.TSM4.Image = CType(resources.GetObject("TSM4.Image"), System.Drawing.Image)
        Me.TSM4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSM4.ImageTransparentColor = System.Drawing.Color.White
        Me.TSM4.Name = "TSM4"
        Me.TSM4.Size = New System.Drawing.Size(134, 22)
        Me.TSM4.Text = "初期化(&I)"
        Me.TSM4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSM4.ToolTipText = "再生ファイルや録音ファイルの設定を初期化します。"
        '
        'TSM3
        '
        Me.TSM3.BackColor = System.Drawing.SystemColors.Control
        Me.TSM3.ForeColor = System.Drawing.Color.Black
        Me.TSM3.Image = CType(resources.GetObject("TSM3.Image"), System.Drawing.Image)
        Me.TSM3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSM3.ImageTransparentColor = System.Drawing.Color.White
        Me.TSM3.Name = "TSM3"
        Me.TSM3.Size = New System.Drawing.Size(134, 22)
        Me.TSM3.Text = "終　了(&X)"
        Me.TSM3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSM3.ToolTipText = "プログラムを終了します。"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RPlay, Me.RTStop, Me.RStop, Me.RStart})
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripMenuItem2.Text = "操作(&C)"
        '
        'RPlay
        '
        Me.RPlay.BackColor = System.Drawing.SystemColors.Control
        Me.RPlay.ForeColor = System.Drawing.Color.Black
        Me.RPlay.Image = CType(resources.GetObject("RPlay.Image"), System.Drawing.Image)
        Me.RPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RPlay.ImageTransparentColor = System.Drawing.Color.White
        Me.RPlay.Name = "RPlay"
        Me.RPlay.Size = New System.Drawing.Size(134, 22)
        Me.RPlay.Text = "再生(&S)"
        Me.RPlay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RPlay.ToolTipText = "録音したmp3ファイルを再生します。"
        '
        'RTStop
        '
        Me.RTStop.BackColor = System.Drawing.SystemColors.Control
        Me.RTStop.Image = CType(resources.GetObject("RTStop.Image"), System.Drawing.Image)
        Me.RTStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTStop.ImageTransparentColor = System.Drawing.Color.White
        Me.RTStop.Name = "RTStop"
        Me.RTStop.Size = New System.Drawing.Size(134, 22)
        Me.RTStop.Text = "一時停止(&T)"
        Me.RTStop.ToolTipText = "一時停止・再開を設定します。"
        '
        'RStop
        '
        Me.RStop.BackColor = System.Drawing.SystemColors.Control
        Me.RStop.Image = CType(resources.GetObject("RStop.Image"), System.Drawing.Image)
        Me.RStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RStop.ImageTransparentColor = System.Drawing.Color.White
        Me.RStop.Name = "RStop"
        Me.RStop.Size = New System.Drawing.Size(134, 22)
        Me.RStop.Text = "停止(&P)"
        Me.RStop.ToolTipText = "録音や再生を停止します。"
        '
        'RStart
        '
        Me.RStart.BackColor = System.Drawing.SystemColors.Control
        Me.RStart.ForeColor = System.Drawing.Color.Black
        Me.RStart.Image = CType(resources.GetObject("RStart.Image"), System.Drawing.Image)
        Me.RStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RStart.ImageTransparentColor = System.Drawing.Color.White
        Me.RStart.Name = "RStart"
        Me.RStart.ShortcutKeyDisplayString = ""
        Me.RStart.Size = New System.Drawing.Size(134, 22)
        Me.RStart.Text = "録音開始(&R)"
        Me.RStart.ToolTipText = "録音を開始します。"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerMenu})
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuItem3.Text = "ヘルプ(&H)"
        '
        'VerMenu
        '
        Me.VerMenu.Name = "VerMenu"
        Me.VerMenu.Size = New System.Drawing.Size(155, 22)
        Me.VerMenu.Text = "バージョン情報(&V)"
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.Color.Transparent
        Me.btnEnd.BackgroundImage = CType(resources.GetObject("btnEnd.BackgroundImage"), System.Drawing.Image)
        Me.btnEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnd.Location = New System.Drawing.Point(345, 530)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(71, 25)
        Me.btnEnd.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnEnd, "プログラムを終了します。")
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'pbxMini
        '
        Me.pbxMini.BackgroundImage = CType(resources.GetObject("pbxMini.BackgroundImage"), System.Drawing.Image)
        Me.pbxMini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxMini.Location = New System.Drawing.Point(411, 7)
        Me.pbxMini.Name = "pbxMini"
        Me.pbxMini.Size = New System.Drawing.Size(20, 20)
        Me.pbxMini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxMini.TabIndex = 34
        Me.pbxMini.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxMini, "最小化します。")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 516)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 54)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'frmPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(439, 570)
        Me.Controls.Add(Me.pbxMini)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MS1)
        Me.Controls.Add(Me.WMP4)
        Me.Controls.Add(Me.gbx2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.gbx3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.gbx1)
        Me.Controls.Add(Me.gbx4)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MS1
        Me.MaximizeBox = False
        Me.Name = "frmPlayer"
        Me.Text = " BrainFusion Ver.2.0 --- Multi Sounds Recorder"
        Me.gbx1.ResumeLayout(False)
        Me.gbx1.PerformLayout()
        CType(Me.WMP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx3.ResumeLayout(False)
        Me.gbx3.PerformLayout()
        CType(Me.WMP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx2.ResumeLayout(False)
        Me.gbx2.PerformLayout()
        CType(Me.WMP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx4.ResumeLayout(False)
        Me.gbx4.PerformLayout()
        CType(Me.VolumeBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.WMP4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS1.ResumeLayout(False)
        Me.MS1.ResumeLayout(False)
        Me.MS1.PerformLayout()
        CType(Me.pbxMini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents SFD1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents btnStart As System.Windows.Forms.Button
    Private WithEvents btnPlay As System.Windows.Forms.Button
    Private WithEvents btnRecording As System.Windows.Forms.Button
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents gbx1 As System.Windows.Forms.GroupBox
    Friend WithEvents WMP1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents gbx3 As System.Windows.Forms.GroupBox
    Private WithEvents btnRef3 As System.Windows.Forms.Button
    Friend WithEvents WMP3 As AxWMPLib.AxWindowsMediaPlayer
    Private WithEvents txtRef3 As System.Windows.Forms.TextBox
    Friend WithEvents gbx2 As System.Windows.Forms.GroupBox
    Private WithEvents btnRef2 As System.Windows.Forms.Button
    Friend WithEvents WMP2 As AxWMPLib.AxWindowsMediaPlayer
    Private WithEvents txtRef2 As System.Windows.Forms.TextBox
    Friend WithEvents gbx4 As System.Windows.Forms.GroupBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton48 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton44 As System.Windows.Forms.RadioButton
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton_stereo As System.Windows.Forms.RadioButton
    Private WithEvents radioButton_mono As System.Windows.Forms.RadioButton
    Private WithEvents btnSave As System.Windows.Forms.Button
    Private WithEvents txtSave As System.Windows.Forms.TextBox
    Friend WithEvents WMP4 As AxWMPLib.AxWindowsMediaPlayer
    Private WithEvents btnPlayOff As System.Windows.Forms.Button
    Friend WithEvents CMS1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MS1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnMessage As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RPlay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTStop As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnEnd As System.Windows.Forms.Button
    Private WithEvents btnTmpStop As System.Windows.Forms.Button
    Private WithEvents btnTmpStart As System.Windows.Forms.Button
    Friend WithEvents TSM4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolumeBar As System.Windows.Forms.TrackBar
    Friend WithEvents chkPlayList As System.Windows.Forms.CheckBox
    Public WithEvents txtRef1 As System.Windows.Forms.TextBox
    Public WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents btnRef1 As System.Windows.Forms.Button
    Friend WithEvents lblVol As System.Windows.Forms.Label
    Friend WithEvents pbxMini As System.Windows.Forms.PictureBox
End Class
