Partial Public Class FrmClientes

    ''' <summary>Reloads the session user's permissions (IngModulos) before a save.</summary>
    Private Function LeerPermisos() As Boolean
        Return IngModulos.LeerPermisos()
    End Function

    ''' <summary>Permission to modify clients.</summary>
    Private ReadOnly Property nodo062 As Boolean
        Get
            Return CBool(IngModulos.nodo062)
        End Get
    End Property

    ''' <summary>Permission to delete clients.</summary>
    Private ReadOnly Property nodo063 As Boolean
        Get
            Return CBool(IngModulos.nodo063)
        End Get
    End Property

End Class
