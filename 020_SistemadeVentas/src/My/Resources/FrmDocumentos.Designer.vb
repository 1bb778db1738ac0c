Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "18.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class FrmDocumentos
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '<summary>
        '  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Sistema_de_Ventas.FrmDocumentos", GetType(FrmDocumentos).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
        '  búsquedas de recursos mediante esta clase de recursos fuertemente tipados.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property BackgroundWorkerGrabar_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("BackgroundWorkerGrabar.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property ButtonItem13_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonItem13.Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Column4_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Column4.Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property Column4_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Column4.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property ColumnLineaReferencias_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnLineaReferencias.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property ColumnNumRefNuminv_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnNumRefNuminv.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property ColumnOrigenReferencias_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnOrigenReferencias.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property ColumnRefFEcha_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnRefFEcha.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Boolean.
        '</summary>
        Friend Shared ReadOnly Property ColumnTipoRef_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnTipoRef.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ContextMenuCeldas_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ContextMenuCeldas.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ContextMenuGrilla_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ContextMenuGrilla.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ContextMenuReferencias_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ContextMenuReferencias.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ContextMenuStrip1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ContextMenuStrip1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ErrorProvider1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ErrorProvider1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property Highlighter1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("Highlighter1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property Timer1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("Timer1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Point.
        '</summary>
        Friend Shared ReadOnly Property ToolTip1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolTip1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
    End Class
End Namespace
