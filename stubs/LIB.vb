' Replacement for the outside recording library [LIB]. The format helper and the WAV writer are
' real; the sound input device is a stand-in, since these machines have none: it produces a
' 440 Hz tone in the format asked for, in real time.
Imports System.IO

Namespace [LIB]

    Public Interface IPCMRecorder
        Sub PCMData(ByVal pcm() As Byte)
    End Interface

    Public Class MMSYSTEM
        Public Structure WAVEFORMATEX
            Public wFormatTag As Short
            Public nChannels As Short
            Public nSamplesPerSec As Integer
            Public nAvgBytesPerSec As Integer
            Public nBlockAlign As Short
            Public wBitsPerSample As Short
            Public cbSize As Short
        End Structure
    End Class

    Public Class WinMMHelper
        Public Shared Function WAVEFORMATEX_PCM(ByVal channels As Integer, ByVal samplingRate As Integer, ByVal bitsPerSample As Integer) As MMSYSTEM.WAVEFORMATEX
            Dim wfx As New MMSYSTEM.WAVEFORMATEX()
            wfx.wFormatTag = 1
            wfx.nChannels = CShort(channels)
            wfx.nSamplesPerSec = samplingRate
            wfx.wBitsPerSample = CShort(bitsPerSample)
            wfx.nBlockAlign = CShort(channels * bitsPerSample \ 8)
            wfx.nAvgBytesPerSec = samplingRate * wfx.nBlockAlign
            Return wfx
        End Function
    End Class

    ''' <summary>
    ''' Hands 16-bit PCM to the recorder's PCMData on the UI thread that called Start, a buffer
    ''' about every 100 ms, until Stop.
    ''' </summary>
    Public Class PCMRecorder
        Private ReadOnly recorder As IPCMRecorder
        Private WithEvents tick As Timer
        Private ReadOnly clock As New Diagnostics.Stopwatch()
        Private channels As Integer
        Private samplingRate As Integer
        Private samplesDone As Long

        ' The owner window gets the buffers as window messages: here the timer's, on its UI thread.
        Public Sub New(ByVal owner As Control, ByVal recorder As IPCMRecorder)
            Me.recorder = recorder
        End Sub

        Public Sub Start(ByVal channels As Integer, ByVal samplingRate As Integer)
            Me.channels = channels
            Me.samplingRate = samplingRate
            samplesDone = 0
            clock.Restart()
            tick = New Timer() With {.Interval = 100}
            tick.Start()
        End Sub

        Public Sub [Stop]()
            If tick Is Nothing Then Return
            tick.Dispose()
            tick = Nothing
        End Sub

        Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
            Dim upTo As Long = clock.ElapsedTicks * samplingRate \ Diagnostics.Stopwatch.Frequency
            Dim pcm((upTo - samplesDone) * channels * 2 - 1) As Byte
            Dim i As Integer = 0
            For n As Long = samplesDone To upTo - 1
                Dim sample As Short = CShort(8000 * Math.Sin(2 * Math.PI * 440 * n / samplingRate))
                For c As Integer = 1 To channels
                    pcm(i) = CByte(sample And &HFF)
                    pcm(i + 1) = CByte((sample >> 8) And &HFF)
                    i += 2
                Next
            Next
            samplesDone = upTo
            recorder.PCMData(pcm)
        End Sub
    End Class

    Namespace RIFF

        ''' <summary>
        ''' Writes a RIFF/WAVE file: the fmt chunk from the format, then the data; Close sets the
        ''' RIFF and data sizes.
        ''' </summary>
        Public Class WavWriter
            Private ReadOnly writer As BinaryWriter
            Private dataSize As Integer

            Public Sub New(ByVal path As String, ByVal wfx As MMSYSTEM.WAVEFORMATEX)
                writer = New BinaryWriter(New FileStream(path, FileMode.Create, FileAccess.Write, FileShare.Read))
                writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
                writer.Write(0)
                writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                writer.Write(16)
                writer.Write(wfx.wFormatTag)
                writer.Write(wfx.nChannels)
                writer.Write(wfx.nSamplesPerSec)
                writer.Write(wfx.nAvgBytesPerSec)
                writer.Write(wfx.nBlockAlign)
                writer.Write(wfx.wBitsPerSample)
                writer.Write(Text.Encoding.ASCII.GetBytes("data"))
                writer.Write(0)
            End Sub

            Public Sub Write(ByVal data() As Byte, ByVal length As Integer)
                writer.Write(data, 0, length)
                dataSize += length
            End Sub

            Public Sub Close()
                writer.Seek(4, SeekOrigin.Begin)
                writer.Write(36 + dataSize)
                writer.Seek(40, SeekOrigin.Begin)
                writer.Write(dataSize)
                writer.Close()
            End Sub
        End Class

    End Namespace

End Namespace
