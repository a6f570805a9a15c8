' Loads one machine-contract record into the form, then its rate lines and the running totals.
' Llena_Campos reads the record through a stored procedure and copies each column into a control,
' turning DBNull into empty text. It then fills defaults for blank fields and formats the fuel and
' capacity figures to two decimals before calling Llena_Detalle and totalconsumobodega.
' Llena_Detalle binds the rate grid and calls Suma, which replaces the availability and
' consumption totals. Each step opens and closes the shared Conn itself, and Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEMaq
    Inherits System.Windows.Forms.Form

    Private Sub Llena_Campos()

        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_MaqContrato_editar @Cliente,@Empresa,@IdMaq")
        ' Prefixing "" turns a Nothing client or company into an empty string, so the parameter
        ' still gets a value.
        cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' The id typed in the box picks the record, and the stored IdMaq then overwrites the box.
        cmd.Parameters.AddWithValue("@IdMaq", Me.TxtIdMaq.Text)
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        Try
        ' If no row comes back, the controls keep their earlier values, but the label, the detail
        ' grid and the totals below still run.
        If dr.Read Then
            ' IIf evaluates both branches, so each column is read twice, and the Object result is
            ' converted to text when it is assigned.
            TxtIdMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdMaq")), "", dr.Item("IdMaq"))
            TxtObra.Text = IIf(System.DBNull.Value.Equals(dr.Item("Obra")), "", dr.Item("Obra"))
            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("Idper")), "", dr.Item("Idper"))
            TxtRut.Text = IIf(System.DBNull.Value.Equals(dr.Item("Rut")), "", dr.Item("Rut"))
            TxtNroMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroMaq")), "", dr.Item("NroMaq"))
            ComboEstadoMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoMaq")), "", dr.Item("EstadoMaq"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(dr.Item("Notas")), "", dr.Item("Notas"))
            TxtIdrec.Text = IIf(System.DBNull.Value.Equals(dr.Item("idrec")), "", dr.Item("idrec"))
            txtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
            ' Factor falls back to "1", not an empty string, unlike the other fields.
            TxtFactor.Text = IIf(System.DBNull.Value.Equals(dr.Item("Factor")), "1", dr.Item("Factor"))
            TxtPatente.Text = IIf(System.DBNull.Value.Equals(dr.Item("Patente")), "", dr.Item("Patente"))
            txtOperador.Text = IIf(System.DBNull.Value.Equals(dr.Item("Operador")), "", dr.Item("Operador"))
            TxtMarca.Text = IIf(System.DBNull.Value.Equals(dr.Item("Marca")), "", dr.Item("Marca"))
            TxtModelo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Modelo")), "", dr.Item("Modelo"))
            TxtSigla.Text = IIf(System.DBNull.Value.Equals(dr.Item("Sigla")), "", dr.Item("Sigla"))
            ComboCombustible.Text = IIf(System.DBNull.Value.Equals(dr.Item("Combustible")), "", dr.Item("Combustible"))
            TxtLitrosInicial.Text = IIf(System.DBNull.Value.Equals(dr.Item("LitrosInicial")), "", dr.Item("LitrosInicial"))
            TxtConsumo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Consumo")), "", dr.Item("Consumo"))
            TxtLitroActual.Text = IIf(System.DBNull.Value.Equals(dr.Item("LitroActual")), "", dr.Item("LitroActual"))
            TxtRendimiento.Text = IIf(System.DBNull.Value.Equals(dr.Item("Rendimiento")), "", dr.Item("Rendimiento"))
            DTPFIngreso.Text = IIf(System.DBNull.Value.Equals(dr.Item("FIngreso")), "", dr.Item("FIngreso"))
            TxtNumGuia.Text = IIf(System.DBNull.Value.Equals(dr.Item("NumGuia")), "", dr.Item("NumGuia"))
            TxtTotalDispo.Text = IIf(System.DBNull.Value.Equals(dr.Item("TotalDispo")), "", dr.Item("TotalDispo"))
            TxtValorDispo.Text = IIf(System.DBNull.Value.Equals(dr.Item("ValorDispo")), "", dr.Item("ValorDispo"))
            TxtPunitProm.Text = IIf(System.DBNull.Value.Equals(dr.Item("PunitProm")), "", dr.Item("PunitProm"))
            DTPFechaDevol.Text = IIf(System.DBNull.Value.Equals(dr.Item("FechaDevol")), "", dr.Item("FechaDevol"))
            TxtNotasDevol.Text = IIf(System.DBNull.Value.Equals(dr.Item("NotasDevol")), "", dr.Item("NotasDevol"))
            TxtNumGuiaDevol.Text = IIf(System.DBNull.Value.Equals(dr.Item("NumGuiaDevol")), "", dr.Item("NumGuiaDevol"))
            ComboTipoMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("TipoMaquina")), "", dr.Item("TipoMaquina"))
            TxtUniCapa.Text = IIf(System.DBNull.Value.Equals(dr.Item("UniCapacidad")), "", dr.Item("UniCapacidad"))
            TxtCapacidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("Capacidad")), "", dr.Item("Capacidad"))
            TxtRazonSocial.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombrePer")), "", dr.Item("NombrePer"))
            ' Eight fields are joined with single spaces, so a blank field leaves a double space,
            ' e.g. "X  Y" when the middle field is empty.
            TxtTodo.Text = TxtRazonSocial.Text & " " & txtNombre.Text & " " & TxtUnidad.Text & " " & TxtMarca.Text & " " & TxtModelo.Text & " " & TxtPatente.Text & " " & TxtSigla.Text & " " & TxtNroMaq.Text
            TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoAprobado")), "", dr.Item("EstadoAprobado"))

            ' Blank status fields take the first entry of their option arrays.
            If TxtEstadoAprobado.Text = "" Then TxtEstadoAprobado.Text = aEstadoAprobado(0)
            If ComboEstadoMaq.Text = "" Then ComboEstadoMaq.Text = aEstadoMaq(0)

            ' A stored 1900-01-01 date is treated as "no date" and replaced by VELTEVIK_Fecha. The
            ' comparison converts the string literal to a Date.
            If DTPFIngreso.Value = "1-1-1900" Then DTPFIngreso.Value = VELTEVIK_Fecha
            ' This literal is written differently from the one above, but both name 1 January
            ' 1900.
            If DTPFechaDevol.Value = "01-01-1900" Then DTPFechaDevol.Value = VELTEVIK_Fecha

            ' Billing period and minimum type default to fixed positions in their arrays, and the
            ' extra-cost combos default to "No".
            If ComboPeriodoFac.Text = "" Then ComboPeriodoFac.Text = aPeriodoFac(3)
            If ComboTipoMinimo.Text = "" Then ComboTipoMinimo.Text = aTipoMinimo(2)

            If ComboCCombustible.Text = "" Then ComboCCombustible.Text = "No"
            If ComboCAlojamiento.Text = "" Then ComboCAlojamiento.Text = "No"
            If ComboCColacion.Text = "" Then ComboCColacion.Text = "No"

            If ComboCMovilizacion.Text = "" Then ComboCMovilizacion.Text = "No"
            If ComboCFlete.Text = "" Then ComboCFlete.Text = "No"

            If ComboPeriodoFac.Text = "" Then ComboPeriodoFac.Text = aPeriodoFac(2)
            If TxtCantMinimo.Text = 0 Then TxtCantMinimo.Text = 0

            ' Blank numeric boxes become 0, so the IsNumeric checks below pass and these fields
            ' show a formatted zero.
            If TxtLitrosInicial.Text = "" Then TxtLitrosInicial.Text = 0
            If TxtConsumo.Text = "" Then TxtConsumo.Text = 0

            If TxtLitroActual.Text = "" Then TxtLitroActual.Text = 0
            If TxtNumGuia.Text = "" Then TxtNumGuia.Text = 0
            If TxtTotalDispo.Text = "" Then TxtTotalDispo.Text = 0

            If TxtValorDispo.Text = "" Then TxtValorDispo.Text = 0
            If TxtPunitProm.Text = "" Then TxtPunitProm.Text = 0
            If TxtNumGuiaDevol.Text = "" Then TxtNumGuiaDevol.Text = 0
            If TxtRendimiento.Text = "" Then TxtRendimiento.Text = 0
            If TxtCapacidad.Text = "" Then TxtCapacidad.Text = 0

            If TxtLitroActual.Text = 0 Then TxtLitroActual.Text = 0

            ' "N2" uses the current culture's separators, e.g. 1234.5 becomes "1,234.50" under
            ' en-US; that text is still numeric, so formatting it again gives the same result.
            If IsNumeric(TxtLitrosInicial.Text) = True Then TxtLitrosInicial.Text = CDbl(TxtLitrosInicial.Text).ToString("N2")
            If IsNumeric(TxtConsumo.Text) = True Then TxtConsumo.Text = CDbl(TxtConsumo.Text).ToString("N2")

            If IsNumeric(TxtLitroActual.Text) = True Then TxtLitroActual.Text = CDbl(TxtLitroActual.Text).ToString("N2")
            If IsNumeric(TxtRendimiento.Text) = True Then TxtRendimiento.Text = CDbl(TxtRendimiento.Text).ToString("N2")
            If IsNumeric(TxtCapacidad.Text) = True Then TxtCapacidad.Text = CDbl(TxtCapacidad.Text).ToString("N2")

        End If
        Finally
        ' Closing here releases the reader and connection even when a column name is missing and
        ' dr.Item throws, before the later steps open Conn again.
        dr.Close()
        Cierra_Coneccion()
        End Try

        ' The quantity caption carries the unit, e.g. Unidad "Horas" gives "Cantidad(Horas)".
        Label29.Text = "Cantidad(" & TxtUnidad.Text & ")"

        ' Suma, reached through Llena_Detalle, overwrites TxtTotalDispo and TxtValorDispo, so the
        ' values loaded from the record above are replaced.
        Llena_Detalle()
        totalconsumobodega()

    End Sub

    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        ' Val keeps only the leading number of the id text, e.g. "12abc" gives 12 and an empty box
        ' gives 0, and that number is placed in the SQL text.
        Dim da As New SqlDataAdapter("exec TORVEREX_maqcontratotarifas_buscar " & Val(TxtIdMaq.Text), Conn)
        Dim bs As New BindingSource()
        Dim tbl As New DataTable()

        da.Fill(tbl)

        bs.DataSource = tbl
        ' The grid is bound straight to the table here; it is rebound to the BindingSource only
        ' when a row must be located.
        DGVTarifas.DataSource = bs.DataSource
        Cierra_Coneccion()

        ' A nonzero KeyBuscar names an IdMaqDet row to select and scroll to.
        If Me.KeyBuscar <> 0 Then
            Dim indice As Int32
            indice = bs.Find("IdMaqDet", Me.KeyBuscar)
            bs.Position = indice
            DGVTarifas.DataSource = bs
            ' Find returns -1 when no row matches, and in that case the grid is not scrolled.
            If indice >= 0 Then DGVTarifas.FirstDisplayedScrollingRowIndex = indice
        End If
        ' Totals are recomputed after each reload of the grid.
        Suma()
    End Sub

    Private Sub Suma()
        Dim cmd As SqlCommand

        Dim SQLs As String
        ' The procedure name starts the batch, so SQL Server runs it without EXEC.
        SQLs = "TORVEREX_maqcontratotarifas_Sumar " & Val(TxtIdMaq.Text)

        Abre_Coneccion(False)
        cmd = New SqlCommand
        cmd.CommandText = SQLs
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            ' Here a null total becomes 0, not an empty string, so the IsNumeric formatting below
            ' always has a number.
            Me.TxtTotalDispo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Cantidad")), 0, dr.Item("Cantidad"))
            Me.TxtValorDispo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Valor")), 0, dr.Item("Valor"))
            Me.txtCantConsumo.Text = IIf(System.DBNull.Value.Equals(dr.Item("CantConsumo")), 0, dr.Item("CantConsumo"))
            Me.txtValConsumo.Text = IIf(System.DBNull.Value.Equals(dr.Item("ValConsumo")), 0, dr.Item("ValConsumo"))
            Me.txtSaldoCantidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("SaldoCant")), 0, dr.Item("SaldoCant"))
            Me.txtSaldoValor.Text = IIf(System.DBNull.Value.Equals(dr.Item("SaldoValor")), 0, dr.Item("SaldoValor"))
        End If

        ' This formatting also runs when no row was read, reformatting whatever the boxes already
        ' held.
        If IsNumeric(TxtTotalDispo.Text) = True Then TxtTotalDispo.Text = CDbl(TxtTotalDispo.Text).ToString("N2")
        If IsNumeric(TxtValorDispo.Text) = True Then TxtValorDispo.Text = CDbl(TxtValorDispo.Text).ToString("N2")
        If IsNumeric(txtCantConsumo.Text) = True Then txtCantConsumo.Text = CDbl(txtCantConsumo.Text).ToString("N2")
        If IsNumeric(txtValConsumo.Text) = True Then txtValConsumo.Text = CDbl(txtValConsumo.Text).ToString("N2")
        If IsNumeric(txtSaldoCantidad.Text) = True Then txtSaldoCantidad.Text = CDbl(txtSaldoCantidad.Text).ToString("N2")

        If IsNumeric(txtSaldoValor.Text) = True Then txtSaldoValor.Text = CDbl(txtSaldoValor.Text).ToString("N2")
        Cierra_Coneccion()
    End Sub
End Class
