Imports System.Runtime.InteropServices

Public Class ClsUtilpvt

    '---------------------------------------------------
    ' Funcion Abre  cajon monedero de la impresora
    '---------------------------------------------------

    <DllImport("winspool.drv", EntryPoint:="OpenPrinterW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function OpenPrinter(ByVal printerName As String,
        ByRef hPrinter As IntPtr, ByVal printerDefaults As Int32) As Boolean
        ' Actual declaration is:  OpenPrinter(string pPrinterName, HANDLE* phPrinter, PRINTER_DEFAULTS* pDefault)
    End Function

    <DllImport("winspool.drv", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
        ' actual declaration is: ClosePrinter(HANDLE hPrinter)
    End Function

    <StructLayout(LayoutKind.Sequential)>
    Structure DOCINFO
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pDocName As String
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPWStr)>
        Public pDataType As String
    End Structure

    ' actual declaration is: StartDocPrinter(HANDLE hPrinter, Int32 Level (variablke int), DOCINFO* pDocInfo)
    <DllImport("winspool.drv", EntryPoint:="StartDocPrinterW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function StartDocPrinter(ByVal hPrinter As IntPtr,
                                               ByVal level As Int32,
                                               ByRef documentInfo As DOCINFO) As Boolean
    End Function

    ' actual declaration is: EndDocPrinter(HANDLE hPrinter)
    <DllImport("winspool.drv", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
        ' actual declaration is: StartPagePrinter(HANDLE hPrinter)
    End Function

    <DllImport("winspool.drv", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
        ' actual declaration is: EndPagePrinter(HANDLE hPrinter)
    End Function

    <DllImport("winspool.drv", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function WritePrinter(
                                        ByVal hPrinter As IntPtr,
                                        ByVal buffer As IntPtr,
                                        ByVal bufferLength As Integer,
                                        ByRef bytesWritten As Integer
                                       ) As Boolean
        ' actual declaration is: WritePrinter(HANDLE hPrinter, void * buffer, Int32  bufferLength (variable int), null byteswritten)
    End Function

    Sub OpenCashdrawer(ByVal Impresora As String)
        Dim s As String = ChrW(&H1B) & "p" & ChrW(0) & "@@"

        ClsUtilpvt.PrintRaw(Impresora, s)
    End Sub

    Sub Cutter(ByVal Impresora As String)
        Dim s As String = ChrW(&H1D) & "V" & ChrW(0)

        ClsUtilpvt.PrintRaw(Impresora, s)
    End Sub

    Public Shared Function PrintRaw(ByVal printerName As String, ByVal origString As String) As Boolean
        Dim hPrinter As IntPtr
        Dim di As New DOCINFO
        di = Nothing
        Dim sz As Integer = origString.Length

        Dim pBytes As IntPtr
        pBytes = Marshal.StringToCoTaskMemAnsi(origString)

        'We now have the needed information and now we can write that data to the printer
        di.pDocName = "OpenDrawer"
        di.pDataType = "RAW"
        'Print the document
        Dim dwWritten As Integer
        Try
            If Not OpenPrinter(printerName, hPrinter, 0) Then Return False
            Dim ok As Boolean = False
            If StartDocPrinter(hPrinter, 1, di) Then
                If StartPagePrinter(hPrinter) Then
                    ok = WritePrinter(hPrinter, pBytes, sz, dwWritten)
                    EndPagePrinter(hPrinter)
                End If
                EndDocPrinter(hPrinter)
            End If
            ClosePrinter(hPrinter)
            Return ok
        Catch ex As Exception
            MsgBox("Error occurred: " & ex.ToString)
            Return False
        Finally
            'Clean up the Memory just allocated
            Marshal.FreeCoTaskMem(pBytes)
        End Try


    End Function

    Public Function IsPrinterReady(ByRef PrinterName As String) As Boolean
    End Function

End Class
