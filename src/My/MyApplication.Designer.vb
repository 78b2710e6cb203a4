Namespace My

    Partial Friend Class MyApplication

        Private _settings As SettingsStore
        Friend _startTime As DateTime = Now
        Friend _shutdownTime As DateTime

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Coolbarz.frmMain
        End Sub

    End Class

End Namespace
