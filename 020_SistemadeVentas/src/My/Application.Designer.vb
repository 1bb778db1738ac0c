Namespace My

    ' The application framework settings (MyType WindowsForms): the VB start-up creates the main
    ' form through its default instance, so FrmMenuPrincipal is the window the code reaches as
    ' FrmMenuPrincipal.*; FrmSplash shows while it loads.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Sistema_de_Ventas.FrmMenuPrincipal
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.Sistema_de_Ventas.FrmSplash
        End Sub

    End Class

End Namespace
