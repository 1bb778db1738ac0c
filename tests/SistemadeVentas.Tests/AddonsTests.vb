''' <summary>
''' The add-ons of config.ini (ADD_ON_1..5) on the main window: FrmMenuPrincipal.Actualiza_Botones_Addons
''' shows a button for each program that exists, and its click starts that program with the session's
''' arguments (ejecutar_addon), as the ribbon's Add-ons tab does.
''' </summary>
Public Class AddonsTests

    <Fact>
    Public Sub Addon_SuBotonArrancaElProgramaConLosArgumentosDeLaSesion()
        Using bd As New BaseDemo()
            Dim carpeta = Path.Combine(Path.GetTempPath(), "addon-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(carpeta)
            Dim programa = Path.Combine(carpeta, "addon.sh")
            File.WriteAllText(programa, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & Path.Combine(carpeta, "args.txt") & """" & vbLf)
            Process.Start("chmod", "+x """ & programa & """").WaitForExit()
            Try
                Dim menu As Object = Nothing
                ' the main window's designer code needs a single-threaded apartment, as the program's own thread
                Dim sta As New Threading.Thread(Sub() menu = bd.Formulario("FrmMenuPrincipal"))
                sta.SetApartmentState(Threading.ApartmentState.STA)
                sta.Start()
                sta.Join()
                ' the program's start-up registers the icon stand-in (ApplicationEvents.vb)
                Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(menu.GetType().Assembly.Location), "MonoIcons.dll")).
                    GetType("MonoIcons.AssociatedIcons").GetMethod("Register").Invoke(Nothing, Nothing)
                bd.Variable("ruta_addon1") = programa
                bd.Variable("desc_addon1") = "Inventario"
                bd.Variable("ruta_addon2") = Path.Combine(carpeta, "no-existe")
                menu.Actualiza_Botones_Addons()
                Dim boton = menu.GetType().GetField("_ButtonItemAddon1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu)
                Assert.Equal("Inventario", boton.Text)

                ' ten clicks while other processes start and end, as the listing of processes runs
                Dim otros = Process.Start("sh", "-c ""while :; do /bin/true; done""")
                For i = 1 To 10
                    menu.GetType().GetMethod("ButtonItemAddon1_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {Nothing, EventArgs.Empty})
                Next
                otros.Kill()
                Dim args = Path.Combine(carpeta, "args.txt")
                Dim limite = Date.Now.AddSeconds(20)
                While Not (File.Exists(args) AndAlso File.ReadAllLines(args).Length = 10) AndAlso Date.Now < limite
                    Threading.Thread.Sleep(200)
                End While
                Assert.Equal(10, File.ReadAllLines(args).Length)
                Assert.StartsWith(CStr(bd.Variable("mi_Servidor")) & "&&&sa&&&", File.ReadAllText(args))
                menu.Dispose()
            Finally
                Directory.Delete(carpeta, True)
            End Try
        End Using
    End Sub

End Class
