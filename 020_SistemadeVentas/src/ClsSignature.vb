' Writes a monthly sales ledger as a pipe-separated text file in one of two layouts: a header
' line, then one detail line for each row returned by sp_VenLibro_Electronico for the given month
' and the configured year. Both public methods take the same path. They call oConexión.BDD_ for
' "ventas" and build the parameter and header objects from StrCon, then call BDD_ for "alremex"
' and build the company record. Next they read both objects, ensure the output folder exists, ask
' before overwriting, and write. Errors are shown in a message box and are not rethrown.
Imports System.IO
Imports System.Data.SqlClient

Public Class ClsSignature
    ''' <summary>
    ''' Shared by both methods; each method reassigns unParametro, unEncabezado and unRegistro on
    ''' every call, so no state carries over between calls.
    ''' </summary>
    Dim oConexión As New ClsConexión
    Dim unEncabezado As ClsEncabezado
    Dim Documentos As ClsMDocumentos
    Dim unParametro As ParametrosVen
    Dim unRegistro As Registro
    Dim unCliente As Clientes
    Dim unContacto As ClsContactos
    Dim unaRegion As ClsRegion
    Dim unArticulo As Articulos
    Dim unUniMed As Unidades
    ''' <summary>
    ''' The Win32 function creates every missing folder in the path, but it treats text after the
    ''' last backslash as a file name.
    ''' </summary>
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long

    ''' <summary>
    ''' Returns True if the folder already existed or exists after the creation attempt; Dir with
    ''' vbDirectory returns an empty string when the path is absent.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean
        ' funcion que crea un directorio
        ' sDirPath = ruta del directorio
        Dim bOk As Boolean = True

        ' A trailing backslash is needed so the API creates the last folder too; for example
        ' "C:\Libros" becomes "C:\Libros\".
        If Right$(sDirPath, 1) <> "\" Then sDirPath = sDirPath & "\"

        If Len(Dir(sDirPath, vbDirectory)) = 0 Then
            MakeSureDirectoryPathExists(sDirPath)
            ' Success is judged by checking again with Dir, not by the API's return value.
            bOk = (Len(Dir(sDirPath, vbDirectory)) <> 0)
        End If

        Create_Directory = bOk
    End Function

    ''' <summary>
    ''' Writes the .SPF layout: lines start with "e:" or "d:" followed by three spaces, the second
    ''' header field is fixed as "0-0", the period is MM-year, and the header ends with "}".
    ''' </summary>
    Public Sub Archivo(Mes As Integer)
        Dim Resp As Boolean
        Dim MsgError As String = Nothing
        Dim Regla As String
        Dim Regla2 As String
        Dim Regla3 As String
        Dim Regla4 As String
        Dim Regla5 As String
        Dim Regla6 As String


        oConexión.BDD_("ventas")
        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)

        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)

        ' The results of both Leer calls are ignored, so the fields below are used whatever was
        ' read.
        If unRegistro.Leer Then
        End If

        If unParametro.Leer Then
        End If

        ' rtn is not checked; if the folder is missing, File.CreateText throws and the Catch block
        ' reports it.
        Dim rtn As Boolean = Create_Directory(unParametro.directorio3)
        ' Mes 3 produces "\LV_NPG_03" followed by the year digits and ".SPF".
        Dim FileName As String = unParametro.directorio3 & "\LV_NPG_" & Mes.ToString.PadLeft(2, "0") & unParametro.año.ToString & ".SPF"

        ' Verifica si el archivo existe antes de borrarlo
        If File.Exists(FileName) Then
            ' Answering No leaves the existing file untouched.
            If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo) <> vbYes Then
                Exit Sub
            End If
        End If

        Dim sw As StreamWriter = Nothing

        Try
            ' CreateText truncates an existing file, so the overwrite question must come first.
            sw = File.CreateText(FileName)
            ' Linea 1: Encabezado
            Regla = unRegistro.rutemp.ToString & "-" & unRegistro.digemp.ToString
            Regla2 = "0-0"
            Regla3 = Mes.ToString.PadLeft(2, "0") & "-" & unParametro.año
            Regla4 = "VENTA"
            Regla5 = "MENSUAL"
            Regla6 = "TOTAL"

            sw.Write("e:   ")
            sw.Write(Regla)
            sw.Write("|")
            sw.Write(Regla2)
            sw.Write("|")
            sw.Write(Regla3)
            sw.Write("|")
            sw.Write(Regla4)
            sw.Write("|")
            sw.Write(Regla5)
            sw.Write("|")
            sw.Write(Regla6)
            sw.WriteLine("}")


            oConexión.BDD_("ventas")

            ' Mes and año are concatenated into the command text and run as a plain procedure
            ' call.
            Dim Sql As String = "sp_VenLibro_Electronico " & Mes.ToString & ", " & unParametro.año.ToString

            Using oConexion2 As SqlConnection = New SqlConnection(StrCon)

            Dim oDataAdapter2 As SqlDataAdapter = New SqlDataAdapter
            Dim oDataSet2 As DataSet = New DataSet
            Dim oDataTable2 As DataTable
            Dim oSqlCommand2 As SqlCommand
            Dim NumReg As Integer

            oConexion2.Open()
            oSqlCommand2 = New SqlCommand(Sql, oConexion2)
            oDataAdapter2.SelectCommand = oSqlCommand2

            oDataAdapter2.Fill(oDataSet2)
            ' Only the first result set is used; if the procedure returns none, Tables(0) throws
            ' and the Catch block handles it.
            oDataTable2 = oDataSet2.Tables(0)
            NumReg = oDataSet2.Tables(0).Rows.Count
            ' With zero rows the loop is skipped and the file holds only the header.
            FrmConteo.CircularProgress1.Maximum = NumReg
            Dim Cont As Integer
            For Each miRow As DataRow In oDataTable2.Rows
                Cont = Cont + 1
                FrmConteo.CircularProgress1.Value = Cont
                ' PadLeft pads but never truncates, so a value longer than its width is written
                ' whole; numinv 1234 becomes "0000001234".
                Dim xTpoDoc = miRow("codsii").ToString.PadLeft(3, "0")
                Dim xFol = miRow("numinv").ToString.PadLeft(10, "0")
                ' Strips a four-zero decimal part written with a comma separator, so "19,0000"
                ' becomes "19" and then "0000000019"; other decimal forms pass through unchanged.
                Dim xIva = miRow("poriva").ToString.Replace(",0000", "").PadLeft(10, "0")    '1.5.0
                ' The day is the first two characters of the date's string form, so it is the day
                ' only when the current culture prints two-digit days first.
                Dim xFecDoc = Year(miRow("fecdoc")) & "/" & Month(miRow("fecdoc")).ToString.PadLeft(2, "0") & "/" & Left(miRow("fecdoc"), 2)
                ' The check digit is trimmed of spaces, so fixed-width char columns do not add
                ' padding before the pipe.
                Dim xRutCte = miRow("rutcte").ToString.PadLeft(8, "0") & "-" & miRow("digcte").ToString.Trim(" ")
                ' Padding to 45 keeps Substring(0, 40) from throwing on short names; every name
                ' comes out exactly 40 characters, and longer ones are cut.
                Dim xNomCte = miRow("nomcte").ToString.TrimEnd(" ").PadRight(45, " ").Substring(0, 40)       '1.5.0
                Dim xMntExe = miRow("exento").ToString.PadLeft(10, "0") '1.5.0
                Dim xMntNet = miRow("neto").ToString.PadLeft(10, "0")
                Dim xMntIva = miRow("iva").ToString.PadLeft(10, "0")
                Dim xMntTotal = miRow("total").ToString.PadLeft(10, "0")

                sw.Write("d:   ")
                sw.Write(xTpoDoc)
                sw.Write("|")
                sw.Write(xFol)
                sw.Write("|")
                sw.Write(xIva)
                sw.Write("|")
                sw.Write(xFecDoc)
                sw.Write("|")
                sw.Write(xRutCte)
                sw.Write("|")
                sw.Write(xNomCte)
                sw.Write("|")
                sw.Write(xMntExe)
                sw.Write("|")
                sw.Write(xMntNet)
                sw.Write("|")
                sw.Write(xMntIva)
                sw.Write("|")
                ' The total ends the line with no trailing pipe.
                sw.WriteLine(xMntTotal)

            Next
            End Using


            Resp = True
        Catch ex As Exception
            ' The message includes the path so the user can check name and permissions.
            MsgError = "No fué posible crear el archivo o está incompleto." & Chr(13) & _
                     "Por favor verifique que el nombre del archivo es correcto, " & Chr(13) & _
                     "(" & FileName & ")" & Chr(13) & _
                     "y que tiene los permisos necesarios para escribir en ese directorio." & Chr(13) & Chr(13) & _
                     "Mensaje de Error: " & ex.Message
            Resp = False
        Finally
            ' The writer is closed even after a failure, so a partly written file stays on disk,
            ' which the message above warns about.
            If Not (sw Is Nothing) Then
                sw.Close()
            End If
        End Try

        If Not Resp Then
            MsgBox(MsgError, MsgBoxStyle.Exclamation, "Mensaje")
        End If

    End Sub


    ''' <summary>
    ''' Writes the .TXT layout, which differs from Archivo in these ways: no spaces after "e:" and
    ''' "d:", the second header field is rutrep-digrep, the period is the month alone, and there is
    ''' no closing "}".
    ''' </summary>
    Public Sub Archivo_Acepta(Mes As Integer)
        Dim Resp As Boolean
        Dim MsgError As String = Nothing
        Dim Regla As String
        Dim Regla2 As String
        Dim Regla3 As String
        Dim Regla4 As String
        Dim Regla5 As String
        Dim Regla6 As String


        oConexión.BDD_("ventas")
        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)

        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)

        If unRegistro.Leer Then
        End If

        If unParametro.Leer Then
        End If

        Dim rtn As Boolean = Create_Directory(unParametro.directorio3)
        ' Mes 3 produces "\LVENTA03" followed by the year digits and ".TXT".
        Dim FileName As String = unParametro.directorio3 & "\LVENTA" & Mes.ToString.PadLeft(2, "0") & unParametro.año.ToString & ".TXT"

        ' Verifica si el archivo existe antes de borrarlo
        If File.Exists(FileName) Then
            If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo) <> vbYes Then
                Exit Sub
            End If
        End If

        Dim sw As StreamWriter = Nothing

        Try
            sw = File.CreateText(FileName)
            ' Linea 1: Encabezado
            Regla = unRegistro.rutemp.ToString & "-" & unRegistro.digemp.ToString
            ' Takes the representative's number and check digit, where Archivo writes "0-0".
            Regla2 = unRegistro.rutrep.ToString & "-" & unRegistro.digrep.ToString
            Regla3 = Mes.ToString.PadLeft(2, "0")
            Regla4 = "VENTA"
            Regla5 = "MENSUAL"
            Regla6 = "TOTAL"

            sw.Write("e:")
            sw.Write(Regla)
            sw.Write("|")
            sw.Write(Regla2)
            sw.Write("|")
            sw.Write(Regla3)
            sw.Write("|")
            sw.Write(Regla4)
            sw.Write("|")
            sw.Write(Regla5)
            sw.Write("|")
            ' Here the header ends with the last field and no "}".
            sw.WriteLine(Regla6)

            oConexión.BDD_("ventas")

            Dim Sql As String = "sp_VenLibro_Electronico " & Mes.ToString & ", " & unParametro.año.ToString

            Using oConexion2 As SqlConnection = New SqlConnection(StrCon)

            Dim oDataAdapter2 As SqlDataAdapter = New SqlDataAdapter
            Dim oDataSet2 As DataSet = New DataSet
            Dim oDataTable2 As DataTable
            Dim oSqlCommand2 As SqlCommand
            Dim NumReg As Integer

            oConexion2.Open()
            oSqlCommand2 = New SqlCommand(Sql, oConexion2)
            oDataAdapter2.SelectCommand = oSqlCommand2

            oDataAdapter2.Fill(oDataSet2)
            oDataTable2 = oDataSet2.Tables(0)
            NumReg = oDataSet2.Tables(0).Rows.Count
            FrmConteo.CircularProgress1.Maximum = NumReg
            Dim Cont As Integer
            For Each miRow As DataRow In oDataTable2.Rows
                Cont = Cont + 1
                FrmConteo.CircularProgress1.Value = Cont
                Dim xTpoDoc = miRow("codsii").ToString.PadLeft(3, "0")
                Dim xFol = miRow("numinv").ToString.PadLeft(10, "0")
                Dim xIva = miRow("poriva").ToString.Replace(",0000", "").PadLeft(10, "0")    '1.5.0
                Dim xFecDoc = Year(miRow("fecdoc")) & "/" & Month(miRow("fecdoc")).ToString.PadLeft(2, "0") & "/" & Left(miRow("fecdoc"), 2)
                ' The check digit is not trimmed, so any stored padding reaches the file.
                Dim xRutCte As String = miRow("rutcte").ToString.PadLeft(8, "0") & "-" & miRow("digcte")
                ' Names are padded to 40 but not cut, so a longer name widens this field.
                Dim xNomCte = miRow("nomcte").ToString.TrimEnd(" ").PadRight(40, " ")
                Dim xMntExe = miRow("exento").ToString.PadLeft(10, "0")
                Dim xMntNet = miRow("neto").ToString.PadLeft(10, "0")
                Dim xMntIva = miRow("iva").ToString.PadLeft(10, "0")
                Dim xMntTotal = miRow("total").ToString.PadLeft(10, "0")

                sw.Write("d:")
                sw.Write(xTpoDoc)
                sw.Write("|")
                sw.Write(xFol)
                sw.Write("|")
                sw.Write(xIva)
                sw.Write("|")
                sw.Write(xFecDoc)
                sw.Write("|")
                sw.Write(xRutCte)
                sw.Write("|")
                sw.Write(xNomCte)
                sw.Write("|")
                sw.Write(xMntExe)
                sw.Write("|")
                sw.Write(xMntNet)
                sw.Write("|")
                sw.Write(xMntIva)
                sw.Write("|")
                sw.WriteLine(xMntTotal)

            Next
            End Using


            Resp = True
        Catch ex As Exception
            MsgError = "No fué posible crear el archivo o está incompleto." & Chr(13) & _
                     "Por favor verifique que el nombre del archivo es correcto, " & Chr(13) & _
                     "(" & FileName & ")" & Chr(13) & _
                     "y que tiene los permisos necesarios para escribir en ese directorio." & Chr(13) & Chr(13) & _
                     "Mensaje de Error: " & ex.Message
            ' The Catch block only records the error, and the message box is shown after Finally
            ' has closed the writer.
            Resp = False
        Finally
            If Not (sw Is Nothing) Then
                sw.Close()
            End If
        End Try

        If Not Resp Then
            MsgBox(MsgError, MsgBoxStyle.Exclamation, "Mensaje")
        End If

    End Sub
End Class
