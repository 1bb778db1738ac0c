' Builds an electronic tax document from a pipe-delimited source file, and packs finished
' documents into an envelope for a receiver. clsEmitirDTE reads the document code and folio from
' the file when it is constructed. Each Generar method then loads, in this order, the certificate,
' the folio authorization (CAF) whose range covers that code and folio, the company data, and the
' output and schema folders, and hands them all to the generator. clsEmpaquetarDTE loads the same
' certificate, company and folder data and passes a list of document URIs to the packer, then
' shows the URI of the resulting envelope.
Imports ChileSystems.DTE
Imports ChileSystems.DTE.Engine
Imports SIMPLE_API.CertificadoX509
Imports SIMPLE_API.AutoGeneradorDTE


Partial Public Class clsEmitirDTE
    Inherits clsIngresarDTE
    ''' <summary>
    ''' Authorization read by ObtenerCaf. It is still Nothing after ObtenerCaf when no authorization
    ''' was ever loaded, and both Generar methods then stop before building anything.
    ''' </summary>
    Private miCAF As Documento.Autorizacion = Nothing
    Private empresa As New Empresa

    ''' <summary>
    ''' Certificate built from the string stored in venParametros and passed unchanged to the
    ''' generator or packer.
    ''' </summary>
    Private miCertificado As System.Security.Cryptography.X509Certificates.X509Certificate2
    Private dteRaiz As Uri
    Private esquemas As Uri
    Private produccion As Boolean

    ''' <summary>
    ''' Set only by the constructor: the source file and its first two pipe-separated fields, which
    ''' ObtenerCaf uses to pick the authorization.
    ''' </summary>
    Private archivo As Uri
    Private codsii As String
    Private folio As String

    Private log As String


    ''' <summary>
    ''' Reads the whole file as ISO-8859-1 and keeps its first two pipe-separated fields. For
    ''' example, the text "33|1024|..." gives codsii "33" and folio "1024". A file with no pipe
    ''' makes index 1 throw IndexOutOfRangeException.
    ''' </summary>
    Public Sub New(archivo As Uri)
        Me.archivo = archivo

        Dim texto As String = IO.File.ReadAllText(archivo.LocalPath, Text.Encoding.GetEncoding("ISO-8859-1"))
        codsii = texto.Split("|"c)(0)
        folio = texto.Split("|"c)(1)

    End Sub

    Private Sub ObtenerCertificado()
        Dim miBD As New BD(MdlVariables.StrCon)
        Dim certificado As String

        ' Takes the value of the first row of the parameters table as the certificate text.
        certificado = miBD.obtenerValor("SELECT dteCertificado FROM venParametros")
        miCertificado = X509Handler.ObtenerX509(certificado, "<CERTIFICATE_PASSWORD>")
    End Sub

    Private Sub ObtenerCaf()
        Dim miBD As New BD(MdlVariables.StrCon)
        Dim binario As Byte(), sql As String, parametros As List(Of SqlClient.SqlParameter)

        Try
            ' Finds the authorization whose folio range contains the folio. With folio 1024, a row
            ' with folini 1000 and folfin 1100 matches. Both values are sent as SQL parameters.
            sql = "SELECT caf FROM VENcaf WHERE codsii= @codsii AND folini<= @folio AND folfin>= @folio"
            parametros = New List(Of SqlClient.SqlParameter)
            parametros.Add(New SqlClient.SqlParameter("@codsii", codsii))
            parametros.Add(New SqlClient.SqlParameter("@folio", folio))
            binario = miBD.obtenerValor(sql, parametros, CommandType.Text, "")
        Catch ex As Exception
            MsgBox("Sin folios")
            Exit Sub
        End Try

        ' The stored bytes are XML that deserializes directly into the Autorizacion type.
        Dim Serializador As New Xml.Serialization.XmlSerializer(GetType(Documento.Autorizacion))
        Dim msCaf As New IO.MemoryStream(binario)

        miCAF = Serializador.Deserialize(msCaf)

        msCaf.Close()
    End Sub

    Private Sub CargarEmpresa()
        empresa.Rut = My.DTE.Estructuras.Empresa.mdlEmpresa.Rut
        empresa.DV = My.DTE.Estructuras.Empresa.mdlEmpresa.DV
        empresa.RazonSocial = My.DTE.Estructuras.Empresa.mdlEmpresa.RazonSocial
        empresa.GiroComercial = My.DTE.Estructuras.Empresa.mdlEmpresa.GiroComercial
        empresa.Comuna = My.DTE.Estructuras.Empresa.mdlEmpresa.Comuna
        empresa.Direccion = My.DTE.Estructuras.Empresa.mdlEmpresa.Direccion

        empresa.FechaResolucion = My.DTE.Estructuras.Empresa.mdlEmpresa.FechaResolucionFactura
        empresa.NumeroResolucion = My.DTE.Estructuras.Empresa.mdlEmpresa.NumeroResolucionFactura
        empresa.DatosOK = My.DTE.Estructuras.Empresa.mdlEmpresa.DatosOK
    End Sub

    Private Sub CargarParametros()
        Dim dteURL As String
        Dim proceso As Boolean
        Dim MiParam As New ParametrosVen(MdlVariables.StrCon)
        MiParam.Leer()

        dteURL = MiParam.DteURL_Documentos
        ' The trailing backslash makes the Uri a folder, so relative paths resolved against it
        ' land inside it instead of replacing its last segment.
        dteRaiz = New Uri(dteURL & "\")
        ' Schemas are read from an Esquemas folder next to the running executable.
        esquemas = New Uri(IO.Path.Combine(Application.StartupPath, "Esquemas\"))
        proceso = MiParam.DtePro
        produccion = proceso
    End Sub

    ''' <summary>
    ''' Gathers every input, builds the document through GenerarI, which returns a tracking ID, then
    ''' stores the document with GuardarDTE from the base class using the URI the generator reports,
    ''' and shows the ID.
    ''' </summary>
    Public Sub GenerarDTE_I()
        ObtenerCertificado()
        ObtenerCaf()
        CargarEmpresa()
        CargarParametros()

        ' The certificate, company and parameters are already loaded when this check stops the
        ' run.
        If miCAF Is Nothing Then

            Exit Sub
        End If

        Dim generador As New SIMPLE_API.AutoGeneradorDTE.GeneradorDTE(empresa, miCAF, miCertificado, archivo, dteRaiz, esquemas, produccion)
        Dim trackID As Long = generador.GenerarI()

        'Para poder escribir los XML respectivos se necesita el archivo original, 
        'luego de leerlo y entregarlo al generador necesitamos sus datos, por esto 
        'no fue incluido en la clase generador

        GuardarDTE(generador.ObtenerUriDTE())

        MsgBox(trackID.ToString)
    End Sub

    ''' <summary>
    ''' Same preparation as GenerarDTE_I, but GenerarII returns the URI of the generated document,
    ''' which is shown. GuardarDTE is not called on this path.
    ''' </summary>
    Public Sub GenerarDTE_II()
        ObtenerCertificado()
        ObtenerCaf()
        CargarEmpresa()
        CargarParametros()

        If miCAF Is Nothing Then

            Exit Sub
        End If

        Dim generador As New SIMPLE_API.AutoGeneradorDTE.GeneradorDTE(empresa, miCAF, miCertificado, archivo, dteRaiz, esquemas, produccion)
        Dim uriDte As Uri = generador.GenerarII()

        MsgBox(uriDte.AbsoluteUri)
    End Sub


End Class


''' <summary>
''' Loads the same certificate, company and folder settings as clsEmitirDTE through its own copies
''' of those methods, and holds no folio or authorization state.
''' </summary>
Public Class clsEmpaquetarDTE
    Private empresa As New Empresa

    Private miCertificado As System.Security.Cryptography.X509Certificates.X509Certificate2
    Private dteRaiz As Uri
    Private esquemas As Uri
    Private produccion As Boolean

    Private Sub CargarEmpresa()
        empresa.Rut = My.DTE.Estructuras.Empresa.mdlEmpresa.Rut
        empresa.DV = My.DTE.Estructuras.Empresa.mdlEmpresa.DV
        empresa.RazonSocial = My.DTE.Estructuras.Empresa.mdlEmpresa.RazonSocial
        empresa.GiroComercial = My.DTE.Estructuras.Empresa.mdlEmpresa.GiroComercial
        empresa.Comuna = My.DTE.Estructuras.Empresa.mdlEmpresa.Comuna
        empresa.Direccion = My.DTE.Estructuras.Empresa.mdlEmpresa.Direccion

        empresa.FechaResolucion = My.DTE.Estructuras.Empresa.mdlEmpresa.FechaResolucionFactura
        empresa.NumeroResolucion = My.DTE.Estructuras.Empresa.mdlEmpresa.NumeroResolucionFactura
        empresa.DatosOK = My.DTE.Estructuras.Empresa.mdlEmpresa.DatosOK
    End Sub

    Private Sub CargarParametros()
        Dim dteURL As String
        Dim proceso As Boolean
        Dim MiParam As New ParametrosVen(MdlVariables.StrCon)
        MiParam.Leer()

        dteURL = MiParam.DteURL_Documentos
        dteRaiz = New Uri(dteURL & "\")
        esquemas = New Uri(IO.Path.Combine(Application.StartupPath, "Esquemas\"))
        proceso = MiParam.DtePro
        produccion = proceso
    End Sub

    Private Sub ObtenerCertificado()
        Dim miBD As New BD(MdlVariables.StrCon)
        Dim certificado As String

        certificado = miBD.obtenerValor("SELECT dteCertificado FROM venParametros")
        miCertificado = X509Handler.ObtenerX509(certificado, "<CERTIFICATE_PASSWORD>")
    End Sub

    ''' <summary>
    ''' Each call reloads the certificate, company and parameters, then packs the given document
    ''' files for the receiver's RUT into one envelope and shows the envelope URI.
    ''' </summary>
    Public Sub EmpaquetarDTE(uriDTE As List(Of Uri), rutReceptor As String)
        ObtenerCertificado()
        CargarEmpresa()
        CargarParametros()

        Dim generador As New EmpaquetadorDTE(empresa, miCertificado, dteRaiz, esquemas)
        Dim uriSobre As Uri = generador.EmpaquetarDTE(uriDTE, rutReceptor)
        MsgBox(uriSobre.AbsoluteUri)
    End Sub
End Class
