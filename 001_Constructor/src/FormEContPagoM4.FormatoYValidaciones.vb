' The form's code writes a fixed-width payment text file, formats money cells in four grids, and
' checks whether a document may be paid against an account. GeneraArchivo, BuscarAtribMovUsuario,
' Carga_Cuenta and Valida_Pago use the shared Conn. Each opens it with Abre_Coneccion before
' querying and closes it with Cierra_Coneccion afterwards. Valida_Pago calls Carga_Cuenta first,
' and Carga_Cuenta closes the connection in its Finally, so the balance check reopens it and the
' two never hold it together. BuscarAtribMovUsuario must fill dtUsuarios before BuscarAtrib can
' read a flag from its first row.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a header row and its detail rows from one stored procedure call and writes them to a
    ''' text file the user picks. Fields are joined with no separators, so the width of each field
    ''' comes from padding here or from the database value itself.
    ''' </summary>
    Private Sub GeneraArchivo()
        ' The "*" seed makes the header line start with an asterisk ahead of the Rut field.
        Dim respuesta As String = "*"
        Dim strfila As String = ""
        Dim dlg As New SaveFileDialog()
        dlg.Filter = "Archivo de Texto|*.txt"
        dlg.Title = "Guardar Archivo de Texto"
        ' If the dialog is cancelled, the sub returns without creating a file.
        If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' FileMode.Create truncates an existing file. The file exists from this point on, so a
            ' "no data" or error outcome below leaves it empty.
            Using objWriter As New StreamWriter(File.Open(dlg.FileName.ToString(), FileMode.Create))
                Abre_Coneccion(False)
                Dim Comando As SqlClient.SqlCommand
                Dim Registro As SqlClient.SqlDataReader
                ' DTPFecha's month and year go into the command text as quoted literals, while
                ' client and company go as parameters. The procedure must return the header row
                ' first and the detail rows as a second result set.
                Dim CommandoFecha As New SqlClient.SqlCommand

                'Cabecera
                CommandoFecha.CommandText = String.Format("exec TORVEREX_ContBDetraccionesPago @Cliente,@Empresa,'" & DTPFecha.Value.Month & "','" & DTPFecha.Value.Year & "'")
                CommandoFecha.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                CommandoFecha.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                CommandoFecha.Connection = Conn
                Comando = CommandoFecha
                Registro = Comando.ExecuteReader
                If Registro.Read Then
                    respuesta += IIf((DBNull.Value.Equals(Registro.Item("Rut"))), "", Registro.Item("Rut"))
                    ' PadRight only widens, so a RazonSocial longer than 35 characters is written
                    ' in full and shifts every later field.
                    respuesta += IIf((DBNull.Value.Equals(Registro.Item("RazonSocial"))), "", Registro.Item("RazonSocial").ToString.PadRight(35, " "c))
                    respuesta += IIf((DBNull.Value.Equals(Registro.Item("Lote"))), "", Registro.Item("Lote"))
                    ' Two zeros are appended to the text before padding, so an IvaRet of 1234
                    ' becomes "123400" and then "000000000123400", 15 characters.
                    respuesta += IIf((DBNull.Value.Equals(Registro.Item("IvaRet"))), "", (Registro.Item("IvaRet") & "00").ToString.PadLeft(15, "0"c))

                    objWriter.WriteLine(respuesta)
                    ' Moves the reader to the second result set. The While below reads detail rows
                    ' from it, not from the header set.
                    Registro.NextResult()
                    ' Detalles
                    While Registro.Read
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Tipo_documento_Proveedor"))), "", Registro.Item("Tipo_documento_Proveedor"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("RUC_del_Proveedor"))), "", Registro.Item("RUC_del_Proveedor"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Razón_Social_del_Proveedor"))), "", Registro.Item("Razón_Social_del_Proveedor"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("N_de_Proforma"))), "", Registro.Item("N_de_Proforma"))
                        ' The column name ends with a space, and the lookup must match it exactly.
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Código_bien_o_servicio "))), "", Registro.Item("Código_bien_o_servicio "))
                        ' Padding to 11 digits turns an account "12345" into "00000012345".
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Cuenta_Corriente_Proveedor"))), "", Registro.Item("Cuenta_Corriente_Proveedor").ToString.PadLeft(11, "0"c))
                        ' Same scheme as IvaRet: an amount of 500 becomes "50000" and then
                        ' "000000000050000".
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Importe_del_depósito"))), "", (Registro.Item("Importe_del_depósito") & "00").ToString.PadLeft(15, "0"c))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Código_Tipo_Operación"))), "", Registro.Item("Código_Tipo_Operación"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Periodo_Tributario"))), "", Registro.Item("Periodo_Tributario"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Tipo_comprobante"))), "", Registro.Item("Tipo_comprobante"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Serie_comprobante"))), "", Registro.Item("Serie_comprobante"))
                        strfila += IIf((DBNull.Value.Equals(Registro.Item("Número_comprobante"))), "", Registro.Item("Número_comprobante"))
                        ' Detail rows build up in one string, each ending with a line break. The
                        ' whole block is written by the single WriteLine after the loop.
                        strfila &= vbNewLine
                    End While
                    objWriter.WriteLine(strfila)
                    Registro.Close()
                    MsgBox("Archivo creado correctamente")
                Else
                    MsgBox("Sin datos para generar archivo de pago")
                    Registro.Close()
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al crear archivo de pago.")
        End Try
        ' Sits outside the Try, so the connection is closed after success, after "no data" and
        ' after a caught error alike.
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Shows the Debe and Haber cells as numbers with VELTEVIK_DecimalesMoneda decimals.
    ''' </summary>
    Private Sub DGVCuentas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCuentas.CellFormatting
        'Permite formatear los DataGrid
        Dim nombreCol = DGVCuentas.Columns(e.ColumnIndex).Name
        Try
            If nombreCol = "Debe" Or nombreCol = "Haber" Then

                ' A DBNull value fails both tests, because its ToString is empty, so it is left as
                ' is. Any other value goes to CDbl. If that throws, the empty Catch leaves the
                ' cell with its default display.
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    ' With VELTEVIK_DecimalesMoneda = 2, 1234.5 is shown as "1,234.50", using the
                    ' current culture's separators.
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same number format to the Debe1, Haber1, TotalDebe and TotalHaber columns of the
    ''' search grid, with the same null and error handling as DGVCuentas.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting  'Permite formatear los DataGrid
        Dim nombreCol = DGVBuscar.Columns(e.ColumnIndex).Name
        Try
            If nombreCol = "Debe1" Or nombreCol = "Haber1" Or nombreCol = "TotalDebe" Or nombreCol = "TotalHaber" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Formats only the Monto column, following the same rules as the other grid handlers.
    ''' </summary>
    Private Sub DGVTesoVI_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTesoVI.CellFormatting
        'Permite formatear los DataGrid
        Dim nombreCol = DGVTesoVI.Columns(e.ColumnIndex).Name
        Try
            If nombreCol = "Monto" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Formats MntTotal and MontoCredito the same way. Any conversion error is swallowed and the
    ''' cell keeps its default display.
    ''' </summary>
    Private Sub DGVDTE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVDTE.CellFormatting
        Dim nombre = DGVDTE.Columns(e.ColumnIndex).Name
        Try
            If nombre = "MntTotal" Or nombre = "MontoCredito" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dtUsuarios with a fresh table of movement-type flags for the current client and
    ''' user. On an error the message is shown and the table may be empty, which makes every later
    ''' BuscarAtrib call return False.
    ''' </summary>
    Private Sub BuscarAtribMovUsuario()
        Try
            Dim com As New SqlCommand
            dtUsuarios = New DataTable
            Abre_Coneccion(False)
            With com
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_ContTipoMovtoAtrib_Editar"
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario).SqlDbType = SqlDbType.VarChar
            End With
            Dim DA As New SqlDataAdapter(com)
            DA.Fill(dtUsuarios)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Reads the column named by TipoMovto from the first row and converts it with CBool. A missing
    ''' row or column, or a value CBool rejects, is caught silently. The function then ends without
    ''' a Return and yields the Boolean default, False.
    ''' </summary>
    Private Function BuscarAtrib(ByVal TipoMovto As String) As Boolean
        Dim Buscar As Boolean
        Try
            Buscar = CBool(dtUsuarios.Rows(0)(TipoMovto))
            Return Buscar
        Catch

        End Try

    End Function

    ''' <summary>
    ''' Plain holder of payment fields, all typed as String, with no behavior of its own.
    ''' </summary>
    Public Class ClassPago
        Public Property estado_pago As String
        Public Property codigo_pago As String
        Public Property glosa_tipo_documento As String
        Public Property rut_cliente As String
        Public Property nombre_cliente As String
        Public Property apellido_paterno_cliente As String
        Public Property apellido_materno_cliente As String
        Public Property monto_pesos As String
        Public Property monto_uf As String
        Public Property codigo_tipo_documento As String
        Public Property fecha_ingreso As String
        Public Property nro_documento As String
        Public Property cod_banco_deposito As String
        Public Property id_proyecto As String
        Public Property cod_proyecto As String
        Public Property nro_negocio As String
    End Class

    ''' <summary>
    ''' Returns True only when the account, looked up in the chart for the year of VELTEVIK_Fecha, has
    ''' cdocumento exactly "Si". An empty account number returns False without querying.
    ''' </summary>
    Private Function Carga_Cuenta(ByVal cuenta As String) As Boolean
        Carga_Cuenta = False
        If cuenta <> "" Then
            Abre_Coneccion(False)
            Dim Coman_Linea As New SqlClient.SqlCommand
            Dim dtreaderr As SqlClient.SqlDataReader = Nothing

            Try
                ' The year of VELTEVIK_Fecha is written into the command text as a number, while
                ' client, company and account are parameters.
                Coman_Linea.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa," & Year(VELTEVIK_Fecha) & ",@Cuenta")
                Coman_Linea.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                Coman_Linea.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                Coman_Linea.Parameters.AddWithValue("@Cuenta", cuenta)
                Coman_Linea.Connection = Conn
                dtreaderr = Coman_Linea.ExecuteReader
                If dtreaderr.Read Then
                    ' A null cdocumento is compared as "", so only a non-null value equal to "Si"
                    ' sets the result to True.
                    If IIf(DBNull.Value.Equals(dtreaderr.Item("cdocumento")), "", dtreaderr.Item("cdocumento").ToString) = "Si" Then
                        Carga_Cuenta = True
                    End If
                Else
                    Carga_Cuenta = False
                End If
            Finally
                ' Runs whether or not the query succeeded. There is no Catch, so a query exception
                ' still reaches the caller after the reader and connection are closed.
                If dtreaderr IsNot Nothing Then dtreaderr.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Returns True to let a payment go ahead and False to stop it. When the account in TxtCuenta
    ''' is not flagged by Carga_Cuenta, the result is True with no balance check. Otherwise the
    ''' ValidaVouchers option decides: "Total" blocks, "Parcial" asks the user, and any other value
    ''' allows.
    ''' </summary>
    Private Function Valida_Pago(ByVal TipoDoc As String, ByVal NroDoc As String, ByVal Rut As String, ByVal IdMovtoDet As String, ByVal Fecha As String) As Boolean
        Dim dtreaderr As SqlClient.SqlDataReader = Nothing
        Dim conAbierta As Boolean = False
        Try
            If Not Carga_Cuenta(TxtCuenta.Text) Then
                Valida_Pago = True
                Exit Function
            End If

            ' The option is read before this function opens the connection.
            Dim ValidaVou As String = Lee_Opciones("ValidaVouchers")
            Abre_Coneccion(False)
            conAbierta = True

            Dim Coman_Linea As New SqlClient.SqlCommand

            ' Val turns NroDoc and IdMovtoDet into numbers, so "12abc" becomes 12 and non-numeric
            ' text becomes 0. Year(Fecha) needs Fecha to be a date string it can convert.
            Coman_Linea.CommandText = String.Format("exec TORVEREX_contmovtodetalle_ChequeaSaldo @Cliente,@Empresa,@Cuenta,@TipoDoc," & Val(NroDoc) & ",@Rut," & Val(IdMovtoDet) & "," & Year(Fecha))
            Coman_Linea.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Coman_Linea.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Coman_Linea.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            Coman_Linea.Parameters.AddWithValue("@TipoDoc", TipoDoc)
            Coman_Linea.Parameters.AddWithValue("@Rut", Rut)
            Coman_Linea.Connection = Conn
            dtreaderr = Coman_Linea.ExecuteReader
            Dim saldo As Double
            ' If no row comes back, or an exception reaches the Catch, the function returns
            ' False.
            If dtreaderr.Read Then
                ' A blocked document stops payment in every mode. A DBNull Mensaje has an empty
                ' ToString, so it never matches here.
                If Not dtreaderr.Item("Mensaje").ToString.Contains("bloqueado para pago") Then
                    ' A null message means the row carries a balance, and a null saldo counts as
                    ' 0.
                    If DBNull.Value.Equals(dtreaderr.Item("Mensaje")) Then
                        saldo = IIf(DBNull.Value.Equals(dtreaderr.Item("saldo")), 0, dtreaderr.Item("Saldo"))
                        ' Example: with ValidaVou "Parcial", saldo 0 and the user answering Yes,
                        ' the result is True. Any nonzero saldo returns True in every mode.
                        If ValidaVou = "Total" And saldo = 0 Then
                            MsgBox("Documento Sin Saldo pendiente. No puede continuar")
                            Valida_Pago = False
                        ElseIf ValidaVou = "Parcial" And saldo = 0 Then
                            If (MsgBox("Documento Sin Saldo pendiente. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                                Valida_Pago = False
                            Else
                                Valida_Pago = True
                            End If
                        Else
                            Valida_Pago = True
                        End If
                    Else
                        ' "Documento no existe" and an empty message both let the payment proceed
                        ' without asking.
                        If (dtreaderr.Item("Mensaje").Equals("Documento no existe") Or dtreaderr.Item("Mensaje") = "") Then
                            Valida_Pago = True
                        Else
                            ' Any other message is handled by mode: "Total" shows it and blocks,
                            ' "Parcial" asks the user, and other option values allow.
                            If ValidaVou = "Total" Then
                                MsgBox(dtreaderr.Item("Mensaje").ToString, MsgBoxStyle.Information, "")
                                Valida_Pago = False
                            ElseIf ValidaVou = "Parcial" Then
                                If (MsgBox(dtreaderr.Item("Mensaje").ToString & ". ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                                    Valida_Pago = False
                                Else
                                    Valida_Pago = True
                                End If
                            Else
                                Valida_Pago = True
                            End If
                        End If
                    End If
                Else
                    MsgBox(dtreaderr.Item("Mensaje"), MsgBoxStyle.Critical, "No se puede pagar")
                    Valida_Pago = False
                End If
            End If
            dtreaderr.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        Finally
            ' Also covers the exception path. On success the reader was already closed just above.
            If dtreaderr IsNot Nothing Then dtreaderr.Close()
            ' conAbierta stays False on the early return after Carga_Cuenta, which already closed
            ' its own connection, so Cierra_Coneccion runs only when this function opened it.
            If conAbierta Then Cierra_Coneccion()
        End Try

    End Function

End Class
