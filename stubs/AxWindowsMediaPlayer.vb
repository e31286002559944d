' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), a COM renderer that does not
' exist here. It plays nothing: a plain state machine with a clock, with the media's length read
' by Debian's mediainfo, raising PlayStateChange as the real control does.
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Globalization

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class WMPSettings
        Public autoStart As Boolean = True
        Public rate As Double = 1
        Public balance As Integer
        Public volume As Integer = 50
        Friend [loop] As Boolean

        Public Sub setMode(ByVal modeName As String, ByVal value As Boolean)
            ' Only the loop mode is kept here; any other mode name is ignored in this stub, unlike
            ' the real control, which also takes modes such as shuffle and autoRewind.
            If modeName = "loop" Then [loop] = value
        End Sub
    End Class

    Public Class WMPControls
        Private ReadOnly player As AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            player.Play()
        End Sub

        Public Sub pause()
            player.Pause()
        End Sub

        Public Sub [stop]()
            player.StopMedia()
        End Sub
    End Class

    ''' <summary>
    ''' playState: 0 undefined, 1 stopped, 2 paused, 3 playing, 8 media ended.
    ''' </summary>
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Public ReadOnly settings As New WMPSettings()
        Public ReadOnly Ctlcontrols As WMPControls
        Public OcxState As AxHost.State

        Private mURL As String = ""
        Private mState As Integer
        Private mLength As Double = -1
        Private mPosition As Double
        Private ReadOnly clock As New Stopwatch()
        Private WithEvents tick As New Timer() With {.Interval = 50}

        Public Sub New()
            Ctlcontrols = New WMPControls(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property playState() As Integer
            Get
                Return mState
            End Get
        End Property

        Public Property URL() As String
            Get
                Return mURL
            End Get
            Set(ByVal value As String)
                If mState = 2 OrElse mState = 3 Then StopMedia()
                mURL = If(value, "")
                mLength = -1
                mPosition = 0
                Invalidate()
                If mURL <> "" AndAlso settings.autoStart Then Play()
            End Set
        End Property

        ' The media's length in milliseconds, or 0 when mediainfo cannot read it.
        Private Function MediaLength() As Double
            If mLength < 0 Then
                mLength = 0
                If IO.File.Exists(mURL) Then
                    Try
                        Dim info As New ProcessStartInfo("mediainfo", "--Output=General;%Duration% """ & mURL & """")
                        info.UseShellExecute = False
                        info.RedirectStandardOutput = True
                        Using p As Process = Process.Start(info)
                            Dim text As String = p.StandardOutput.ReadToEnd().Trim()
                            p.WaitForExit()
                            Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, mLength)
                        End Using
                    Catch
                    End Try
                End If
            End If
            Return mLength
        End Function

        Friend Sub Play()
            ' Nothing starts unless the file exists and mediainfo reports a length above zero,
            ' because this stub plays no sound and only the clock reaching that length can end the
            ' media.
            If mState = 3 OrElse MediaLength() <= 0 Then Return
            clock.Restart()
            tick.Start()
            SetState(3)
        End Sub

        Friend Sub Pause()
            If mState <> 3 Then Return
            Advance()
            tick.Stop()
            SetState(2)
        End Sub

        Friend Sub StopMedia()
            If mState <> 2 AndAlso mState <> 3 Then Return
            tick.Stop()
            mPosition = 0
            SetState(1)
        End Sub

        Private Sub Advance()
            mPosition += clock.Elapsed.TotalMilliseconds * settings.rate
            clock.Restart()
        End Sub

        Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
            Advance()
            If mPosition < mLength Then Return
            mPosition = 0
            If settings.loop Then Return
            tick.Stop()
            SetState(8)
            ' A handler of the end may already have started other media.
            If mState = 8 Then SetState(1)
        End Sub

        Private Sub SetState(ByVal state As Integer)
            mState = state
            Invalidate()
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        ''' <summary>
        ''' Only the file name and the state code are drawn, where the real control shows its own
        ''' video area and transport buttons.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.DimGray)
            TextRenderer.DrawText(e.Graphics, IO.Path.GetFileName(mURL) & " [" & mState & "]", Font, ClientRectangle, Color.White, TextFormatFlags.Left)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tick.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
