Namespace My

    'アプリケーション フレームワーク: メイン フォームは PD_ChColor、終了時に My.Settings を保存します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PD_ChColor.PD_ChColor
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As Global.System.EventArgs) Handles Me.Shutdown
            If Me.SaveMySettingsOnExit Then My.Settings.Save()
        End Sub
    End Class
End Namespace
