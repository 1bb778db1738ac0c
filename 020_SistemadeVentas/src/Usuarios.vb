''' <summary>
''' Keeps one user's account data, profile permissions and per-user parameters in fields, and moves
''' them to and from SQL Server tables by building SQL text and passing it to a single BD helper.
''' The Leer methods fill fields from Usuarios, VenPerfiles, priParametrosUsuario and ObusToken.
''' Grabar, Grabar_Perfil and the two Borrar methods write or delete rows using the current field
''' values. A shared _isondatabase flag, left by whichever read or save ran last, picks UPDATE or
''' INSERT. Profile calls need _perfil set first, usually by Leer or Leer_Nivel, and every value
''' enters SQL through EscaparTexto or ValorNumerico.
''' </summary>
Public Class Usuarios
    ''' <summary>
    ''' Key for the Usuarios row. Leer, Grabar, Borrar and Leer_ParamUsuario all filter on this
    ''' field. Leer_Nivel and LeerUsuarioObusToken filter on login_id instead, so the two logins can
    ''' differ within one instance.
    ''' </summary>
    Private _login As String
    ''' <summary>
    ''' Filled by Leer from the nombre column of Usuarios and written back to that same column by
    ''' both branches of Grabar. Do not confuse it with _nomper, which mirrors the nombre column of
    ''' VenPerfiles.
    ''' </summary>
    Private _nomusu As String
    ''' <summary>
    ''' Round-trips the cargo column. Leer loads it, and Grabar writes it inside quotes after
    ''' EscaparTexto has doubled any apostrophe.
    ''' </summary>
    Private _cargo As String
    ''' <summary>
    ''' No query here loads this field. Grabar sends it as codcen through ValorNumerico after
    ''' prefixing "0", so an unset value is stored as 0 and a string of digits keeps its value.
    ''' </summary>
    Private _codcen As String
    ''' <summary>
    ''' Profile name, loaded by Leer_Perfil and Leer_Perfil_Simple from VenPerfiles.nombre and
    ''' written by Grabar_Perfil. When no profile row is found, it keeps whatever it held before the
    ''' call.
    ''' </summary>
    Private _nomper As String
    ''' <summary>
    ''' Profile code that links the user to VenPerfiles. Leer loads it from perfilVen, and
    ''' Leer_Nivel replaces it with the lowest matching code. Leer_Perfil_Simple and Leer_CRM
    ''' overwrite it with "0" when it is not numeric. Profile queries pass it through ValorNumerico,
    ''' while Grabar writes it to perfilVen as quoted text.
    ''' </summary>
    Private _perfil As String
    ''' <summary>
    ''' Grabar writes this field to the clave column in both branches, but Leer never reads it back.
    ''' A caller that saves after Leer must set it first, or the UPDATE writes whatever the field
    ''' currently holds; Nothing becomes an empty quoted literal.
    ''' </summary>
    Private _clave As String
    Private _sishab As String
    ''' <summary>
    ''' Loaded by Leer from the admin column. No save statement includes it, so a change made
    ''' through the admin property stays in memory only.
    ''' </summary>
    Private _admin As String
    ''' <summary>
    ''' Loaded by Leer from the superADM column. Like _admin, it is never written back by Grabar.
    ''' </summary>
    Private _superAdmin As String
    ''' <summary>
    ''' First of 196 permission flags, _nodo001 to _nodo196, each held as text. Leer_Perfil resets
    ''' them all to "False" and then copies the same-named VenPerfiles columns. Grabar_Perfil writes
    ''' every one back inside quotes. Adding a flag therefore means touching the field list, a
    ''' property, the reset block, the read block, and both SQL branches of Grabar_Perfil.
    ''' </summary>
    Private _nodo001 As String
    Private _nodo002 As String
    Private _nodo003 As String
    Private _nodo004 As String
    Private _nodo005 As String
    Private _nodo006 As String
    Private _nodo007 As String
    Private _nodo008 As String
    Private _nodo009 As String
    Private _nodo010 As String
    Private _nodo011 As String
    Private _nodo012 As String
    Private _nodo013 As String
    Private _nodo014 As String
    Private _nodo015 As String
    Private _nodo016 As String
    Private _nodo017 As String
    Private _nodo018 As String
    Private _nodo019 As String
    Private _nodo020 As String
    Private _nodo021 As String
    Private _nodo022 As String
    Private _nodo023 As String
    Private _nodo024 As String
    Private _nodo025 As String
    Private _nodo026 As String
    Private _nodo027 As String
    Private _nodo028 As String
    Private _nodo029 As String
    Private _nodo030 As String
    Private _nodo031 As String
    Private _nodo032 As String
    Private _nodo033 As String
    Private _nodo034 As String
    Private _nodo035 As String
    Private _nodo036 As String
    Private _nodo037 As String
    Private _nodo038 As String
    Private _nodo039 As String
    Private _nodo040 As String
    Private _nodo041 As String
    Private _nodo042 As String
    Private _nodo043 As String
    Private _nodo044 As String
    Private _nodo045 As String
    Private _nodo046 As String
    Private _nodo047 As String
    Private _nodo048 As String
    Private _nodo049 As String
    Private _nodo050 As String
    Private _nodo051 As String
    Private _nodo052 As String
    Private _nodo053 As String
    Private _nodo054 As String
    Private _nodo055 As String
    Private _nodo056 As String
    Private _nodo057 As String
    Private _nodo058 As String
    Private _nodo059 As String
    Private _nodo060 As String
    Private _nodo061 As String
    Private _nodo062 As String
    Private _nodo063 As String
    Private _nodo064 As String
    Private _nodo065 As String
    Private _nodo066 As String
    Private _nodo067 As String
    Private _nodo068 As String
    Private _nodo069 As String
    Private _nodo070 As String
    Private _nodo071 As String
    Private _nodo072 As String
    Private _nodo073 As String
    Private _nodo074 As String
    Private _nodo075 As String
    Private _nodo076 As String
    Private _nodo077 As String
    Private _nodo078 As String
    Private _nodo079 As String
    Private _nodo080 As String
    Private _nodo081 As String
    Private _nodo082 As String
    Private _nodo083 As String
    Private _nodo084 As String
    Private _nodo085 As String
    Private _nodo086 As String
    Private _nodo087 As String
    Private _nodo088 As String
    Private _nodo089 As String
    Private _nodo090 As String
    Private _nodo091 As String
    Private _nodo092 As String
    Private _nodo093 As String
    Private _nodo094 As String
    Private _nodo095 As String
    Private _nodo096 As String
    Private _nodo097 As String
    Private _nodo098 As String
    Private _nodo099 As String
    Private _nodo100 As String
    Private _nodo101 As String
    Private _nodo102 As String
    Private _nodo103 As String
    Private _nodo104 As String
    Private _nodo105 As String
    Private _nodo106 As String
    Private _nodo107 As String
    Private _nodo108 As String
    Private _nodo109 As String
    Private _nodo110 As String
    Private _nodo111 As String
    Private _nodo112 As String
    Private _nodo113 As String
    Private _nodo114 As String
    Private _nodo115 As String
    Private _nodo116 As String
    Private _nodo117 As String
    Private _nodo118 As String
    Private _nodo119 As String
    Private _nodo120 As String
    Private _nodo121 As String
    Private _nodo122 As String
    Private _nodo123 As String
    Private _nodo124 As String
    Private _nodo125 As String
    Private _nodo126 As String
    Private _nodo127 As String
    Private _nodo128 As String
    Private _nodo129 As String
    Private _nodo130 As String
    Private _nodo131 As String
    Private _nodo132 As String
    Private _nodo133 As String
    Private _nodo134 As String
    Private _nodo135 As String
    Private _nodo136 As String
    Private _nodo137 As String
    Private _nodo138 As String
    Private _nodo139 As String
    Private _nodo140 As String
    Private _nodo141 As String
    Private _nodo142 As String
    Private _nodo143 As String
    Private _nodo144 As String
    Private _nodo145 As String
    Private _nodo146 As String
    Private _nodo147 As String
    Private _nodo148 As String
    Private _nodo149 As String
    Private _nodo150 As String
    Private _nodo151 As String
    Private _nodo152 As String
    Private _nodo153 As String
    Private _nodo154 As String
    Private _nodo155 As String
    Private _nodo156 As String
    Private _nodo157 As String
    Private _nodo158 As String
    Private _nodo159 As String
    Private _nodo160 As String
    Private _nodo161 As String
    Private _nodo162 As String
    Private _nodo163 As String
    Private _nodo164 As String
    Private _nodo165 As String
    Private _nodo166 As String
    Private _nodo167 As String
    Private _nodo168 As String
    Private _nodo169 As String
    Private _nodo170 As String
    Private _nodo171 As String
    Private _nodo172 As String
    Private _nodo173 As String
    Private _nodo174 As String
    Private _nodo175 As String
    Private _nodo176 As String
    Private _nodo177 As String
    Private _nodo178 As String
    Private _nodo179 As String
    Private _nodo180 As String
    Private _nodo181 As String
    Private _nodo182 As String
    Private _nodo183 As String
    Private _nodo184 As String
    Private _nodo185 As String
    Private _nodo186 As String
    Private _nodo187 As String
    Private _nodo188 As String
    Private _nodo189 As String
    Private _nodo190 As String
    Private _nodo191 As String
    Private _nodo192 As String
    Private _nodo193 As String
    Private _nodo194 As String
    Private _nodo195 As String
    Private _nodo196 As String

    ''' <summary>
    ''' Creates the single BD helper that every query and statement in this class goes through,
    ''' handing strCon to it unchanged. Nothing else is initialised, so _isondatabase starts as
    ''' False and a Grabar or Grabar_Perfil before any read builds an INSERT.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Shared by every method. Leer, Leer_ParamUsuario and Leer_Nivel call CerrarBD on it after
    ''' closing their reader.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Decides between UPDATE and INSERT in Grabar and Grabar_Perfil, and whether Borrar runs. It
    ''' is set by Leer, Leer_Perfil, Leer_Perfil_Simple, Leer_CRM, Leer_Nivel and
    ''' LeerUsuarioObusToken. A successful Grabar sets it to True, and both Borrar methods clear it.
    ''' It therefore reflects whichever of these ran last, not a particular table. Example: Leer
    ''' finds the user and sets True, so a following Grabar_Perfil builds an UPDATE on VenPerfiles
    ''' even when no profile with that code exists.
    ''' </summary>
    Private _isondatabase As Boolean

    ''' <summary>
    ''' _codbod through _codsuc are filled as text by Leer_ParamUsuario from the
    ''' priParametrosUsuario row for _login. No statement in this class writes them.
    ''' </summary>
    Private _codbod As String
    Private _codcob As String
    Private _codunineg As String
    Private _codana As String
    Private _codven As String
    Private _codsuc As String

    ''' <summary>
    ''' Profile level, held as text and loaded by Leer_Perfil, Leer_Perfil_Simple and Leer_Nivel.
    ''' Grabar_Perfil writes it quoted in the UPDATE but through ValorNumerico in the INSERT.
    ''' </summary>
    Private _nivel As String
    ''' <summary>
    ''' Same sources and write rules as _nivel, taken from the maestro column of VenPerfiles.
    ''' </summary>
    Private _maestro As String

    ''' <summary>
    ''' Loaded by Leer from the cajeropvt column. No statement writes it back.
    ''' </summary>
    Private _cajeropvt As String
    ''' <summary>
    ''' Not filled by any query. leer_parametrosUsuario copies its current value into
    ''' sucursal_usuario.
    ''' </summary>
    Private _sucursal As String
    ''' <summary>
    ''' Integer copy of the vendedor column, set by leer_parametrosUsuario only when that column is
    ''' not NULL. It is separate from the text _codven, which Leer_ParamUsuario reads from the same
    ''' column.
    ''' </summary>
    Private _vendedor As Integer
    ''' <summary>
    ''' Integer copy of the bodega column, set by leer_parametrosUsuario under the same NULL rule.
    ''' It is kept apart from the text _codbod.
    ''' </summary>
    Private _bodega As Integer

    ''' <summary>
    ''' Set only by LeerUsuarioObusToken, from the host column of ObusToken when that column is not
    ''' NULL. Otherwise it keeps its earlier value.
    ''' </summary>
    Private _hostObus As String


    'vendedor
    Property sucursal As String
        Get
            Return _sucursal
        End Get
        Set(value As String)
            _sucursal = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this before Leer, Grabar, Borrar or Leer_ParamUsuario selects which Usuarios or
    ''' priParametrosUsuario row those methods read, write or delete.
    ''' </summary>
    Property login() As String
        Get
            Return _login
        End Get
        Set(ByVal Value As String)
            _login = Value
        End Set
    End Property

    Property cargo() As String
        Get
            Return _cargo
        End Get
        Set(ByVal Value As String)
            _cargo = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the user-record name, not the profile name held by nomper. Only Leer and Grabar move
    ''' it to and from the database.
    ''' </summary>
    Property nomusu() As String
        Get
            Return _nomusu
        End Get
        Set(ByVal Value As String)
            _nomusu = Value
        End Set
    End Property

    Property nomper() As String
        Get
            Return _nomper
        End Get
        Set(ByVal Value As String)
            _nomper = Value
        End Set
    End Property

    Property codcen() As String
        Get
            Return _codcen
        End Get
        Set(ByVal Value As String)
            _codcen = Value
        End Set
    End Property

    ''' <summary>
    ''' Set this, or run Leer or Leer_Nivel, before Leer_Perfil, Leer_Perfil_Simple, Leer_CRM,
    ''' Grabar_Perfil, Borrar_Perfil or Leer_Hijo. Each of these keys its query on the value.
    ''' </summary>
    Property perfil() As String
        Get
            Return _perfil
        End Get
        Set(ByVal Value As String)
            _perfil = Value
        End Set
    End Property

    ''' <summary>
    ''' Only Grabar consumes this value; see the field for why callers must set it before saving.
    ''' </summary>
    Property clave() As String
        Get
            Return _clave
        End Get
        Set(ByVal Value As String)
            _clave = Value
        End Set
    End Property

    Property sishab() As String
        Get
            Return _sishab
        End Get
        Set(ByVal Value As String)
            _sishab = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading this after Leer gives the stored admin value. Assigning it has no effect on the
    ''' database, because no statement writes the column.
    ''' </summary>
    Property admin() As String
        Get
            Return _admin
        End Get
        Set(ByVal Value As String)
            _admin = Value
        End Set
    End Property

    ''' <summary>
    ''' Each nodo property passes straight through to its field. Values reach the database only
    ''' through Grabar_Perfil. They come from it only through Leer_Perfil, or through Leer_CRM for
    ''' nodo170.
    ''' </summary>
    Property nodo001() As String
        Get
            Return _nodo001
        End Get
        Set(ByVal Value As String)
            _nodo001 = Value
        End Set
    End Property

    Property nodo002() As String
        Get
            Return _nodo002
        End Get
        Set(ByVal Value As String)
            _nodo002 = Value
        End Set
    End Property

    Property nodo003() As String
        Get
            Return _nodo003
        End Get
        Set(ByVal Value As String)
            _nodo003 = Value
        End Set
    End Property

    Property nodo004() As String
        Get
            Return _nodo004
        End Get
        Set(ByVal Value As String)
            _nodo004 = Value
        End Set
    End Property

    Property nodo005() As String
        Get
            Return _nodo005
        End Get
        Set(ByVal Value As String)
            _nodo005 = Value
        End Set
    End Property


    Property nodo006() As String
        Get
            Return _nodo006
        End Get
        Set(ByVal Value As String)
            _nodo006 = Value
        End Set
    End Property

    Property nodo007() As String
        Get
            Return _nodo007
        End Get
        Set(ByVal Value As String)
            _nodo007 = Value
        End Set
    End Property

    Property nodo008() As String
        Get
            Return _nodo008
        End Get
        Set(ByVal Value As String)
            _nodo008 = Value
        End Set
    End Property

    Property nodo009() As String
        Get
            Return _nodo009
        End Get
        Set(ByVal Value As String)
            _nodo009 = Value
        End Set
    End Property

    Property nodo010() As String
        Get
            Return _nodo010
        End Get
        Set(ByVal Value As String)
            _nodo010 = Value
        End Set
    End Property

    Property nodo011() As String
        Get
            Return _nodo011
        End Get
        Set(ByVal Value As String)
            _nodo011 = Value
        End Set
    End Property

    Property nodo012() As String
        Get
            Return _nodo012
        End Get
        Set(ByVal Value As String)
            _nodo012 = Value
        End Set
    End Property

    Property nodo013() As String
        Get
            Return _nodo013
        End Get
        Set(ByVal Value As String)
            _nodo013 = Value
        End Set
    End Property

    Property nodo014() As String
        Get
            Return _nodo014
        End Get
        Set(ByVal Value As String)
            _nodo014 = Value
        End Set
    End Property

    Property nodo015() As String
        Get
            Return _nodo015
        End Get
        Set(ByVal Value As String)
            _nodo015 = Value
        End Set
    End Property

    Property nodo016() As String
        Get
            Return _nodo016
        End Get
        Set(ByVal Value As String)
            _nodo016 = Value
        End Set
    End Property

    Property nodo017() As String
        Get
            Return _nodo017
        End Get
        Set(ByVal Value As String)
            _nodo017 = Value
        End Set
    End Property

    Property nodo018() As String
        Get
            Return _nodo018
        End Get
        Set(ByVal Value As String)
            _nodo018 = Value
        End Set
    End Property

    Property nodo019() As String
        Get
            Return _nodo019
        End Get
        Set(ByVal Value As String)
            _nodo019 = Value
        End Set
    End Property

    Property nodo020() As String
        Get
            Return _nodo020
        End Get
        Set(ByVal Value As String)
            _nodo020 = Value
        End Set
    End Property

    Property nodo021() As String
        Get
            Return _nodo021
        End Get
        Set(ByVal Value As String)
            _nodo021 = Value
        End Set
    End Property

    Property nodo022() As String
        Get
            Return _nodo022
        End Get
        Set(ByVal Value As String)
            _nodo022 = Value
        End Set
    End Property

    Property nodo023() As String
        Get
            Return _nodo023
        End Get
        Set(ByVal Value As String)
            _nodo023 = Value
        End Set
    End Property

    Property nodo024() As String
        Get
            Return _nodo024
        End Get
        Set(ByVal Value As String)
            _nodo024 = Value
        End Set
    End Property

    Property nodo025() As String
        Get
            Return _nodo025
        End Get
        Set(ByVal Value As String)
            _nodo025 = Value
        End Set
    End Property

    Property nodo026() As String
        Get
            Return _nodo026
        End Get
        Set(ByVal Value As String)
            _nodo026 = Value
        End Set
    End Property

    Property nodo027() As String
        Get
            Return _nodo027
        End Get
        Set(ByVal Value As String)
            _nodo027 = Value
        End Set
    End Property

    Property nodo028() As String
        Get
            Return _nodo028
        End Get
        Set(ByVal Value As String)
            _nodo028 = Value
        End Set
    End Property

    Property nodo029() As String
        Get
            Return _nodo029
        End Get
        Set(ByVal Value As String)
            _nodo029 = Value
        End Set
    End Property

    Property nodo030() As String
        Get
            Return _nodo030
        End Get
        Set(ByVal Value As String)
            _nodo030 = Value
        End Set
    End Property

    Property nodo031() As String
        Get
            Return _nodo031
        End Get
        Set(ByVal Value As String)
            _nodo031 = Value
        End Set
    End Property

    Property nodo032() As String
        Get
            Return _nodo032
        End Get
        Set(ByVal Value As String)
            _nodo032 = Value
        End Set
    End Property

    Property nodo033() As String
        Get
            Return _nodo033
        End Get
        Set(ByVal Value As String)
            _nodo033 = Value
        End Set
    End Property

    Property nodo034() As String
        Get
            Return _nodo034
        End Get
        Set(ByVal Value As String)
            _nodo034 = Value
        End Set
    End Property

    Property nodo035() As String
        Get
            Return _nodo035
        End Get
        Set(ByVal Value As String)
            _nodo035 = Value
        End Set
    End Property

    Property nodo036() As String
        Get
            Return _nodo036
        End Get
        Set(ByVal Value As String)
            _nodo036 = Value
        End Set
    End Property

    Property nodo037() As String
        Get
            Return _nodo037
        End Get
        Set(ByVal Value As String)
            _nodo037 = Value
        End Set
    End Property

    Property nodo038() As String
        Get
            Return _nodo038
        End Get
        Set(ByVal Value As String)
            _nodo038 = Value
        End Set
    End Property

    Property nodo039() As String
        Get
            Return _nodo039
        End Get
        Set(ByVal Value As String)
            _nodo039 = Value
        End Set
    End Property

    Property nodo040() As String
        Get
            Return _nodo040
        End Get
        Set(ByVal Value As String)
            _nodo040 = Value
        End Set
    End Property

    Property nodo041() As String
        Get
            Return _nodo041
        End Get
        Set(ByVal Value As String)
            _nodo041 = Value
        End Set
    End Property

    Property nodo042() As String
        Get
            Return _nodo042
        End Get
        Set(ByVal Value As String)
            _nodo042 = Value
        End Set
    End Property

    Property nodo043() As String
        Get
            Return _nodo043
        End Get
        Set(ByVal Value As String)
            _nodo043 = Value
        End Set
    End Property

    Property nodo044() As String
        Get
            Return _nodo044
        End Get
        Set(ByVal Value As String)
            _nodo044 = Value
        End Set
    End Property

    Property nodo045() As String
        Get
            Return _nodo045
        End Get
        Set(ByVal Value As String)
            _nodo045 = Value
        End Set
    End Property

    Property nodo046() As String
        Get
            Return _nodo046
        End Get
        Set(ByVal Value As String)
            _nodo046 = Value
        End Set
    End Property

    Property nodo047() As String
        Get
            Return _nodo047
        End Get
        Set(ByVal Value As String)
            _nodo047 = Value
        End Set
    End Property

    Property nodo048() As String
        Get
            Return _nodo048
        End Get
        Set(ByVal Value As String)
            _nodo048 = Value
        End Set
    End Property

    Property nodo049() As String
        Get
            Return _nodo049
        End Get
        Set(ByVal Value As String)
            _nodo049 = Value
        End Set
    End Property

    Property nodo050() As String
        Get
            Return _nodo050
        End Get
        Set(ByVal Value As String)
            _nodo050 = Value
        End Set
    End Property

    Property nodo051() As String
        Get
            Return _nodo051
        End Get
        Set(ByVal Value As String)
            _nodo051 = Value
        End Set
    End Property

    Property nodo052() As String
        Get
            Return _nodo052
        End Get
        Set(ByVal Value As String)
            _nodo052 = Value
        End Set
    End Property

    Property nodo053() As String
        Get
            Return _nodo053
        End Get
        Set(ByVal Value As String)
            _nodo053 = Value
        End Set
    End Property

    Property nodo054() As String
        Get
            Return _nodo054
        End Get
        Set(ByVal Value As String)
            _nodo054 = Value
        End Set
    End Property

    Property nodo055() As String
        Get
            Return _nodo055
        End Get
        Set(ByVal Value As String)
            _nodo055 = Value
        End Set
    End Property

    Property nodo056() As String
        Get
            Return _nodo056
        End Get
        Set(ByVal Value As String)
            _nodo056 = Value
        End Set
    End Property

    Property nodo057() As String
        Get
            Return _nodo057
        End Get
        Set(ByVal Value As String)
            _nodo057 = Value
        End Set
    End Property

    Property nodo058() As String
        Get
            Return _nodo058
        End Get
        Set(ByVal Value As String)
            _nodo058 = Value
        End Set
    End Property

    Property nodo059() As String
        Get
            Return _nodo059
        End Get
        Set(ByVal Value As String)
            _nodo059 = Value
        End Set
    End Property

    Property nodo060() As String
        Get
            Return _nodo060
        End Get
        Set(ByVal Value As String)
            _nodo060 = Value
        End Set
    End Property

    Property nodo061() As String
        Get
            Return _nodo061
        End Get
        Set(ByVal Value As String)
            _nodo061 = Value
        End Set
    End Property

    Property nodo062() As String
        Get
            Return _nodo062
        End Get
        Set(ByVal Value As String)
            _nodo062 = Value
        End Set
    End Property

    Property nodo063() As String
        Get
            Return _nodo063
        End Get
        Set(ByVal Value As String)
            _nodo063 = Value
        End Set
    End Property

    Property nodo064() As String
        Get
            Return _nodo064
        End Get
        Set(ByVal Value As String)
            _nodo064 = Value
        End Set
    End Property

    Property nodo065() As String
        Get
            Return _nodo065
        End Get
        Set(ByVal Value As String)
            _nodo065 = Value
        End Set
    End Property

    Property nodo066() As String
        Get
            Return _nodo066
        End Get
        Set(ByVal Value As String)
            _nodo066 = Value
        End Set
    End Property

    Property nodo067() As String
        Get
            Return _nodo067
        End Get
        Set(ByVal Value As String)
            _nodo067 = Value
        End Set
    End Property

    Property nodo068() As String
        Get
            Return _nodo068
        End Get
        Set(ByVal Value As String)
            _nodo068 = Value
        End Set
    End Property

    Property nodo069() As String
        Get
            Return _nodo069
        End Get
        Set(ByVal Value As String)
            _nodo069 = Value
        End Set
    End Property

    Property nodo070() As String
        Get
            Return _nodo070
        End Get
        Set(ByVal Value As String)
            _nodo070 = Value
        End Set
    End Property

    Property nodo071() As String
        Get
            Return _nodo071
        End Get
        Set(ByVal Value As String)
            _nodo071 = Value
        End Set
    End Property

    Property nodo072() As String
        Get
            Return _nodo072
        End Get
        Set(ByVal Value As String)
            _nodo072 = Value
        End Set
    End Property

    Property nodo073() As String
        Get
            Return _nodo073
        End Get
        Set(ByVal Value As String)
            _nodo073 = Value
        End Set
    End Property

    Property nodo074() As String
        Get
            Return _nodo074
        End Get
        Set(ByVal Value As String)
            _nodo074 = Value
        End Set
    End Property

    Property nodo075() As String
        Get
            Return _nodo075
        End Get
        Set(ByVal Value As String)
            _nodo075 = Value
        End Set
    End Property

    Property nodo076() As String
        Get
            Return _nodo076
        End Get
        Set(ByVal Value As String)
            _nodo076 = Value
        End Set
    End Property

    Property nodo077() As String
        Get
            Return _nodo077
        End Get
        Set(ByVal Value As String)
            _nodo077 = Value
        End Set
    End Property

    Property nodo078() As String
        Get
            Return _nodo078
        End Get
        Set(ByVal Value As String)
            _nodo078 = Value
        End Set
    End Property

    Property nodo079() As String
        Get
            Return _nodo079
        End Get
        Set(ByVal Value As String)
            _nodo079 = Value
        End Set
    End Property

    Property nodo080() As String
        Get
            Return _nodo080
        End Get
        Set(ByVal Value As String)
            _nodo080 = Value
        End Set
    End Property

    Property nodo081() As String
        Get
            Return _nodo081
        End Get
        Set(ByVal Value As String)
            _nodo081 = Value
        End Set
    End Property

    Property nodo082() As String
        Get
            Return _nodo082
        End Get
        Set(ByVal Value As String)
            _nodo082 = Value
        End Set
    End Property

    Property nodo083() As String
        Get
            Return _nodo083
        End Get
        Set(ByVal Value As String)
            _nodo083 = Value
        End Set
    End Property

    Property nodo084() As String
        Get
            Return _nodo084
        End Get
        Set(ByVal Value As String)
            _nodo084 = Value
        End Set
    End Property

    Property nodo085() As String
        Get
            Return _nodo085
        End Get
        Set(ByVal Value As String)
            _nodo085 = Value
        End Set
    End Property

    Property nodo086() As String
        Get
            Return _nodo086
        End Get
        Set(ByVal Value As String)
            _nodo086 = Value
        End Set
    End Property

    Property nodo087() As String
        Get
            Return _nodo087
        End Get
        Set(ByVal Value As String)
            _nodo087 = Value
        End Set
    End Property

    Property nodo088() As String
        Get
            Return _nodo088
        End Get
        Set(ByVal Value As String)
            _nodo088 = Value
        End Set
    End Property

    Property nodo089() As String
        Get
            Return _nodo089
        End Get
        Set(ByVal Value As String)
            _nodo089 = Value
        End Set
    End Property

    Property nodo090() As String
        Get
            Return _nodo090
        End Get
        Set(ByVal Value As String)
            _nodo090 = Value
        End Set
    End Property

    Property nodo091() As String
        Get
            Return _nodo091
        End Get
        Set(ByVal Value As String)
            _nodo091 = Value
        End Set
    End Property

    Property nodo092() As String
        Get
            Return _nodo092
        End Get
        Set(ByVal Value As String)
            _nodo092 = Value
        End Set
    End Property

    Property nodo093() As String
        Get
            Return _nodo093
        End Get
        Set(ByVal Value As String)
            _nodo093 = Value
        End Set
    End Property

    Property nodo094() As String
        Get
            Return _nodo094
        End Get
        Set(ByVal Value As String)
            _nodo094 = Value
        End Set
    End Property

    Property nodo095() As String
        Get
            Return _nodo095
        End Get
        Set(ByVal Value As String)
            _nodo095 = Value
        End Set
    End Property

    Property nodo096() As String
        Get
            Return _nodo096
        End Get
        Set(ByVal Value As String)
            _nodo096 = Value
        End Set
    End Property

    Property nodo097() As String
        Get
            Return _nodo097
        End Get
        Set(ByVal Value As String)
            _nodo097 = Value
        End Set
    End Property

    Property nodo098() As String
        Get
            Return _nodo098
        End Get
        Set(ByVal Value As String)
            _nodo098 = Value
        End Set
    End Property

    Property nodo099() As String
        Get
            Return _nodo099
        End Get
        Set(ByVal Value As String)
            _nodo099 = Value
        End Set
    End Property

    Property nodo100() As String
        Get
            Return _nodo100
        End Get
        Set(ByVal Value As String)
            _nodo100 = Value
        End Set
    End Property

    Property nodo101() As String
        Get
            Return _nodo101
        End Get
        Set(ByVal Value As String)
            _nodo101 = Value
        End Set
    End Property

    Property nodo102() As String
        Get
            Return _nodo102
        End Get
        Set(ByVal Value As String)
            _nodo102 = Value
        End Set
    End Property

    Property nodo103() As String
        Get
            Return _nodo103
        End Get
        Set(ByVal Value As String)
            _nodo103 = Value
        End Set
    End Property

    Property nodo104() As String
        Get
            Return _nodo104
        End Get
        Set(ByVal Value As String)
            _nodo104 = Value
        End Set
    End Property

    Property nodo105() As String
        Get
            Return _nodo105
        End Get
        Set(ByVal Value As String)
            _nodo105 = Value
        End Set
    End Property

    Property nodo106() As String
        Get
            Return _nodo106
        End Get
        Set(ByVal Value As String)
            _nodo106 = Value
        End Set
    End Property

    Property nodo107() As String
        Get
            Return _nodo107
        End Get
        Set(ByVal Value As String)
            _nodo107 = Value
        End Set
    End Property

    Property nodo108() As String
        Get
            Return _nodo108
        End Get
        Set(ByVal Value As String)
            _nodo108 = Value
        End Set
    End Property

    Property nodo109() As String
        Get
            Return _nodo109
        End Get
        Set(ByVal Value As String)
            _nodo109 = Value
        End Set
    End Property

    Property nodo110() As String
        Get
            Return _nodo110
        End Get
        Set(ByVal Value As String)
            _nodo110 = Value
        End Set
    End Property

    Property nodo111() As String
        Get
            Return _nodo111
        End Get
        Set(ByVal Value As String)
            _nodo111 = Value
        End Set
    End Property

    Property nodo112() As String
        Get
            Return _nodo112
        End Get
        Set(ByVal Value As String)
            _nodo112 = Value
        End Set
    End Property

    Property nodo113() As String
        Get
            Return _nodo113
        End Get
        Set(ByVal Value As String)
            _nodo113 = Value
        End Set
    End Property

    Property nodo114() As String
        Get
            Return _nodo114
        End Get
        Set(ByVal Value As String)
            _nodo114 = Value
        End Set
    End Property

    Property nodo115() As String
        Get
            Return _nodo115
        End Get
        Set(ByVal Value As String)
            _nodo115 = Value
        End Set
    End Property

    Property nodo116() As String
        Get
            Return _nodo116
        End Get
        Set(ByVal Value As String)
            _nodo116 = Value
        End Set
    End Property

    Property nodo117() As String
        Get
            Return _nodo117
        End Get
        Set(ByVal Value As String)
            _nodo117 = Value
        End Set
    End Property

    Property nodo118() As String
        Get
            Return _nodo118
        End Get
        Set(ByVal Value As String)
            _nodo118 = Value
        End Set
    End Property

    Property nodo119() As String
        Get
            Return _nodo119
        End Get
        Set(ByVal Value As String)
            _nodo119 = Value
        End Set
    End Property

    Property nodo120() As String
        Get
            Return _nodo120
        End Get
        Set(ByVal Value As String)
            _nodo120 = Value
        End Set
    End Property

    Property nodo121() As String
        Get
            Return _nodo121
        End Get
        Set(ByVal Value As String)
            _nodo121 = Value
        End Set
    End Property

    Property nodo122() As String
        Get
            Return _nodo122
        End Get
        Set(ByVal Value As String)
            _nodo122 = Value
        End Set
    End Property

    Property nodo123() As String
        Get
            Return _nodo123
        End Get
        Set(ByVal Value As String)
            _nodo123 = Value
        End Set
    End Property

    Property nodo124() As String
        Get
            Return _nodo124
        End Get
        Set(ByVal Value As String)
            _nodo124 = Value
        End Set
    End Property

    Property nodo125() As String
        Get
            Return _nodo125
        End Get
        Set(ByVal Value As String)
            _nodo125 = Value
        End Set
    End Property

    Property nodo126() As String
        Get
            Return _nodo126
        End Get
        Set(ByVal Value As String)
            _nodo126 = Value
        End Set
    End Property

    Property nodo127() As String
        Get
            Return _nodo127
        End Get
        Set(ByVal Value As String)
            _nodo127 = Value
        End Set
    End Property

    Property nodo128() As String
        Get
            Return _nodo128
        End Get
        Set(ByVal Value As String)
            _nodo128 = Value
        End Set
    End Property

    Property nodo129() As String
        Get
            Return _nodo129
        End Get
        Set(ByVal Value As String)
            _nodo129 = Value
        End Set
    End Property

    Property nodo130() As String
        Get
            Return _nodo130
        End Get
        Set(ByVal Value As String)
            _nodo130 = Value
        End Set
    End Property

    Property nodo131() As String
        Get
            Return _nodo131
        End Get
        Set(ByVal Value As String)
            _nodo131 = Value
        End Set
    End Property

    Property nodo132() As String
        Get
            Return _nodo132
        End Get
        Set(ByVal Value As String)
            _nodo132 = Value
        End Set
    End Property

    Property nodo133() As String
        Get
            Return _nodo133
        End Get
        Set(ByVal Value As String)
            _nodo133 = Value
        End Set
    End Property

    Property nodo134() As String
        Get
            Return _nodo134
        End Get
        Set(ByVal Value As String)
            _nodo134 = Value
        End Set
    End Property

    Property nodo135() As String
        Get
            Return _nodo135
        End Get
        Set(ByVal Value As String)
            _nodo135 = Value
        End Set
    End Property

    Property nodo136() As String
        Get
            Return _nodo136
        End Get
        Set(ByVal Value As String)
            _nodo136 = Value
        End Set
    End Property

    Property nodo137() As String
        Get
            Return _nodo137
        End Get
        Set(ByVal Value As String)
            _nodo137 = Value
        End Set
    End Property

    Property nodo138() As String
        Get
            Return _nodo138
        End Get
        Set(ByVal Value As String)
            _nodo138 = Value
        End Set
    End Property

    Property nodo139() As String
        Get
            Return _nodo139
        End Get
        Set(ByVal Value As String)
            _nodo139 = Value
        End Set
    End Property

    Property nodo140() As String
        Get
            Return _nodo140
        End Get
        Set(ByVal Value As String)
            _nodo140 = Value
        End Set
    End Property

    Property nodo141() As String
        Get
            Return _nodo141
        End Get
        Set(ByVal Value As String)
            _nodo141 = Value
        End Set
    End Property

    Property nodo142() As String
        Get
            Return _nodo142
        End Get
        Set(ByVal Value As String)
            _nodo142 = Value
        End Set
    End Property

    Property nodo143() As String
        Get
            Return _nodo143
        End Get
        Set(ByVal Value As String)
            _nodo143 = Value
        End Set
    End Property

    Property nodo144() As String
        Get
            Return _nodo144
        End Get
        Set(ByVal Value As String)
            _nodo144 = Value
        End Set
    End Property

    Property nodo145() As String
        Get
            Return _nodo145
        End Get
        Set(ByVal Value As String)
            _nodo145 = Value
        End Set
    End Property

    Property nodo146() As String
        Get
            Return _nodo146
        End Get
        Set(ByVal Value As String)
            _nodo146 = Value
        End Set
    End Property

    Property nodo147() As String
        Get
            Return _nodo147
        End Get
        Set(ByVal Value As String)
            _nodo147 = Value
        End Set
    End Property

    Property nodo148() As String
        Get
            Return _nodo148
        End Get
        Set(ByVal Value As String)
            _nodo148 = Value
        End Set
    End Property

    Property nodo149() As String
        Get
            Return _nodo149
        End Get
        Set(ByVal Value As String)
            _nodo149 = Value
        End Set
    End Property

    Property nodo150() As String
        Get
            Return _nodo150
        End Get
        Set(ByVal Value As String)
            _nodo150 = Value
        End Set
    End Property

    Property nodo151() As String
        Get
            Return _nodo151
        End Get
        Set(ByVal Value As String)
            _nodo151 = Value
        End Set
    End Property

    Property nodo152() As String
        Get
            Return _nodo152
        End Get
        Set(ByVal Value As String)
            _nodo152 = Value
        End Set
    End Property

    Property nodo153() As String
        Get
            Return _nodo153
        End Get
        Set(ByVal Value As String)
            _nodo153 = Value
        End Set
    End Property

    Property nodo154() As String
        Get
            Return _nodo154
        End Get
        Set(ByVal Value As String)
            _nodo154 = Value
        End Set
    End Property

    Property nodo155() As String
        Get
            Return _nodo155
        End Get
        Set(ByVal Value As String)
            _nodo155 = Value
        End Set
    End Property

    Property nodo156() As String
        Get
            Return _nodo156
        End Get
        Set(ByVal Value As String)
            _nodo156 = Value
        End Set
    End Property

    Property nodo157() As String
        Get
            Return _nodo157
        End Get
        Set(ByVal Value As String)
            _nodo157 = Value
        End Set
    End Property

    Property nodo158() As String
        Get
            Return _nodo158
        End Get
        Set(ByVal Value As String)
            _nodo158 = Value
        End Set
    End Property

    Property nodo159() As String
        Get
            Return _nodo159
        End Get
        Set(ByVal Value As String)
            _nodo159 = Value
        End Set
    End Property

    Property nodo160() As String
        Get
            Return _nodo160
        End Get
        Set(ByVal Value As String)
            _nodo160 = Value
        End Set
    End Property

    ''' <summary>
    ''' Text form of the sucursal column of priParametrosUsuario, set by Leer_ParamUsuario. The
    ''' separate sucursal property is not loaded from the database.
    ''' </summary>
    Property codsuc() As String
        Get
            Return _codsuc
        End Get
        Set(ByVal Value As String)
            _codsuc = Value
        End Set
    End Property

    ''' <summary>
    ''' Leer_ParamUsuario sets this to "0" when no parameter row exists for _login. In that case the
    ''' other five codes keep their previous values.
    ''' </summary>
    Property codven() As String
        Get
            Return _codven
        End Get
        Set(ByVal Value As String)
            _codven = Value
        End Set
    End Property

    Property codana() As String
        Get
            Return _codana
        End Get
        Set(ByVal Value As String)
            _codana = Value
        End Set
    End Property

    Property codunineg() As String
        Get
            Return _codunineg
        End Get
        Set(ByVal Value As String)
            _codunineg = Value
        End Set
    End Property


    Property codcob() As String

        Get
            Return _codcob
        End Get
        Set(ByVal Value As String)
            _codcob = Value
        End Set
    End Property


    ''' <summary>
    ''' Text form of the bodega column; the Integer bodega property is filled separately by
    ''' leer_parametrosUsuario.
    ''' </summary>
    Property codbod() As String

        Get
            Return _codbod
        End Get
        Set(ByVal Value As String)
            _codbod = Value
        End Set
    End Property


    ''' <summary>
    ''' Changing this and then calling Grabar_Perfil writes it; the UPDATE quotes it, the INSERT
    ''' requires it to parse as a number or stores NULL.
    ''' </summary>
    Property nivel() As String

        Get
            Return _nivel
        End Get
        Set(ByVal Value As String)
            _nivel = Value
        End Set
    End Property


    Property maestro() As String

        Get
            Return _maestro
        End Get
        Set(ByVal Value As String)
            _maestro = Value
        End Set
    End Property


    Property cajeropvt() As String

        Get
            Return _cajeropvt
        End Get
        Set(ByVal Value As String)
            _cajeropvt = Value
        End Set
    End Property

    Property nodo161() As String
        Get
            Return _nodo161
        End Get
        Set(ByVal Value As String)
            _nodo161 = Value
        End Set
    End Property

    Property nodo162() As String
        Get
            Return _nodo162
        End Get
        Set(ByVal Value As String)
            _nodo162 = Value
        End Set
    End Property

    Property nodo163() As String
        Get
            Return _nodo163
        End Get
        Set(ByVal Value As String)
            _nodo163 = Value
        End Set
    End Property

    Property nodo164() As String
        Get
            Return _nodo164
        End Get
        Set(ByVal Value As String)
            _nodo164 = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 on a new instance until leer_parametrosUsuario finds a non-NULL vendedor value for
    ''' the login it is given.
    ''' </summary>
    Property vendedor As Integer
        Get
            Return _vendedor
        End Get
        Set(value As Integer)
            _vendedor = value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 on a new instance until leer_parametrosUsuario finds a non-NULL bodega value.
    ''' </summary>
    Property bodega As Integer
        Get
            Return _bodega
        End Get
        Set(value As Integer)
            _bodega = value
        End Set
    End Property

    Property nodo165() As String
        Get
            Return _nodo165
        End Get
        Set(ByVal Value As String)
            _nodo165 = Value
        End Set
    End Property

    Property nodo166() As String
        Get
            Return _nodo166
        End Get
        Set(ByVal Value As String)
            _nodo166 = Value
        End Set
    End Property

    Property nodo167() As String
        Get
            Return _nodo167
        End Get
        Set(ByVal Value As String)
            _nodo167 = Value
        End Set
    End Property

    Property nodo168() As String
        Get
            Return _nodo168
        End Get
        Set(ByVal Value As String)
            _nodo168 = Value
        End Set
    End Property

    Property nodo169() As String
        Get
            Return _nodo169
        End Get
        Set(ByVal Value As String)
            _nodo169 = Value
        End Set
    End Property

    ''' <summary>
    ''' Leer_CRM refreshes only this flag. It does not apply the "False" reset that Leer_Perfil
    ''' performs first.
    ''' </summary>
    Property nodo170() As String
        Get
            Return _nodo170
        End Get
        Set(ByVal Value As String)
            _nodo170 = Value
        End Set
    End Property


    Property nodo171() As String
        Get
            Return _nodo171
        End Get
        Set(ByVal Value As String)
            _nodo171 = Value
        End Set
    End Property

    Property nodo172() As String
        Get
            Return _nodo172
        End Get
        Set(ByVal Value As String)
            _nodo172 = Value
        End Set
    End Property

    Property nodo173() As String
        Get
            Return _nodo173
        End Get
        Set(ByVal Value As String)
            _nodo173 = Value
        End Set
    End Property

    Property nodo174() As String
        Get
            Return _nodo174
        End Get
        Set(ByVal Value As String)
            _nodo174 = Value
        End Set
    End Property

    Property nodo175() As String
        Get
            Return _nodo175
        End Get
        Set(ByVal Value As String)
            _nodo175 = Value
        End Set
    End Property

    Property nodo176() As String
        Get
            Return _nodo176
        End Get
        Set(ByVal Value As String)
            _nodo176 = Value
        End Set
    End Property

    Property nodo177() As String
        Get
            Return _nodo177
        End Get
        Set(ByVal Value As String)
            _nodo177 = Value
        End Set
    End Property

    Property nodo178() As String
        Get
            Return _nodo178
        End Get
        Set(ByVal Value As String)
            _nodo178 = Value
        End Set
    End Property

    Property nodo179() As String
        Get
            Return _nodo179
        End Get
        Set(ByVal Value As String)
            _nodo179 = Value
        End Set
    End Property

    Property nodo180() As String
        Get
            Return _nodo180
        End Get
        Set(ByVal Value As String)
            _nodo180 = Value
        End Set
    End Property

    Property nodo181() As String
        Get
            Return _nodo181
        End Get
        Set(ByVal Value As String)
            _nodo181 = Value
        End Set
    End Property

    Property nodo182() As String
        Get
            Return _nodo182
        End Get
        Set(ByVal Value As String)
            _nodo182 = Value
        End Set
    End Property

    Property nodo183() As String
        Get
            Return _nodo183
        End Get
        Set(ByVal Value As String)
            _nodo183 = Value
        End Set
    End Property

    Property nodo184() As String
        Get
            Return _nodo184
        End Get
        Set(ByVal Value As String)
            _nodo184 = Value
        End Set
    End Property

    Property nodo185() As String
        Get
            Return _nodo185
        End Get
        Set(ByVal Value As String)
            _nodo185 = Value
        End Set
    End Property

    Property nodo186() As String
        Get
            Return _nodo186
        End Get
        Set(ByVal Value As String)
            _nodo186 = Value
        End Set
    End Property

    Property nodo187() As String
        Get
            Return _nodo187
        End Get
        Set(ByVal Value As String)
            _nodo187 = Value
        End Set
    End Property

    Property nodo188() As String
        Get
            Return _nodo188
        End Get
        Set(ByVal Value As String)
            _nodo188 = Value
        End Set
    End Property

    Property nodo189() As String
        Get
            Return _nodo189
        End Get
        Set(ByVal Value As String)
            _nodo189 = Value
        End Set
    End Property

    Property nodo190() As String
        Get
            Return _nodo190
        End Get
        Set(ByVal Value As String)
            _nodo190 = Value
        End Set
    End Property

    Property nodo191() As String
        Get
            Return _nodo191
        End Get
        Set(ByVal Value As String)
            _nodo191 = Value
        End Set
    End Property

    Public Property hostObus() As String
        Get
            Return _hostObus
        End Get
        Set(value As String)
            _hostObus = value
        End Set
    End Property
    ''' <summary>
    ''' Capitalised differently from its neighbours. Visual Basic names are case-insensitive, so
    ''' callers may write either nodo192 or Nodo192.
    ''' </summary>
    Property Nodo192() As String
        Get
            Return _nodo192
        End Get
        Set(ByVal Value As String)
            _nodo192 = Value
        End Set
    End Property

    Property Nodo193() As String
        Get
            Return _nodo193
        End Get
        Set(ByVal Value As String)
            _nodo193 = Value
        End Set
    End Property

    Property nodo194() As String
        Get
            Return _nodo194
        End Get
        Set(ByVal Value As String)
            _nodo194 = Value
        End Set
    End Property


    Property nodo195() As String
        Get
            Return _nodo195
        End Get
        Set(ByVal Value As String)
            _nodo195 = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike every other flag, Leer_Perfil sets this one to "1" when VenPerfiles lacks a nodo196
    ''' column or holds NULL in it.
    ''' </summary>
    Property nodo196() As String
        Get
            Return _nodo196
        End Get
        Set(ByVal Value As String)
            _nodo196 = Value
        End Set
    End Property


    Property SuperAdmin() As String
        Get
            Return _superAdmin
        End Get
        Set(ByVal Value As String)
            _superAdmin = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets a value sit inside a single-quoted SQL literal by doubling each apostrophe, so a'b
    ''' becomes a''b. Nothing is returned as Nothing, and the callers' string concatenation then
    ''' turns it into an empty literal between the quotes.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        ' Checked first because calling Replace on Nothing would throw NullReferenceException.
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Turns text into an unquoted numeric SQL literal or the bare word NULL, so the output is
    ''' always either a plain invariant-culture number or NULL. Example: " 1,234.50 " becomes
    ''' 1234.50, because surrounding spaces and the group comma are accepted and the decimal scale
    ''' is kept. "-3" stays -3, and "abc" or Nothing gives NULL.
    ''' </summary>
    Private Function ValorNumerico(ByVal valor As String) As String
        Dim numero As Decimal
        ' NumberStyles.Number under the invariant culture always treats a comma as a group
        ' separator, so "12,5" parses as 125, not 12.5. A trailing sign is also accepted, so "5-"
        ' gives -5. Exponents such as "1e3" fail and give NULL.
        If Decimal.TryParse(valor, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, numero) Then
            Return numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' NULL is emitted unquoted. In an INSERT it stores NULL. In a WHERE comparison such as
        ' codigo = NULL it matches no row under SQL Server's default ANSI_NULLS behaviour, so the
        ' read returns False or the UPDATE or DELETE changes nothing.
        Return "NULL"
    End Function


    ''' <summary>
    ''' Loads the account row for _login within idContrato from Prixus.dbo.Usuarios, filling name,
    ''' cargo, profile code, admin, superADM and cajeropvt. When the row exists, it returns True and
    ''' sets _isondatabase, so a later Grabar updates. Otherwise it returns False and leaves those
    ''' fields untouched, so a later Grabar inserts.
    ''' </summary>
    Function Leer() As Boolean
        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        ' The column is spelled perfilven here but read as perfilVen below. SqlDataReader falls
        ' back to a case-insensitive name match when no exact match exists, so both spellings
        ' reach the same column.
        strSql = " select nombre,cargo,perfilven,admin,cajeropvt,superADM from Prixus.dbo.Usuarios  "
        strSql = strSql + "WHERE login = '" & EscaparTexto(_login) & "'"
        ' idContrato is appended without quotes or ValorNumerico, so it must already be a numeric
        ' literal for the statement to parse.
        strSql += " AND idContrato = " & idContrato

        rs = _bd.obtenerDatos(strSql, 180)

        ' The Finally block closes the reader and calls CerrarBD even when one of the CStr
        ' conversions below throws.
        Try
        If rs.Read Then
            ' Only the first row is used. If the same login appears more than once for the
            ' contract, later rows are ignored.
            _nomusu = CStr(rs("nombre"))
            _cargo = CStr(rs("cargo"))
            _perfil = CStr(rs("perfilVen"))
            _admin = CStr(rs("admin"))
            ' CStr on DBNull.Value throws InvalidCastException, so all six columns must be
            ' non-NULL for the read to finish. The exception then leaves the method after Finally
            ' has run.
            _superAdmin = CStr(rs("superADM"))
            _cajeropvt = CStr(rs("cajeropvt"))

            ' Marks the user as present, so Grabar builds an UPDATE and Borrar actually deletes.
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If

        Finally
            rs.Close()
            _bd.CerrarBD()
        End Try
    End Function

    ''' <summary>
    ''' Loads the full profile whose codigo equals _perfil: name, nivel, maestro and all 196 flags.
    ''' _perfil must already hold the code, normally from Leer or Leer_Nivel. The flags are reset
    ''' first, so when no row matches the caller sees every permission as "False", while _nomper,
    ''' _nivel and _maestro keep their previous values. Returns True and sets _isondatabase when the
    ''' row exists.
    ''' </summary>
    Function Leer_Perfil() As Boolean
        'inicializa permisos igual a falso
        _nodo001 = CStr(False)
        ' CStr(False) yields the text "False". These defaults survive only when no row matches,
        ' since a found row overwrites every flag below.
        _nodo002 = CStr(False)
        _nodo003 = CStr(False)
        _nodo004 = CStr(False)
        _nodo005 = CStr(False)
        _nodo006 = CStr(False)
        _nodo007 = CStr(False)
        _nodo008 = CStr(False)
        _nodo009 = CStr(False)
        _nodo010 = CStr(False)
        _nodo011 = CStr(False)
        _nodo012 = CStr(False)
        _nodo013 = CStr(False)
        _nodo014 = CStr(False)
        _nodo015 = CStr(False)
        _nodo016 = CStr(False)
        _nodo017 = CStr(False)
        _nodo018 = CStr(False)
        _nodo019 = CStr(False)
        _nodo020 = CStr(False)
        _nodo021 = CStr(False)
        _nodo022 = CStr(False)
        _nodo023 = CStr(False)
        _nodo024 = CStr(False)
        _nodo025 = CStr(False)
        _nodo026 = CStr(False)
        _nodo027 = CStr(False)
        _nodo028 = CStr(False)
        _nodo029 = CStr(False)
        _nodo030 = CStr(False)
        _nodo031 = CStr(False)
        _nodo032 = CStr(False)
        _nodo033 = CStr(False)
        _nodo034 = CStr(False)
        _nodo035 = CStr(False)
        _nodo036 = CStr(False)
        _nodo037 = CStr(False)
        _nodo038 = CStr(False)
        _nodo039 = CStr(False)
        _nodo040 = CStr(False)
        _nodo041 = CStr(False)
        _nodo042 = CStr(False)
        _nodo043 = CStr(False)
        _nodo044 = CStr(False)
        _nodo045 = CStr(False)
        _nodo046 = CStr(False)
        _nodo047 = CStr(False)
        _nodo048 = CStr(False)
        _nodo049 = CStr(False)
        _nodo050 = CStr(False)
        _nodo051 = CStr(False)
        _nodo052 = CStr(False)
        _nodo053 = CStr(False)
        _nodo054 = CStr(False)
        _nodo055 = CStr(False)
        _nodo056 = CStr(False)
        _nodo057 = CStr(False)
        _nodo058 = CStr(False)
        _nodo059 = CStr(False)
        _nodo060 = CStr(False)
        _nodo061 = CStr(False)
        _nodo062 = CStr(False)
        _nodo063 = CStr(False)
        _nodo064 = CStr(False)
        _nodo065 = CStr(False)
        _nodo066 = CStr(False)
        _nodo067 = CStr(False)
        _nodo068 = CStr(False)
        _nodo069 = CStr(False)
        _nodo070 = CStr(False)
        _nodo071 = CStr(False)
        _nodo072 = CStr(False)
        _nodo073 = CStr(False)
        _nodo074 = CStr(False)
        _nodo075 = CStr(False)
        _nodo076 = CStr(False)
        _nodo077 = CStr(False)
        _nodo078 = CStr(False)
        _nodo079 = CStr(False)
        _nodo080 = CStr(False)
        _nodo081 = CStr(False)
        _nodo082 = CStr(False)
        _nodo083 = CStr(False)
        _nodo084 = CStr(False)
        _nodo085 = CStr(False)
        _nodo086 = CStr(False)
        _nodo087 = CStr(False)
        _nodo088 = CStr(False)
        _nodo089 = CStr(False)
        _nodo090 = CStr(False)
        _nodo091 = CStr(False)
        _nodo092 = CStr(False)
        _nodo093 = CStr(False)
        _nodo094 = CStr(False)
        _nodo095 = CStr(False)
        _nodo096 = CStr(False)
        _nodo097 = CStr(False)
        _nodo098 = CStr(False)
        _nodo099 = CStr(False)
        _nodo100 = CStr(False)
        _nodo101 = CStr(False)
        _nodo102 = CStr(False)
        _nodo103 = CStr(False)
        _nodo104 = CStr(False)
        _nodo105 = CStr(False)
        _nodo106 = CStr(False)
        _nodo107 = CStr(False)
        _nodo108 = CStr(False)
        _nodo109 = CStr(False)
        _nodo110 = CStr(False)
        _nodo111 = CStr(False)
        _nodo112 = CStr(False)
        _nodo113 = CStr(False)
        _nodo114 = CStr(False)
        _nodo115 = CStr(False)
        _nodo116 = CStr(False)
        _nodo117 = CStr(False)
        _nodo118 = CStr(False)
        _nodo119 = CStr(False)
        _nodo120 = CStr(False)
        _nodo121 = CStr(False)
        _nodo122 = CStr(False)
        _nodo123 = CStr(False)
        _nodo124 = CStr(False)
        _nodo125 = CStr(False)
        _nodo126 = CStr(False)
        _nodo127 = CStr(False)
        _nodo128 = CStr(False)
        _nodo129 = CStr(False)
        _nodo130 = CStr(False)
        _nodo131 = CStr(False)
        _nodo132 = CStr(False)
        _nodo133 = CStr(False)
        _nodo134 = CStr(False)
        _nodo135 = CStr(False)
        _nodo136 = CStr(False)
        _nodo137 = CStr(False)
        _nodo138 = CStr(False)
        _nodo139 = CStr(False)
        _nodo140 = CStr(False)
        _nodo141 = CStr(False)
        _nodo142 = CStr(False)
        _nodo143 = CStr(False)
        _nodo144 = CStr(False)
        _nodo145 = CStr(False)
        _nodo146 = CStr(False)
        _nodo147 = CStr(False)
        _nodo148 = CStr(False)
        _nodo149 = CStr(False)
        _nodo150 = CStr(False)
        _nodo151 = CStr(False)
        _nodo152 = CStr(False)
        _nodo153 = CStr(False)
        _nodo154 = CStr(False)
        _nodo155 = CStr(False)
        _nodo156 = CStr(False)
        _nodo157 = CStr(False)
        _nodo158 = CStr(False)
        _nodo159 = CStr(False)
        _nodo160 = CStr(False)
        _nodo161 = CStr(False)
        _nodo162 = CStr(False)
        _nodo163 = CStr(False)
        _nodo164 = CStr(False)
        _nodo165 = CStr(False)
        _nodo166 = CStr(False)
        _nodo167 = CStr(False)
        _nodo168 = CStr(False)
        _nodo169 = CStr(False)
        _nodo170 = CStr(False)
        _nodo171 = CStr(False)
        _nodo172 = CStr(False)
        _nodo173 = CStr(False)
        _nodo174 = CStr(False)
        _nodo175 = CStr(False)
        _nodo176 = CStr(False)
        _nodo177 = CStr(False)
        _nodo178 = CStr(False)
        _nodo179 = CStr(False)
        _nodo180 = CStr(False)
        _nodo181 = CStr(False)
        _nodo182 = CStr(False)
        _nodo183 = CStr(False)
        _nodo184 = CStr(False)
        _nodo185 = CStr(False)
        _nodo186 = CStr(False)
        _nodo187 = CStr(False)
        _nodo188 = CStr(False)
        _nodo189 = CStr(False)
        _nodo190 = CStr(False)
        _nodo191 = CStr(False)
        _nodo192 = CStr(False)
        _nodo193 = CStr(False)
        _nodo194 = CStr(False)
        _nodo195 = CStr(False)
        _nodo196 = CStr(False)


        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = " SELECT * FROM VenPerfiles "
        ' ValorNumerico turns a non-numeric _perfil into NULL, so the lookup finds no row and
        ' returns False with all flags off. Unlike Leer_Perfil_Simple, this method does not first
        ' rewrite _perfil to 0.
        strSql = strSql + "WHERE codigo = " & ValorNumerico(_perfil)


        rs = _bd.obtenerDatos(strSql, 180)

        ' SELECT * is read by column name, so the column order in VenPerfiles does not matter.
        ' However, nodo001 to nodo195, nombre, nivel and maestro must all exist and be non-NULL,
        ' or the indexer or CStr throws.
        If rs.Read Then
            _nomper = CStr(rs("nombre"))
            _nivel = CStr(rs("nivel"))
            _maestro = CStr(rs("maestro"))
            _nodo001 = CStr(rs("nodo001"))
            _nodo002 = CStr(rs("nodo002"))
            _nodo003 = CStr(rs("nodo003"))
            _nodo004 = CStr(rs("nodo004"))
            _nodo005 = CStr(rs("nodo005"))
            _nodo006 = CStr(rs("nodo006"))
            _nodo007 = CStr(rs("nodo007"))
            _nodo008 = CStr(rs("nodo008"))
            _nodo009 = CStr(rs("nodo009"))
            _nodo010 = CStr(rs("nodo010"))
            _nodo011 = CStr(rs("nodo011"))
            _nodo012 = CStr(rs("nodo012"))
            _nodo013 = CStr(rs("nodo013"))
            _nodo014 = CStr(rs("nodo014"))
            _nodo015 = CStr(rs("nodo015"))
            _nodo016 = CStr(rs("nodo016"))
            _nodo017 = CStr(rs("nodo017"))
            _nodo018 = CStr(rs("nodo018"))
            _nodo019 = CStr(rs("nodo019"))
            _nodo020 = CStr(rs("nodo020"))
            _nodo021 = CStr(rs("nodo021"))
            _nodo022 = CStr(rs("nodo022"))
            _nodo023 = CStr(rs("nodo023"))
            _nodo024 = CStr(rs("nodo024"))
            _nodo025 = CStr(rs("nodo025"))
            _nodo026 = CStr(rs("nodo026"))
            _nodo027 = CStr(rs("nodo027"))
            _nodo028 = CStr(rs("nodo028"))
            _nodo029 = CStr(rs("nodo029"))
            _nodo030 = CStr(rs("nodo030"))
            _nodo031 = CStr(rs("nodo031"))
            _nodo032 = CStr(rs("nodo032"))
            _nodo033 = CStr(rs("nodo033"))
            _nodo034 = CStr(rs("nodo034"))
            _nodo035 = CStr(rs("nodo035"))
            _nodo036 = CStr(rs("nodo036"))
            _nodo037 = CStr(rs("nodo037"))
            _nodo038 = CStr(rs("nodo038"))
            _nodo039 = CStr(rs("nodo039"))
            _nodo040 = CStr(rs("nodo040"))
            _nodo041 = CStr(rs("nodo041"))
            _nodo042 = CStr(rs("nodo042"))
            _nodo043 = CStr(rs("nodo043"))
            _nodo044 = CStr(rs("nodo044"))
            _nodo045 = CStr(rs("nodo045"))
            _nodo046 = CStr(rs("nodo046"))
            _nodo047 = CStr(rs("nodo047"))
            _nodo048 = CStr(rs("nodo048"))
            _nodo049 = CStr(rs("nodo049"))
            _nodo050 = CStr(rs("nodo050"))
            _nodo051 = CStr(rs("nodo051"))
            _nodo052 = CStr(rs("nodo052"))
            _nodo053 = CStr(rs("nodo053"))
            _nodo054 = CStr(rs("nodo054"))
            _nodo055 = CStr(rs("nodo055"))
            _nodo056 = CStr(rs("nodo056"))
            _nodo057 = CStr(rs("nodo057"))
            _nodo058 = CStr(rs("nodo058"))
            _nodo059 = CStr(rs("nodo059"))
            _nodo060 = CStr(rs("nodo060"))
            _nodo061 = CStr(rs("nodo061"))
            _nodo062 = CStr(rs("nodo062"))
            _nodo063 = CStr(rs("nodo063"))
            _nodo064 = CStr(rs("nodo064"))
            _nodo065 = CStr(rs("nodo065"))
            _nodo066 = CStr(rs("nodo066"))
            _nodo067 = CStr(rs("nodo067"))
            _nodo068 = CStr(rs("nodo068"))
            _nodo069 = CStr(rs("nodo069"))
            _nodo070 = CStr(rs("nodo070"))
            _nodo071 = CStr(rs("nodo071"))
            _nodo072 = CStr(rs("nodo072"))
            _nodo073 = CStr(rs("nodo073"))
            _nodo074 = CStr(rs("nodo074"))
            _nodo075 = CStr(rs("nodo075"))
            _nodo076 = CStr(rs("nodo076"))
            _nodo077 = CStr(rs("nodo077"))
            _nodo078 = CStr(rs("nodo078"))
            _nodo079 = CStr(rs("nodo079"))
            _nodo080 = CStr(rs("nodo080"))
            _nodo081 = CStr(rs("nodo081"))
            _nodo082 = CStr(rs("nodo082"))
            _nodo083 = CStr(rs("nodo083"))
            _nodo084 = CStr(rs("nodo084"))
            _nodo085 = CStr(rs("nodo085"))
            _nodo086 = CStr(rs("nodo086"))
            _nodo087 = CStr(rs("nodo087"))
            _nodo088 = CStr(rs("nodo088"))
            _nodo089 = CStr(rs("nodo089"))
            _nodo090 = CStr(rs("nodo090"))
            _nodo091 = CStr(rs("nodo091"))
            _nodo092 = CStr(rs("nodo092"))
            _nodo093 = CStr(rs("nodo093"))
            _nodo094 = CStr(rs("nodo094"))
            _nodo095 = CStr(rs("nodo095"))
            _nodo096 = CStr(rs("nodo096"))
            _nodo097 = CStr(rs("nodo097"))
            _nodo098 = CStr(rs("nodo098"))
            _nodo099 = CStr(rs("nodo099"))
            _nodo100 = CStr(rs("nodo100"))
            _nodo101 = CStr(rs("nodo101"))
            _nodo102 = CStr(rs("nodo102"))
            _nodo103 = CStr(rs("nodo103"))
            _nodo104 = CStr(rs("nodo104"))
            _nodo105 = CStr(rs("nodo105"))
            _nodo106 = CStr(rs("nodo106"))
            _nodo107 = CStr(rs("nodo107"))
            _nodo108 = CStr(rs("nodo108"))
            _nodo109 = CStr(rs("nodo109"))
            _nodo110 = CStr(rs("nodo110"))
            _nodo111 = CStr(rs("nodo111"))
            _nodo112 = CStr(rs("nodo112"))
            _nodo113 = CStr(rs("nodo113"))
            _nodo114 = CStr(rs("nodo114"))
            _nodo115 = CStr(rs("nodo115"))
            _nodo116 = CStr(rs("nodo116"))
            _nodo117 = CStr(rs("nodo117"))
            _nodo118 = CStr(rs("nodo118"))
            _nodo119 = CStr(rs("nodo119"))
            _nodo120 = CStr(rs("nodo120"))
            _nodo121 = CStr(rs("nodo121"))
            _nodo122 = CStr(rs("nodo122"))
            _nodo123 = CStr(rs("nodo123"))
            _nodo124 = CStr(rs("nodo124"))
            _nodo125 = CStr(rs("nodo125"))
            _nodo126 = CStr(rs("nodo126"))
            _nodo127 = CStr(rs("nodo127"))
            _nodo128 = CStr(rs("nodo128"))
            _nodo129 = CStr(rs("nodo129"))
            _nodo130 = CStr(rs("nodo130"))
            _nodo131 = CStr(rs("nodo131"))
            _nodo132 = CStr(rs("nodo132"))
            _nodo133 = CStr(rs("nodo133"))
            _nodo134 = CStr(rs("nodo134"))
            _nodo135 = CStr(rs("nodo135"))
            _nodo136 = CStr(rs("nodo136"))
            _nodo137 = CStr(rs("nodo137"))
            _nodo138 = CStr(rs("nodo138"))
            _nodo139 = CStr(rs("nodo139"))
            _nodo140 = CStr(rs("nodo140"))
            _nodo141 = CStr(rs("nodo141"))
            _nodo142 = CStr(rs("nodo142"))
            _nodo143 = CStr(rs("nodo143"))
            _nodo144 = CStr(rs("nodo144"))
            _nodo145 = CStr(rs("nodo145"))
            _nodo146 = CStr(rs("nodo146"))
            _nodo147 = CStr(rs("nodo147"))
            _nodo148 = CStr(rs("nodo148"))
            _nodo149 = CStr(rs("nodo149"))
            _nodo150 = CStr(rs("nodo150"))
            _nodo151 = CStr(rs("nodo151"))
            _nodo152 = CStr(rs("nodo152"))
            _nodo153 = CStr(rs("nodo153"))
            _nodo154 = CStr(rs("nodo154"))
            _nodo155 = CStr(rs("nodo155"))
            _nodo156 = CStr(rs("nodo156"))
            _nodo157 = CStr(rs("nodo157"))
            _nodo158 = CStr(rs("nodo158"))
            _nodo159 = CStr(rs("nodo159"))
            _nodo160 = CStr(rs("nodo160"))
            _nodo161 = CStr(rs("nodo161"))
            _nodo162 = CStr(rs("nodo162"))
            _nodo163 = CStr(rs("nodo163"))
            _nodo164 = CStr(rs("nodo164"))
            _nodo165 = CStr(rs("nodo165"))
            _nodo166 = CStr(rs("nodo166"))
            _nodo167 = CStr(rs("nodo167"))
            _nodo168 = CStr(rs("nodo168"))
            _nodo169 = CStr(rs("nodo169"))
            _nodo170 = CStr(rs("nodo170"))
            _nodo171 = CStr(rs("nodo171"))
            _nodo172 = CStr(rs("nodo172"))
            _nodo173 = CStr(rs("nodo173"))
            _nodo174 = CStr(rs("nodo174"))
            _nodo175 = CStr(rs("nodo175"))
            _nodo176 = CStr(rs("nodo176"))
            _nodo177 = CStr(rs("nodo177"))
            _nodo178 = CStr(rs("nodo178"))
            _nodo179 = CStr(rs("nodo179"))
            _nodo180 = CStr(rs("nodo180"))
            _nodo181 = CStr(rs("nodo181"))
            _nodo182 = CStr(rs("nodo182"))
            _nodo183 = CStr(rs("nodo183"))
            _nodo184 = CStr(rs("nodo184"))
            _nodo185 = CStr(rs("nodo185"))
            _nodo186 = CStr(rs("nodo186"))
            _nodo187 = CStr(rs("nodo187"))
            _nodo188 = CStr(rs("nodo188"))
            _nodo189 = CStr(rs("nodo189"))
            _nodo190 = CStr(rs("nodo190"))
            _nodo191 = CStr(rs("nodo191"))
            _nodo192 = CStr(rs("nodo192"))
            _nodo193 = CStr(rs("nodo193"))
            _nodo194 = CStr(rs("nodo194"))
            _nodo195 = CStr(rs("nodo195"))
            ' nodo196 is treated as optional. The Try catches the IndexOutOfRangeException that
            ' the reader raises when a named column is absent from the result set.
            Try
                If Not IsDBNull(rs("nodo196")) Then
                    _nodo196 = CStr(rs("nodo196"))
                Else
                    ' A NULL nodo196 also defaults to "1", the opposite of the "False" given to
                    ' every flag before the query.
                    _nodo196 = "1"
                End If
            Catch ex As System.IndexOutOfRangeException
                _nodo196 = "1"
            End Try

            ' A later Grabar_Perfil now updates this profile. Because the flag is shared, a
            ' following Grabar on the user record also builds an UPDATE.
            _isondatabase = True
            Leer_Perfil = True
        Else
            ' No matching row: the flags stay "False", and a later Grabar_Perfil builds an INSERT
            ' for code _perfil.
            _isondatabase = False
            Leer_Perfil = False
        End If

        rs.Close()
    End Function

    ''' <summary>
    ''' Loads only nombre, nivel and maestro for profile _perfil and leaves all nodo flags as they
    ''' were. Returns True and sets _isondatabase when the profile exists, and False with the same
    ''' three fields unchanged when it does not.
    ''' </summary>
    Public Function Leer_Perfil_Simple() As Boolean

        ' A non-numeric _perfil is replaced by 0, stored as the text "0" through implicit
        ' conversion, so the query looks for profile 0 instead of matching nothing. The field
        ' keeps that value for any later Grabar or Grabar_Perfil. Example: "abc" becomes "0",
        ' while "7" is left alone.
        If Not IsNumeric(_perfil) Then _perfil = 0


        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        ' Only three columns are selected, so this read works even when the nodo columns hold
        ' NULLs that would stop Leer_Perfil.
        strSql = " SELECT nombre,nivel,maestro FROM VenPerfiles "
        strSql = strSql + "WHERE codigo = " & ValorNumerico(_perfil)

        rs = _bd.obtenerDatos(strSql, 180)

        If rs.Read Then
            _nomper = CStr(rs("nombre"))
            _nivel = CStr(rs("nivel"))
            _maestro = CStr(rs("maestro"))
            _isondatabase = True
            Leer_Perfil_Simple = True
        Else
            _isondatabase = False
            Leer_Perfil_Simple = False
        End If

        rs.Close()
    End Function


    ''' <summary>
    ''' Refreshes only the nodo170 flag from the VenPerfiles row for _perfil. It applies the same
    ''' non-numeric-to-0 rewrite of _perfil as Leer_Perfil_Simple. Returns True and sets
    ''' _isondatabase when the profile exists. Otherwise nodo170 keeps its earlier value and is not
    ''' reset.
    ''' </summary>
    Public Function Leer_CRM() As Boolean

        If Not IsNumeric(_perfil) Then _perfil = 0


        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = " SELECT nodo170 FROM VenPerfiles "
        strSql = strSql + "WHERE codigo = " & ValorNumerico(_perfil)

        rs = _bd.obtenerDatos(strSql, 180)

        If rs.Read Then
            ' CStr needs a non-NULL nodo170. There is no default here like the one Leer_Perfil
            ' gives nodo196.
            _nodo170 = CStr(rs("nodo170"))
            _isondatabase = True
            Leer_CRM = True
        Else
            _isondatabase = False
            Leer_CRM = False
        End If

        rs.Close()
    End Function
    ''' <summary>
    ''' Saves the account fields to Prixus.dbo.Usuarios: UPDATE when _isondatabase is True, INSERT
    ''' otherwise, returning EjecutarSQL's result. Only nombre, cargo, codcen, perfilVen and clave
    ''' are written, plus login, rutCliente and idContrato on insert. admin, superADM and cajeropvt
    ''' are never saved. On success the flag becomes True, so a second call on the same instance
    ''' updates instead of inserting again.
    ''' </summary>
    Function Grabar() As Boolean

        Dim strSql As String

        ' The branch follows only the flag, whichever read or save set it last. It does not
        ' re-check whether the login currently exists.
        If _isondatabase Then 'update

            strSql = " UPDATE Prixus.dbo.Usuarios "
            strSql = strSql & " SET    nombre      = '" & EscaparTexto(_nomusu) & "'"
            strSql = strSql & "        ,cargo      = '" & EscaparTexto(_cargo) & "'"
            ' "0" is prefixed before parsing so that an unset _codcen still yields a number.
            ' Nothing gives "0" and stores 0, "15" gives "015" and stores 15, and "x" gives "0x"
            ' and stores NULL.
            strSql = strSql & "        ,codcen     = " & ValorNumerico("0" & _codcen)
            ' perfilVen is written as quoted text, while the profile queries compare
            ' VenPerfiles.codigo against the unquoted numeric form of the same value.
            strSql = strSql & "        ,perfilVen  = '" & EscaparTexto(_perfil) & "'"
            strSql = strSql & "        ,clave      = '" & EscaparTexto(_clave) & "'"
            ' Rows are matched on login only, so every Usuarios row with that login receives these
            ' values, whatever its idContrato.
            strSql = strSql & " WHERE  login = '" & EscaparTexto(_login) & "'"


        Else 'insert

            strSql = " INSERT INTO Prixus.dbo.Usuarios ("
            strSql = strSql & "  login "
            strSql = strSql & ", nombre"
            strSql = strSql & ", cargo"
            strSql = strSql & ", codcen"
            strSql = strSql & ", perfilVen"
            strSql = strSql & ", clave"
            ' The column list and the VALUES list must stay in the same order: login, nombre,
            ' cargo, codcen, perfilVen, clave, rutCliente, idContrato.
            strSql = strSql & ", rutCliente, idContrato"
            strSql = strSql & ")"
            strSql = strSql & " VALUES ( '" & EscaparTexto(_login) & "'"
            strSql = strSql & "         ,'" & EscaparTexto(_nomusu) & "'"
            strSql = strSql & "         ,'" & EscaparTexto(_cargo) & "'"
            strSql = strSql & "         ," & ValorNumerico("0" & _codcen)
            strSql = strSql & "         ,'" & EscaparTexto(_perfil) & "'"
            strSql = strSql & "         ,'" & EscaparTexto(_clave) & "'"
            ' rutempresa goes through ValorNumerico, so a non-numeric value stores NULL in
            ' rutCliente. idContrato is appended as it stands, as in Leer.
            strSql = strSql & "         ," & ValorNumerico(rutempresa) & "," & idContrato
            strSql = strSql & " )"


        End If

        ' EjecutarSQL's Boolean becomes the return value directly. No exception handling is added
        ' around the call here.
        Grabar = _bd.EjecutarSQL(strSql, False, True)

        ' Only success flips the flag. A failed insert leaves it False, so the next attempt tries
        ' an INSERT again.
        If Grabar Then _isondatabase = True

    End Function

    ''' <summary>
    ''' Writes profile _perfil, with its name, nivel, maestro and all 196 flags, to VenPerfiles:
    ''' UPDATE when _isondatabase is True, INSERT otherwise. Returns EjecutarSQL's result. Unlike
    ''' Grabar, it does not change _isondatabase on success. The usual order is Leer_Perfil, which
    ''' loads the flags and sets the branch, then changes through the nodo properties, then this
    ''' call.
    ''' </summary>
    Function Grabar_Perfil() As Boolean

        Dim strSql As String

        If _isondatabase Then 'update

            ' Every value in this UPDATE, including nivel and maestro, is sent as a quoted string.
            ' The INSERT below sends nivel and maestro unquoted through ValorNumerico. Example:
            ' nivel "3" becomes nivel= '3' here but 3 in the INSERT; nivel "x" becomes 'x' here
            ' but NULL there.
            strSql = " UPDATE VenPerfiles "
            strSql = strSql + " SET     nombre = '" + EscaparTexto(_nomper) & "'"
            strSql = strSql + "         ,nivel= '" + EscaparTexto(_nivel) & "'"
            ' From here on, each fragment starts with the apostrophe that closes the previous
            ' value and then opens the next one, so each quote pair spans two lines. The value of
            ' maestro is closed at the start of the nodo001 line, and nodo196's value by the
            ' fragment that adds WHERE. Removing or reordering a line must keep this pairing
            ' intact.
            strSql = strSql + "         ,maestro= '" + EscaparTexto(_maestro)
            strSql = strSql + "'        ,nodo001= '" + EscaparTexto(_nodo001)
            strSql = strSql + "'        ,nodo002= '" + EscaparTexto(_nodo002)
            strSql = strSql + "'        ,nodo003= '" + EscaparTexto(_nodo003)
            strSql = strSql + "'        ,nodo004= '" + EscaparTexto(_nodo004)
            strSql = strSql + "'        ,nodo005= '" + EscaparTexto(_nodo005)
            strSql = strSql + "'        ,nodo006= '" + EscaparTexto(_nodo006)
            strSql = strSql + "'        ,nodo007= '" + EscaparTexto(_nodo007)
            strSql = strSql + "'        ,nodo008= '" + EscaparTexto(_nodo008)
            strSql = strSql + "'        ,nodo009= '" + EscaparTexto(_nodo009)
            strSql = strSql + "'        ,nodo010= '" + EscaparTexto(_nodo010)
            strSql = strSql + "'        ,nodo011= '" + EscaparTexto(_nodo011)
            strSql = strSql + "'        ,nodo012= '" + EscaparTexto(_nodo012)
            strSql = strSql + "'        ,nodo013= '" + EscaparTexto(_nodo013)
            strSql = strSql + "'        ,nodo014= '" + EscaparTexto(_nodo014)
            strSql = strSql + "'        ,nodo015= '" + EscaparTexto(_nodo015)
            strSql = strSql + "'        ,nodo016= '" + EscaparTexto(_nodo016)
            strSql = strSql + "'        ,nodo017= '" + EscaparTexto(_nodo017)
            strSql = strSql + "'        ,nodo018= '" + EscaparTexto(_nodo018)
            strSql = strSql + "'        ,nodo019= '" + EscaparTexto(_nodo019)
            strSql = strSql + "'        ,nodo020= '" + EscaparTexto(_nodo020)
            strSql = strSql + "'        ,nodo021= '" + EscaparTexto(_nodo021)
            strSql = strSql + "'        ,nodo022= '" + EscaparTexto(_nodo022)
            strSql = strSql + "'        ,nodo023= '" + EscaparTexto(_nodo023)
            strSql = strSql + "'        ,nodo024= '" + EscaparTexto(_nodo024)
            strSql = strSql + "'        ,nodo025= '" + EscaparTexto(_nodo025)
            strSql = strSql + "'        ,nodo026= '" + EscaparTexto(_nodo026)
            strSql = strSql + "'        ,nodo027= '" + EscaparTexto(_nodo027)
            strSql = strSql + "'        ,nodo028= '" + EscaparTexto(_nodo028)
            strSql = strSql + "'        ,nodo029= '" + EscaparTexto(_nodo029)
            strSql = strSql + "'        ,nodo030= '" + EscaparTexto(_nodo030)
            strSql = strSql + "'        ,nodo031= '" + EscaparTexto(_nodo031)
            strSql = strSql + "'        ,nodo032= '" + EscaparTexto(_nodo032)
            strSql = strSql + "'        ,nodo033= '" + EscaparTexto(_nodo033)
            strSql = strSql + "'        ,nodo034= '" + EscaparTexto(_nodo034)
            strSql = strSql + "'        ,nodo035= '" + EscaparTexto(_nodo035)
            strSql = strSql + "'        ,nodo036= '" + EscaparTexto(_nodo036)
            strSql = strSql + "'        ,nodo037= '" + EscaparTexto(_nodo037)
            strSql = strSql + "'        ,nodo038= '" + EscaparTexto(_nodo038)
            strSql = strSql + "'        ,nodo039= '" + EscaparTexto(_nodo039)
            strSql = strSql + "'        ,nodo040= '" + EscaparTexto(_nodo040)
            strSql = strSql + "'        ,nodo041= '" + EscaparTexto(_nodo041)
            strSql = strSql + "'        ,nodo042= '" + EscaparTexto(_nodo042)
            strSql = strSql + "'        ,nodo043= '" + EscaparTexto(_nodo043)
            strSql = strSql + "'        ,nodo044= '" + EscaparTexto(_nodo044)
            strSql = strSql + "'        ,nodo045= '" + EscaparTexto(_nodo045)
            strSql = strSql + "'        ,nodo046= '" + EscaparTexto(_nodo046)
            strSql = strSql + "'        ,nodo047= '" + EscaparTexto(_nodo047)
            strSql = strSql + "'        ,nodo048= '" + EscaparTexto(_nodo048)
            strSql = strSql + "'        ,nodo049= '" + EscaparTexto(_nodo049)
            strSql = strSql + "'        ,nodo050= '" + EscaparTexto(_nodo050)
            strSql = strSql + "'        ,nodo051= '" + EscaparTexto(_nodo051)
            strSql = strSql + "'        ,nodo052= '" + EscaparTexto(_nodo052)
            strSql = strSql + "'        ,nodo053= '" + EscaparTexto(_nodo053)
            strSql = strSql + "'        ,nodo054= '" + EscaparTexto(_nodo054)
            strSql = strSql + "'        ,nodo055= '" + EscaparTexto(_nodo055)
            strSql = strSql + "'        ,nodo056= '" + EscaparTexto(_nodo056)
            strSql = strSql + "'        ,nodo057= '" + EscaparTexto(_nodo057)
            strSql = strSql + "'        ,nodo058= '" + EscaparTexto(_nodo058)
            strSql = strSql + "'        ,nodo059= '" + EscaparTexto(_nodo059)
            strSql = strSql + "'        ,nodo060= '" + EscaparTexto(_nodo060)
            strSql = strSql + "'        ,nodo061= '" + EscaparTexto(_nodo061)
            strSql = strSql + "'        ,nodo062= '" + EscaparTexto(_nodo062)
            strSql = strSql + "'        ,nodo063= '" + EscaparTexto(_nodo063)
            strSql = strSql + "'        ,nodo064= '" + EscaparTexto(_nodo064)
            strSql = strSql + "'        ,nodo065= '" + EscaparTexto(_nodo065)
            strSql = strSql + "'        ,nodo066= '" + EscaparTexto(_nodo066)
            strSql = strSql + "'        ,nodo067= '" + EscaparTexto(_nodo067)
            strSql = strSql + "'        ,nodo068= '" + EscaparTexto(_nodo068)
            strSql = strSql + "'        ,nodo069= '" + EscaparTexto(_nodo069)
            strSql = strSql + "'        ,nodo070= '" + EscaparTexto(_nodo070)
            strSql = strSql + "'        ,nodo071= '" + EscaparTexto(_nodo071)
            strSql = strSql + "'        ,nodo072= '" + EscaparTexto(_nodo072)
            strSql = strSql + "'        ,nodo073= '" + EscaparTexto(_nodo073)
            strSql = strSql + "'        ,nodo074= '" + EscaparTexto(_nodo074)
            strSql = strSql + "'        ,nodo075= '" + EscaparTexto(_nodo075)
            strSql = strSql + "'        ,nodo076= '" + EscaparTexto(_nodo076)
            strSql = strSql + "'        ,nodo077= '" + EscaparTexto(_nodo077)
            strSql = strSql + "'        ,nodo078= '" + EscaparTexto(_nodo078)
            strSql = strSql + "'        ,nodo079= '" + EscaparTexto(_nodo079)
            strSql = strSql + "'        ,nodo080= '" + EscaparTexto(_nodo080)
            strSql = strSql + "'        ,nodo081= '" + EscaparTexto(_nodo081)
            strSql = strSql + "'        ,nodo082= '" + EscaparTexto(_nodo082)
            strSql = strSql + "'        ,nodo083= '" + EscaparTexto(_nodo083)
            strSql = strSql + "'        ,nodo084= '" + EscaparTexto(_nodo084)
            strSql = strSql + "'        ,nodo085= '" + EscaparTexto(_nodo085)
            strSql = strSql + "'        ,nodo086= '" + EscaparTexto(_nodo086)
            strSql = strSql + "'        ,nodo087= '" + EscaparTexto(_nodo087)
            strSql = strSql + "'        ,nodo088= '" + EscaparTexto(_nodo088)
            strSql = strSql + "'        ,nodo089= '" + EscaparTexto(_nodo089)
            strSql = strSql + "'        ,nodo090= '" + EscaparTexto(_nodo090)
            strSql = strSql + "'        ,nodo091= '" + EscaparTexto(_nodo091)
            strSql = strSql + "'        ,nodo092= '" + EscaparTexto(_nodo092)
            strSql = strSql + "'        ,nodo093= '" + EscaparTexto(_nodo093)
            strSql = strSql + "'        ,nodo094= '" + EscaparTexto(_nodo094)
            strSql = strSql + "'        ,nodo095= '" + EscaparTexto(_nodo095)
            strSql = strSql + "'        ,nodo096= '" + EscaparTexto(_nodo096)
            strSql = strSql + "'        ,nodo097= '" + EscaparTexto(_nodo097)
            strSql = strSql + "'        ,nodo098= '" + EscaparTexto(_nodo098)
            strSql = strSql + "'        ,nodo099= '" + EscaparTexto(_nodo099)
            strSql = strSql + "'        ,nodo100= '" + EscaparTexto(_nodo100)
            strSql = strSql + "'        ,nodo101= '" + EscaparTexto(_nodo101)
            strSql = strSql + "'        ,nodo102= '" + EscaparTexto(_nodo102)
            strSql = strSql + "'        ,nodo103= '" + EscaparTexto(_nodo103)
            strSql = strSql + "'        ,nodo104= '" + EscaparTexto(_nodo104)
            strSql = strSql + "'        ,nodo105= '" + EscaparTexto(_nodo105)
            strSql = strSql + "'        ,nodo106= '" + EscaparTexto(_nodo106)
            strSql = strSql + "'        ,nodo107= '" + EscaparTexto(_nodo107)
            strSql = strSql + "'        ,nodo108= '" + EscaparTexto(_nodo108)
            strSql = strSql + "'        ,nodo109= '" + EscaparTexto(_nodo109)
            strSql = strSql + "'        ,nodo110= '" + EscaparTexto(_nodo110)
            strSql = strSql + "'        ,nodo111= '" + EscaparTexto(_nodo111)
            strSql = strSql + "'        ,nodo112= '" + EscaparTexto(_nodo112)
            strSql = strSql + "'        ,nodo113= '" + EscaparTexto(_nodo113)
            strSql = strSql + "'        ,nodo114= '" + EscaparTexto(_nodo114)
            strSql = strSql + "'        ,nodo115= '" + EscaparTexto(_nodo115)
            strSql = strSql + "'        ,nodo116= '" + EscaparTexto(_nodo116)
            strSql = strSql + "'        ,nodo117= '" + EscaparTexto(_nodo117)
            strSql = strSql + "'        ,nodo118= '" + EscaparTexto(_nodo118)
            strSql = strSql + "'        ,nodo119= '" + EscaparTexto(_nodo119)
            strSql = strSql + "'        ,nodo120= '" + EscaparTexto(_nodo120)
            strSql = strSql + "'        ,nodo121= '" + EscaparTexto(_nodo121)
            strSql = strSql + "'        ,nodo122= '" + EscaparTexto(_nodo122)
            strSql = strSql + "'        ,nodo123= '" + EscaparTexto(_nodo123)
            strSql = strSql + "'        ,nodo124= '" + EscaparTexto(_nodo124)
            strSql = strSql + "'        ,nodo125= '" + EscaparTexto(_nodo125)
            strSql = strSql + "'        ,nodo126= '" + EscaparTexto(_nodo126)
            strSql = strSql + "'        ,nodo127= '" + EscaparTexto(_nodo127)
            strSql = strSql + "'        ,nodo128= '" + EscaparTexto(_nodo128)
            strSql = strSql + "'        ,nodo129= '" + EscaparTexto(_nodo129)
            strSql = strSql + "'        ,nodo130= '" + EscaparTexto(_nodo130)
            strSql = strSql + "'        ,nodo131= '" + EscaparTexto(_nodo131)
            strSql = strSql + "'        ,nodo132= '" + EscaparTexto(_nodo132)
            strSql = strSql + "'        ,nodo133= '" + EscaparTexto(_nodo133)
            strSql = strSql + "'        ,nodo134= '" + EscaparTexto(_nodo134)
            strSql = strSql + "'        ,nodo135= '" + EscaparTexto(_nodo135)
            strSql = strSql + "'        ,nodo136= '" + EscaparTexto(_nodo136)
            strSql = strSql + "'        ,nodo137= '" + EscaparTexto(_nodo137)
            strSql = strSql + "'        ,nodo138= '" + EscaparTexto(_nodo138)
            strSql = strSql + "'        ,nodo139= '" + EscaparTexto(_nodo139)
            strSql = strSql + "'        ,nodo140= '" + EscaparTexto(_nodo140)
            strSql = strSql + "'        ,nodo141= '" + EscaparTexto(_nodo141)
            strSql = strSql + "'        ,nodo142= '" + EscaparTexto(_nodo142)
            strSql = strSql + "'        ,nodo143= '" + EscaparTexto(_nodo143)
            strSql = strSql + "'        ,nodo144= '" + EscaparTexto(_nodo144)
            strSql = strSql + "'        ,nodo145= '" + EscaparTexto(_nodo145)
            strSql = strSql + "'        ,nodo146= '" + EscaparTexto(_nodo146)
            strSql = strSql + "'        ,nodo147= '" + EscaparTexto(_nodo147)
            strSql = strSql + "'        ,nodo148= '" + EscaparTexto(_nodo148)
            strSql = strSql + "'        ,nodo149= '" + EscaparTexto(_nodo149)
            strSql = strSql + "'        ,nodo150= '" + EscaparTexto(_nodo150)
            strSql = strSql + "'        ,nodo151= '" + EscaparTexto(_nodo151)
            strSql = strSql + "'        ,nodo152= '" + EscaparTexto(_nodo152)
            strSql = strSql + "'        ,nodo153= '" + EscaparTexto(_nodo153)
            strSql = strSql + "'        ,nodo154= '" + EscaparTexto(_nodo154)
            strSql = strSql + "'        ,nodo155= '" + EscaparTexto(_nodo155)
            strSql = strSql + "'        ,nodo156= '" + EscaparTexto(_nodo156)
            strSql = strSql + "'        ,nodo157= '" + EscaparTexto(_nodo157)
            strSql = strSql + "'        ,nodo158= '" + EscaparTexto(_nodo158)
            strSql = strSql + "'        ,nodo159= '" + EscaparTexto(_nodo159)
            strSql = strSql + "'        ,nodo160= '" + EscaparTexto(_nodo160)
            strSql = strSql + "'        ,nodo161= '" + EscaparTexto(_nodo161)
            strSql = strSql + "'        ,nodo162= '" + EscaparTexto(_nodo162)
            strSql = strSql + "'        ,nodo163= '" + EscaparTexto(_nodo163)
            strSql = strSql + "'        ,nodo164= '" + EscaparTexto(_nodo164)
            strSql = strSql + "'        ,nodo165= '" + EscaparTexto(_nodo165)
            strSql = strSql + "'        ,nodo166= '" + EscaparTexto(_nodo166)
            strSql = strSql + "'        ,nodo167= '" + EscaparTexto(_nodo167)
            strSql = strSql + "'        ,nodo168= '" + EscaparTexto(_nodo168)
            strSql = strSql + "'        ,nodo169= '" + EscaparTexto(_nodo169)
            strSql = strSql + "'        ,nodo170= '" + EscaparTexto(_nodo170)
            strSql = strSql + "'        ,nodo171= '" + EscaparTexto(_nodo171)
            strSql = strSql + "'        ,nodo172= '" + EscaparTexto(_nodo172)
            strSql = strSql + "'        ,nodo173= '" + EscaparTexto(_nodo173)
            strSql = strSql + "'        ,nodo174= '" + EscaparTexto(_nodo174)
            strSql = strSql + "'        ,nodo175= '" + EscaparTexto(_nodo175)
            strSql = strSql + "'        ,nodo176= '" + EscaparTexto(_nodo176)
            strSql = strSql + "'        ,nodo177= '" + EscaparTexto(_nodo177)
            strSql = strSql + "'        ,nodo178= '" + EscaparTexto(_nodo178)
            strSql = strSql + "'        ,nodo179= '" + EscaparTexto(_nodo179)
            strSql = strSql + "'        ,nodo180= '" + EscaparTexto(_nodo180)
            strSql = strSql + "'        ,nodo181= '" + EscaparTexto(_nodo181)
            strSql = strSql + "'        ,nodo182= '" + EscaparTexto(_nodo182)
            strSql = strSql + "'        ,nodo183= '" + EscaparTexto(_nodo183)
            strSql = strSql + "'        ,nodo184= '" + EscaparTexto(_nodo184)
            strSql = strSql + "'        ,nodo185= '" + EscaparTexto(_nodo185)
            strSql = strSql + "'        ,nodo186= '" + EscaparTexto(_nodo186)
            strSql = strSql + "'        ,nodo187= '" + EscaparTexto(_nodo187)
            strSql = strSql + "'        ,nodo188= '" + EscaparTexto(_nodo188)
            strSql = strSql + "'        ,nodo189= '" + EscaparTexto(_nodo189)
            strSql = strSql + "'        ,nodo190= '" + EscaparTexto(_nodo190)
            strSql = strSql + "'        ,nodo191= '" + EscaparTexto(_nodo191)
            strSql = strSql + "'        ,nodo192= '" + EscaparTexto(_nodo192)
            strSql = strSql + "'        ,nodo193= '" + EscaparTexto(_nodo193)
            strSql = strSql + "'        ,nodo194= '" + EscaparTexto(_nodo194)
            strSql = strSql + "'        ,nodo195= '" + EscaparTexto(_nodo195)
            strSql = strSql + "'        ,nodo196= '" + EscaparTexto(_nodo196)
            ' The profile is matched by its numeric codigo. A non-numeric _perfil gives codigo =
            ' NULL, and the UPDATE changes no row.
            strSql = strSql + "' WHERE  codigo = " & ValorNumerico(_perfil)

        Else 'insert
            ' Column names are listed in the same order as the VALUES below: codigo, nombre,
            ' nivel, maestro, then nodo001 to nodo196. That makes 200 entries on each side, and a
            ' mismatch in count or order breaks the insert.
            strSql = " INSERT INTO VenPerfiles ("
            strSql = strSql + "codigo"
            strSql = strSql + ", nombre"
            strSql = strSql + ", nivel"
            strSql = strSql + ", maestro"
            strSql = strSql + "        ,nodo001"
            strSql = strSql + "        ,nodo002"
            strSql = strSql + "        ,nodo003"
            strSql = strSql + "        ,nodo004"
            strSql = strSql + "        ,nodo005"
            strSql = strSql + "        ,nodo006"
            strSql = strSql + "        ,nodo007"
            strSql = strSql + "        ,nodo008"
            strSql = strSql + "        ,nodo009"
            strSql = strSql + "        ,nodo010"
            strSql = strSql + "        ,nodo011"
            strSql = strSql + "        ,nodo012"
            strSql = strSql + "        ,nodo013"
            strSql = strSql + "        ,nodo014"
            strSql = strSql + "        ,nodo015"
            strSql = strSql + "        ,nodo016"
            strSql = strSql + "        ,nodo017"
            strSql = strSql + "        ,nodo018"
            strSql = strSql + "        ,nodo019"
            strSql = strSql + "        ,nodo020"
            strSql = strSql + "        ,nodo021"
            strSql = strSql + "        ,nodo022"
            strSql = strSql + "        ,nodo023"
            strSql = strSql + "        ,nodo024"
            strSql = strSql + "        ,nodo025"
            strSql = strSql + "        ,nodo026"
            strSql = strSql + "        ,nodo027"
            strSql = strSql + "        ,nodo028"
            strSql = strSql + "        ,nodo029"
            strSql = strSql + "        ,nodo030"
            strSql = strSql + "        ,nodo031"
            strSql = strSql + "        ,nodo032"
            strSql = strSql + "        ,nodo033"
            strSql = strSql + "        ,nodo034"
            strSql = strSql + "        ,nodo035"
            strSql = strSql + "        ,nodo036"
            strSql = strSql + "        ,nodo037"
            strSql = strSql + "        ,nodo038"
            strSql = strSql + "        ,nodo039"
            strSql = strSql + "        ,nodo040"
            strSql = strSql + "        ,nodo041"
            strSql = strSql + "        ,nodo042"
            strSql = strSql + "        ,nodo043"
            strSql = strSql + "        ,nodo044"
            strSql = strSql + "        ,nodo045"
            strSql = strSql + "        ,nodo046"
            strSql = strSql + "        ,nodo047"
            strSql = strSql + "        ,nodo048"
            strSql = strSql + "        ,nodo049"
            strSql = strSql + "        ,nodo050"
            strSql = strSql + "        ,nodo051"
            strSql = strSql + "        ,nodo052"
            strSql = strSql + "        ,nodo053"
            strSql = strSql + "        ,nodo054"
            strSql = strSql + "        ,nodo055"
            strSql = strSql + "        ,nodo056"
            strSql = strSql + "        ,nodo057"
            strSql = strSql + "        ,nodo058"
            strSql = strSql + "        ,nodo059"
            strSql = strSql + "        ,nodo060"
            strSql = strSql + "        ,nodo061"
            strSql = strSql + "        ,nodo062"
            strSql = strSql + "        ,nodo063"
            strSql = strSql + "        ,nodo064"
            strSql = strSql + "        ,nodo065"
            strSql = strSql + "        ,nodo066"
            strSql = strSql + "        ,nodo067"
            strSql = strSql + "        ,nodo068"
            strSql = strSql + "        ,nodo069"
            strSql = strSql + "        ,nodo070"
            strSql = strSql + "        ,nodo071"
            strSql = strSql + "        ,nodo072"
            strSql = strSql + "        ,nodo073"
            strSql = strSql + "        ,nodo074"
            strSql = strSql + "        ,nodo075"
            strSql = strSql + "        ,nodo076"
            strSql = strSql + "        ,nodo077"
            strSql = strSql + "        ,nodo078"
            strSql = strSql + "        ,nodo079"
            strSql = strSql + "        ,nodo080"
            strSql = strSql + "        ,nodo081"
            strSql = strSql + "        ,nodo082"
            strSql = strSql + "        ,nodo083"
            strSql = strSql + "        ,nodo084"
            strSql = strSql + "        ,nodo085"
            strSql = strSql + "        ,nodo086"
            strSql = strSql + "        ,nodo087"
            strSql = strSql + "        ,nodo088"
            strSql = strSql + "        ,nodo089"
            strSql = strSql + "        ,nodo090"
            strSql = strSql + "        ,nodo091"
            strSql = strSql + "        ,nodo092"
            strSql = strSql + "        ,nodo093"
            strSql = strSql + "        ,nodo094"
            strSql = strSql + "        ,nodo095"
            strSql = strSql + "        ,nodo096"
            strSql = strSql + "        ,nodo097"
            strSql = strSql + "        ,nodo098"
            strSql = strSql + "        ,nodo099"
            strSql = strSql + "        ,nodo100"
            strSql = strSql + "        ,nodo101"
            strSql = strSql + "        ,nodo102"
            strSql = strSql + "        ,nodo103"
            strSql = strSql + "        ,nodo104"
            strSql = strSql + "        ,nodo105"
            strSql = strSql + "        ,nodo106"
            strSql = strSql + "        ,nodo107"
            strSql = strSql + "        ,nodo108"
            strSql = strSql + "        ,nodo109"
            strSql = strSql + "        ,nodo110"
            strSql = strSql + "        ,nodo111"
            strSql = strSql + "        ,nodo112"
            strSql = strSql + "        ,nodo113"
            strSql = strSql + "        ,nodo114"
            strSql = strSql + "        ,nodo115"
            strSql = strSql + "        ,nodo116"
            strSql = strSql + "        ,nodo117"
            strSql = strSql + "        ,nodo118"
            strSql = strSql + "        ,nodo119"
            strSql = strSql + "        ,nodo120"
            strSql = strSql + "        ,nodo121"
            strSql = strSql + "        ,nodo122"
            strSql = strSql + "        ,nodo123"
            strSql = strSql + "        ,nodo124"
            strSql = strSql + "        ,nodo125"
            strSql = strSql + "        ,nodo126"
            strSql = strSql + "        ,nodo127"
            strSql = strSql + "        ,nodo128"
            strSql = strSql + "        ,nodo129"
            strSql = strSql + "        ,nodo130"
            strSql = strSql + "        ,nodo131"
            strSql = strSql + "        ,nodo132"
            strSql = strSql + "        ,nodo133"
            strSql = strSql + "        ,nodo134"
            strSql = strSql + "        ,nodo135"
            strSql = strSql + "        ,nodo136"
            strSql = strSql + "        ,nodo137"
            strSql = strSql + "        ,nodo138"
            strSql = strSql + "        ,nodo139"
            strSql = strSql + "        ,nodo140"
            strSql = strSql + "        ,nodo141"
            strSql = strSql + "        ,nodo142"
            strSql = strSql + "        ,nodo143"
            strSql = strSql + "        ,nodo144"
            strSql = strSql + "        ,nodo145"
            strSql = strSql + "        ,nodo146"
            strSql = strSql + "        ,nodo147"
            strSql = strSql + "        ,nodo148"
            strSql = strSql + "        ,nodo149"
            strSql = strSql + "        ,nodo150"
            strSql = strSql + "        ,nodo151"
            strSql = strSql + "        ,nodo152"
            strSql = strSql + "        ,nodo153"
            strSql = strSql + "        ,nodo154"
            strSql = strSql + "        ,nodo155"
            strSql = strSql + "        ,nodo156"
            strSql = strSql + "        ,nodo157"
            strSql = strSql + "        ,nodo158"
            strSql = strSql + "        ,nodo159"
            strSql = strSql + "        ,nodo160"
            strSql = strSql + "        ,nodo161"
            strSql = strSql + "        ,nodo162"
            strSql = strSql + "        ,nodo163"
            strSql = strSql + "        ,nodo164"
            strSql = strSql + "        ,nodo165"
            strSql = strSql + "        ,nodo166"
            strSql = strSql + "        ,nodo167"
            strSql = strSql + "        ,nodo168"
            strSql = strSql + "        ,nodo169"
            strSql = strSql + "        ,nodo170"
            strSql = strSql + "        ,nodo171"
            strSql = strSql + "        ,nodo172"
            strSql = strSql + "        ,nodo173"
            strSql = strSql + "        ,nodo174"
            strSql = strSql + "        ,nodo175"
            strSql = strSql + "        ,nodo176"
            strSql = strSql + "        ,nodo177"
            strSql = strSql + "        ,nodo178"
            strSql = strSql + "        ,nodo179"
            strSql = strSql + "        ,nodo180"
            strSql = strSql + "        ,nodo181"
            strSql = strSql + "        ,nodo182"
            strSql = strSql + "        ,nodo183"
            strSql = strSql + "        ,nodo184"
            strSql = strSql + "        ,nodo185"
            strSql = strSql + "        ,nodo186"
            strSql = strSql + "        ,nodo187"
            strSql = strSql + "        ,nodo188"
            strSql = strSql + "        ,nodo189"
            strSql = strSql + "        ,nodo190"
            strSql = strSql + "        ,nodo191"
            strSql = strSql + "        ,nodo192"
            strSql = strSql + "        ,nodo193"
            strSql = strSql + "        ,nodo194"
            strSql = strSql + "        ,nodo195"
            strSql = strSql + "        ,nodo196"
            strSql = strSql + ")"
            ' codigo goes through ValorNumerico, so a non-numeric _perfil passes NULL as the new
            ' profile's code.
            strSql = strSql + " VALUES (" & ValorNumerico(_perfil)
            strSql = strSql + "         ,'" + EscaparTexto(_nomper) & "'"
            ' Unlike the UPDATE branch, nivel and maestro are inserted as numbers or NULL, so
            ' their text must parse under the invariant culture to be kept.
            strSql = strSql + ", " + ValorNumerico(_nivel)
            strSql = strSql + "," & ValorNumerico(_maestro)
            ' The first flag opens its quote here. Each following "','" closes one value and opens
            ' the next, and the final "')" closes both the last value and the list.
            strSql = strSql + ",'" & EscaparTexto(_nodo001)
            strSql = strSql + "','" & EscaparTexto(_nodo002)
            strSql = strSql + "','" & EscaparTexto(_nodo003)
            strSql = strSql + "','" & EscaparTexto(_nodo004)
            strSql = strSql + "','" & EscaparTexto(_nodo005)
            strSql = strSql + "','" & EscaparTexto(_nodo006)
            strSql = strSql + "','" & EscaparTexto(_nodo007)
            strSql = strSql + "','" & EscaparTexto(_nodo008)
            strSql = strSql + "','" & EscaparTexto(_nodo009)
            strSql = strSql + "','" & EscaparTexto(_nodo010)
            strSql = strSql + "','" & EscaparTexto(_nodo011)
            strSql = strSql + "','" & EscaparTexto(_nodo012)
            strSql = strSql + "','" & EscaparTexto(_nodo013)
            strSql = strSql + "','" & EscaparTexto(_nodo014)
            strSql = strSql + "','" & EscaparTexto(_nodo015)
            strSql = strSql + "','" & EscaparTexto(_nodo016)
            strSql = strSql + "','" & EscaparTexto(_nodo017)
            strSql = strSql + "','" & EscaparTexto(_nodo018)
            strSql = strSql + "','" & EscaparTexto(_nodo019)
            strSql = strSql + "','" & EscaparTexto(_nodo020)
            strSql = strSql + "','" & EscaparTexto(_nodo021)
            strSql = strSql + "','" & EscaparTexto(_nodo022)
            strSql = strSql + "','" & EscaparTexto(_nodo023)
            strSql = strSql + "','" & EscaparTexto(_nodo024)
            strSql = strSql + "','" & EscaparTexto(_nodo025)
            strSql = strSql + "','" & EscaparTexto(_nodo026)
            strSql = strSql + "','" & EscaparTexto(_nodo027)
            strSql = strSql + "','" & EscaparTexto(_nodo028)
            strSql = strSql + "','" & EscaparTexto(_nodo029)
            strSql = strSql + "','" & EscaparTexto(_nodo030)
            strSql = strSql + "','" & EscaparTexto(_nodo031)
            strSql = strSql + "','" & EscaparTexto(_nodo032)
            strSql = strSql + "','" & EscaparTexto(_nodo033)
            strSql = strSql + "','" & EscaparTexto(_nodo034)
            strSql = strSql + "','" & EscaparTexto(_nodo035)
            strSql = strSql + "','" & EscaparTexto(_nodo036)
            strSql = strSql + "','" & EscaparTexto(_nodo037)
            strSql = strSql + "','" & EscaparTexto(_nodo038)
            strSql = strSql + "','" & EscaparTexto(_nodo039)
            strSql = strSql + "','" & EscaparTexto(_nodo040)
            strSql = strSql + "','" & EscaparTexto(_nodo041)
            strSql = strSql + "','" & EscaparTexto(_nodo042)
            strSql = strSql + "','" & EscaparTexto(_nodo043)
            strSql = strSql + "','" & EscaparTexto(_nodo044)
            strSql = strSql + "','" & EscaparTexto(_nodo045)
            strSql = strSql + "','" & EscaparTexto(_nodo046)
            strSql = strSql + "','" & EscaparTexto(_nodo047)
            strSql = strSql + "','" & EscaparTexto(_nodo048)
            strSql = strSql + "','" & EscaparTexto(_nodo049)
            strSql = strSql + "','" & EscaparTexto(_nodo050)
            strSql = strSql + "','" & EscaparTexto(_nodo051)
            strSql = strSql + "','" & EscaparTexto(_nodo052)
            strSql = strSql + "','" & EscaparTexto(_nodo053)
            strSql = strSql + "','" & EscaparTexto(_nodo054)
            strSql = strSql + "','" & EscaparTexto(_nodo055)
            strSql = strSql + "','" & EscaparTexto(_nodo056)
            strSql = strSql + "','" & EscaparTexto(_nodo057)
            strSql = strSql + "','" & EscaparTexto(_nodo058)
            strSql = strSql + "','" & EscaparTexto(_nodo059)
            strSql = strSql + "','" & EscaparTexto(_nodo060)
            strSql = strSql + "','" & EscaparTexto(_nodo061)
            strSql = strSql + "','" & EscaparTexto(_nodo062)
            strSql = strSql + "','" & EscaparTexto(_nodo063)
            strSql = strSql + "','" & EscaparTexto(_nodo064)
            strSql = strSql + "','" & EscaparTexto(_nodo065)
            strSql = strSql + "','" & EscaparTexto(_nodo066)
            strSql = strSql + "','" & EscaparTexto(_nodo067)
            strSql = strSql + "','" & EscaparTexto(_nodo068)
            strSql = strSql + "','" & EscaparTexto(_nodo069)
            strSql = strSql + "','" & EscaparTexto(_nodo070)
            strSql = strSql + "','" & EscaparTexto(_nodo071)
            strSql = strSql + "','" & EscaparTexto(_nodo072)
            strSql = strSql + "','" & EscaparTexto(_nodo073)
            strSql = strSql + "','" & EscaparTexto(_nodo074)
            strSql = strSql + "','" & EscaparTexto(_nodo075)
            strSql = strSql + "','" & EscaparTexto(_nodo076)
            strSql = strSql + "','" & EscaparTexto(_nodo077)
            strSql = strSql + "','" & EscaparTexto(_nodo078)
            strSql = strSql + "','" & EscaparTexto(_nodo079)
            strSql = strSql + "','" & EscaparTexto(_nodo080)
            strSql = strSql + "','" & EscaparTexto(_nodo081)
            strSql = strSql + "','" & EscaparTexto(_nodo082)
            strSql = strSql + "','" & EscaparTexto(_nodo083)
            strSql = strSql + "','" & EscaparTexto(_nodo084)
            strSql = strSql + "','" & EscaparTexto(_nodo085)
            strSql = strSql + "','" & EscaparTexto(_nodo086)
            strSql = strSql + "','" & EscaparTexto(_nodo087)
            strSql = strSql + "','" & EscaparTexto(_nodo088)
            strSql = strSql + "','" & EscaparTexto(_nodo089)
            strSql = strSql + "','" & EscaparTexto(_nodo090)
            strSql = strSql + "','" & EscaparTexto(_nodo091)
            strSql = strSql + "','" & EscaparTexto(_nodo092)
            strSql = strSql + "','" & EscaparTexto(_nodo093)
            strSql = strSql + "','" & EscaparTexto(_nodo094)
            strSql = strSql + "','" & EscaparTexto(_nodo095)
            strSql = strSql + "','" & EscaparTexto(_nodo096)
            strSql = strSql + "','" & EscaparTexto(_nodo097)
            strSql = strSql + "','" & EscaparTexto(_nodo098)
            strSql = strSql + "','" & EscaparTexto(_nodo099)
            strSql = strSql + "','" & EscaparTexto(_nodo100)
            strSql = strSql + "','" & EscaparTexto(_nodo101)
            strSql = strSql + "','" & EscaparTexto(_nodo102)
            strSql = strSql + "','" & EscaparTexto(_nodo103)
            strSql = strSql + "','" & EscaparTexto(_nodo104)
            strSql = strSql + "','" & EscaparTexto(_nodo105)
            strSql = strSql + "','" & EscaparTexto(_nodo106)
            strSql = strSql + "','" & EscaparTexto(_nodo107)
            strSql = strSql + "','" & EscaparTexto(_nodo108)
            strSql = strSql + "','" & EscaparTexto(_nodo109)
            strSql = strSql + "','" & EscaparTexto(_nodo110)
            strSql = strSql + "','" & EscaparTexto(_nodo111)
            strSql = strSql + "','" & EscaparTexto(_nodo112)
            strSql = strSql + "','" & EscaparTexto(_nodo113)
            strSql = strSql + "','" & EscaparTexto(_nodo114)
            strSql = strSql + "','" & EscaparTexto(_nodo115)
            strSql = strSql + "','" & EscaparTexto(_nodo116)
            strSql = strSql + "','" & EscaparTexto(_nodo117)
            strSql = strSql + "','" & EscaparTexto(_nodo118)
            strSql = strSql + "','" & EscaparTexto(_nodo119)
            strSql = strSql + "','" & EscaparTexto(_nodo120)
            strSql = strSql + "','" & EscaparTexto(_nodo121)
            strSql = strSql + "','" & EscaparTexto(_nodo122)
            strSql = strSql + "','" & EscaparTexto(_nodo123)
            strSql = strSql + "','" & EscaparTexto(_nodo124)
            strSql = strSql + "','" & EscaparTexto(_nodo125)
            strSql = strSql + "','" & EscaparTexto(_nodo126)
            strSql = strSql + "','" & EscaparTexto(_nodo127)
            strSql = strSql + "','" & EscaparTexto(_nodo128)
            strSql = strSql + "','" & EscaparTexto(_nodo129)
            strSql = strSql + "','" & EscaparTexto(_nodo130)
            strSql = strSql + "','" & EscaparTexto(_nodo131)
            strSql = strSql + "','" & EscaparTexto(_nodo132)
            strSql = strSql + "','" & EscaparTexto(_nodo133)
            strSql = strSql + "','" & EscaparTexto(_nodo134)
            strSql = strSql + "','" & EscaparTexto(_nodo135)
            strSql = strSql + "','" & EscaparTexto(_nodo136)
            strSql = strSql + "','" & EscaparTexto(_nodo137)
            strSql = strSql + "','" & EscaparTexto(_nodo138)
            strSql = strSql + "','" & EscaparTexto(_nodo139)
            strSql = strSql + "','" & EscaparTexto(_nodo140)
            strSql = strSql + "','" & EscaparTexto(_nodo141)
            strSql = strSql + "','" & EscaparTexto(_nodo142)
            strSql = strSql + "','" & EscaparTexto(_nodo143)
            strSql = strSql + "','" & EscaparTexto(_nodo144)
            strSql = strSql + "','" & EscaparTexto(_nodo145)
            strSql = strSql + "','" & EscaparTexto(_nodo146)
            strSql = strSql + "','" & EscaparTexto(_nodo147)
            strSql = strSql + "','" & EscaparTexto(_nodo148)
            strSql = strSql + "','" & EscaparTexto(_nodo149)
            strSql = strSql + "','" & EscaparTexto(_nodo150)
            strSql = strSql + "','" & EscaparTexto(_nodo151)
            strSql = strSql + "','" & EscaparTexto(_nodo152)
            strSql = strSql + "','" & EscaparTexto(_nodo153)
            strSql = strSql + "','" & EscaparTexto(_nodo154)
            strSql = strSql + "','" & EscaparTexto(_nodo155)
            strSql = strSql + "','" & EscaparTexto(_nodo156)
            strSql = strSql + "','" & EscaparTexto(_nodo157)
            strSql = strSql + "','" & EscaparTexto(_nodo158)
            strSql = strSql + "','" & EscaparTexto(_nodo159)
            strSql = strSql + "','" & EscaparTexto(_nodo160)
            strSql = strSql + "','" & EscaparTexto(_nodo161)
            strSql = strSql + "','" & EscaparTexto(_nodo162)
            strSql = strSql + "','" & EscaparTexto(_nodo163)
            strSql = strSql + "','" & EscaparTexto(_nodo164)
            strSql = strSql + "','" & EscaparTexto(_nodo165)
            strSql = strSql + "','" & EscaparTexto(_nodo166)
            strSql = strSql + "','" & EscaparTexto(_nodo167)
            strSql = strSql + "','" & EscaparTexto(_nodo168)
            strSql = strSql + "','" & EscaparTexto(_nodo169)
            strSql = strSql + "','" & EscaparTexto(_nodo170)
            strSql = strSql + "','" & EscaparTexto(_nodo171)
            strSql = strSql + "','" & EscaparTexto(_nodo172)
            strSql = strSql + "','" & EscaparTexto(_nodo173)
            strSql = strSql + "','" & EscaparTexto(_nodo174)
            strSql = strSql + "','" & EscaparTexto(_nodo175)
            strSql = strSql + "','" & EscaparTexto(_nodo176)
            strSql = strSql + "','" & EscaparTexto(_nodo177)
            strSql = strSql + "','" & EscaparTexto(_nodo178)
            strSql = strSql + "','" & EscaparTexto(_nodo179)
            strSql = strSql + "','" & EscaparTexto(_nodo180)
            strSql = strSql + "','" & EscaparTexto(_nodo181)
            strSql = strSql + "','" & EscaparTexto(_nodo182)
            strSql = strSql + "','" & EscaparTexto(_nodo183)
            strSql = strSql + "','" & EscaparTexto(_nodo184)
            strSql = strSql + "','" & EscaparTexto(_nodo185)
            strSql = strSql + "','" & EscaparTexto(_nodo186)
            strSql = strSql + "','" & EscaparTexto(_nodo187)
            strSql = strSql + "','" & EscaparTexto(_nodo188)
            strSql = strSql + "','" & EscaparTexto(_nodo189)
            strSql = strSql + "','" & EscaparTexto(_nodo190)
            strSql = strSql + "','" & EscaparTexto(_nodo191)
            strSql = strSql + "','" & EscaparTexto(_nodo192)
            strSql = strSql + "','" & EscaparTexto(_nodo193)
            strSql = strSql + "','" & EscaparTexto(_nodo194)
            strSql = strSql + "','" & EscaparTexto(_nodo195)
            strSql = strSql + "','" & EscaparTexto(_nodo196)
            strSql = strSql + "')"
        End If
        ' The result is returned as it stands, and _isondatabase is left as the last read or save
        ' set it.
        Return _bd.EjecutarSQL(strSql, False, True)
    End Function
    ''' <summary>
    ''' Deletes the Usuarios rows for _login, but only when _isondatabase is True, meaning after a
    ''' read or save that marked the record present. It returns True once the DELETE has been sent,
    ''' without consulting EjecutarSQL's result. It always clears the flag, so a following Grabar
    ''' inserts. Example: a fresh instance has the flag False, so nothing is deleted and False is
    ''' returned.
    ''' </summary>
    Function Borrar() As Boolean
        Dim strSql As String
        Borrar = False
        If _isondatabase Then
            strSql = " DELETE Prixus.dbo.Usuarios "
            ' Matches on login only, so every Usuarios row with that login is removed regardless
            ' of idContrato.
            strSql = strSql & " WHERE  login = '" & EscaparTexto(_login) & "'"
            _bd.EjecutarSQL(strSql, False, True)
            Borrar = True
        End If
        _isondatabase = False
    End Function

    ''' <summary>
    ''' Deletes the VenPerfiles row whose codigo equals _perfil without checking _isondatabase,
    ''' always returns True, and clears the flag. A non-numeric _perfil yields codigo = NULL, which
    ''' deletes nothing. Usuarios rows that still point to the code through perfilVen are not
    ''' touched.
    ''' </summary>
    Function Borrar_Perfil() As Boolean
        Dim strSql As String
        Borrar_Perfil = False
        strSql = " DELETE VenPerfiles "
        strSql = strSql & " WHERE  codigo = " & ValorNumerico(_perfil)

        _bd.EjecutarSQL(strSql, False, True)
        Borrar_Perfil = True

        _isondatabase = False
    End Function

    ''' <summary>
    ''' Loads the text codes vendedor, sucursal, bodega, analisisventa, unineg and cobrador for
    ''' _login from priParametrosUsuario into the six _cod fields. On a miss only _codven is reset;
    ''' the others keep their earlier values. It does not touch _isondatabase, so it can run between
    ''' Leer and Grabar without changing the save branch.
    ''' </summary>
    Public Function Leer_ParamUsuario() As Boolean

        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = " SELECT * FROM priParametrosUsuario "
        strSql = strSql + "WHERE login = '" & EscaparTexto(_login) & "'"

        rs = _bd.obtenerDatos(strSql, 180)
        ' CStr requires all six columns to be non-NULL in the matched row. leer_parametrosUsuario
        ' reads the same table but tolerates NULL in vendedor and bodega.
        If rs.Read Then
            _codven = CStr(rs("vendedor"))
            _codsuc = CStr(rs("sucursal"))
            _codbod = CStr(rs("bodega"))
            _codana = CStr(rs("analisisventa"))
            _codunineg = CStr(rs("unineg"))
            _codcob = CStr(rs("cobrador"))
            Leer_ParamUsuario = True
        Else
            ' The integer 0 is converted implicitly to the string "0" for this text field.
            _codven = 0
            Leer_ParamUsuario = False
        End If
        rs.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Finds the profile code and level for login_id by joining Prixus.dbo.Usuarios to venPerfiles,
    ''' and stores them in _perfil and _nivel. It uses login_id rather than _login and does not
    ''' filter on idContrato. Returns True and sets _isondatabase only when the join matches at
    ''' least one row.
    ''' </summary>
    Public Function Leer_Nivel() As Boolean

        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        ' MIN picks one value when the login has several matching rows, and each MIN is taken on
        ' its own. Profiles 3 (nivel 7) and 5 (nivel 2) therefore yield codigo 3 with nivel 2.
        ' COALESCE turns a NULL minimum into 0.
        strSql = " SELECT COALESCE(MIN(PRI.perfilVen),0) as codigo,COALESCE(MIN(PER.Nivel),0) AS nivel FROM  " &
              "          PRIXUS.dbo.Usuarios AS PRI INNER JOIN"
        ' HAVING COUNT(*) > 0 makes the aggregate return no row when nothing joins. Without it, an
        ' aggregate over zero rows still returns one row, which COALESCE would report as profile 0
        ' with level 0 and the method as a success.
        strSql = strSql & "              venPerfiles AS PER ON PRI.perfilVen = PER.Codigo WHERE LOGIN='" & EscaparTexto(login_id) & "' HAVING COUNT(*) > 0"

        rs = _bd.obtenerDatos(strSql, 180)
        If rs.Read Then
            ' Overwrites any _perfil set by Leer or by the perfil property, so a Leer_Perfil
            ' called afterwards loads this code.
            _perfil = CStr(rs("codigo"))
            _nivel = CStr(rs("nivel"))
            _isondatabase = True
            Leer_Nivel = True
        Else
            _isondatabase = False
            Leer_Nivel = False
        End If
        rs.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Returns True when the user named by usuario has, in Usuarios, a profile listed in
    ''' venPerfilesHijos as a child (CodperHijo) of the current profile (CodigoPer = perfil). Only
    ''' the existence of a row counts: the selected login is never read, and no instance field,
    ''' including _isondatabase, is changed.
    ''' </summary>
    Public Function Leer_Hijo(ByVal usuario As String) As Boolean

        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = "  SELECT U.login TIPO"
        strSql += " FROM    venPerfilesHijos AS P INNER JOIN" &
                 "  PRIXUS.dbo.Usuarios AS U ON P.CodperHijo = U.perfilVen"

        ' Uses the perfil property, so _perfil must be set first. A non-numeric value becomes NULL
        ' here, and the result is then False.
        strSql = strSql & " WHERE   P.CodigoPer= " & ValorNumerico(perfil)
        strSql = strSql & " AND U.login='" + EscaparTexto(usuario) + "'"


        rs = _bd.obtenerDatos(strSql, 180)
        If rs.Read Then
            Leer_Hijo = True
        Else
            Leer_Hijo = False
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Reads the priParametrosUsuario row for usuario and stores vendedor and bodega as integers in
    ''' _vendedor and _bodega. NULL columns are skipped, so those fields keep their earlier value,
    ''' which is 0 on a new instance. On a hit it also copies _sucursal into sucursal_usuario.
    ''' Unlike Leer_ParamUsuario, it takes the login as an argument and leaves the text codes and
    ''' _isondatabase alone.
    ''' </summary>
    Public Function leer_parametrosUsuario(ByVal usuario As String) As Boolean
        leer_parametrosUsuario = False
        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = " SELECT * FROM priParametrosUsuario WHERE login= '" & EscaparTexto(usuario) & "'"
        rs = _bd.obtenerDatos(strSql, 180)

        If rs.Read Then
            ' CInt applies Visual Basic rounding to fractional values, rounding halves to even: a
            ' stored 4.5 gives 4 and 5.5 gives 6. A value that cannot convert throws
            ' InvalidCastException.
            If Not IsDBNull(rs("vendedor")) Then _vendedor = CInt(rs("vendedor"))
            If Not IsDBNull(rs("bodega")) Then _bodega = CInt(rs("bodega"))
            leer_parametrosUsuario = True

            ' _sucursal is not read from the row, so this passes on whatever the sucursal property
            ' held before the call.
            sucursal_usuario = _sucursal

        Else
            leer_parametrosUsuario = False
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Looks up the ObusToken row for login_id and idContrato and stores its host column in
    ''' _hostObus. The query runs only when login_id is not empty. Otherwise the function returns
    ''' its default False and leaves every field, including _isondatabase, as it was. When the query
    ''' runs, _isondatabase follows whether a row was found.
    ''' </summary>
    Public Function LeerUsuarioObusToken() As Boolean


        Dim strSql As String
        Dim rs As SqlClient.SqlDataReader

        strSql = " SELECT * FROM [PRIXUS].[dbo].[ObusToken]"
        strSql += " WHERE usuario = '" & EscaparTexto(login_id) & "'"
        ' Here idContrato is wrapped in quotes, so contrato is compared with a string literal,
        ' whereas Leer appends the same value unquoted.
        strSql += " AND  contrato = '" & idContrato & "'"

        ' The statement text is built before this check but is sent only when login_id holds text.
        If login_id <> "" Then
            rs = _bd.obtenerDatos(strSql, 180)
            ' rs is checked for Nothing before Read, so a reader that was never returned counts as
            ' not found instead of throwing.
            If Not IsNothing(rs) AndAlso rs.Read Then

                If Not IsDBNull(rs("host")) Then _hostObus = CStr(rs("host"))

                ' As in the other reads, a True flag here makes a later Grabar or Grabar_Perfil
                ' build an UPDATE, even though this row lives in a different table.
                _isondatabase = True
                LeerUsuarioObusToken = True
            Else
                _isondatabase = False
                LeerUsuarioObusToken = False
            End If

            ' The reader is closed only when it exists and is still open, which covers both the
            ' found and the not-found branches above.
            If Not IsNothing(rs) Then
                If rs.IsClosed = False Then
                    rs.Close()
                End If
            End If


        End If

    End Function


End Class
