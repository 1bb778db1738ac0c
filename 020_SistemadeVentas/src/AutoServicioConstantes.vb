''' <summary>
''' States, views and follow-up actions of the self-service kiosk views (FrmAutoservicioPrincipal
''' and the paAutoServicio* panels).
''' </summary>
Public Class AutoServicioConstantes

    Public Enum EnumEstado
        NINGUNO
        INICIALIZADO
        PROCESANDO
        TERMINO_SIN_ERRORES
        TERMINO_CON_ERRORES
        OPERACION_CANCELADA
        TIEMPO_AGOTADO
    End Enum

    Public Enum EnumIdVista
        VISTA_CARGANDO
        VISTA_PRINCIPAL
        VISTA_CAPTADORA_VALE
        VISTA_DETALLES
        VISTA_TRANSBANK
        VISTA_APROBADO
        VISTA_MENSAJE
        VISTA_TIEMPO_AGOTADO
    End Enum

    Public Enum EnumPostAccion
        NINGUNO
        PROCESAR_PUERTO_SALIDA
        MOSTRAR_VISTA_MENU_PRINCIPAL
        MOSTRAR_VISTA_TIEMPO_AGOTADO
        MOSTRAR_ERRORES
    End Enum

End Class
