' Defines a Crystal Reports document class tied to an embedded report resource, plus a cacheable
' component that builds it. The report class fixes its resource names through getters whose
' setters ignore any value. It exposes the report's sections and parameter fields by position in
' ReportDefinition and DataDefinition. The component implements ICachedReport, so a report cache
' can ask it whether to cache, for how long, and for a fresh CrpListadoControl from CreateReport.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Typed report: every accessor below reads a collection by fixed position. They stay correct only
''' while the report's section and parameter order matches these indexes.
''' </summary>
Public Class CrpListadoControl
    Inherits ReportClass

#Region "Constructor"

    ''' <summary>
    '''  Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region


#Region "Metodos."

    ''' <summary>
    ''' The getter returns the same file name whatever is assigned, so the report resource can't be
    ''' redirected through this property.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CrpListadoControl.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Reports True on every read; an assigned False is discarded.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified form of ResourceName. It must match the name under which the .rpt is
    ''' embedded in the assembly, or the report cannot be located.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Sistema_de_Ventas.CrpListadoControl.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) hides the property from the property grid, and Hidden keeps the designer
    ''' from serializing it. Index 0 is the first section of the report definition.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3; the group header at 3 and the group footer at 5 bracket the section
            ' returned at index 4.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the highest section position used, so the report needs at least eight
            ' sections for this getter to succeed.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    ''' <summary>
    ''' Parameter accessors map names onto positions 0 to 5 of ParameterFields. If the parameters
    ''' are reordered in the report, each accessor returns a different parameter.
    ''' </summary>
    <Browsable(False), _
  DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_fecini() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_fecfin() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ruti() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_rutf() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_seleccion() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RutEmpresa() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 5 is the last one used, so the report must define at least six parameters.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

#End Region


End Class


''' <summary>
''' The toolbox icon is the resource report.bmp, looked up relative to the ExportOptions type.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrpListadoControl
    Inherits Component
    Implements ICachedReport

#Region "Metodos."

    ''' <summary>
    ''' Always answers True, so the cache is allowed to keep instances of this report; assignments
    ''' have no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False; the empty setter means callers cannot switch this on.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default timeout constant, and an assigned value is ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report object. Copying Site hands this component's container services
    ''' to the report.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As New CrpListadoControl
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    ''' <summary>
    ''' Returns Nothing, so no custom cache key is supplied for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
