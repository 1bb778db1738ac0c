Imports System.Data.SqlClient
Imports PrixusUtiles

Public Class ClsPerfilesModulos

    '---------------------------------------------------'
    '--------------- Codigo Inicio----------------'

#Region "Codigo Inicio"

    Dim _bd As BD
    ''' <summary>
    ''' Shared by the permission and profile sections: LeerPermisos, LeerPerfil, Grabar_PM,
    ''' Grabar_Perfil and Borrar_Perfiles all set it, so whichever of them ran last decides whether
    ''' Grabar_Perfil inserts or updates and whether Borrar_PM and Borrar_Perfiles issue a delete.
    ''' </summary>
    Dim _isondatabase As Boolean

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Turns a value into a T-SQL string literal by doubling each embedded apostrophe, so O'BRIEN
    ''' becomes 'O''BRIEN'; callers trim first, and some also uppercase.
    ''' </summary>
    Private Shared Function LiteralSQL(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

#End Region

    '---------------------------------------------------------------------------'
    ' Modulo Codigo seccion  tabla --> [venPermisos]                            '
    '---------------------------------------------------------------------------'
#Region "Codigo Seccion"

    ''' <summary>
    ''' Key used by LeerPermisos and Borrar_PM; LeerPermisos replaces it with the trimmed CodPerfil
    ''' of the row it finds.
    ''' </summary>
    Private _codPM As String

    Public Property codPM() As String
        Get
            Return _codPM
        End Get
        Set(value As String)
            _codPM = value
        End Set
    End Property

    Private _NombrePM As String

    Public Property NombrePM() As String
        Get
            Return _NombrePM
        End Get
        Set(value As String)
            _NombrePM = value
        End Set
    End Property

    Private _LecturaPM As String

    Public Property LecturaPM() As String
        Get
            Return _LecturaPM
        End Get
        Set(value As String)
            _LecturaPM = value
        End Set
    End Property

    Private _GrabaPM As String

    Public Property GrabaPM() As String
        Get
            Return _GrabaPM
        End Get
        Set(value As String)
            _GrabaPM = value
        End Set
    End Property

    Private _EliminaPM As String

    Public Property EliminaPM() As String
        Get
            Return _EliminaPM
        End Get
        Set(value As String)
            _EliminaPM = value
        End Set
    End Property

    Function LeerPermisos() As Boolean
        LeerPermisos = False
        Dim sqlstr As String
        ' The code is trimmed and its apostrophes doubled inline, the same quoting LiteralSQL
        ' performs.
        sqlstr = "exec sp_venPermisos_Sel '" & Replace(Trim(_codPM), "'", "''") & "'"

        Dim dr As SqlDataReader = _bd.obtenerDatos(sqlstr, 180)
        ' Only the first row returned is used; a NULL column leaves the property with the value it
        ' already held instead of clearing it.
        If dr.Read Then
            If Not IsDBNull(dr("CodPerfil")) Then _codPM = Trim(dr("CodPerfil"))
            If Not IsDBNull(dr("CodModulo")) Then _NombrePM = Trim(dr("CodModulo"))
            If Not IsDBNull(dr("Lectura")) Then _LecturaPM = Trim(dr("Lectura"))
            If Not IsDBNull(dr("Graba")) Then _GrabaPM = Trim(dr("Graba"))
            If Not IsDBNull(dr("Elimina")) Then _EliminaPM = Trim(dr("Elimina"))
            _isondatabase = True
            LeerPermisos = True
        Else
            _isondatabase = False
            LeerPermisos = False
        End If
        dr.Close()
    End Function

    Function Grabar_PM() As Boolean
        Dim sqlstr As String
        ' The insert takes its keys from the profile and module sections, codP uppercased and codM
        ' only trimmed, so both must be set before calling; the three permission flags are
        ' trimmed, uppercased and quoted.
        sqlstr = "exec sp_venPermisos_Ins " & LiteralSQL(UCase(Trim(_codP))) & ", " & LiteralSQL(Trim(_codM)) & ", '" & Replace(UCase(Trim(_LecturaPM)), "'", "''") & "', '" & Replace(UCase(Trim(_GrabaPM)), "'", "''") & "', '" & Replace(UCase(Trim(_EliminaPM)), "'", "''") & "'"
        _bd.EjecutarSQL(sqlstr, False, True)
        ' Once EjecutarSQL returns, the row is marked stored and True is returned; nothing here
        ' checks what the procedure did.
        _isondatabase = True
        Grabar_PM = True
    End Function

    Function Borrar_PM() As Boolean
        Dim sqlstr As String
        ' Deletes only when the last read or save set the shared flag; otherwise nothing runs and
        ' the result stays False.
        If _isondatabase = True Then
            sqlstr = "exec sp_venPermisos_Del " & LiteralSQL(Trim(_codPM))
            _bd.EjecutarSQL(sqlstr, False, True)
            Borrar_PM = True
        End If
        ' The flag is left alone: it also says whether the profile itself is stored, which
        ' Grabar_Perfil reads when FrmPerfiles saves the profile again after its permissions.
    End Function

#End Region

    '--------------------------------------------------'
    ' Modulo Codigo seccion  tabla --> [venPerfiles]   '
    '--------------------------------------------------'

#Region "Codigo Seccion"

    Private _codP As String

    Public Property codP() As String
        Get
            Return _codP
        End Get
        Set(value As String)
            _codP = value
        End Set
    End Property

    Private _NombreP As String

    Public Property NombreP() As String
        Get
            Return _NombreP
        End Get
        Set(value As String)
            _NombreP = value
        End Set
    End Property

    ''' <summary>
    ''' Looks the profile up by trimmed codP, refreshes codP and NombreP from Codigo and Nombre, and
    ''' sets the shared flag that Grabar_Perfil uses to choose insert or update.
    ''' </summary>
    Function LeerPerfil() As Boolean
        LeerPerfil = False
        Dim sqlstr As String
        sqlstr = "exec sp_venPerfiles_Sel '" & Replace(Trim(_codP), "'", "''") & "'"


        Dim dr As SqlDataReader = _bd.obtenerDatos(sqlstr, 180)

        If dr.Read Then
            If Not IsDBNull(dr("Codigo")) Then _codP = Trim(dr("Codigo"))
            If Not IsDBNull(dr("Nombre")) Then _NombreP = Trim(dr("Nombre"))
            _isondatabase = True
            LeerPerfil = True
        Else
            _isondatabase = False
            LeerPerfil = False
        End If
        dr.Close()
    End Function

    Function Grabar_Perfil() As Boolean
        Dim rpta As MsgBoxResult
        Dim sqlstr As String
        ' The user is asked first; answering No runs nothing and the function returns its default
        ' False.
        rpta = MsgBox("Desea Grabar ...?", MsgBoxStyle.YesNo)
        If rpta = vbYes Then
            ' Example: after LeerPerfil finds profile ADM the flag is True and sp_venPerfiles_Up
            ' runs; for a new code it is False, sp_venPerfiles_Ins runs, and the flag is then set
            ' so a second save updates.
            If _isondatabase = False Then
                sqlstr = "exec sp_venPerfiles_Ins " & LiteralSQL(UCase(Trim(_codP))) & ", '" & Replace(UCase(Trim(_NombreP)), "'", "''") & "'"
            Else
                sqlstr = "exec sp_venPerfiles_Up " & LiteralSQL(UCase(Trim(_codP))) & ", '" & Replace(UCase(Trim(_NombreP)), "'", "''") & "'"
            End If
            _bd.EjecutarSQL(sqlstr, False, True)
            _isondatabase = True
            Grabar_Perfil = True
        End If
    End Function

    Function Borrar_Perfiles() As Boolean
        Dim sqlstr As String
        If _isondatabase = True Then
            sqlstr = "exec sp_venPerfiles_Del " & LiteralSQL(Trim(_codP))
            _bd.EjecutarSQL(sqlstr, False, True)
        End If
        ' Cleared even when nothing was deleted, so a following Grabar_Perfil inserts; the result
        ' is never assigned, so it is always False.
        _isondatabase = False
    End Function

#End Region

    '--------------------------------------------------'
    ' Modulo Codigo seccion  tabla --> [venModulos]   '
    '--------------------------------------------------'

#Region "Codigo Seccion"

    ''' <summary>
    ''' Modules keep their own stored flag, so module reads and saves do not disturb the flag shared
    ''' by profiles and permissions.
    ''' </summary>
    Private _isondatabaseM As Boolean

    Private _codM As String

    Public Property codM() As String
        Get
            Return _codM
        End Get
        Set(value As String)
            _codM = value
        End Set
    End Property

    Private _NombreM As String

    Public Property NombreM() As String
        Get
            Return _NombreM
        End Get
        Set(value As String)
            _NombreM = value
        End Set
    End Property

    Function LeerModulo() As Boolean
        LeerModulo = False
        Dim sqlstr As String
        sqlstr = "exec sp_venModulos_Sel " & LiteralSQL(Trim(_codM))

        Dim dr As SqlDataReader = _bd.obtenerDatos(sqlstr, 180)

        If dr.Read Then
            If Not IsDBNull(dr("CodModulo")) Then _codM = Trim(dr("CodModulo"))
            If Not IsDBNull(dr("Nombre")) Then _NombreM = Trim(dr("Nombre"))
            _isondatabaseM = True
            LeerModulo = True
        Else
            _isondatabaseM = False
            LeerModulo = False
        End If
        dr.Close()
    End Function

    Function Grabar_Modulo() As Boolean
        Dim rpta As MsgBoxResult
        Dim sqlstr As String
        rpta = MsgBox("Desea Grabar ...?", MsgBoxStyle.YesNo)
        If rpta = vbYes Then
            ' Same insert-or-update choice as Grabar_Perfil, driven by the module flag that
            ' LeerModulo or an earlier save set.
            If _isondatabaseM = False Then
                sqlstr = "exec sp_venModulos_Ins " & LiteralSQL(UCase(Trim(_codM))) & ", '" & Replace(UCase(Trim(_NombreM)), "'", "''") & "'"
            Else
                sqlstr = "exec sp_venModulos_Up " & LiteralSQL(UCase(Trim(_codM))) & ", '" & Replace(UCase(Trim(_NombreM)), "'", "''") & "'"
            End If
            _bd.EjecutarSQL(sqlstr, False, True)
            _isondatabaseM = True
            Grabar_Modulo = True
        End If
    End Function

    Function Borrar_Modulos() As Boolean
        Dim sqlstr As String

        ' Re-reads the module instead of trusting the flag, so the delete runs only when a row for
        ' codM exists now; the read also overwrites codM and NombreM with the stored values.
        If LeerModulo() = True Then
            sqlstr = "exec sp_venModulos_Del " & LiteralSQL(Trim(_codM))
            _bd.EjecutarSQL(sqlstr, False, True)
            Borrar_Modulos = True
        End If
    End Function

#End Region

End Class
