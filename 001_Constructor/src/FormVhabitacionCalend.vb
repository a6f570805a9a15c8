' Shows a room calendar for a date range, filling the grid from a stored procedure in which every
' column after the first two is a date. Dates stored in mconversionmoneda with an empty moneda and
' valorpesos 1 shade their matching column light gray, and RESERVADO cells in unshaded columns
' turn yellow. Double-clicking a date cell looks up an order header covering that room and date,
' puts its id in VELTEVIK_LlaveActual and opens FormVNotaVentaE modally for editing. Every query
' opens and closes the shared Conn through Abre_Coneccion and Cierra_Coneccion, and reads client
' and company from the shared VELTEVIK_ values.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor

Public Class FormVhabitacionCalend
    ''' <summary>
    ''' Takes a copy of VELTEVIK_AccionActual at load, so setting the shared value to "Editar" on a
    ''' double-click does not change this field.
    ''' </summary>
    Public MOD_AccionActual As String
    Private Sub FormEParidades_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEParidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEParidades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Must run before buscar so the first search covers the default seven-day range.
        Inicia_campos()
        Inicia_Usuario()
        buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

    End Sub

    Private Sub buscar()
        Dim cmd As String
        Try
            Abre_Coneccion(False)

            cmd = "exec torverex_zhabitacioncalendario_buscar @cliente, @empresa, @desde, @hasta"
            Dim DS1 As New DataSet
            Dim DA1 As New SqlDataAdapter(cmd, Conn)
            DA1.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            DA1.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            ' CStr formats the date with the current culture, so the procedure receives text
            ' rather than a typed date.
            DA1.SelectCommand.Parameters.AddWithValue("@desde", CStr(DTPDesde.Value))
            DA1.SelectCommand.Parameters.AddWithValue("@hasta", CStr(DTPHasta.Value))
            ' The table name only links this Fill to the lookup on the next line.
            DA1.Fill(DS1, "ConvMoneda")

            DGVBuscar.DataSource = DS1.Tables("ConvMoneda")
            DGVBuscar.Refresh()
            ' Shading needs loaded columns, so it is skipped when the search returns no rows.
            If DGVBuscar.RowCount > 0 Then
                aplicarferiados()
            End If
        Catch ex As Exception

            MsgBox("No Es Posible Actualizar")
        End Try
        ' Runs after the Try block, so the connection is also closed after a failure that showed
        ' the message.
        Cierra_Coneccion()
    End Sub
    Private Sub aplicarferiados()

        Dim cmd As SqlCommand

        Dim lector As SqlDataReader
        Dim feriado As String
        Dim fe As String
        ' The first two columns hold id and ubicacion, so with no date columns there is nothing to
        ' shade.
        If DGVBuscar.ColumnCount > 2 Then
            Abre_Coneccion(False)
            cmd = New SqlCommand
            cmd.CommandText = String.Format("select fecha from mconversionmoneda where cliente = @cliente and empresa = @empresa  and moneda = '' and valorpesos = 1 and fecha between @desde and @hasta")
            cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            ' @desde drops the time, while @hasta keeps it, so the between range runs from
            ' midnight of the start day up to the exact end time.
            cmd.Parameters.AddWithValue("@desde", DTPDesde.Value.Date.ToString)
            cmd.Parameters.AddWithValue("@hasta", DTPHasta.Value.ToString)
            cmd.Connection = Conn
            lector = cmd.ExecuteReader()

            While lector.Read()
                ' IIf evaluates both branches, so the value is read even when it is null, and a
                ' null fecha becomes an empty string.
                fe = IIf(DBNull.Value.Equals(lector.Item("fecha")), "", lector.Item("fecha"))
                If fe <> "" Then

                    ' The grid's date columns use "-" as the separator, so a value such as
                    ' dd/mm/yyyy becomes the column name dd-mm-yyyy, and the names must match
                    ' exactly.
                    DGVBuscar.Columns(Replace(fe, "/", "-")).DefaultCellStyle.BackColor = Color.LightGray

                End If

            End While
            lector.Close()
            Cierra_Coneccion()


            For i = 2 To DGVBuscar.ColumnCount - 1
                feriado = DGVBuscar.Columns(i).Name.ToString
                For Each row As DataGridViewRow In DGVBuscar.Rows
                    ' Option Compare Text makes this comparison case-insensitive.
                    If row.Cells(i).Value.ToString = "RESERVADO" Then
                        ' A gray column stays gray, so only reserved cells on unshaded dates are
                        ' marked yellow.
                        If DGVBuscar.Columns(i).DefaultCellStyle.BackColor <> Color.LightGray Then
                            row.Cells(i).Style.BackColor = Color.Yellow
                        End If
                    End If

                Next

            Next
        End If
    End Sub
    Private Sub Inicia_campos()
        ' The end is seven days after the start's date at midnight, whatever the start's time of
        ' day.
        DTPHasta.Value = DTPDesde.Value.Date.AddDays(7)
        DGVBuscar.MultiSelect = False
    End Sub
    Private Sub Inicia_Usuario()

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

    End Sub


    ''' <summary>
    ''' Writes a row with an empty moneda and ValorPesos set to Indice, so Indice 1 makes that date
    ''' match the shading query in aplicarferiados.
    ''' </summary>
    Private Sub Grabar(ByVal Fecha As String, ByVal Indice As Integer)
        Dim cmd As SqlCommand
        Try

            Abre_Coneccion(False)

            cmd = New SqlCommand("TORVEREX_mconversionmoneda_Grabar", Conn)
            'pasa parametros a procedimiento
            cmd.CommandType = CommandType.StoredProcedure

            Dim cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(cliente)

            Dim empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(empresa)

            Dim moneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            moneda.Value = ""
            cmd.Parameters.Add(moneda)

            Dim fecha1 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            fecha1.Value = Fecha
            cmd.Parameters.Add(fecha1)

            Dim ValorPesos As New SqlParameter("@ValorPesos", SqlDbType.Money)
            ValorPesos.Value = CDbl(Indice)
            cmd.Parameters.Add(ValorPesos)

            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub DGVBuscar_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVBuscar.DataError
    End Sub


    Private Sub DGVBuscar_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellDoubleClick
        Dim feriado As String
        Dim habitacion As String
        Dim formnventae As New FormVNotaVentaE
        Dim cmd As SqlCommand

        Dim lector As SqlDataReader
        ' Header clicks give an index of -1 and are ignored, as are the id and ubicacion columns.
        If IsNothing(DGVBuscar.CurrentCell) = False AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 2 Then

            If DGVBuscar.CurrentCell.Selected Then
                feriado = DGVBuscar.Columns(e.ColumnIndex).Name.ToString
                ' The room comes from the ubicacion column of the clicked row, and the date comes
                ' from the clicked column's name.
                habitacion = DGVBuscar.Item("ubicacion", e.RowIndex).Value.ToString
                'Ahora busca una cabeza que este cursando la fecha de la columna

                Abre_Coneccion(False)
                cmd = New SqlCommand
                ' top 1 has no ORDER BY, so when several headers cover the date for that room,
                ' which one is returned is not fixed.
                cmd.CommandText = String.Format("select top 1 b.IdOCabeza from ventaocdetalle a, ventaoccabeza b where a.IdOCabeza = b.IdOCabeza  and b.cliente = @cliente and b.empresa = @empresa and @fecha between a.desde and a.Hasta  and habitacion = @habitacion")
                cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                cmd.Parameters.AddWithValue("@fecha", feriado)
                cmd.Parameters.AddWithValue("@habitacion", habitacion)
                cmd.Connection = Conn
                lector = cmd.ExecuteReader()

                'Buscar si la columna tiene alguna cabeza asociada.
                If lector.Read() Then
                    ' A null id becomes "0" and no match sets 0, and in both cases the form still
                    ' opens with that key.
                    VELTEVIK_LlaveActual = IIf(DBNull.Value.Equals(lector.Item("IdOCabeza")), "0", lector.Item("IdOCabeza"))
                Else
                    VELTEVIK_LlaveActual = 0
                End If
                lector.Close()
                Cierra_Coneccion()


                ' The opened form reads this shared action, and ShowDialog blocks until it closes.
                VELTEVIK_AccionActual = "Editar"
                formnventae.ShowDialog()
            End If
        End If
        ' Disposes the form whether or not it was shown.
        formnventae.Dispose()
    End Sub
End Class
