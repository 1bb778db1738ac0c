' The program's assembly information. The start-up compares the version with VenParametros.version
' (FrmMenuPrincipal.Load.vb); ProductName and ProductVersion name the POS pipe, the balloons and the
' update prompt.
<Assembly: System.Reflection.AssemblyTitle("Sistema de Ventas")>
<Assembly: System.Reflection.AssemblyProduct("Sistema de Ventas")>
<Assembly: System.Reflection.AssemblyVersion("1.0.0.0")>
<Assembly: System.Reflection.AssemblyFileVersion("1.0.0.0")>
