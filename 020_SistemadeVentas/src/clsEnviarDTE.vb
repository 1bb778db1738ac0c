' Sends a document package by handing its URI to EnvioDTE.EnviarPaquete, together with the issuing
' company's data, a signing certificate, the production flag and the documents' root URI, and then
' shows the returned TrackId in a message box. EnviarDTE fills the shared fields through its three
' loader methods before the call, so those fields are only current right after that sequence.
Imports System.Net.Http
Imports ChileSystems.DTE.Tools.DefInternas
Imports ChileSystems.DTE.WS.EnvioDTE
Imports SIMPLE_API
Imports SIMPLE_API.AutoGeneradorDTE
Imports SIMPLE_API.CertificadoX509

Public Class clsEnviarDTE
  Private empresa As New Empresa
  Private miCertificado As System.Security.Cryptography.X509Certificates.X509Certificate2
  Private dteRaiz As Uri
  Private produccion As Boolean
  Private log As String


  Private Sub ObtenerCertificado()
    Dim db As New BD(StrCon)
    Dim b64 As String
    ' The certificate is kept in venParametros as Base64 text and is turned into an X509 object on
    ' the next line.
    b64 = db.obtenerValor("SELECT dteCertificado FROM venParametros")

    miCertificado = X509Handler.ObtenerX509(b64, "CERTIFICATE_PASSWORD")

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
    Dim p As New ParametrosVen(StrCon)
    p.Leer()
    ' The trailing separator makes the URI act as a folder, so relative paths resolved against it
    ' are appended to it rather than replacing its last segment.
    dteRaiz = New Uri(p.DteURL_Documentos & "\")
    produccion = p.DtePro
  End Sub


  Public Sub EnviarDTE(uriPaquete As Uri)
    ObtenerCertificado()
    CargarEmpresa()
    CargarParametros()
    Dim resultado = EnvioDTE.EnviarPaquete(uriPaquete, empresa, New CertificadoX509.X509(miCertificado), produccion, dteRaiz, log)
    MsgBox(resultado.TrackId)
  End Sub


End Class
