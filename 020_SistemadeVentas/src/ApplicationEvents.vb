Namespace My

    Partial Friend Class MyApplication

        ' Before the main form loads: lets FrmMenuPrincipal's ElraRaInstalled find the Windows
        ' Installer classes by ProgId under Mono (does nothing on Windows).
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            WindowsInstaller.Installer.Register()
            MonoSerialEvents.SerialEvents.Register() ' FrmPtbk's SerialPort raises DataReceived under Mono too
            MonoSerialEvents.GridColumns.Register() ' the grids find a column by name in any case, take a check box's click, scroll past hidden columns, keep frozen ones, size AllCells columns to their rows, keep a bound grid's columns when its window is made and Tab over the shown cells only under Mono too
            MonoSerialEvents.FormFinalizer.Register() ' a dialog collected undisposed leaves its owner and the forms it owns alone under Mono too, as on Windows
            MonoSerialEvents.ListValues.Register() ' a combo's SelectedValue finds its row by the column's type, and an up-down box shows its value beside its arrows and selects it when it first takes the focus, and a date box selects its first part when it takes the focus, so digits typed after Tab go into it, under Mono too
            MonoSerialEvents.FormFocus.Register() ' a closed dialog gives the keyboard back to the form it came from, a control takes it only on a shown window, and the keys that SendKeys sends reach the focused control, under Mono too, as on Windows
            MonoSerialEvents.FormKeys.Register() ' a control disabled while it has the focus passes it on, and Enter in a box clicks the form's AcceptButton with the focus left in the box, and a letter that names no button of a message box does nothing, under Mono too, as on Windows
            MonoSerialEvents.AnsiStrings.Register() ' a string given to unmanaged code as ANSI (PrintRaw's receipts) is in the ANSI code page, a byte a character, under Mono too, as on Windows
            MonoIcons.AssociatedIcons.Register() ' the add-on buttons' icons under Mono
        End Sub

    End Class

End Namespace
