Namespace My.DTE.Estructuras.Empresa

    ''' <summary>
    ''' The issuing company of the electronic documents (DTE), as ClsDocumentos, clsEnviarDTE and
    ''' the DTE grids read it. Actualizar loads it from the registered company (Registro) at start-up.
    ''' </summary>
    Public Module mdlEmpresa

        Public Property Rut As String = ""
        Public Property DV As String = ""
        Public Property RazonSocial As String = ""
        Public Property GiroComercial As String = ""
        Public Property Comuna As String = ""
        Public Property Direccion As String = ""
        Public Property FechaResolucionFactura As Date
        Public Property NumeroResolucionFactura As String = ""
        Public Property DatosOK As Boolean

        Public Sub Actualizar(ByVal rutEmpresa As String)
            Rut = rutEmpresa.Trim
            Dim unRegistro As New Registro(MdlVariables.StrCon)
            DatosOK = unRegistro.Leer()
            If Not DatosOK Then Exit Sub
            DV = unRegistro.digemp
            RazonSocial = unRegistro.empresa
            GiroComercial = unRegistro.giremp
            Comuna = unRegistro.comuna
            ' The address is the one of the point of sale's branch (LOCAL_DEFAULT), as the
            ' documents' issuer address is read elsewhere (Registro.Leer_Sucursal).
            Dim ini As New CIniClass With {.Archivo = MdlVariables.dirini}
            unRegistro.codsuc = ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", "0")
            If unRegistro.Leer_Sucursal(0) Then Direccion = unRegistro.dirsuc
            If IsDate(unRegistro.fecha_resol) Then FechaResolucionFactura = CDate(unRegistro.fecha_resol)
            NumeroResolucionFactura = unRegistro.numero_resol
        End Sub

    End Module

End Namespace
