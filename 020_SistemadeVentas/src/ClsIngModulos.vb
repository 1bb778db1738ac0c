' Loads one login's permission flags from the sp_VenPermisos_Modulo stored procedure and exposes
' each flag as a string property. The constructor builds a BD helper from a connection string.
' Leer and LeerPermisos both run the same procedure for login_id and look only at its first row.
' Leer copies a single column, chosen by position, into modulo. LeerPermisos first resets every
' nodo field and then copies the named nodo columns into them. Callers must run LeerPermisos
' before relying on the nodo properties, because until then they return Nothing.
Option Explicit On

''' <summary>
''' An instance keeps its field values between calls, so each nodo property passes through up to
''' three states. It is Nothing while the object is new, the text "False" once LeerPermisos has
''' reset it, and the converted column text once a row has been read. Reusing one instance for
''' another login relies on LeerPermisos overwriting the fields. Because of the reset, a login with
''' no row ends up with every flag at "False" rather than keeping the previous login's values.
''' </summary>
Public Class ClsIngModulos

    Private _login As String
    ''' <summary>
    ''' These four values are filled only through their public properties. Neither Leer nor
    ''' LeerPermisos assigns them, so each holds whatever a caller stored, or Nothing.
    ''' </summary>
    Private _nomusu As String
    Private _cargo As String
    Private _codigo As String
    Private _nombre As String


    ''' <summary>
    ''' Receives the trimmed text of one result column from Leer. It keeps its previous value when
    ''' that column is DBNull or when the procedure returns no row.
    ''' </summary>
    Private _modulo As String

    ''' <summary>
    ''' Exposes the text Leer stored. Setting it changes only this instance's field; Leer overwrites
    ''' it on its next read of a non-null column.
    ''' </summary>
    Public Property modulo As String
        Get
            Return _modulo
        End Get
        Set(ByVal value As String)
            _modulo = value
        End Set
    End Property

    ''' <summary>
    ''' One string field per numbered permission column of the procedure's result. LeerPermisos
    ''' first assigns the Boolean False to each of them, which Visual Basic converts to the text
    ''' "False". A loaded value is the CStr text of the column, so the text a property returns
    ''' depends on the column's type. The fallback for nodo196 adds "1" as a further possible value.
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
    ''' <summary>
    ''' The numbering jumps from 163 to 165. There is no field, reset, column read or property for
    ''' 164, so any code that builds a property or column name from a permission number must skip
    ''' that number.
    ''' </summary>
    Private _nodo165 As String '(Nuevo) Codigo Lista 
    Private _nodo166 As String '(Nuevo) Codigo Lista 
    Private _nodo167 As String '(Nuevo) Codigo Lista 
    Private _nodo168 As String '(Nuevo) Codigo Lista 
    Private _nodo169 As String '(Nuevo) Codigo Lista 
    Private _nodo170 As String '(Nuevo) Codigo Lista 
    Private _nodo171 As String '(Nuevo) Codigo Lista 
    Private _nodo172 As String '(Nuevo) Codigo Lista 
    Private _nodo173 As String '(Nuevo) Codigo Lista 
    Private _nodo174 As String '(Nuevo) Codigo Lista 
    Private _nodo175 As String '(Nuevo) Codigo Lista 
    Private _nodo176 As String '(Nuevo) Codigo Lista 
    Private _nodo177 As String '(Nuevo) Codigo Lista 
    Private _nodo178 As String '(Nuevo) Codigo Lista 
    Private _nodo179 As String '(Nuevo) Codigo Lista 
    Private _nodo180 As String '(Nuevo) Codigo Lista 
    Private _nodo181 As String '(Nuevo) Codigo Lista 
    Private _nodo182 As String '(Nuevo) Codigo Lista 
    Private _nodo183 As String '(Nuevo) Codigo Lista 
    Private _nodo184 As String '(Nuevo) Codigo Lista 
    Private _nodo185 As String '(Nuevo) Codigo Lista 
    Private _nodo186 As String '(Nuevo) Codigo Lista 
    Private _nodo187 As String '(Nuevo) Codigo Lista 
    Private _nodo188 As String '(Nuevo) Codigo Lista 
    Private _nodo189 As String '(Nuevo) Codigo Lista 
    Private _nodo190 As String '(Nuevo) Codigo Lista 
    Private _nodo191 As String '(Nuevo) Codigo Lista 

    ''' <summary>
    ''' The last five fields. Of these, only _nodo196 gets fallback handling in LeerPermisos, and
    ''' their properties are spelled with a capital N.
    ''' </summary>
    Private _nodo192 As String '(Nuevo) Codigo Lista 
    Private _nodo193 As String '(Nuevo) Codigo Lista 
    Private _nodo194 As String '(Nuevo) Codigo Lista 
    Private _nodo195 As String '(Nuevo) Codigo Lista 
    Private _nodo196 As String '(Nuevo) Codigo Lista 
    ''' <summary>
    ''' Database helper built once by the constructor and reused by both read methods. LeerPermisos
    ''' calls its CerrarBD after a completed read; Leer does not.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Set by Leer and by LeerPermisos to record whether the procedure returned a row on the last
    ''' call. Each method also returns the same value.
    ''' </summary>
    Private _isondatabase As Boolean


    ''' <summary>
    ''' The connection string is handed straight to BD. No query runs until Leer or LeerPermisos is
    ''' called.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Runs the permission procedure for login_id and stores in _modulo the column at ordinal
    ''' modulo + 4 of the first row. Inside this method the Integer parameter named modulo hides the
    ''' modulo property. That is why the code writes _modulo directly, and why reader(modulo + 4)
    ''' indexes by position rather than by column name. Returns True when a row exists and False
    ''' otherwise.
    ''' </summary>
    Public Function Leer(ByVal modulo As Integer) As Boolean
        Dim consulta As String
        Dim reader As SqlClient.SqlDataReader
        ' login_id is not declared in this class, so its value comes from elsewhere in the
        ' program. Doubling each single quote keeps the login inside the SQL string literal: a
        ' login of ab'c produces exec sp_VenPermisos_Modulo 'ab''c'.
        consulta = "exec sp_VenPermisos_Modulo '" & Replace(login_id, "'", "''") & "'"
        ' obtenerDatos hands back an open SqlDataReader. LeerPermisos passes the same query form
        ' and the same 180, so both methods read the same result set for a given login.
        reader = _bd.obtenerDatos(consulta, 180)
        ' Only the first row is examined; any further rows are ignored.
        If reader.Read Then
            ' The offset places modulo = 0 at ordinal 4 (the fifth column) and modulo = 1 at
            ' ordinal 5 (the sixth). An ordinal below zero or past the last column makes the
            ' reader throw IndexOutOfRangeException. A DBNull value leaves _modulo unchanged, and
            ' Trim strips leading and trailing spaces from the text.
            If Not IsDBNull(reader(modulo + 4)) Then _modulo = Trim(CStr(reader(modulo + 4)))
            ' This flag is set even when the chosen column was DBNull. True here means a row
            ' existed, not that _modulo changed.
            _isondatabase = True
            Leer = True
        Else
            ' With no row, _modulo is left as it was, so a caller should check the return value
            ' before reading the modulo property.
            _isondatabase = False
            Leer = False
        End If
        ' Only the reader is closed here. Unlike LeerPermisos, this method does not call
        ' _bd.CerrarBD.
        reader.Close()
    End Function

    ''' <summary>
    ''' Loads every permission flag for login_id from the first row of sp_VenPermisos_Modulo. It
    ''' resets all nodo fields first and then copies the named columns. When a row exists, it
    ''' returns True and sets _isondatabase. Otherwise it returns False and leaves every field at
    ''' "False". On either normal path, the reader is closed and CerrarBD is called before
    ''' returning.
    ''' </summary>
    Public Function LeerPermisos() As Boolean
        ' Each reset assigns the Boolean False to a String field, which stores the text "False".
        ' Because every nodo field is reset before the query, a login with no row does not inherit
        ' values from an earlier call or from earlier setter use on the same instance.
        _nodo001 = False
        _nodo002 = False
        _nodo003 = False
        _nodo004 = False
        _nodo005 = False
        _nodo006 = False
        _nodo007 = False
        _nodo008 = False
        _nodo009 = False
        _nodo010 = False
        _nodo011 = False
        _nodo012 = False
        _nodo013 = False
        _nodo014 = False
        _nodo015 = False
        _nodo016 = False
        _nodo017 = False
        _nodo018 = False
        _nodo019 = False
        _nodo020 = False
        _nodo021 = False
        _nodo022 = False
        _nodo023 = False
        _nodo024 = False
        _nodo025 = False
        _nodo026 = False
        _nodo027 = False
        _nodo028 = False
        _nodo029 = False
        _nodo030 = False
        _nodo031 = False
        _nodo032 = False
        _nodo033 = False
        _nodo034 = False
        _nodo035 = False
        _nodo036 = False
        _nodo037 = False
        _nodo038 = False
        _nodo039 = False
        _nodo040 = False
        _nodo041 = False
        _nodo042 = False
        _nodo043 = False
        _nodo044 = False
        _nodo045 = False
        _nodo046 = False
        _nodo047 = False
        _nodo048 = False
        _nodo049 = False
        _nodo050 = False
        _nodo051 = False
        _nodo052 = False
        _nodo053 = False
        _nodo054 = False
        _nodo055 = False
        _nodo056 = False
        _nodo057 = False
        _nodo058 = False
        _nodo059 = False
        _nodo060 = False
        _nodo061 = False
        _nodo062 = False
        _nodo063 = False
        _nodo064 = False
        _nodo065 = False
        _nodo066 = False
        _nodo067 = False
        _nodo068 = False
        _nodo069 = False
        _nodo070 = False
        _nodo071 = False
        _nodo072 = False
        _nodo073 = False
        _nodo074 = False
        _nodo075 = False
        _nodo076 = False
        _nodo077 = False
        _nodo078 = False
        _nodo079 = False
        _nodo080 = False
        _nodo081 = False
        _nodo082 = False
        _nodo083 = False
        _nodo084 = False
        _nodo085 = False
        _nodo086 = False
        _nodo087 = False
        _nodo088 = False
        _nodo089 = False
        _nodo090 = False
        _nodo091 = False
        _nodo092 = False
        _nodo093 = False
        _nodo094 = False
        _nodo095 = False
        _nodo096 = False
        _nodo097 = False
        _nodo098 = False
        _nodo099 = False
        _nodo100 = False
        _nodo101 = False
        _nodo102 = False
        _nodo103 = False
        _nodo104 = False
        _nodo105 = False
        _nodo106 = False
        _nodo107 = False
        _nodo108 = False
        _nodo109 = False
        _nodo110 = False
        _nodo111 = False
        _nodo112 = False
        _nodo113 = False
        _nodo114 = False
        _nodo115 = False
        _nodo116 = False
        _nodo117 = False
        _nodo118 = False
        _nodo119 = False
        _nodo120 = False
        _nodo121 = False
        _nodo122 = False
        _nodo123 = False
        _nodo124 = False
        _nodo125 = False
        _nodo126 = False
        _nodo127 = False
        _nodo128 = False
        _nodo129 = False
        _nodo130 = False
        _nodo131 = False
        _nodo132 = False
        _nodo133 = False
        _nodo134 = False
        _nodo135 = False
        _nodo136 = False
        _nodo137 = False
        _nodo138 = False
        _nodo139 = False
        _nodo140 = False
        _nodo141 = False
        _nodo142 = False
        _nodo143 = False
        _nodo144 = False
        _nodo145 = False
        _nodo146 = False
        _nodo147 = False
        _nodo148 = False
        _nodo149 = False
        _nodo150 = False
        _nodo151 = False
        _nodo152 = False
        _nodo153 = False
        _nodo154 = False
        _nodo155 = False
        _nodo156 = False
        _nodo157 = False
        _nodo158 = False
        _nodo159 = False
        _nodo160 = False
        _nodo161 = False
        _nodo162 = False
        _nodo163 = False
        ' Fields 165 to 196 are reset like the rest. The nodo196 fallback further down therefore
        ' applies only when a row is found; with no row, nodo196 stays "False", not "1".
        _nodo165 = False '(Nuevo) Cod de lista 
        _nodo166 = False '(Nuevo) Cod de lista 
        _nodo167 = False '(Nuevo) Cod de lista 
        _nodo168 = False '(Nuevo) Cod de lista 
        _nodo169 = False '(Nuevo) Cod de lista 
        _nodo170 = False '(Nuevo) Cod de lista 
        _nodo171 = False '(Nuevo) Cod de lista 
        _nodo172 = False '(Nuevo) Cod de lista 
        _nodo173 = False '(Nuevo) Cod de lista 
        _nodo174 = False '(Nuevo) Cod de lista 
        _nodo175 = False '(Nuevo) Cod de lista 
        _nodo176 = False '(Nuevo) Cod de lista 
        _nodo177 = False '(Nuevo) Cod de lista 
        _nodo178 = False '(Nuevo) Cod de lista 
        _nodo179 = False '(Nuevo) Cod de lista 
        _nodo180 = False '(Nuevo) Cod de lista 
        _nodo181 = False '(Nuevo) Cod de lista 
        _nodo182 = False '(Nuevo) Cod de lista 
        _nodo183 = False '(Nuevo) Cod de lista 
        _nodo184 = False '(Nuevo) Cod de lista 
        _nodo185 = False '(Nuevo) Cod de lista 
        _nodo186 = False '(Nuevo) Cod de lista 
        _nodo187 = False '(Nuevo) Cod de lista 
        _nodo188 = False '(Nuevo) Cod de lista 
        _nodo189 = False '(Nuevo) Cod de lista 
        _nodo190 = False '(Nuevo) Cod de lista 
        _nodo191 = False '(Nuevo) Cod de lista

        _nodo192 = False '(Nuevo) Cod de lista
        _nodo193 = False '(Nuevo) Cod de lista
        _nodo194 = False '(Nuevo) Cod de lista
        _nodo195 = False '(Nuevo) Cod de lista
        _nodo196 = False '(Nuevo) Cod de lista

        ' The query text is built exactly as in Leer, with single quotes doubled, so both methods
        ' read the same procedure output for the same login.
        Dim consulta As String
        Dim reader As SqlClient.SqlDataReader
        consulta = "exec sp_VenPermisos_Modulo '" & Replace(login_id, "'", "''") & "'"
        reader = _bd.obtenerDatos(consulta, 180)

        ' Only the first row matters. The reads below go by column name, so they do not depend on
        ' the order in which the procedure returns its columns, unlike the ordinal read in Leer.
        If reader.Read Then
            ' CStr turns each column value into text. For nodo001 through nodo195 there is no
            ' DBNull check: a null raises InvalidCastException, and a column name absent from the
            ' result raises IndexOutOfRangeException. Either exception leaves the method at once.
            ' Fields already assigned keep their new text, the remaining ones stay "False", and
            ' neither _isondatabase nor the return value is set.
            _nodo001 = CStr(reader("nodo001"))
            _nodo002 = CStr(reader("nodo002"))
            _nodo003 = CStr(reader("nodo003"))
            _nodo004 = CStr(reader("nodo004"))
            _nodo005 = CStr(reader("nodo005"))
            _nodo006 = CStr(reader("nodo006"))
            _nodo007 = CStr(reader("nodo007"))
            _nodo008 = CStr(reader("nodo008"))
            _nodo009 = CStr(reader("nodo009"))
            _nodo010 = CStr(reader("nodo010"))
            _nodo011 = CStr(reader("nodo011"))
            _nodo012 = CStr(reader("nodo012"))
            _nodo013 = CStr(reader("nodo013"))
            _nodo014 = CStr(reader("nodo014"))
            _nodo015 = CStr(reader("nodo015"))
            _nodo016 = CStr(reader("nodo016"))
            _nodo017 = CStr(reader("nodo017"))
            _nodo018 = CStr(reader("nodo018"))
            _nodo019 = CStr(reader("nodo019"))
            _nodo020 = CStr(reader("nodo020"))
            _nodo021 = CStr(reader("nodo021"))
            _nodo022 = CStr(reader("nodo022"))
            _nodo023 = CStr(reader("nodo023"))
            _nodo024 = CStr(reader("nodo024"))
            _nodo025 = CStr(reader("nodo025"))
            _nodo026 = CStr(reader("nodo026"))
            _nodo027 = CStr(reader("nodo027"))
            _nodo028 = CStr(reader("nodo028"))
            _nodo029 = CStr(reader("nodo029"))
            _nodo030 = CStr(reader("nodo030"))
            _nodo031 = CStr(reader("nodo031"))
            _nodo032 = CStr(reader("nodo032"))
            _nodo033 = CStr(reader("nodo033"))
            _nodo034 = CStr(reader("nodo034"))
            _nodo035 = CStr(reader("nodo035"))
            _nodo036 = CStr(reader("nodo036"))
            _nodo037 = CStr(reader("nodo037"))
            _nodo038 = CStr(reader("nodo038"))
            _nodo039 = CStr(reader("nodo039"))
            _nodo040 = CStr(reader("nodo040"))
            _nodo041 = CStr(reader("nodo041"))
            _nodo042 = CStr(reader("nodo042"))
            _nodo043 = CStr(reader("nodo043"))
            _nodo044 = CStr(reader("nodo044"))
            _nodo045 = CStr(reader("nodo045"))
            _nodo046 = CStr(reader("nodo046"))
            _nodo047 = CStr(reader("nodo047"))
            _nodo048 = CStr(reader("nodo048"))
            _nodo049 = CStr(reader("nodo049"))
            _nodo050 = CStr(reader("nodo050"))
            _nodo051 = CStr(reader("nodo051"))
            _nodo052 = CStr(reader("nodo052"))
            _nodo053 = CStr(reader("nodo053"))
            _nodo054 = CStr(reader("nodo054"))
            _nodo055 = CStr(reader("nodo055"))
            _nodo056 = CStr(reader("nodo056"))
            _nodo057 = CStr(reader("nodo057"))
            _nodo058 = CStr(reader("nodo058"))
            _nodo059 = CStr(reader("nodo059"))
            _nodo060 = CStr(reader("nodo060"))
            _nodo061 = CStr(reader("nodo061"))
            _nodo062 = CStr(reader("nodo062"))
            _nodo063 = CStr(reader("nodo063"))
            _nodo064 = CStr(reader("nodo064"))
            _nodo065 = CStr(reader("nodo065"))
            _nodo066 = CStr(reader("nodo066"))
            _nodo067 = CStr(reader("nodo067"))
            _nodo068 = CStr(reader("nodo068"))
            _nodo069 = CStr(reader("nodo069"))
            _nodo070 = CStr(reader("nodo070"))
            _nodo071 = CStr(reader("nodo071"))
            _nodo072 = CStr(reader("nodo072"))
            _nodo073 = CStr(reader("nodo073"))
            _nodo074 = CStr(reader("nodo074"))
            _nodo075 = CStr(reader("nodo075"))
            _nodo076 = CStr(reader("nodo076"))
            _nodo077 = CStr(reader("nodo077"))
            _nodo078 = CStr(reader("nodo078"))
            _nodo079 = CStr(reader("nodo079"))
            _nodo080 = CStr(reader("nodo080"))
            _nodo081 = CStr(reader("nodo081"))
            _nodo082 = CStr(reader("nodo082"))
            _nodo083 = CStr(reader("nodo083"))
            _nodo084 = CStr(reader("nodo084"))
            _nodo085 = CStr(reader("nodo085"))
            _nodo086 = CStr(reader("nodo086"))
            _nodo087 = CStr(reader("nodo087"))
            _nodo088 = CStr(reader("nodo088"))
            _nodo089 = CStr(reader("nodo089"))
            _nodo090 = CStr(reader("nodo090"))
            _nodo091 = CStr(reader("nodo091"))
            _nodo092 = CStr(reader("nodo092"))
            _nodo093 = CStr(reader("nodo093"))
            _nodo094 = CStr(reader("nodo094"))
            _nodo095 = CStr(reader("nodo095"))
            _nodo096 = CStr(reader("nodo096"))
            _nodo097 = CStr(reader("nodo097"))
            _nodo098 = CStr(reader("nodo098"))
            _nodo099 = CStr(reader("nodo099"))
            _nodo100 = CStr(reader("nodo100"))
            _nodo101 = CStr(reader("nodo101"))
            _nodo102 = CStr(reader("nodo102"))
            _nodo103 = CStr(reader("nodo103"))
            _nodo104 = CStr(reader("nodo104"))
            ' Columns nodo106 to nodo110 are not read. After a successful call those five fields
            ' still hold the "False" written by the reset, unless a caller sets them afterwards.
            _nodo105 = CStr(reader("nodo105"))
            _nodo111 = CStr(reader("nodo111"))
            ' nodo113 is read before nodo112. Each assignment is independent, so the order only
            ' matters if one of them throws: a failure on nodo113 would leave _nodo112 at "False".
            _nodo113 = CStr(reader("nodo113"))
            _nodo112 = CStr(reader("nodo112"))
            _nodo114 = CStr(reader("nodo114"))
            _nodo115 = CStr(reader("nodo115"))
            _nodo116 = CStr(reader("nodo116"))
            _nodo117 = CStr(reader("nodo117"))
            _nodo118 = CStr(reader("nodo118"))
            _nodo119 = CStr(reader("nodo119"))
            _nodo120 = CStr(reader("nodo120"))
            _nodo121 = CStr(reader("nodo121"))
            _nodo122 = CStr(reader("nodo122"))
            _nodo123 = CStr(reader("nodo123"))
            _nodo124 = CStr(reader("nodo124"))
            _nodo125 = CStr(reader("nodo125"))
            _nodo126 = CStr(reader("nodo126"))
            _nodo127 = CStr(reader("nodo127"))
            _nodo128 = CStr(reader("nodo128"))
            _nodo129 = CStr(reader("nodo129"))
            _nodo130 = CStr(reader("nodo130"))
            _nodo131 = CStr(reader("nodo131"))
            _nodo132 = CStr(reader("nodo132"))
            _nodo133 = CStr(reader("nodo133"))
            _nodo134 = CStr(reader("nodo134"))
            _nodo135 = CStr(reader("nodo135"))
            _nodo136 = CStr(reader("nodo136"))
            _nodo137 = CStr(reader("nodo137"))
            _nodo138 = CStr(reader("nodo138"))
            _nodo139 = CStr(reader("nodo139"))
            _nodo140 = CStr(reader("nodo140"))
            _nodo141 = CStr(reader("nodo141"))
            _nodo142 = CStr(reader("nodo142"))
            _nodo143 = CStr(reader("nodo143"))
            _nodo144 = CStr(reader("nodo144"))
            _nodo145 = CStr(reader("nodo145"))
            _nodo146 = CStr(reader("nodo146"))
            _nodo147 = CStr(reader("nodo147"))
            _nodo148 = CStr(reader("nodo148"))
            _nodo149 = CStr(reader("nodo149"))
            _nodo150 = CStr(reader("nodo150"))
            _nodo151 = CStr(reader("nodo151"))
            _nodo152 = CStr(reader("nodo152"))
            _nodo153 = CStr(reader("nodo153"))
            _nodo154 = CStr(reader("nodo154"))
            _nodo155 = CStr(reader("nodo155"))
            _nodo156 = CStr(reader("nodo156"))
            _nodo157 = CStr(reader("nodo157"))
            _nodo158 = CStr(reader("nodo158"))
            _nodo159 = CStr(reader("nodo159"))
            _nodo160 = CStr(reader("nodo160"))
            _nodo161 = CStr(reader("nodo161"))
            _nodo162 = CStr(reader("nodo162"))
            _nodo163 = CStr(reader("nodo163"))
            ' No nodo164 column is requested; the reads jump from nodo163 to nodo165 to match the
            ' declared fields.
            _nodo165 = CStr(reader("nodo165")) '(Nuevo Permiso) IMPORTAR LISTADE PRECIOS
            _nodo166 = CStr(reader("nodo166")) '(Nuevo Permiso) 
            _nodo167 = CStr(reader("nodo167")) '(Nuevo Permiso) 
            _nodo168 = CStr(reader("nodo168")) '(Nuevo Permiso) 
            _nodo169 = CStr(reader("nodo169")) '(Nuevo Permiso) 
            _nodo170 = CStr(reader("nodo170")) '(Nuevo Permiso) 
            _nodo171 = CStr(reader("nodo171")) '(Nuevo Permiso) 
            _nodo172 = CStr(reader("nodo172")) '(Nuevo Permiso) 
            _nodo173 = CStr(reader("nodo173")) '(Nuevo Permiso) 
            _nodo174 = CStr(reader("nodo174")) '(Nuevo Permiso) 
            _nodo175 = CStr(reader("nodo175")) '(Nuevo Permiso) 
            _nodo176 = CStr(reader("nodo176")) '(Nuevo Permiso) 
            _nodo177 = CStr(reader("nodo177")) '(Nuevo Permiso) 
            _nodo178 = CStr(reader("nodo178")) '(Nuevo Permiso) 
            _nodo179 = CStr(reader("nodo179")) '(Nuevo Permiso) 
            _nodo180 = CStr(reader("nodo180")) '(Nuevo Permiso) 
            _nodo181 = CStr(reader("nodo181")) '(Nuevo Permiso) 
            _nodo182 = CStr(reader("nodo182")) '(Nuevo Permiso) 
            _nodo183 = CStr(reader("nodo183")) '(Nuevo Permiso) 
            _nodo184 = CStr(reader("nodo184")) '(Nuevo Permiso) 
            _nodo185 = CStr(reader("nodo185")) '(Nuevo Permiso) 
            _nodo186 = CStr(reader("nodo186")) '(Nuevo Permiso) 
            _nodo187 = CStr(reader("nodo187")) '(Nuevo Permiso) 
            _nodo188 = CStr(reader("nodo188")) '(Nuevo Permiso) 
            _nodo189 = CStr(reader("nodo189")) '(Nuevo Permiso) 
            _nodo190 = CStr(reader("nodo190")) '(Nuevo Permiso) 
            _nodo191 = CStr(reader("nodo191")) '(Nuevo Permiso) 

            _nodo192 = CStr(reader("nodo192")) '(Nuevo Permiso) 
            _nodo193 = CStr(reader("nodo193")) '(Nuevo Permiso) 
            _nodo194 = CStr(reader("nodo194")) '(Nuevo Permiso) 
            ' nodo195 is the last column read without a guard. Only nodo196, below, has a fallback
            ' for a missing or null column.
            _nodo195 = CStr(reader("nodo195")) '(Nuevo Permiso) .
            ' The Try covers only the nodo196 read, so a result set without that column, or with a
            ' null in it, still loads completely. In both cases the field becomes "1", whereas
            ' every other field starts from "False".
            Try
                If Not IsDBNull(reader("nodo196")) Then
                    _nodo196 = CStr(reader("nodo196")) '(Nuevo Permiso) 
                Else
                    ' A null nodo196 is stored as "1" instead of raising InvalidCastException as
                    ' the unguarded reads above would.
                    _nodo196 = "1"
                End If
            Catch ex As IndexOutOfRangeException
                _nodo196 = "1"
            End Try

            ' Reached only after every column read above has succeeded. True here means each field
            ' that this method reads holds column text, or "1" for nodo196.
            _isondatabase = True
            LeerPermisos = True
        Else
            ' No row for this login, so all nodo fields keep the "False" from the reset, including
            ' nodo196.
            _isondatabase = False
            LeerPermisos = False
        End If
        ' Both the found and not-found paths close the reader and then call CerrarBD. An exception
        ' thrown by a column read skips both calls.
        reader.Close()
        _bd.CerrarBD()
    End Function


    ''' <summary>
    ''' Plain storage for a value supplied by the caller; neither read method fills it. The getter
    ''' returns its value by assigning to the property's own name, the Visual Basic form that every
    ''' property below also uses.
    ''' </summary>
    Public Property nomusu As String
        Get
            nomusu = _nomusu
        End Get
        Set(ByVal value As String)
            _nomusu = value
        End Set
    End Property

    Public Property cargo As String
        Get
            cargo = _cargo
        End Get
        Set(ByVal value As String)
            _cargo = value
        End Set
    End Property

    ''' <summary>
    ''' codigo and nombre, like nomusu and cargo, are set only through these properties and are not
    ''' passed to the procedure. The query is built from login_id alone.
    ''' </summary>
    Public Property codigo As String
        Get
            codigo = _codigo
        End Get
        Set(ByVal value As String)
            _codigo = value
        End Set
    End Property

    Public Property nombre As String
        Get
            nombre = _nombre
        End Get
        Set(ByVal value As String)
            _nombre = value
        End Set
    End Property

    ''' <summary>
    ''' First of the permission properties. Before LeerPermisos runs it returns Nothing. Afterwards
    ''' it returns the CStr text of column nodo001, or "False" when no row was found.
    ''' </summary>
    Public Property nodo001 As String
        Get
            nodo001 = _nodo001
        End Get
        Set(ByVal value As String)
            _nodo001 = value
        End Set
    End Property

    Public Property nodo002 As String
        Get
            nodo002 = _nodo002
        End Get
        Set(ByVal value As String)
            _nodo002 = value
        End Set
    End Property

    Public Property nodo003 As String
        Get
            nodo003 = _nodo003
        End Get
        Set(ByVal value As String)
            _nodo003 = value
        End Set
    End Property

    Public Property nodo004 As String
        Get
            nodo004 = _nodo004
        End Get
        Set(ByVal value As String)
            _nodo004 = value
        End Set
    End Property

    Public Property nodo005 As String
        Get
            nodo005 = _nodo005
        End Get
        Set(ByVal value As String)
            _nodo005 = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value only in memory; no method in this class writes permissions back
    ''' to the database. A changed value lasts until the next LeerPermisos call resets it.
    ''' </summary>
    Public Property nodo006 As String
        Get
            nodo006 = _nodo006
        End Get
        Set(ByVal value As String)
            _nodo006 = value
        End Set
    End Property

    Public Property nodo007 As String
        Get
            nodo007 = _nodo007
        End Get
        Set(ByVal value As String)
            _nodo007 = value
        End Set
    End Property

    Public Property nodo008 As String
        Get
            nodo008 = _nodo008
        End Get
        Set(ByVal value As String)
            _nodo008 = value
        End Set
    End Property

    Public Property nodo009 As String
        Get
            nodo009 = _nodo009
        End Get
        Set(ByVal value As String)
            _nodo009 = value
        End Set
    End Property

    Public Property nodo010 As String
        Get
            nodo010 = _nodo010
        End Get
        Set(ByVal value As String)
            _nodo010 = value
        End Set
    End Property

    Public Property nodo011 As String
        Get
            nodo011 = _nodo011
        End Get
        Set(ByVal value As String)
            _nodo011 = value
        End Set
    End Property

    Public Property nodo012 As String
        Get
            nodo012 = _nodo012
        End Get
        Set(ByVal value As String)
            _nodo012 = value
        End Set
    End Property

    Public Property nodo013 As String
        Get
            nodo013 = _nodo013
        End Get
        Set(ByVal value As String)
            _nodo013 = value
        End Set
    End Property

    Public Property nodo014 As String
        Get
            nodo014 = _nodo014
        End Get
        Set(ByVal value As String)
            _nodo014 = value
        End Set
    End Property

    Public Property nodo015 As String
        Get
            nodo015 = _nodo015
        End Get
        Set(ByVal value As String)
            _nodo015 = value
        End Set
    End Property

    Public Property nodo016 As String
        Get
            nodo016 = _nodo016
        End Get
        Set(ByVal value As String)
            _nodo016 = value
        End Set
    End Property

    Public Property nodo017 As String
        Get
            nodo017 = _nodo017
        End Get
        Set(ByVal value As String)
            _nodo017 = value
        End Set
    End Property

    Public Property nodo018 As String
        Get
            nodo018 = _nodo018
        End Get
        Set(ByVal value As String)
            _nodo018 = value
        End Set
    End Property

    Public Property nodo019 As String
        Get
            nodo019 = _nodo019
        End Get
        Set(ByVal value As String)
            _nodo019 = value
        End Set
    End Property

    Public Property nodo020 As String
        Get
            nodo020 = _nodo020
        End Get
        Set(ByVal value As String)
            _nodo020 = value
        End Set
    End Property

    Public Property nodo021 As String
        Get
            nodo021 = _nodo021
        End Get
        Set(ByVal value As String)
            _nodo021 = value
        End Set
    End Property

    Public Property nodo022 As String
        Get
            nodo022 = _nodo022
        End Get
        Set(ByVal value As String)
            _nodo022 = value
        End Set
    End Property

    Public Property nodo023 As String
        Get
            nodo023 = _nodo023
        End Get
        Set(ByVal value As String)
            _nodo023 = value
        End Set
    End Property

    Public Property nodo024 As String
        Get
            nodo024 = _nodo024
        End Get
        Set(ByVal value As String)
            _nodo024 = value
        End Set
    End Property

    Public Property nodo025 As String
        Get
            nodo025 = _nodo025
        End Get
        Set(ByVal value As String)
            _nodo025 = value
        End Set
    End Property

    Public Property nodo026 As String
        Get
            nodo026 = _nodo026
        End Get
        Set(ByVal value As String)
            _nodo026 = value
        End Set
    End Property

    Public Property nodo027 As String
        Get
            nodo027 = _nodo027
        End Get
        Set(ByVal value As String)
            _nodo027 = value
        End Set
    End Property

    Public Property nodo028 As String
        Get
            nodo028 = _nodo028
        End Get
        Set(ByVal value As String)
            _nodo028 = value
        End Set
    End Property

    Public Property nodo029 As String
        Get
            nodo029 = _nodo029
        End Get
        Set(ByVal value As String)
            _nodo029 = value
        End Set
    End Property

    Public Property nodo030 As String
        Get
            nodo030 = _nodo030
        End Get
        Set(ByVal value As String)
            _nodo030 = value
        End Set
    End Property

    Public Property nodo031 As String
        Get
            nodo031 = _nodo031
        End Get
        Set(ByVal value As String)
            _nodo031 = value
        End Set
    End Property

    Public Property nodo032 As String
        Get
            nodo032 = _nodo032
        End Get
        Set(ByVal value As String)
            _nodo032 = value
        End Set
    End Property

    Public Property nodo033 As String
        Get
            nodo033 = _nodo033
        End Get
        Set(ByVal value As String)
            _nodo033 = value
        End Set
    End Property

    Public Property nodo034 As String
        Get
            nodo034 = _nodo034
        End Get
        Set(ByVal value As String)
            _nodo034 = value
        End Set
    End Property

    Public Property nodo035 As String
        Get
            nodo035 = _nodo035
        End Get
        Set(ByVal value As String)
            _nodo035 = value
        End Set
    End Property

    Public Property nodo036 As String
        Get
            nodo036 = _nodo036
        End Get
        Set(ByVal value As String)
            _nodo036 = value
        End Set
    End Property

    Public Property nodo037 As String
        Get
            nodo037 = _nodo037
        End Get
        Set(ByVal value As String)
            _nodo037 = value
        End Set
    End Property

    Public Property nodo038 As String
        Get
            nodo038 = _nodo038
        End Get
        Set(ByVal value As String)
            _nodo038 = value
        End Set
    End Property

    Public Property nodo039 As String
        Get
            nodo039 = _nodo039
        End Get
        Set(ByVal value As String)
            _nodo039 = value
        End Set
    End Property

    ''' <summary>
    ''' Leer never touches this or any other nodo field. Only LeerPermisos and the setters change
    ''' them, so calling Leer alone leaves these properties as they were.
    ''' </summary>
    Public Property nodo040 As String
        Get
            nodo040 = _nodo040
        End Get
        Set(ByVal value As String)
            _nodo040 = value
        End Set
    End Property

    Public Property nodo041 As String
        Get
            nodo041 = _nodo041
        End Get
        Set(ByVal value As String)
            _nodo041 = value
        End Set
    End Property

    Public Property nodo042 As String
        Get
            nodo042 = _nodo042
        End Get
        Set(ByVal value As String)
            _nodo042 = value
        End Set
    End Property

    Public Property nodo043 As String
        Get
            nodo043 = _nodo043
        End Get
        Set(ByVal value As String)
            _nodo043 = value
        End Set
    End Property

    Public Property nodo044 As String
        Get
            nodo044 = _nodo044
        End Get
        Set(ByVal value As String)
            _nodo044 = value
        End Set
    End Property

    Public Property nodo045 As String
        Get
            nodo045 = _nodo045
        End Get
        Set(ByVal value As String)
            _nodo045 = value
        End Set
    End Property

    Public Property nodo046 As String
        Get
            nodo046 = _nodo046
        End Get
        Set(ByVal value As String)
            _nodo046 = value
        End Set
    End Property

    Public Property nodo047 As String
        Get
            nodo047 = _nodo047
        End Get
        Set(ByVal value As String)
            _nodo047 = value
        End Set
    End Property

    Public Property nodo048 As String
        Get
            nodo048 = _nodo048
        End Get
        Set(ByVal value As String)
            _nodo048 = value
        End Set
    End Property

    Public Property nodo049 As String
        Get
            nodo049 = _nodo049
        End Get
        Set(ByVal value As String)
            _nodo049 = value
        End Set
    End Property

    Public Property nodo050 As String
        Get
            nodo050 = _nodo050
        End Get
        Set(ByVal value As String)
            _nodo050 = value
        End Set
    End Property

    Public Property nodo051 As String
        Get
            nodo051 = _nodo051
        End Get
        Set(ByVal value As String)
            _nodo051 = value
        End Set
    End Property

    Public Property nodo052 As String
        Get
            nodo052 = _nodo052
        End Get
        Set(ByVal value As String)
            _nodo052 = value
        End Set
    End Property

    Public Property nodo053 As String
        Get
            nodo053 = _nodo053
        End Get
        Set(ByVal value As String)
            _nodo053 = value
        End Set
    End Property

    Public Property nodo054 As String
        Get
            nodo054 = _nodo054
        End Get
        Set(ByVal value As String)
            _nodo054 = value
        End Set
    End Property

    Public Property nodo055 As String
        Get
            nodo055 = _nodo055
        End Get
        Set(ByVal value As String)
            _nodo055 = value
        End Set
    End Property

    Public Property nodo056 As String
        Get
            nodo056 = _nodo056
        End Get
        Set(ByVal value As String)
            _nodo056 = value
        End Set
    End Property

    Public Property nodo057 As String
        Get
            nodo057 = _nodo057
        End Get
        Set(ByVal value As String)
            _nodo057 = value
        End Set
    End Property

    Public Property nodo058 As String
        Get
            nodo058 = _nodo058
        End Get
        Set(ByVal value As String)
            _nodo058 = value
        End Set
    End Property

    Public Property nodo059 As String
        Get
            nodo059 = _nodo059
        End Get
        Set(ByVal value As String)
            _nodo059 = value
        End Set
    End Property

    Public Property nodo060 As String
        Get
            nodo060 = _nodo060
        End Get
        Set(ByVal value As String)
            _nodo060 = value
        End Set
    End Property

    Public Property nodo061 As String
        Get
            nodo061 = _nodo061
        End Get
        Set(ByVal value As String)
            _nodo061 = value
        End Set
    End Property

    Public Property nodo062 As String
        Get
            nodo062 = _nodo062
        End Get
        Set(ByVal value As String)
            _nodo062 = value
        End Set
    End Property

    Public Property nodo063 As String
        Get
            nodo063 = _nodo063
        End Get
        Set(ByVal value As String)
            _nodo063 = value
        End Set
    End Property

    Public Property nodo064 As String
        Get
            nodo064 = _nodo064
        End Get
        Set(ByVal value As String)
            _nodo064 = value
        End Set
    End Property

    Public Property nodo065 As String
        Get
            nodo065 = _nodo065
        End Get
        Set(ByVal value As String)
            _nodo065 = value
        End Set
    End Property

    Public Property nodo066 As String
        Get
            nodo066 = _nodo066
        End Get
        Set(ByVal value As String)
            _nodo066 = value
        End Set
    End Property

    Public Property nodo067 As String
        Get
            nodo067 = _nodo067
        End Get
        Set(ByVal value As String)
            _nodo067 = value
        End Set
    End Property

    Public Property nodo068 As String
        Get
            nodo068 = _nodo068
        End Get
        Set(ByVal value As String)
            _nodo068 = value
        End Set
    End Property

    Public Property nodo069 As String
        Get
            nodo069 = _nodo069
        End Get
        Set(ByVal value As String)
            _nodo069 = value
        End Set
    End Property

    Public Property nodo070 As String
        Get
            nodo070 = _nodo070
        End Get
        Set(ByVal value As String)
            _nodo070 = value
        End Set
    End Property

    Public Property nodo071 As String
        Get
            nodo071 = _nodo071
        End Get
        Set(ByVal value As String)
            _nodo071 = value
        End Set
    End Property

    Public Property nodo072 As String
        Get
            nodo072 = _nodo072
        End Get
        Set(ByVal value As String)
            _nodo072 = value
        End Set
    End Property

    Public Property nodo073 As String
        Get
            nodo073 = _nodo073
        End Get
        Set(ByVal value As String)
            _nodo073 = value
        End Set
    End Property

    Public Property nodo074 As String
        Get
            nodo074 = _nodo074
        End Get
        Set(ByVal value As String)
            _nodo074 = value
        End Set
    End Property

    Public Property nodo075 As String
        Get
            nodo075 = _nodo075
        End Get
        Set(ByVal value As String)
            _nodo075 = value
        End Set
    End Property

    Public Property nodo076 As String
        Get
            nodo076 = _nodo076
        End Get
        Set(ByVal value As String)
            _nodo076 = value
        End Set
    End Property

    Public Property nodo077 As String
        Get
            nodo077 = _nodo077
        End Get
        Set(ByVal value As String)
            _nodo077 = value
        End Set
    End Property

    Public Property nodo078 As String
        Get
            nodo078 = _nodo078
        End Get
        Set(ByVal value As String)
            _nodo078 = value
        End Set
    End Property

    Public Property nodo079 As String
        Get
            nodo079 = _nodo079
        End Get
        Set(ByVal value As String)
            _nodo079 = value
        End Set
    End Property

    Public Property nodo080 As String
        Get
            nodo080 = _nodo080
        End Get
        Set(ByVal value As String)
            _nodo080 = value
        End Set
    End Property


    ''' <summary>
    ''' The returned text is whatever CStr produced from the column. For a bit column that is "True"
    ''' or "False"; for a numeric column it is the digits. Code that tests a flag must match the
    ''' form the procedure actually returns.
    ''' </summary>
    Public Property nodo081 As String
        Get
            nodo081 = _nodo081
        End Get
        Set(ByVal value As String)
            _nodo081 = value
        End Set
    End Property


    Public Property nodo082 As String
        Get
            nodo082 = _nodo082
        End Get
        Set(ByVal value As String)
            _nodo082 = value
        End Set
    End Property

    Public Property nodo083 As String
        Get
            nodo083 = _nodo083
        End Get
        Set(ByVal value As String)
            _nodo083 = value
        End Set
    End Property

    Public Property nodo084 As String
        Get
            nodo084 = _nodo084
        End Get
        Set(ByVal value As String)
            _nodo084 = value
        End Set
    End Property

    Public Property nodo085 As String
        Get
            nodo085 = _nodo085
        End Get
        Set(ByVal value As String)
            _nodo085 = value
        End Set
    End Property

    Public Property nodo086 As String
        Get
            nodo086 = _nodo086
        End Get
        Set(ByVal value As String)
            _nodo086 = value
        End Set
    End Property

    Public Property nodo087 As String
        Get
            nodo087 = _nodo087
        End Get
        Set(ByVal value As String)
            _nodo087 = value
        End Set
    End Property

    Public Property nodo088 As String
        Get
            nodo088 = _nodo088
        End Get
        Set(ByVal value As String)
            _nodo088 = value
        End Set
    End Property

    Public Property nodo089 As String
        Get
            nodo089 = _nodo089
        End Get
        Set(ByVal value As String)
            _nodo089 = value
        End Set
    End Property

    Public Property nodo090 As String
        Get
            nodo090 = _nodo090
        End Get
        Set(ByVal value As String)
            _nodo090 = value
        End Set
    End Property

    Public Property nodo091 As String
        Get
            nodo091 = _nodo091
        End Get
        Set(ByVal value As String)
            _nodo091 = value
        End Set
    End Property

    Public Property nodo092 As String
        Get
            nodo092 = _nodo092
        End Get
        Set(ByVal value As String)
            _nodo092 = value
        End Set
    End Property

    Public Property nodo093 As String
        Get
            nodo093 = _nodo093
        End Get
        Set(ByVal value As String)
            _nodo093 = value
        End Set
    End Property

    Public Property nodo094 As String
        Get
            nodo094 = _nodo094
        End Get
        Set(ByVal value As String)
            _nodo094 = value
        End Set
    End Property

    Public Property nodo095 As String
        Get
            nodo095 = _nodo095
        End Get
        Set(ByVal value As String)
            _nodo095 = value
        End Set
    End Property

    Public Property nodo096 As String
        Get
            nodo096 = _nodo096
        End Get
        Set(ByVal value As String)
            _nodo096 = value
        End Set
    End Property

    Public Property nodo097 As String
        Get
            nodo097 = _nodo097
        End Get
        Set(ByVal value As String)
            _nodo097 = value
        End Set
    End Property

    Public Property nodo098 As String
        Get
            nodo098 = _nodo098
        End Get
        Set(ByVal value As String)
            _nodo098 = value
        End Set
    End Property

    Public Property nodo099 As String
        Get
            nodo099 = _nodo099
        End Get
        Set(ByVal value As String)
            _nodo099 = value
        End Set
    End Property

    Public Property nodo100 As String
        Get
            nodo100 = _nodo100
        End Get
        Set(ByVal value As String)
            _nodo100 = value
        End Set
    End Property

    Public Property nodo101 As String
        Get
            nodo101 = _nodo101
        End Get
        Set(ByVal value As String)
            _nodo101 = value
        End Set
    End Property

    Public Property nodo102 As String
        Get
            nodo102 = _nodo102
        End Get
        Set(ByVal value As String)
            _nodo102 = value
        End Set
    End Property

    Public Property nodo103 As String
        Get
            nodo103 = _nodo103
        End Get
        Set(ByVal value As String)
            _nodo103 = value
        End Set
    End Property

    Public Property nodo104 As String
        Get
            nodo104 = _nodo104
        End Get
        Set(ByVal value As String)
            _nodo104 = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the unbroken run nodo001 to nodo105 that LeerPermisos loads by column name.
    ''' </summary>
    Public Property nodo105 As String
        Get
            nodo105 = _nodo105
        End Get
        Set(ByVal value As String)
            _nodo105 = value
        End Set
    End Property

    ''' <summary>
    ''' nodo106 through nodo110 have fields, resets and properties, but LeerPermisos reads no column
    ''' for them. After it runs, they return "False" unless a caller has set them since.
    ''' </summary>
    Public Property nodo106 As String
        Get
            nodo106 = _nodo106
        End Get
        Set(ByVal value As String)
            _nodo106 = value
        End Set
    End Property

    Public Property nodo107 As String
        Get
            nodo107 = _nodo107
        End Get
        Set(ByVal value As String)
            _nodo107 = value
        End Set
    End Property

    Public Property nodo108 As String
        Get
            nodo108 = _nodo108
        End Get
        Set(ByVal value As String)
            _nodo108 = value
        End Set
    End Property

    Public Property nodo109 As String
        Get
            nodo109 = _nodo109
        End Get
        Set(ByVal value As String)
            _nodo109 = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the five properties that are not loaded from the procedure. The next one, nodo111,
    ''' is loaded again.
    ''' </summary>
    Public Property nodo110 As String
        Get
            nodo110 = _nodo110
        End Get
        Set(ByVal value As String)
            _nodo110 = value
        End Set
    End Property

    ''' <summary>
    ''' Loaded from column nodo111. From here the reads resume, with nodo113 taken before nodo112 in
    ''' LeerPermisos.
    ''' </summary>
    Public Property nodo111 As String
        Get
            nodo111 = _nodo111
        End Get
        Set(ByVal value As String)
            _nodo111 = value
        End Set
    End Property

    Public Property nodo112 As String
        Get
            nodo112 = _nodo112
        End Get
        Set(ByVal value As String)
            _nodo112 = value
        End Set
    End Property

    Public Property nodo113 As String
        Get
            nodo113 = _nodo113
        End Get
        Set(ByVal value As String)
            _nodo113 = value
        End Set
    End Property

    Public Property nodo114 As String
        Get
            nodo114 = _nodo114
        End Get
        Set(ByVal value As String)
            _nodo114 = value
        End Set
    End Property

    Public Property nodo115 As String
        Get
            nodo115 = _nodo115
        End Get
        Set(ByVal value As String)
            _nodo115 = value
        End Set
    End Property

    Public Property nodo116 As String
        Get
            nodo116 = _nodo116
        End Get
        Set(ByVal value As String)
            _nodo116 = value
        End Set
    End Property
    Public Property nodo117 As String
        Get
            nodo117 = _nodo117
        End Get
        Set(ByVal value As String)
            _nodo117 = value
        End Set
    End Property
    Public Property nodo118 As String
        Get
            nodo118 = _nodo118
        End Get
        Set(ByVal value As String)
            _nodo118 = value
        End Set
    End Property
    Public Property nodo119 As String
        Get
            nodo119 = _nodo119
        End Get
        Set(ByVal value As String)
            _nodo119 = value
        End Set
    End Property
    Public Property nodo120 As String
        Get
            nodo120 = _nodo120
        End Get
        Set(ByVal value As String)
            _nodo120 = value
        End Set
    End Property
    Public Property nodo121 As String
        Get
            nodo121 = _nodo121
        End Get
        Set(ByVal value As String)
            _nodo121 = value
        End Set
    End Property


    Public Property nodo122 As String
        Get
            nodo122 = _nodo122
        End Get
        Set(ByVal value As String)
            _nodo122 = value
        End Set
    End Property

    Public Property nodo123 As String
        Get
            nodo123 = _nodo123
        End Get
        Set(ByVal value As String)
            _nodo123 = value
        End Set
    End Property

    Public Property nodo124 As String
        Get
            nodo124 = _nodo124
        End Get
        Set(ByVal value As String)
            _nodo124 = value
        End Set
    End Property

    Public Property nodo125 As String
        Get
            nodo125 = _nodo125
        End Get
        Set(ByVal value As String)
            _nodo125 = value
        End Set
    End Property

    Public Property nodo126 As String
        Get
            nodo126 = _nodo126
        End Get
        Set(ByVal value As String)
            _nodo126 = value
        End Set
    End Property

    Public Property nodo127 As String
        Get
            nodo127 = _nodo127
        End Get
        Set(ByVal value As String)
            _nodo127 = value
        End Set
    End Property

    Public Property nodo128 As String
        Get
            nodo128 = _nodo128
        End Get
        Set(ByVal value As String)
            _nodo128 = value
        End Set
    End Property
    Public Property nodo129 As String
        Get
            nodo129 = _nodo129
        End Get
        Set(ByVal value As String)
            _nodo129 = value
        End Set
    End Property
    Public Property nodo130 As String
        Get
            nodo130 = _nodo130
        End Get
        Set(ByVal value As String)
            _nodo130 = value
        End Set
    End Property
    Public Property nodo131 As String
        Get
            nodo131 = _nodo131
        End Get
        Set(ByVal value As String)
            _nodo131 = value
        End Set
    End Property
    Public Property nodo132 As String
        Get
            nodo132 = _nodo132
        End Get
        Set(ByVal value As String)
            _nodo132 = value
        End Set
    End Property
    Public Property nodo133 As String
        Get
            nodo133 = _nodo133
        End Get
        Set(ByVal value As String)
            _nodo133 = value
        End Set
    End Property

    Public Property nodo134 As String
        Get
            nodo134 = _nodo134
        End Get
        Set(ByVal value As String)
            _nodo134 = value
        End Set
    End Property
    Public Property nodo135 As String
        Get
            nodo135 = _nodo135
        End Get
        Set(ByVal value As String)
            _nodo135 = value
        End Set
    End Property
    Public Property nodo136 As String
        Get
            nodo136 = _nodo136
        End Get
        Set(ByVal value As String)
            _nodo136 = value
        End Set
    End Property
    Public Property nodo137 As String
        Get
            nodo137 = _nodo137
        End Get
        Set(ByVal value As String)
            _nodo137 = value
        End Set
    End Property
    Public Property nodo138 As String
        Get
            nodo138 = _nodo138
        End Get
        Set(ByVal value As String)
            _nodo138 = value
        End Set
    End Property
    Public Property nodo139 As String
        Get
            nodo139 = _nodo139
        End Get
        Set(ByVal value As String)
            _nodo139 = value
        End Set
    End Property

    ''' <summary>
    ''' Every property pairs a getter and a setter with no validation. Any string, including Nothing
    ''' or empty text, is stored exactly as given.
    ''' </summary>
    Public Property nodo140 As String
        Get
            nodo140 = _nodo140
        End Get
        Set(ByVal value As String)
            _nodo140 = value
        End Set
    End Property
    Public Property nodo141 As String
        Get
            nodo141 = _nodo141
        End Get
        Set(ByVal value As String)
            _nodo141 = value
        End Set
    End Property
    Public Property nodo142 As String
        Get
            nodo142 = _nodo142
        End Get
        Set(ByVal value As String)
            _nodo142 = value
        End Set
    End Property
    Public Property nodo143 As String
        Get
            nodo143 = _nodo143
        End Get
        Set(ByVal value As String)
            _nodo143 = value
        End Set
    End Property
    Public Property nodo144 As String
        Get
            nodo144 = _nodo144
        End Get
        Set(ByVal value As String)
            _nodo144 = value
        End Set
    End Property
    Public Property nodo145 As String
        Get
            nodo145 = _nodo145
        End Get
        Set(ByVal value As String)
            _nodo145 = value
        End Set
    End Property

    Public Property nodo146 As String
        Get
            nodo146 = _nodo146
        End Get
        Set(ByVal value As String)
            _nodo146 = value
        End Set
    End Property
    Public Property nodo147 As String
        Get
            nodo147 = _nodo147
        End Get
        Set(ByVal value As String)
            _nodo147 = value
        End Set
    End Property
    Public Property nodo148 As String
        Get
            nodo148 = _nodo148
        End Get
        Set(ByVal value As String)
            _nodo148 = value
        End Set
    End Property
    Public Property nodo149 As String
        Get
            nodo149 = _nodo149
        End Get
        Set(ByVal value As String)
            _nodo149 = value
        End Set
    End Property
    ''' <summary>
    ''' No property touches _bd, so reading one never queries the database. The values are a
    ''' snapshot from the last LeerPermisos call, plus any later setter changes.
    ''' </summary>
    Public Property nodo150 As String
        Get
            nodo150 = _nodo150
        End Get
        Set(ByVal value As String)
            _nodo150 = value
        End Set
    End Property
    Public Property nodo151 As String
        Get
            nodo151 = _nodo151
        End Get
        Set(ByVal value As String)
            _nodo151 = value
        End Set
    End Property

    Public Property nodo152 As String
        Get
            nodo152 = _nodo152
        End Get
        Set(ByVal value As String)
            _nodo152 = value
        End Set
    End Property
    Public Property nodo153 As String
        Get
            nodo153 = _nodo153
        End Get
        Set(ByVal value As String)
            _nodo153 = value
        End Set
    End Property
    Public Property nodo154 As String
        Get
            nodo154 = _nodo154
        End Get
        Set(ByVal value As String)
            _nodo154 = value
        End Set
    End Property
    Public Property nodo155 As String
        Get
            nodo155 = _nodo155
        End Get
        Set(ByVal value As String)
            _nodo155 = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the trailing note it shares with later properties, this one is loaded the same way
    ''' as nodo001: an unguarded CStr of its named column.
    ''' </summary>
    Public Property nodo156 As String '(Nuevo) Codigo Lista 
        Get
            nodo156 = _nodo156
        End Get
        Set(ByVal value As String)
            _nodo156 = value
        End Set
    End Property
    Public Property nodo157 As String '(Nuevo) Codigo Lista 
        Get
            nodo157 = _nodo157
        End Get
        Set(ByVal value As String)
            _nodo157 = value
        End Set
    End Property
    Public Property nodo158 As String '(Nuevo) Codigo Lista 
        Get
            nodo158 = _nodo158
        End Get
        Set(ByVal value As String)
            _nodo158 = value
        End Set
    End Property
    Public Property nodo159 As String '(Nuevo) Codigo Lista 
        Get
            nodo159 = _nodo159
        End Get
        Set(ByVal value As String)
            _nodo159 = value
        End Set
    End Property
    Public Property nodo160 As String '(Nuevo) Codigo Lista 
        Get
            nodo160 = _nodo160
        End Get
        Set(ByVal value As String)
            _nodo160 = value
        End Set
    End Property
    Public Property nodo161 As String '(Nuevo) Codigo Lista 
        Get
            nodo161 = _nodo161
        End Get
        Set(ByVal value As String)
            _nodo161 = value
        End Set
    End Property 'Nuevo nodo de puntos

    Public Property nodo162 As String '(Nuevo) Codigo Lista 
        Get
            nodo162 = _nodo162
        End Get
        Set(ByVal value As String)
            _nodo162 = value
        End Set
    End Property
    ''' <summary>
    ''' Last property before the gap at 164; the next property is nodo165.
    ''' </summary>
    Public Property nodo163 As String '(Nuevo) Codigo Lista 
        Get
            nodo163 = _nodo163
        End Get
        Set(ByVal value As String)
            _nodo163 = value
        End Set
    End Property


    ''' <summary>
    ''' First property after the missing number 164. LeerPermisos fills it from column nodo165 with
    ''' the same unguarded conversion as the earlier ones.
    ''' </summary>
    Public Property nodo165 As String '(Nuevo) Codigo Lista 
        Get
            nodo165 = _nodo165
        End Get
        Set(ByVal value As String)
            _nodo165 = value
        End Set
    End Property
    Public Property nodo166 As String '(Nuevo) Codigo Lista 
        Get
            nodo166 = _nodo166
        End Get
        Set(ByVal value As String)
            _nodo166 = value
        End Set
    End Property
    Public Property nodo167 As String '(Nuevo) Codigo Lista 
        Get
            nodo167 = _nodo167
        End Get
        Set(ByVal value As String)
            _nodo167 = value
        End Set
    End Property
    Public Property nodo168 As String '(Nuevo) Codigo Lista 
        Get
            nodo168 = _nodo168
        End Get
        Set(ByVal value As String)
            _nodo168 = value
        End Set
    End Property
    Public Property nodo169 As String '(Nuevo) Codigo Lista 
        Get
            nodo169 = _nodo169
        End Get
        Set(ByVal value As String)
            _nodo169 = value
        End Set
    End Property
    Public Property nodo170 As String '(Nuevo) Codigo Lista 
        Get
            nodo170 = _nodo170
        End Get
        Set(ByVal value As String)
            _nodo170 = value
        End Set
    End Property
    Public Property nodo171 As String '(Nuevo) Codigo Lista 
        Get
            nodo171 = _nodo171
        End Get
        Set(ByVal value As String)
            _nodo171 = value
        End Set
    End Property
    Public Property nodo172 As String '(Nuevo) Codigo Lista 
        Get
            nodo172 = _nodo172
        End Get
        Set(ByVal value As String)
            _nodo172 = value
        End Set
    End Property
    Public Property nodo173 As String '(Nuevo) Codigo Lista 
        Get
            nodo173 = _nodo173
        End Get
        Set(ByVal value As String)
            _nodo173 = value
        End Set
    End Property
    Public Property nodo174 As String '(Nuevo) Codigo Lista 
        Get
            nodo174 = _nodo174
        End Get
        Set(ByVal value As String)
            _nodo174 = value
        End Set
    End Property
    Public Property nodo175 As String '(Nuevo) Codigo Lista 
        Get
            nodo175 = _nodo175
        End Get
        Set(ByVal value As String)
            _nodo175 = value
        End Set
    End Property
    ''' <summary>
    ''' Each number from 165 on appears in four places: the field declarations, the reset list, the
    ''' column reads and these properties. A new number needs all four. Unless its read gets a Try
    ''' like nodo196, the procedure must also return that column, or LeerPermisos throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Property nodo176 As String '(Nuevo) Codigo Lista 
        Get
            nodo176 = _nodo176
        End Get
        Set(ByVal value As String)
            _nodo176 = value
        End Set
    End Property
    Public Property nodo177 As String '(Nuevo) Codigo Lista 
        Get
            nodo177 = _nodo177
        End Get
        Set(ByVal value As String)
            _nodo177 = value
        End Set
    End Property
    Public Property nodo178 As String '(Nuevo) Codigo Lista 
        Get
            nodo178 = _nodo178
        End Get
        Set(ByVal value As String)
            _nodo178 = value
        End Set
    End Property
    Public Property nodo179 As String '(Nuevo) Codigo Lista 
        Get
            nodo179 = _nodo179
        End Get
        Set(ByVal value As String)
            _nodo179 = value
        End Set
    End Property
    Public Property nodo180 As String '(Nuevo) Codigo Lista 
        Get
            nodo180 = _nodo180
        End Get
        Set(ByVal value As String)
            _nodo180 = value
        End Set
    End Property
    Public Property nodo181 As String '(Nuevo) Codigo Lista 
        Get
            nodo181 = _nodo181
        End Get
        Set(ByVal value As String)
            _nodo181 = value
        End Set
    End Property
    Public Property nodo182 As String '(Nuevo) Codigo Lista 
        Get
            nodo182 = _nodo182
        End Get
        Set(ByVal value As String)
            _nodo182 = value
        End Set
    End Property
    Public Property nodo183 As String '(Nuevo) Codigo Lista 
        Get
            nodo183 = _nodo183
        End Get
        Set(ByVal value As String)
            _nodo183 = value
        End Set
    End Property
    Public Property nodo184 As String '(Nuevo) Codigo Lista 
        Get
            nodo184 = _nodo184
        End Get
        Set(ByVal value As String)
            _nodo184 = value
        End Set
    End Property
    Public Property nodo185 As String '(Nuevo) Codigo Lista 
        Get
            nodo185 = _nodo185
        End Get
        Set(ByVal value As String)
            _nodo185 = value
        End Set
    End Property
    Public Property nodo186 As String '(Nuevo) Codigo Lista 
        Get
            nodo186 = _nodo186
        End Get
        Set(ByVal value As String)
            _nodo186 = value
        End Set
    End Property


    Public Property nodo187 As String '(Nuevo) Codigo Lista 
        Get
            nodo187 = _nodo187
        End Get
        Set(ByVal value As String)
            _nodo187 = value
        End Set
    End Property

    Public Property nodo188 As String '(Nuevo) Codigo Lista 
        Get
            nodo188 = _nodo188
        End Get
        Set(ByVal value As String)
            _nodo188 = value
        End Set
    End Property


    Public Property nodo189 As String '(Nuevo) Codigo Lista 
        Get
            nodo189 = _nodo189
        End Get
        Set(ByVal value As String)
            _nodo189 = value
        End Set
    End Property


    Public Property nodo190 As String '(Nuevo) Codigo Lista 
        Get
            nodo190 = _nodo190
        End Get
        Set(ByVal value As String)
            _nodo190 = value
        End Set
    End Property


    ''' <summary>
    ''' Last property whose name starts with a lowercase n; the following ones start with a capital
    ''' N.
    ''' </summary>
    Public Property nodo191 As String '(Nuevo) Codigo Lista 
        Get
            nodo191 = _nodo191
        End Get
        Set(ByVal value As String)
            _nodo191 = value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so callers can write nodo192 or Nodo192 and reach
    ''' the same property. The getter's assignment to Nodo192 sets its return value just as the
    ''' lowercase properties do.
    ''' </summary>
    Public Property Nodo192 As String '(Nuevo) Codigo Lista 
        Get
            Nodo192 = _nodo192
        End Get
        Set(ByVal value As String)
            _nodo192 = value
        End Set
    End Property

    Public Property Nodo193 As String '(Nuevo) Codigo Lista 
        Get
            Nodo193 = _nodo193
        End Get
        Set(ByVal value As String)
            _nodo193 = value
        End Set
    End Property

    Public Property Nodo194 As String '(Nuevo) Codigo Lista 
        Get
            Nodo194 = _nodo194
        End Get
        Set(ByVal value As String)
            _nodo194 = value
        End Set
    End Property
    ''' <summary>
    ''' Loaded without a null or missing-column guard, so column nodo195 must exist and be non-null
    ''' for LeerPermisos to complete.
    ''' </summary>
    Public Property Nodo195 As String '(Nuevo) Codigo Lista 
        Get
            Nodo195 = _nodo195
        End Get
        Set(ByVal value As String)
            _nodo195 = value
        End Set
    End Property
    ''' <summary>
    ''' The only property whose loaded value can be the fallback "1". LeerPermisos stores "1" when
    ''' column nodo196 is null or absent from the row, while a login with no row leaves it at
    ''' "False".
    ''' </summary>
    Public Property Nodo196 As String '(Nuevo) Codigo Lista 
        Get
            Nodo196 = _nodo196
        End Get
        Set(ByVal value As String)
            _nodo196 = value
        End Set
    End Property


End Class
