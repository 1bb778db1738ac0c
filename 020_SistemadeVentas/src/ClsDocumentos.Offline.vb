Partial Public Class clsEmitirDTE

    ''' <summary>
    ''' Offline issue (DteOffiline): the DTE is generated, stamped and signed but not sent, and stored (VenDte); its
    ''' offline file (OfflineDto) goes to ElraRa's pending folder (carpetaOffline\0_Pendientes), named
    ''' &lt;rut&gt;;&lt;coddoc&gt;;&lt;codsii&gt;;&lt;folio&gt;, and ElraRa stores it in the global database when it can. A and B,
    ''' the company's RUT and connection string, are encrypted with ElraRa's key (DTE_OFFLINE_CLAVE).
    ''' </summary>
    Public Sub GenerarDTE_Offline(ByVal coddoc As String, ByVal correo As String)
        Dim clave = Environment.GetEnvironmentVariable("DTE_OFFLINE_CLAVE")
        If String.IsNullOrEmpty(clave) Then Throw New InvalidOperationException("Falta la clave de los DTE offline (DTE_OFFLINE_CLAVE).")
        ObtenerCertificado()
        ObtenerCaf()
        CargarEmpresa()
        CargarParametros()
        If miCAF Is Nothing Then Exit Sub

        Dim uriDte = New SIMPLE_API.AutoGeneradorDTE.GeneradorDTE(empresa, miCAF, miCertificado, archivo, dteRaiz, esquemas, produccion).GenerarII()
        GuardarDTE(uriDte)

        Dim cifrado As New EncDec.Clase_EncDec
        cifrado.a(clave)
        Dim hash = Security.Cryptography.SHA256.Create().ComputeHash(IO.File.ReadAllBytes(uriDte.LocalPath))
        Dim datos As New OfflineDto With {
            .A = cifrado.EncryptText(rutempresa), .B = cifrado.EncryptText(StrCon), .TipoDte = CInt(codsii), .Folio = folio,
            .FechaEmision = Now, .CorreoComercial = correo, .NombreFormato = "DocVen" & codsii & "-1",
            .Hash = BitConverter.ToString(hash).Replace("-", ""), .PathDte = uriDte.LocalPath}
        Dim pendientes = IO.Path.Combine(carpetaOffline, "0_Pendientes")
        IO.Directory.CreateDirectory(pendientes)
        WriteClassLikeJsonToDisc(New Uri(IO.Path.Combine(pendientes, String.Join(";", rutempresa, coddoc, codsii, folio))), datos)
    End Sub

End Class
