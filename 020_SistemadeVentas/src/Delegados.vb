''' <summary>Work handed to the UI thread with Invoke (FrmPosAutoServicio, PanelPrincipal).</summary>
Public Delegate Sub cambioVista()
Public Delegate Sub UpdateUI()
