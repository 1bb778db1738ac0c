''' <summary>
''' Holds one priKlapConf row, selected by terminal id, and loads it with Leer and saves it with
''' Grabar. Set IdTerminal before calling Leer. Leer records in _isondatabase whether the row
''' exists, and Grabar uses that flag to choose between UPDATE and INSERT. Both methods reuse the BD
''' object created in New and call CerrarBD when they finish. Errors are shown in a message box and
''' reported as a False return.
''' </summary>
Public Class KlapConf

	Private _token As String
	''' <summary>
	''' Defaults to 0 and is written unquoted as a number by Grabar.
	''' </summary>
	Private _origen As Integer = 0
	Private _idTerminal As String
	Private _supplierKey As String

	Private _bd As BD
	''' <summary>
	''' False until Leer finds the row. Grabar sets it True after writing, so a second Grabar on the
	''' same instance updates instead of inserting again.
	''' </summary>
	Private _isondatabase As Boolean

	Public Property Token() As String
		Get
			Return _token
		End Get
		Set(ByVal value As String)
			_token = value
		End Set
	End Property

	Public Property Origen() As Integer
		Get
			Return _origen
		End Get
		Set(ByVal value As Integer)
			_origen = value
		End Set
	End Property

	Public Property IdTerminal() As String
		Get
			Return _idTerminal
		End Get
		Set(ByVal value As String)
			_idTerminal = value
		End Set
	End Property

	Public Property SupplierKey() As String
		Get
			Return _supplierKey
		End Get
		Set(ByVal value As String)
			_supplierKey = value
		End Set
	End Property

	Public ReadOnly Property IsOnDatabase() As Boolean
		Get
			Return _isondatabase
		End Get

	End Property

	Public Sub New(ByVal strCon As String)
		_bd = New BD(strCon)
	End Sub

	''' <summary>
	''' Quotes in the terminal id are doubled, so O'B becomes O''B inside the SQL literal. A null
	''' column leaves that property at its current value. Returns True only when a row was read.
	''' </summary>
	Public Function Leer() As Boolean
		Dim retorno As Boolean

		Dim sSQL As String
		sSQL = " SELECT token, origen, idTerminal, supplierKey FROM priKlapConf WHERE idTerminal = '" & Replace(_idTerminal, "'", "''") & "'"

		Dim rs As SqlClient.SqlDataReader = _bd.obtenerDatos(sSQL, 180)

		Try
			If rs.Read Then
                If (Not IsDBNull(rs.Item("token"))) Then
                    _token = rs.Item("token")
                End If

                If (Not IsDBNull(rs.Item("origen"))) Then
                    _origen = rs.Item("origen")
                End If

                If (Not IsDBNull(rs.Item("idTerminal"))) Then
                    _idTerminal = rs.Item("idTerminal")
                End If

                If (Not IsDBNull(rs.Item("supplierKey"))) Then
                    _supplierKey = rs.Item("supplierKey")
                End If

                _isondatabase = True
                retorno = True
            Else
                _isondatabase = False
                retorno = False
            End If
		Catch ex As Exception
            MsgBox("Error al leer configuración de Klap: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
            retorno = False
		Finally
            ' Runs on the found, not-found and error paths alike, so the reader and connection are
            ' released after every call.
            If rs IsNot Nothing Then rs.Close()
            _bd.CerrarBD()
		End Try

		Return retorno
	End Function

	''' <summary>
	''' The UPDATE writes idTerminal to the same value its WHERE matches, so the key never changes.
	''' Changing IdTerminal after Leer makes the UPDATE target the row of the new id.
	''' </summary>
	Public Function Grabar() As Boolean
		Dim retorno As Boolean

		Try
			Dim sSQL As String

			If _isondatabase Then
                sSQL = " UPDATE priKlapConf "
                sSQL &= " SET    token = '" & _token.Replace("'", "''") & "'"
                sSQL &= "       ,origen = " & _origen
                sSQL &= "       ,supplierKey = '" & _supplierKey.Replace("'", "''") & "'"
                sSQL &= "       ,idTerminal = '" & Replace(_idTerminal, "'", "''") & "'"
                sSQL &= " WHERE  idTerminal = '" & Replace(_idTerminal, "'", "''") & "'"

            Else
                sSQL = " INSERT INTO priKlapConf (token, origen, idTerminal, supplierKey) "
                sSQL &= " VALUES ('" & _token.Replace("'", "''") & "', " & _origen & ", '" & _idTerminal.Replace("'", "''") & "', '" & _supplierKey.Replace("'", "''") & "')"
            End If

            _bd.EjecutarSQL(sSQL, False, True)

            _isondatabase = True
            retorno = True

            _bd.CerrarBD()


        Catch ex As Exception
            MsgBox("Error al guardar configuración de Klap: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
            retorno = False
        End Try

        Return retorno
	End Function
End Class
