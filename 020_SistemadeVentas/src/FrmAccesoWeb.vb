' A form that reads daily UF and dollar values from two web pages loaded in browser controls and
' either shows the value for one picked date or stores a whole year of them through Monedas. The
' pages are first opened on load; CargarAño swaps in another year's pages and remembers which year
' is loaded, and the DocumentCompleted handler enables the buttons only while both pages are
' complete. Both buttons find a day's value by its position among the page's td cells.
Imports System.Data.SqlClient
Public Class FrmAccesoWeb

    Dim oConexión As New ClsConexión
    Dim Cls_Utiles As New Cls_Utiles
    Dim unaMoneda As Monedas
    ''' <summary>
    ''' Matches the year of the pages opened on load, so CargarAño(2009) returns at once without
    ''' navigating.
    ''' </summary>
    Dim AñoCargado As Integer = 2009

    Private Sub FrmAccesoWeb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        oConexión.BDD_("Contabilidad")
        unaMoneda = New Monedas(StrCon)

        WebBrowser1.Navigate("http://www.sii.cl/pagina/valores/uf/uf2009.htm")
        WebBrowser2.Navigate("http://www.sii.cl/pagina/valores/dolar/dolar2009.htm")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim valorUf As String
        Dim valorDolar As String
        Dim Tabla_uf As Integer
        Dim Tabla_dolar As Integer
        Dim Dia As Integer
        Dim Mes As Integer
        Dim Ano As Integer

        Dia = DateTimePicker1.Value.Day
        Mes = DateTimePicker1.Value.Month
        Ano = DateTimePicker1.Value.Year

        ' Must run before the cells are read, because it may replace both documents.
        CargarAño(Ano)

        Dim celdasUf As HtmlElementCollection = Me.WebBrowser1.Document.GetElementsByTagName("td")
        Dim celdasDolar As HtmlElementCollection = Me.WebBrowser2.Document.GetElementsByTagName("td")

        ' Each day moves 13 cells and each month one; 5 March gives 13*5+3+8 = 76 for UF and
        ' 13*5+3+4 = 72 for the dollar, whose table uses a smaller offset.
        Tabla_uf = 13 * Dia + Mes + 8
        Tabla_dolar = 13 * Dia + Mes + 4

        valorUf = celdasUf.Item(Tabla_uf).OuterText

        valorDolar = celdasDolar.Item(Tabla_dolar).OuterText

        TextBox1.Text = valorUf
        TextBox2.Text = valorDolar

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CargarAño(2009)
        Dim celdasUf As HtmlElementCollection = Me.WebBrowser1.Document.GetElementsByTagName("td")
        Dim celdasDolar As HtmlElementCollection = Me.WebBrowser2.Document.GetElementsByTagName("td")
        Dim T_uf As Integer
        Dim T_dolar As Integer
        Dim valorUf As String
        Dim valorDolar As String
        Dim fec_uf As Date
        Dim Dia As Integer
        Dim Mes As Integer
        Dim Ano As Integer
        ' The picker's date drives the loop; each pass reads and stores one day, and the loop
        ' stops once adding a day reaches the next year.
        DateTimePicker1.Value = #1/1/2009#

        fec_uf = #1/1/2009#
        Dia = DateTimePicker1.Value.Day
        Mes = DateTimePicker1.Value.Month
        Ano = DateTimePicker1.Value.Year

        While Ano = 2009


            'Carga tabla dólar
                T_dolar = 13 * Dia + Mes + 4
                valorDolar = celdasDolar.Item(T_dolar).OuterText
                TextBox2.Text = valorDolar

            unaMoneda.codmon = 2
            unaMoneda.fecpar = DateTimePicker1.Value
            If unaMoneda.LeerParidad Then

            Else

            End If
            ' Commas become dots before the value is stored.
            unaMoneda.monpar = TextBox2.Text.Replace(",", ".")
            If unaMoneda.GrabarParidad Then

            Else

            End If


            'Carga tabla uf
            T_uf = 13 * Dia + Mes + 8

            valorUf = celdasUf.Item(T_uf).OuterText

            ' UF text loses its dots before the comma is turned into a dot at the next store, so
            ' 21.452,25 ends as 21452.25.
            TextBox1.Text = valorUf.Replace(".", "")

            unaMoneda.codmon = 4
            unaMoneda.fecpar = DateTimePicker1.Value
            If unaMoneda.LeerParidad Then

            Else

            End If
            unaMoneda.monpar = TextBox1.Text.Replace(",", ".")
            If unaMoneda.GrabarParidad Then

            Else

            End If


            ' The next date is taken from fec_uf, not the picker, and then copied into the picker
            ' so Dia, Mes and Ano follow it.
            fec_uf = fec_uf.AddDays(1)


            DateTimePicker1.Value = fec_uf

            Dia = DateTimePicker1.Value.Day
            Mes = DateTimePicker1.Value.Month
            Ano = DateTimePicker1.Value.Year

        End While


        MsgBox("Proceso Finalizado", MsgBoxStyle.Exclamation, "Paridades")

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted, WebBrowser2.DocumentCompleted
        ' The buttons are enabled only once both pages have finished.
        Dim listo As Boolean = WebBrowser1.ReadyState = WebBrowserReadyState.Complete AndAlso WebBrowser2.ReadyState = WebBrowserReadyState.Complete
        Button1.Enabled = listo
        Button2.Enabled = listo
    End Sub

    ''' <summary>Opens the UF and dollar pages of the year ano, unless they are the ones loaded, and waits for both.</summary>
    Private Sub CargarAño(ByVal ano As Integer)
        If ano = AñoCargado Then Return
        WebBrowser1.Navigate("http://www.sii.cl/pagina/valores/uf/uf" + CStr(ano) + ".htm")
        WebBrowser2.Navigate("http://www.sii.cl/pagina/valores/dolar/dolar" + CStr(ano) + ".htm")
        ' They stay off until the DocumentCompleted handler sees both pages complete.
        Button1.Enabled = False
        Button2.Enabled = False
        ' Application.DoEvents keeps the form's messages flowing so the browsers can finish
        ' loading; a plain busy loop would block them and never end.
        Do While WebBrowser1.IsBusy OrElse WebBrowser2.IsBusy OrElse WebBrowser1.ReadyState <> WebBrowserReadyState.Complete OrElse WebBrowser2.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop
        ' Set only after both pages are complete, so a later call for the same year skips
        ' navigation.
        AñoCargado = ano
    End Sub
End Class
