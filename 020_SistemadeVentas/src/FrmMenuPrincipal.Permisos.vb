''' <summary>
''' The menu permission flags Confirma_Menu reads, one per option, and LeerPermisos, which
''' loads them for login_id into IngModulos (sp_VenPermisos_Modulo), whose flags the export
''' handlers read as well.
''' </summary>
Partial Public Class FrmMenuPrincipal

    ''' <summary>
    ''' Holds a Boolean copy of each menu permission: LeerPermisos first has IngModulos reload its
    ''' own members, then copies each one, converted with CBool, into the field of the same name
    ''' here. The fields are a snapshot, so a later change in IngModulos is not seen until
    ''' LeerPermisos runs again, and code that reads a field before the first call sees False, the
    ''' default of a Boolean field. The numbering has gaps (there is no nodo008, nodo018 or nodo026,
    ''' for instance), so a new option needs a field here and its own copy line in LeerPermisos,
    ''' matching an IngModulos member of the same name.
    ''' </summary>
    Private nodo001 As Boolean
    Private nodo002 As Boolean
    Private nodo003 As Boolean
    Private nodo004 As Boolean
    Private nodo005 As Boolean
    Private nodo006 As Boolean
    Private nodo007 As Boolean
    ''' <summary>
    ''' The numbers jump from nodo007 to nodo009; only the numbers declared here have a field, so an
    ''' option numbered 8 has nothing to read in this class.
    ''' </summary>
    Private nodo009 As Boolean
    Private nodo010 As Boolean
    Private nodo011 As Boolean
    Private nodo012 As Boolean
    Private nodo013 As Boolean
    Private nodo014 As Boolean
    Private nodo015 As Boolean
    Private nodo016 As Boolean
    Private nodo017 As Boolean
    Private nodo019 As Boolean
    Private nodo020 As Boolean
    Private nodo021 As Boolean
    Private nodo022 As Boolean
    Private nodo023 As Boolean
    Private nodo024 As Boolean
    Private nodo025 As Boolean
    Private nodo027 As Boolean
    Private nodo028 As Boolean
    Private nodo029 As Boolean
    Private nodo030 As Boolean
    Private nodo031 As Boolean
    Private nodo032 As Boolean
    Private nodo033 As Boolean
    Private nodo034 As Boolean
    Private nodo035 As Boolean
    Private nodo036 As Boolean
    Private nodo037 As Boolean
    Private nodo038 As Boolean
    Private nodo039 As Boolean
    Private nodo040 As Boolean
    Private nodo041 As Boolean
    Private nodo042 As Boolean
    Private nodo043 As Boolean
    Private nodo044 As Boolean
    Private nodo045 As Boolean
    Private nodo046 As Boolean
    Private nodo047 As Boolean
    Private nodo048 As Boolean
    Private nodo049 As Boolean
    ''' <summary>
    ''' After nodo049 the numbers jump to nodo091 and then into the 100s; each declared field still
    ''' needs its own copy line in LeerPermisos or it stays False.
    ''' </summary>
    Private nodo091 As Boolean
    Private nodo101 As Boolean
    Private nodo102 As Boolean
    Private nodo115 As Boolean
    Private nodo116 As Boolean
    Private nodo117 As Boolean
    Private nodo118 As Boolean
    Private nodo119 As Boolean
    Private nodo120 As Boolean
    Private nodo121 As Boolean
    Private nodo122 As Boolean
    Private nodo131 As Boolean
    Private nodo132 As Boolean
    Private nodo138 As Boolean
    Private nodo140 As Boolean
    Private nodo141 As Boolean
    Private nodo142 As Boolean
    Private nodo143 As Boolean
    Private nodo145 As Boolean
    Private nodo146 As Boolean
    Private nodo147 As Boolean
    Private nodo148 As Boolean
    Private nodo149 As Boolean
    Private nodo151 As Boolean
    Private nodo152 As Boolean
    Private nodo159 As Boolean
    Private nodo161 As Boolean
    Private nodo162 As Boolean
    Private nodo163 As Boolean
    Private nodo171 As Boolean
    Private nodo172 As Boolean
    Private nodo173 As Boolean
    Private nodo174 As Boolean
    Private nodo175 As Boolean
    Private nodo176 As Boolean
    Private nodo178 As Boolean
    Private nodo179 As Boolean
    Private nodo180 As Boolean
    Private nodo181 As Boolean
    Private nodo182 As Boolean
    Private nodo183 As Boolean
    Private nodo184 As Boolean
    Private nodo185 As Boolean
    Private nodo186 As Boolean
    Private nodo187 As Boolean
    Private nodo190 As Boolean
    Private nodo191 As Boolean
    ''' <summary>
    ''' Written with a capital N; Visual Basic names ignore case, so Nodo196 and nodo196 name this
    ''' same field.
    ''' </summary>
    Private Nodo196 As Boolean

    ''' <summary>
    ''' Reads the flags of the user's profile; a login with no row leaves every flag False.
    ''' </summary>
    Private Sub LeerPermisos()
        ' Must run before the copies below: IngModulos refreshes its members here, and copying
        ' first would take whatever values they held before the reload.
        IngModulos.LeerPermisos()
        ' CBool converts each IngModulos member to Boolean whatever its declared type; a value
        ' CBool cannot convert throws here, leaving the fields above updated and the ones below
        ' with their previous values.
        nodo001 = CBool(IngModulos.nodo001)
        nodo002 = CBool(IngModulos.nodo002)
        nodo003 = CBool(IngModulos.nodo003)
        nodo004 = CBool(IngModulos.nodo004)
        nodo005 = CBool(IngModulos.nodo005)
        nodo006 = CBool(IngModulos.nodo006)
        nodo007 = CBool(IngModulos.nodo007)
        nodo009 = CBool(IngModulos.nodo009)
        nodo010 = CBool(IngModulos.nodo010)
        nodo011 = CBool(IngModulos.nodo011)
        nodo012 = CBool(IngModulos.nodo012)
        nodo013 = CBool(IngModulos.nodo013)
        nodo014 = CBool(IngModulos.nodo014)
        nodo015 = CBool(IngModulos.nodo015)
        nodo016 = CBool(IngModulos.nodo016)
        nodo017 = CBool(IngModulos.nodo017)
        nodo019 = CBool(IngModulos.nodo019)
        nodo020 = CBool(IngModulos.nodo020)
        nodo021 = CBool(IngModulos.nodo021)
        nodo022 = CBool(IngModulos.nodo022)
        nodo023 = CBool(IngModulos.nodo023)
        nodo024 = CBool(IngModulos.nodo024)
        nodo025 = CBool(IngModulos.nodo025)
        nodo027 = CBool(IngModulos.nodo027)
        nodo028 = CBool(IngModulos.nodo028)
        nodo029 = CBool(IngModulos.nodo029)
        nodo030 = CBool(IngModulos.nodo030)
        nodo031 = CBool(IngModulos.nodo031)
        nodo032 = CBool(IngModulos.nodo032)
        nodo033 = CBool(IngModulos.nodo033)
        nodo034 = CBool(IngModulos.nodo034)
        nodo035 = CBool(IngModulos.nodo035)
        nodo036 = CBool(IngModulos.nodo036)
        nodo037 = CBool(IngModulos.nodo037)
        nodo038 = CBool(IngModulos.nodo038)
        nodo039 = CBool(IngModulos.nodo039)
        nodo040 = CBool(IngModulos.nodo040)
        nodo041 = CBool(IngModulos.nodo041)
        nodo042 = CBool(IngModulos.nodo042)
        nodo043 = CBool(IngModulos.nodo043)
        nodo044 = CBool(IngModulos.nodo044)
        nodo045 = CBool(IngModulos.nodo045)
        nodo046 = CBool(IngModulos.nodo046)
        nodo047 = CBool(IngModulos.nodo047)
        nodo048 = CBool(IngModulos.nodo048)
        nodo049 = CBool(IngModulos.nodo049)
        ' nodo091 and the 100-series flags are copied the same way; the order of these lines does
        ' not matter because each one writes only its own field.
        nodo091 = CBool(IngModulos.nodo091)
        nodo101 = CBool(IngModulos.nodo101)
        nodo102 = CBool(IngModulos.nodo102)
        nodo115 = CBool(IngModulos.nodo115)
        nodo116 = CBool(IngModulos.nodo116)
        nodo117 = CBool(IngModulos.nodo117)
        nodo118 = CBool(IngModulos.nodo118)
        nodo119 = CBool(IngModulos.nodo119)
        nodo120 = CBool(IngModulos.nodo120)
        nodo121 = CBool(IngModulos.nodo121)
        nodo122 = CBool(IngModulos.nodo122)
        nodo131 = CBool(IngModulos.nodo131)
        nodo132 = CBool(IngModulos.nodo132)
        nodo138 = CBool(IngModulos.nodo138)
        nodo140 = CBool(IngModulos.nodo140)
        nodo141 = CBool(IngModulos.nodo141)
        nodo142 = CBool(IngModulos.nodo142)
        nodo143 = CBool(IngModulos.nodo143)
        nodo145 = CBool(IngModulos.nodo145)
        nodo146 = CBool(IngModulos.nodo146)
        nodo147 = CBool(IngModulos.nodo147)
        nodo148 = CBool(IngModulos.nodo148)
        nodo149 = CBool(IngModulos.nodo149)
        nodo151 = CBool(IngModulos.nodo151)
        nodo152 = CBool(IngModulos.nodo152)
        nodo159 = CBool(IngModulos.nodo159)
        nodo161 = CBool(IngModulos.nodo161)
        nodo162 = CBool(IngModulos.nodo162)
        nodo163 = CBool(IngModulos.nodo163)
        nodo171 = CBool(IngModulos.nodo171)
        nodo172 = CBool(IngModulos.nodo172)
        nodo173 = CBool(IngModulos.nodo173)
        nodo174 = CBool(IngModulos.nodo174)
        nodo175 = CBool(IngModulos.nodo175)
        nodo176 = CBool(IngModulos.nodo176)
        nodo178 = CBool(IngModulos.nodo178)
        nodo179 = CBool(IngModulos.nodo179)
        nodo180 = CBool(IngModulos.nodo180)
        nodo181 = CBool(IngModulos.nodo181)
        nodo182 = CBool(IngModulos.nodo182)
        nodo183 = CBool(IngModulos.nodo183)
        nodo184 = CBool(IngModulos.nodo184)
        nodo185 = CBool(IngModulos.nodo185)
        nodo186 = CBool(IngModulos.nodo186)
        nodo187 = CBool(IngModulos.nodo187)
        nodo190 = CBool(IngModulos.nodo190)
        nodo191 = CBool(IngModulos.nodo191)
        ' After this line every field mirrors IngModulos as it stood after the reload; nothing in
        ' this method applies the flags to menu items, so that must happen from code that reads
        ' the fields afterwards.
        Nodo196 = CBool(IngModulos.Nodo196)
    End Sub

End Class
