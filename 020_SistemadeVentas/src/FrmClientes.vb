' Declares the state of one part of a Windows Forms form class: WithEvents control fields,
' per-instance object references, two cancellation sources and four Shared fields. Instance fields
' start as Nothing and must be assigned elsewhere before use, while the Shared fields are common
' to every instance of the form.
Imports System.Windows.Forms.ListViewItem
Imports PosTbkCs
Imports Prixus_Offline_Dte
Imports System.Threading
Imports DevComponents.Editors
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports System.Net.Http
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause receive these controls' events, and those
    ''' handlers follow whichever control is assigned to the field.
    ''' </summary>
    Friend WithEvents cmbResponsablePostVenta As ComboBox
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtdescuento As DevComponents.Editors.DoubleInput
    Friend WithEvents lblIngreso As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblModificado As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TxtNombreFantasia As TextBox
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRutcte As System.Windows.Forms.TextBox
    Friend WithEvents CmbCorregimiento As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTipoPersona As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbTipoCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDiscred As DevComponents.Editors.DoubleInput
    Friend WithEvents TxtUticred As DevComponents.Editors.DoubleInput
    Friend WithEvents TxtMaxcred As DevComponents.Editors.DoubleInput

    ''' <summary>
    ''' Each form instance holds its own copy of these references.
    ''' </summary>
    Dim parametrosVen As ParametrosVen
    Dim unCliente As Clientes
    Dim unContacto As ClsContactos
    Dim unaRegion As Region
    Dim uncentro As UniNeg
    Dim unusuario As Usuarios
    Dim IngModulos As ClsIngModulos
    Dim cteFacturas As Clientes

    ''' <summary>
    ''' Two separate sources, so each can cancel its own pending work without affecting the other.
    ''' </summary>
    Dim ctsChilePymes As CancellationTokenSource
    Dim ctsPadron As CancellationTokenSource

    ''' <summary>
    ''' Shared, so these tables and settings outlive any single form and are seen by all its
    ''' instances.
    ''' </summary>
    Private Shared dtComunas As DataTable   '"Caché" de comunas de chile
    Private Shared dtPaises As DataTable    '"Caché" de paises
    Private Shared permisosSesion As ClsIngModulos
    Private Shared parametrosSesion As ParametrosVen

End Class
