Option Strict On
Option Explicit On


Namespace My

    'メモ: このファイルは自動生成されました。直接変更しないでください。変更するには、
    ' プロジェクト デザイナーを使用します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' A second copy hands over to the first and ends. (Under Mono the process-name check in
            ' Form1_Load cannot see other copies: Mono names them after its runtime.)
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BrainFusion.frmPlayer
        End Sub
    End Class
End Namespace
