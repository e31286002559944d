Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the tests on one UI thread, as the program runs, and answers its modal windows: each one
''' that opens takes the next queued answer (OK when none is queued), and its message or title is
''' kept in Shown.
''' </summary>
Friend Module UI
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Host As Control = StartHost()
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Function StartHost() As Control
        Dim made As New ManualResetEvent(False)
        Dim c As Control = Nothing
        Dim t As New Thread(Sub()
                                c = New Control()
                                c.CreateControl()
                                Dim watch As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler watch.Tick, AddressOf Watch_Tick
                                watch.Start()
                                made.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not made.WaitOne(60000) Then Throw New TimeoutException("The UI thread did not start.")
        Return c
    End Function

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Answered.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Answered.Add(f) Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", Flags)
                Shown.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.BeginInvoke(If(Answers.Count > 0, Answers.Dequeue(), Sub(x As Form) x.DialogResult = DialogResult.OK), f)
            End If
        Next
    End Sub

    ''' <summary>Runs the body on the UI thread; a failed assertion fails the test.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Lets the windows work until the condition holds, or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse clock.ElapsedMilliseconds > ms
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Public Sub Wait(ByVal ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    ''' <summary>The next modal window is answered with this result.</summary>
    Public Sub Reply(ByVal result As DialogResult)
        Answers.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>The next modal window is handed to this answer.</summary>
    Public Sub Answer(ByVal handle As Action(Of Form))
        Answers.Enqueue(handle)
    End Sub

    ''' <summary>The next file or folder dialog is answered with this path, as a user picks it.</summary>
    Public Sub Choose(ByVal path As String)
        Answers.Enqueue(Sub(f)
                            Dim dialog As Object = f.GetType().GetField("owner", Flags).GetValue(f)
                            If TypeOf dialog Is FileDialog Then
                                GetType(FileDialog).GetField("fileNames", Flags).SetValue(dialog, New String() {path})
                                GetType(FileDialog).GetField("disable_form_closed_event", Flags).SetValue(dialog, True)
                            Else
                                GetType(FolderBrowserDialog).GetField("selectedPath", Flags).SetValue(dialog, path)
                            End If
                            f.DialogResult = DialogResult.OK
                        End Sub)
    End Sub

    ''' <summary>A control of the form by its name, private ones included.</summary>
    Public Function Ctl(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does, through its On... method.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Flags).Invoke(target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does, from the settings now in the registry, after
    ''' the windows of an earlier start are gone.
    ''' </summary>
    Public Function StartPlayer() As Global.BrainFusion.frmPlayer
        CloseWindows()
        Global.BrainFusion.My.MyProject.Forms.frmPlayer.Show()
        Return Global.BrainFusion.My.MyProject.Forms.frmPlayer
    End Function

    Public Sub CloseWindows()
        Global.BrainFusion.My.MyProject.Forms.frmPlayer = Nothing
        Global.BrainFusion.My.MyProject.Forms.frmPlayList = Nothing
        Global.BrainFusion.My.MyProject.Forms.frmEnvironment = Nothing
    End Sub

    Public Function ListWindow() As Global.BrainFusion.frmPlayList
        Return Global.BrainFusion.My.MyProject.Forms.frmPlayList
    End Function

    ''' <summary>The program's settings key in the registry.</summary>
    Public Function Settings() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\BelviZo\MSR")
    End Function

    ''' <summary>Writes settings as an earlier run left them: name, value, name, value...</summary>
    Public Sub Seed(ByVal ParamArray pairs() As Object)
        If Registry.CurrentUser.OpenSubKey("Software\BelviZo\MSR") Is Nothing Then SetInitialize()
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Settings().SetValue(CStr(pairs(i)), pairs(i + 1))
        Next
    End Sub

    Public Function ListFile() As String
        Return IO.Path.Combine(Application.StartupPath, "PlayList.txt")
    End Function

    ''' <summary>A path in this run's own temporary folder.</summary>
    Public Function Temp(ByVal name As String) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "bf-" & Process.GetCurrentProcess().Id, name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Return path
    End Function

    ''' <summary>A silent WAV file of the given length, as a backing track or a recording.</summary>
    Public Function Media(ByVal name As String, ByVal ms As Integer) As String
        Dim path As String = Temp(name)
        Dim writer As New [LIB].RIFF.WavWriter(path, [LIB].WinMMHelper.WAVEFORMATEX_PCM(1, 8000, 16))
        writer.Write(New Byte(ms * 16 - 1) {}, ms * 16)
        writer.Close()
        Return path
    End Function

    ''' <summary>The length of a media file in ms, as mediainfo reads it.</summary>
    Public Function Duration(ByVal path As String) As Double
        Dim info As New ProcessStartInfo("mediainfo", "--Output=General;%Duration% """ & path & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Return Double.Parse(p.StandardOutput.ReadToEnd(), Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function
End Module

''' <summary>Each test starts from no settings and no saved list, and leaves no window open.</summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Protected Sub New()
        Registry.CurrentUser.DeleteSubKeyTree("Software\BelviZo\MSR", False)
        IO.File.Delete(ListFile())
        Shown.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run(AddressOf CloseWindows)
    End Sub
End Class
