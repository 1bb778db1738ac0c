' Collects the export shipment data for one sales document, identified by codsii and numinv. The
' constructor fills every lookup combo from a single stored procedure call. Carga_Datos copies any
' saved row for the document into the controls, and Guardar writes the controls back with one
' insert-or-update batch. Closing the form only hides it, so the same instance and its values stay
' alive between openings. Enter steps through the fields, and on the last field it hands control
' back to the owning FrmDocumentos. The transport company's RUT gets its check digit recomputed
' when focus leaves that field.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports PeldarexClasses.Documento
Imports PeldarexUtiles
Imports WindowsApplication_VB

''' <summary>
''' Designer-backed form whose public fields are set by the caller before data is loaded or saved.
''' </summary>
Public Class DatosExportacion

    ''' <summary>
    ''' Together with numinv, this is the key that the load query and the save batch both use to
    ''' find the VenExportacionDatos row.
    ''' </summary>
    Public codsii As Integer
    Public numinv As Long
    Public rut As Integer
    ''' <summary>
    ''' Cast to FrmDocumentos in ProcessCmdKey, so it must hold such a form before Enter is pressed
    ''' in TxtSello.
    ''' </summary>
    Public frmdocumento As Form
    ''' <summary>
    ''' Output of validaDigitoVerificador, which returns no value of its own; the Leave handler
    ''' reads this field.
    ''' </summary>
    Dim RutCompleto As String
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Runs before any call to Carga_Datos can happen, so the SelectedValue assignments there
        ' find bound items to match.
        Carga_Combos()

    End Sub

    Private Sub DatosExportacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts the Enter-key navigation handled in ProcessCmdKey at the first field.
        CmbCodModVenta.Focus()

    End Sub

    Sub Carga_Combos()
        Try
            Dim xcn, strsql As String

            Dim cn As New SqlConnection(StrCon)
            ' The procedure's result sets are used by position: 0 sale mode, 1 sale clause, 2
            ' transport route, 3 ports, 4 units, 5 package types, 6 countries. It must return at
            ' least seven sets in that order.
            strsql = "EXEC sp_venExportacionCombos"

            cn.Open()
            Dim Tablas As New DataSet
            Dim adp As New SqlDataAdapter(strsql, cn)
            Try
                ' Fill names the result sets Tablas, Tablas1 and so on, but the code below reads
                ' them by index.
                adp.Fill(Tablas, "Tablas")
            Finally
                cn.Close()
            End Try
            With CmbCodModVenta
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(0)
                ' An empty lookup table leaves the combo with no selection, so its SelectedValue
                ' is Nothing when Guardar reads it.
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodClauVenta
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(1)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodViaTransp
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(2)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodPtoEmbarque
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(3)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbPtodesemb
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                ' Two combos bound to the same DataTable would share one position through the
                ' form's BindingContext, so picking a port in one would move the other. The copy
                ' gives the unloading port its own list.
                .DataSource = Tablas.Tables(3).Copy
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodUnidMedTara
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(4)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodUnidPesoNeto
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                ' Tare, net weight and gross weight each need their own copy of the unit table so
                ' their selections stay independent.
                .DataSource = Tablas.Tables(4).Copy
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodUnidPesoBruto
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(4).Copy
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodTpoBultos
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(5)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CodPaisDestin
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                ' The destination combo takes the copy and the receiving-country combo keeps the
                ' original, so the two selections stay independent.
                .DataSource = Tablas.Tables(6).Copy
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
            With CmbCodPaisRecep
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
                .DataSource = Tablas.Tables(6)
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If

            End With
        Catch ex As Exception
            ' A failure is logged and shown as a warning. Combos after the failing step stay
            ' unbound, because the remaining With blocks never run.
            Log(dirdellog, "ERROR – ‘" & "Al Cargar Combos" & ex.Message & "’", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads at most one saved row for the current codsii and numinv into the controls. If no row
    ''' exists, the controls keep the defaults that Carga_Combos chose.
    ''' </summary>
    Sub Carga_Datos()
        Try
            Dim strsql As String
            Dim cn As New SqlConnection(StrCon)
            strsql = " SELECT * FROM [VenExportacionDatos] WHERE codsii = @codsii AND numinv = @numinv"

            cn.Open()
            Dim tabla As New DataTable
            Dim da As New SqlDataAdapter(strsql, cn)
            ' The keys are sent as parameters, so their values never become part of the SQL text.
            da.SelectCommand.Parameters.AddWithValue("@codsii", codsii)
            da.SelectCommand.Parameters.AddWithValue("@numinv", numinv)
            Try
                da.Fill(tabla)
            Finally
                cn.Close()
            End Try

            ' A document with no saved export data returns here quietly, which is the normal case
            ' for a new document.
            If tabla.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Only the first row is used; the keys are expected to identify a single row.
            With tabla.Rows(0)

                ' Codes are matched against each combo's ValueMember ("codigo"), so a stored code
                ' must exist in the lookup list to show as selected.
                CmbCodClauVenta.SelectedValue = .Item("CodClauVenta")
                CmbCodModVenta.SelectedValue = .Item("CodModVenta")
                TxtTotClauVenta.Value = (.Item("TotClauVenta"))
                CmbCodViaTransp.SelectedValue = .Item("CodViaTransp")

                ' Assignments run in order. If one throws, the catch logs it and every control
                ' after it keeps its earlier value.
                TxtNombreTransp.Text = .Item("NombreTransp")
                TxtRutCiaTrasnp.Text = .Item("RUTCiaTransp")
                TxtNombCiaTransp.Text = .Item("NombCiaTransp")

                CmbCodPtoEmbarque.SelectedValue = .Item("CodPtoEmbarque")
                TxtAdicionalEmbarque.Text = .Item("IdAdicPtoEmb")
                CmbPtodesemb.SelectedValue = .Item("CodPtodesemb")
                TxtAdicionalDesembarque.Text = .Item("IdAdicPtoDesemb")

                TxtTara.Value = (.Item("Tara"))
                CmbCodUnidMedTara.SelectedValue = .Item("CodUnidMedTara")

                TxtPesoNeto.Value = (.Item("PesoNeto"))
                CmbCodUnidPesoNeto.SelectedValue = .Item("CodUnidPesoNeto")

                TxtPesoBruto.Value = (.Item("PesoBruto"))
                CmbCodUnidPesoBruto.SelectedValue = .Item("CodUnidPesoBruto")

                CmbCodPaisRecep.SelectedValue = .Item("CodPaisRecep")
                CodPaisDestin.SelectedValue = .Item("CodPaisDestin")

                TxtTotalBulstos.Value = (.Item("TotBultos"))

                TxtTipoBultos.Text = .Item("TipoBultos")
                CmbCodTpoBultos.SelectedValue = .Item("CodTpoBultos")

                TxtCantBultos.Value = (.Item("CantBultos"))

                TxtMarcas.Text = .Item("Marcas")
                TxtIdContainer.Text = .Item("IdContainer")
                TxtSello.Text = .Item("Sello")

            End With
        Catch ex As Exception
            Log(dirdellog, "ERROR – ‘" & "Al Cargar DATOS" & ex.Message & "’", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Warning, "Alerta", False)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the current control values for codsii and numinv. There is no Catch, so any database
    ''' error reaches the caller after the Finally closes and disposes the connection.
    ''' </summary>
    Sub Guardar()
        Dim cn As New SqlConnection(StrCon)
        Dim cms As New SqlCommand()
        cms.Connection = cn

        cn.Open()
        Try

        Dim strsql As String = ""

        ' One batch decides between insert and update on the server, so the caller never needs to
        ' know whether the row already exists.
        strsql = "   IF NOT EXISTS (SELECT 1 FROM VenExportacionDatos " & _
                 " WHERE " & _
                 " codsii = @codsii AND numinv = @numinv)"
        strsql += "  BEGIN "
        ' Insert column order must line up one-to-one with the VALUES list built below.
        strsql += " INSERT INTO [VenExportacionDatos] (codsii, numinv, CodModVenta, CodClauVenta, TotClauVenta, CodViaTransp, NombreTransp, RUTCiaTransp, NombCiaTransp, CodPtoEmbarque, "
        strsql += " IdAdicPtoEmb, CodPtodesemb, IdAdicPtoDesemb, Tara, CodUnidMedTara, PesoBruto, CodUnidPesoBruto, PesoNeto, CodUnidPesoNeto, CodPaisRecep," & _
                  "  CodPaisDestin, TotBultos, TipoBultos, CodTpoBultos, CantBultos, Marcas, IdContainer, Sello)"
        strsql += "   Values (@codsii,@numinv,@CodModVenta,@CodClauVenta,@TotClauVenta,@CodViaTransp,@NombreTransp,@RUTCiaTransp,@NombCiaTransp,@CodPtoEmbarque,"
        strsql += " @IdAdicPtoEmb,@CodPtodesemb,@IdAdicPtoDesemb,@Tara,@CodUnidMedTara,@PesoBruto,@CodUnidPesoBruto,@PesoNeto,@CodUnidPesoNeto,@CodPaisRecep," &
                  " @CodPaisDestin,@TotBultos,@TipoBultos,@CodTpoBultos,@CantBultos,@Marcas,@IdContainer,@Sello)"

        strsql += "  END"
        strsql += "  ELSE"
        strsql += "  BEGIN"
        strsql += " UPDATE VenExportacionDatos"
        strsql += " SET"
        strsql += " CodModVenta = @CodModVenta"
        strsql += ", CodClauVenta = @CodClauVenta"
        strsql += ", TotClauVenta = @TotClauVenta"
        strsql += ", CodViaTransp = @CodViaTransp"
        strsql += ", NombreTransp = @NombreTransp"
        strsql += ", RUTCiaTransp = @RUTCiaTransp"
        strsql += ", NombCiaTransp = @NombCiaTransp"
        strsql += ", CodPtoEmbarque = @CodPtoEmbarque"
        strsql += ", IdAdicPtoEmb = @IdAdicPtoEmb"
        strsql += ", CodPtodesemb = @CodPtodesemb"
        strsql += ", IdAdicPtoDesemb = @IdAdicPtoDesemb"
        strsql += ", Tara = @Tara"
        strsql += ", CodUnidMedTara = @CodUnidMedTara"
        strsql += ", PesoBruto = @PesoBruto"
        strsql += ", CodUnidPesoBruto = @CodUnidPesoBruto"
        strsql += ", PesoNeto = @PesoNeto"
        strsql += ", CodUnidPesoNeto = @CodUnidPesoNeto"
        strsql += ", CodPaisRecep = @CodPaisRecep"
        strsql += ", CodPaisDestin = @CodPaisDestin"
        strsql += ", TotBultos = @TotBultos"
        strsql += ", TipoBultos = @TipoBultos"
        strsql += ", CodTpoBultos = @CodTpoBultos"
        strsql += ", CantBultos = @CantBultos"
        strsql += ", Marcas = @Marcas"
        strsql += ", IdContainer = @IdContainer"
        strsql += ", Sello = @Sello"
        ' The update is limited to the same key pair that the existence check tested.
        strsql += " WHERE ( codsii = @codsii"
        strsql += " AND numinv = @numinv )"
        strsql += " END"

        cms.CommandText = strsql
        ' Clears parameters on a command built just above; each call to Guardar starts with its
        ' own command.
        cms.Parameters.Clear()
        cms.Parameters.AddWithValue("@codsii", codsii)
        cms.Parameters.AddWithValue("@numinv", numinv)

        ' Combo values are the bound "codigo" values, and numeric boxes supply their Value, so the
        ' stored types follow the lookup tables and controls.
        cms.Parameters.AddWithValue("@CodModVenta", Me.CmbCodModVenta.SelectedValue)
        cms.Parameters.AddWithValue("@CodClauVenta", Me.CmbCodClauVenta.SelectedValue)
        cms.Parameters.AddWithValue("@TotClauVenta", Me.TxtTotClauVenta.Value)
        cms.Parameters.AddWithValue("@CodViaTransp", Me.CmbCodViaTransp.SelectedValue)
        cms.Parameters.AddWithValue("@NombreTransp", Me.TxtNombreTransp.Text)
        cms.Parameters.AddWithValue("@RUTCiaTransp", Me.TxtRutCiaTrasnp.Text)
        cms.Parameters.AddWithValue("@NombCiaTransp", Me.TxtNombCiaTransp.Text)
        cms.Parameters.AddWithValue("@CodPtoEmbarque", Me.CmbCodPtoEmbarque.SelectedValue)
        cms.Parameters.AddWithValue("@IdAdicPtoEmb", Me.TxtAdicionalEmbarque.Text)
        cms.Parameters.AddWithValue("@CodPtodesemb", Me.CmbPtodesemb.SelectedValue)
        cms.Parameters.AddWithValue("@IdAdicPtoDesemb", Me.TxtAdicionalDesembarque.Text)
        cms.Parameters.AddWithValue("@Tara", Me.TxtTara.Value)
        cms.Parameters.AddWithValue("@CodUnidMedTara", Me.CmbCodUnidMedTara.SelectedValue)
        cms.Parameters.AddWithValue("@PesoBruto", Me.TxtPesoBruto.Value)
        cms.Parameters.AddWithValue("@CodUnidPesoBruto", Me.CmbCodUnidPesoBruto.SelectedValue)
        cms.Parameters.AddWithValue("@PesoNeto", Me.TxtPesoNeto.Value)
        cms.Parameters.AddWithValue("@CodUnidPesoNeto", Me.CmbCodUnidPesoNeto.SelectedValue)
        cms.Parameters.AddWithValue("@CodPaisRecep", Me.CmbCodPaisRecep.SelectedValue)
        cms.Parameters.AddWithValue("@CodPaisDestin", Me.CodPaisDestin.SelectedValue)
        cms.Parameters.AddWithValue("@TotBultos", Me.TxtTotalBulstos.Value)
        cms.Parameters.AddWithValue("@TipoBultos", Me.TxtTipoBultos.Text)
        cms.Parameters.AddWithValue("@CodTpoBultos", Me.CmbCodTpoBultos.SelectedValue)
        cms.Parameters.AddWithValue("@CantBultos", Me.TxtCantBultos.Value)
        cms.Parameters.AddWithValue("@Marcas", Me.TxtMarcas.Text)
        cms.Parameters.AddWithValue("@IdContainer", Me.TxtIdContainer.Text)
        cms.Parameters.AddWithValue("@Sello", Me.TxtSello.Text)
        cms.ExecuteNonQuery()

        Finally
            cn.Close()
            cms.Dispose()
            cn.Dispose()
        End Try

    End Sub


    Private Sub DatosExportacion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Cancelling the close and hiding instead keeps the instance and its entered data, so a
        ' later Guardar or reopening still sees them.
        e.Cancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Makes Enter behave like Tab inside this form. Returning True consumes the key, so the
    ''' focused control never receives it.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            ' TxtSello is treated as the last field. Enter there hides the form and moves the
            ' owning document form to its fifth tab (index 4).
            If ActiveControl.Name = TxtSello.Name Then
                Me.Hide()
                CType(frmdocumento, FrmDocumentos).TabControl1.SelectedIndex = 4
                Return True
            Else
                ' Wrap is True, so navigation loops from the last tab stop back to the first
                ' instead of stopping.
                SelectNextControl(ActiveControl, True, True, True, True)
                Return True
            End If
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    Private Sub TxtRutCiaTrasnp_TextChanged(sender As Object, e As EventArgs) Handles TxtRutCiaTrasnp.TextChanged

    End Sub
    ''' <summary>
    ''' Rebuilds a Chilean RUT with its modulo-11 check digit and leaves the result in RutCompleto.
    ''' Any check digit the user typed after a hyphen is ignored and recomputed.
    ''' </summary>
    Function validaDigitoVerificador()
        Dim RutCLiente = TxtRutCiaTrasnp.Text
        ' Split always returns at least one element, so rut(0) exists even when no hyphen was
        ' typed.
        Dim rut() As String = RutCLiente.Split("-")
        Dim Multi As Integer = 2
        Dim suma As Integer
        Dim multiplicacion As Integer
        Dim DigitoVerificador As Integer
        Dim sacar_division As Integer
        Dim resto As String
        If rut.Length >= 0 Then
            TxtRutCiaTrasnp.Text = rut(0).ToString
        End If
        ' The remaining text, with any dots removed, must parse as an Integer. Otherwise the field
        ' keeps what the user typed and no check digit is added.
        Dim Rut_Sin_Dv As Integer
        If Not Integer.TryParse(TxtRutCiaTrasnp.Text.Replace(".", ""), Rut_Sin_Dv) Then
            TxtRutCiaTrasnp.Text = RutCLiente
            RutCompleto = RutCLiente
            Exit Function
        End If
        Dim Rut_Original As Integer = Rut_Sin_Dv

        ' Digits are weighted 2..7 from the rightmost digit, cycling back to 2. Example: 12345678
        ' gives 8·2+7·3+6·4+5·5+4·6+3·7+2·2+1·3 = 138.
        While Rut_Sin_Dv <> 0
            multiplicacion = ((Rut_Sin_Dv Mod 10) * Multi)
            suma = suma + multiplicacion
            Rut_Sin_Dv = Rut_Sin_Dv \ 10
            Multi = Multi + 1

            If Multi = 8 Then
                Multi = 2
            End If
        End While
        ' Continuing the example, 138 Mod 11 = 6, so the digit is 11 − 6 = 5 and the result is
        ' "12345678-5".
        sacar_division = suma Mod 11
        ' A remainder of 0 is turned into 11 so the digit comes out as 0 instead of 11. A
        ' remainder of 1 gives 10, which becomes K below.
        If sacar_division = 0 Then
            sacar_division = 11
        End If

        DigitoVerificador = 11 - sacar_division
        ' The Integer is converted to text here. The comparison with 10 on the next line works
        ' because of implicit numeric conversion.
        resto = DigitoVerificador
        If resto = 10 Then 'Si el resto es 10 entonces el digito verificador es la K
            resto = "K"
        End If
        If resto <> "" Then
            ' Built from the parsed number, so dots the user typed are dropped. For example,
            ' "12.345.678-9" becomes "12345678-5".
            RutCompleto = (Rut_Original & "-" & resto)
        End If
    End Function

    Private Sub TxtRutCiaTrasnp_Leave(sender As Object, e As EventArgs) Handles TxtRutCiaTrasnp.Leave
        ' A blank field is left blank instead of going through the check-digit step.
        If TxtRutCiaTrasnp.Text.Trim() = "" Then
            Exit Sub
        End If
        validaDigitoVerificador()
        ' On a parse failure RutCompleto holds the original typed text, so the field shows exactly
        ' what the user entered.
        TxtRutCiaTrasnp.Text = RutCompleto
    End Sub
End Class
