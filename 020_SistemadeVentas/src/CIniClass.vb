Imports Microsoft.VisualBasic.Strings
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Windows.Forms.Application
''' <summary>
''' Reads and writes INI values through the ANSI kernel32 profile functions. Archivo is used by
''' LeeIni and GrabaIni. The proxy path is used by LeeIniProxy and LeeIniPeldarex.
''' </summary>
Public Class CIniClass

    ''Para leer el archivo Ini
    Private Declare Function GetPrivateProfileStringKey Lib "kernel32" Alias _
            "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
            ByVal lpKeyName As String, ByVal lpDefault As String, ByVal _
            lpReturnedString As String, ByVal nSize As Integer, _
            ByVal lpFileName As String) As Integer

    ''Para escribir el archivo Ini
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias _
            "WritePrivateProfileStringA" (ByVal lpApplicationName As String, _
            ByVal lpKeyName As String, ByVal lpString As String, ByVal _
            lpFileName As String) As Integer

    'Variable para el directorio del archivo de configuración
    Dim m_Ini As String

    ''' <summary>
    ''' With this constructor, Archivo must be set before reading or writing.
    ''' </summary>
    Public Sub New()

    End Sub

    'Nuevo se ha iniciado
    Public Sub New(ByVal dirini As String)
        'Almacen el directorio de configuración
        m_Ini = dirini
    End Sub

    Public Property Archivo() As String

        Get
            Return m_Ini
        End Get

        Set(ByVal Value As String)
            m_Ini = Value
        End Set

    End Property
    Private m_Ini_Proxy As String
    ''' <summary>
    ''' Archivo_Config_Peldarex uses the same field, so setting either one changes the file for both
    ''' LeeIniProxy and LeeIniPeldarex.
    ''' </summary>
    Public Property Archivo_Config_Proxy() As String

        Get
            Return m_Ini_Proxy
        End Get

        Set(ByVal Value As String)
            m_Ini_Proxy = Value
        End Set

    End Property

    Function LeeIni(Seccion As String, Llave As String, Optional PorDefault As String = "") As String
        Dim Ret As String = ""
        Dim RetLong As Long
        ' The API copies at most nSize - 1 characters, so values longer than 254 characters are
        ' cut.
        Dim Buffer As String = New String(CType(" ", Char), 255)
        Ret = ""
        ' An empty default makes a missing section or key come back empty, so it falls through to
        ' PorDefault.
        RetLong = GetPrivateProfileStringKey(Seccion, Llave, Ret, Buffer, Len(Buffer), m_Ini)
        If InStr(Buffer, Chr(0)) Then
            Buffer = Left(Buffer, Len(Buffer) - 1)
        End If
        ' Nulls become spaces and are trimmed along with the padding, so the value loses its own
        ' leading and trailing spaces too.
        LeeIni = Buffer.Trim.Replace(Chr(0), " ").Trim
        ' An empty or blank value also returns PorDefault, so an empty key reads the same as a
        ' missing one.
        If LeeIni = "" Then LeeIni = PorDefault
    End Function
    Function LeeIniProxy(Seccion As String, Llave As String, Optional PorDefault As String = "") As String
        Dim Ret As String
        Dim RetLong As Long
        Dim Buffer As String = New String(CType(" ", Char), 255)
        Ret = ""
        RetLong = GetPrivateProfileStringKey(Seccion, Llave, Ret, Buffer, Len(Buffer), m_Ini_Proxy)
        If InStr(Buffer, Chr(0)) Then
            Buffer = Left(Buffer, Len(Buffer) - 1)
        End If
        LeeIniProxy = Buffer.Trim.Replace(Chr(0), " ").Trim
        If LeeIniProxy = "" Then LeeIniProxy = PorDefault
    End Function
    ''' <summary>
    ''' Writes only to Archivo, never to the proxy file.
    ''' </summary>
    Sub GrabaIni(Seccion As String, Llave As String, Valor As String)
        Dim Ret As Long
        Ret = WritePrivateProfileString(Seccion, Llave, Valor, m_Ini)
    End Sub

    'PELDAREX PARA LEER

    Public Property Archivo_Config_Peldarex() As String

        Get
            Return m_Ini_Proxy
        End Get

        Set(ByVal Value As String)
            m_Ini_Proxy = Value
        End Set

    End Property
    Function LeeIniPeldarex(Seccion As String, Llave As String, Optional PorDefault As String = "") As String
        Dim Ret As String
        Dim RetLong As Long
        Dim Buffer As String = New String(CType(" ", Char), 255)
        Ret = ""
        RetLong = GetPrivateProfileStringKey(Seccion, Llave, Ret, Buffer, Len(Buffer), m_Ini_Proxy)
        If InStr(Buffer, Chr(0)) Then
            Buffer = Left(Buffer, Len(Buffer) - 1)
        End If
        LeeIniPeldarex = Buffer.Trim.Replace(Chr(0), " ").Trim
        If LeeIniPeldarex = "" Then LeeIniPeldarex = PorDefault
    End Function
End Class
