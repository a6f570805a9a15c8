' Manages the detail lines of a financing plan (amount, due date, payment method, bank, paid
' amount) on the financing form, plus delete, print, notes and state actions for the plan header.
' A detail save runs in a fixed order: Grabar_Producto validates, GrabarDetalle calls the save
' procedure, Llena_Detalle reloads the grid, iniciarDatosLin resets the entry fields and
' totalPagado recomputes the totals. Dialog forms get their arguments through shared VELTEVIK_*
' globals set before ShowDialog, and some results are read back from those globals afterwards.
' KeyBuscar is shared state that Llena_Detalle uses to reposition the grid after a refresh. With
' Option Compare Text, string comparisons in this file such as TxtEstado.Text = "Terminado" ignore
' case.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Partial Public Class FormVIFinanciamientoE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the whole financing header: confirm first, then the in-use check, then the delete
    ''' procedure, then the audit note, then the form closes. If the procedure throws, the catch
    ''' closes the connection and shows the error, so no note is written and the form stays open.
    ''' </summary>
    Private Sub ButtonEliminar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        ' A result of "No" from Control_Eliminacion blocks the delete; any other result lets it
        ' proceed. Val turns non-numeric text into 0, so an empty id is checked as 0.
        If Control_Eliminacion(XIdTipodesde, Val(TxtIdFinanciamiento.Text)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Exit Sub

        End If

        Try

            Abre_Coneccion(False)


            Dim sqlConsult As New SqlCommand("TORVEREX_VIFinanciamientoCab_Eliminar", Conn)

            sqlConsult.CommandType = CommandType.StoredProcedure
            'Agregamos los parametros
            Dim ParamCodigo As New SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
            ' Val reads only the leading number: "125" gives 125, "12abc" gives 12, and "" gives
            ' 0.
            ParamCodigo.Value = Val(TxtIdFinanciamiento.Text)
            sqlConsult.Parameters.Add(ParamCodigo)


            sqlConsult.ExecuteReader()

            Cierra_Coneccion()

            ' Reached only when the delete raised no exception, so a note is logged only for
            ' deletes that ran.
            Graba_Notas(XIdTipodesde, TxtIdFinanciamiento.Text, "Eliminar", "Eliminar Financiamiento Nº" & TxtIdFinanciamiento.Text)

            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the audit-notes dialog for this record. The record type and id are put into shared
    ''' globals before the modal dialog is shown, and keys 3 and 4 are cleared so values left by an
    ''' earlier dialog are not carried over.
    ''' </summary>
    Private Sub ButtonNotas_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click


        Dim MiForm = New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        MiForm.ShowDialog()
    End Sub
    Public Sub iniciarDatosLin()
        Try

            comboTipoFinanciamiento.SelectedIndex = 0
            txtIdDetFinanciamiento.Text = 0
            totalUF.Text = 0
            TxtMontoPagado.Text = 0


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Grabar_Producto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grabar_Producto.Click
        Dim ValorIngresado As String = totalUF.Text
        Dim ValorConvertido As Integer
        ' Only the success flag is used; the number that was parsed is not used again.
        Dim Exito As Boolean = Double.TryParse(ValorIngresado, ValorConvertido)

        If Not Exito Then
            MsgBox("Ingrese Total UF valido")


        Else


            ' The text is compared with a number, so it is converted numerically, and "0" or
            ' "0.00" are both rejected.
            If totalUF.Text = 0 Then
                MsgBox("Ingrese Total UF valido")
            Else
                ' The line total must not be less than what was already paid. For example, 100
                ' against 40 passes, but 30 against 40 is refused.
                If CDbl(totalUF.Text) < CDbl(TxtMontoPagado.Text) Then
                    MsgBox("Monto Total Uf no puede ser menor a Total Pagado.")
                Else
                    If txttipodoc.Text.Trim() = "" Then
                        MsgBox("Ingrese Forma de Pago")

                    Else
                        ' The order matters: the reload shows the saved line, and iniciarDatosLin
                        ' then overwrites the id that GrabarDetalle wrote back with 0, so the next
                        ' save starts as a new line. totalPagado runs last so it sums the
                        ' refreshed grid.
                        GrabarDetalle()
                        Llena_Detalle()
                        iniciarDatosLin()
                        totalPagado()

                    End If

                End If

            End If
        End If
    End Sub
    Private Sub GrabarDetalle()
        Try

            Abre_Coneccion(False)

            Dim sqlConsult As New SqlCommand("TORVEREX_VIFinanciamientoDet_Grabar", Conn)


            sqlConsult.CommandType = CommandType.StoredProcedure


            Dim ParamIdFinanciamiento As New SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
            ParamIdFinanciamiento.Value = Val(TxtIdFinanciamiento.Text)
            sqlConsult.Parameters.Add(ParamIdFinanciamiento)

            Dim ParamNombreFinanciamiento As New SqlParameter("@NombreFinanciamiento", SqlDbType.VarChar, 50)
            ParamNombreFinanciamiento.Value = comboTipoFinanciamiento.Text
            sqlConsult.Parameters.Add(ParamNombreFinanciamiento)

            Dim ParamTipoMov As New SqlParameter("@TipoMov", SqlDbType.VarChar, 10)
            ParamTipoMov.Value = comboTipoFinanciamiento.Text
            sqlConsult.Parameters.Add(ParamTipoMov)

            Dim ParamValor As New SqlParameter("@Valor", SqlDbType.Money)
            ' CDbl throws on non-numeric text, and the catch below reports it. Grabar_Producto has
            ' already checked this field.
            ParamValor.Value = CDbl(totalUF.Text)
            sqlConsult.Parameters.Add(ParamValor)

            Dim ParamFechaVcto As New SqlParameter("@FechaVcto", SqlDbType.DateTime)
            ParamFechaVcto.Value = DTPFecha.Value
            sqlConsult.Parameters.Add(ParamFechaVcto)

            Dim ParamFormaPago As New SqlParameter("@FormaPago", SqlDbType.VarChar, 20)
            ParamFormaPago.Value = txttipodoc.Text
            sqlConsult.Parameters.Add(ParamFormaPago)

            Dim Paramvalorpagado As New SqlParameter("@Valorpagado", SqlDbType.Money)
            Paramvalorpagado.Value = CDbl((TxtMontoPagado.Text))
            sqlConsult.Parameters.Add(Paramvalorpagado)

            Dim ParamIdFinanciamientoDet As New SqlParameter("@IdFinanciamientoDet", SqlDbType.BigInt)
            ' Holds 0 after iniciarDatosLin and a row's id after editarDetalle, so the procedure
            ' receives the id of whichever line was loaded into the fields.
            ParamIdFinanciamientoDet.Value = Val(txtIdDetFinanciamiento.Text)
            sqlConsult.Parameters.Add(ParamIdFinanciamientoDet)

            Dim ParamUsuario As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
            ParamUsuario.Value = VELTEVIK_Usuario
            sqlConsult.Parameters.Add(ParamUsuario)

            Dim ParamIdFinanciamientoDetAct As New SqlParameter("@IdFinanciamientoDetAct", SqlDbType.Int)
            ParamIdFinanciamientoDetAct.Direction = ParameterDirection.Output
            sqlConsult.Parameters.Add(ParamIdFinanciamientoDetAct)

            Dim ParamEntidadFinanciera As New SqlParameter("@EntidadFinanciera", SqlDbType.VarChar, 20)
            ParamEntidadFinanciera.Value = ComboBanco.Text
            sqlConsult.Parameters.Add(ParamEntidadFinanciera)

            sqlConsult.ExecuteReader()

            Cierra_Coneccion()

            ' Copies the id reported by the procedure into the field. Grabar_Producto resets it
            ' right afterwards through iniciarDatosLin.
            txtIdDetFinanciamiento.Text = ParamIdFinanciamientoDetAct.Value

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the detail grid for the current header. It is skipped only when the id text is
    ''' exactly "0". AutoGenerateColumns is False, so only the columns defined in the designer are
    ''' shown, bound to the DataTable columns by name.
    ''' </summary>
    Private Sub Llena_Detalle()

        If TxtIdFinanciamiento.Text = "0" Then
        Else
            Try


            Abre_Coneccion(False)
            Dim cmd As New SqlDataAdapter("exec TORVEREX_VIFinanciamientoDet_Buscar @IdFinanciamiento", Conn)
            ' The id is sent as text made from Val, so an empty id field is sent as "0".
            cmd.SelectCommand.Parameters.AddWithValue("@IdFinanciamiento", CStr(Val(TxtIdFinanciamiento.Text)))
            Dim bli As New BindingSource
            Dim dt As New DataTable

            cmd.Fill(dt)
            bli.DataSource = dt
            DGVParametros.AutoGenerateColumns = False
            DGVParametros.DataSource = bli.DataSource
            DGVParametros.Refresh()


            Cierra_Coneccion()

            ' KeyBuscar is set by ButtonConBorrar and the treasury button. When it is non-zero,
            ' the grid is rebound to the BindingSource so the found position becomes the current
            ' row. BindingSource.Find returns -1 when no row matches, and in that case the grid is
            ' not scrolled.
            If KeyBuscar <> 0 Then
                Dim nPos As Integer = bli.Find("idDetFinanciamiento", KeyBuscar)
                bli.Position = nPos

                DGVParametros.DataSource = bli
                If nPos >= 0 Then
                    DGVParametros.FirstDisplayedScrollingRowIndex = nPos
                End If
            End If
            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Loads the selected row into the entry fields, then recalculates the totals.
    ''' </summary>
    Private Sub ButtonConEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConEditar.Click
        editarDetalle()
        totalPagado()
    End Sub
    ''' <summary>
    ''' Copies the current row into the entry fields, but only when a current cell exists and is
    ''' selected. The next Grabar_Producto then sends that row's IdDetFinanciamiento instead of 0.
    ''' Only FormaPago goes through ToString, so a DBNull there becomes empty text.
    ''' </summary>
    Public Sub editarDetalle()



        If Not IsNothing(DGVParametros.CurrentCell) Then

            If DGVParametros.CurrentCell.Selected = True Then
                txtIdDetFinanciamiento.Text = DGVParametros.Item("IdDetFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
                comboTipoFinanciamiento.Text = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                DTPFecha.Value = DGVParametros.Item("FechaVcto", DGVParametros.CurrentCell.RowIndex).Value
                totalUF.Text = DGVParametros.Item("Valor", DGVParametros.CurrentCell.RowIndex).Value
                txttipodoc.Text = DGVParametros.Item("FormaPago", DGVParametros.CurrentCell.RowIndex).Value.ToString
                TxtMontoPagado.Text = DGVParametros.Item("valorpagado", DGVParametros.CurrentCell.RowIndex).Value
                ComboBanco.Text = DGVParametros.Item("EntidadFinanciera", DGVParametros.CurrentCell.RowIndex).Value


            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads the same row as ButtonConEditar, but does not recalculate the totals.
    ''' </summary>
    Private Sub DGVParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParametros.DoubleClick
        editarDetalle()

    End Sub

    ''' <summary>
    ''' Deletes detail lines in one of two modes. If the current cell is selected, only that row is
    ''' deleted. Otherwise every row whose "Sel" checkbox is checked is deleted. Rows with a paid
    ''' amount above 0 are always refused. The early Exit Sub paths skip the reload and total update
    ''' at the end. With no current cell, the message is shown and the refresh still runs.
    ''' </summary>
    Private Sub ButtonConBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConBorrar.Click
        Dim ValorR As Double

        If Not IsNothing(DGVParametros.CurrentCell) Then

            If DGVParametros.CurrentCell.Selected = True Then
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If

                txtIdDetFinanciamiento.Text = DGVParametros.Item("IdDetFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value

                ' Stored so that Llena_Detalle searches for this id when it repositions the grid.
                KeyBuscar = Val(DGVParametros.Item("IdDetFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value)


                ' For example, a paid amount of 0 lets the delete go ahead, while 15.5 stops it
                ' before any database call.
                ValorR = DGVParametros.Item("valorpagado", DGVParametros.CurrentCell.RowIndex).Value
                If ValorR > 0 Then
                    MsgBox("No es posible eliminar registros con Montos Pagados ")
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Dim sqlConsult As New SqlCommand("TORVEREX_VIFinanciamientoDet_Eliminar", Conn)

                sqlConsult.CommandType = CommandType.StoredProcedure
                'Agregamos los parametros
                Dim ParamCodigo As New SqlParameter("@iddetfinanciamiento", SqlDbType.BigInt)
                ParamCodigo.Value = Val(txtIdDetFinanciamiento.Text)
                sqlConsult.Parameters.Add(ParamCodigo)
                ' A failed delete is only reported. The connection is still closed and the fields
                ' are still refreshed.
                Try
                    sqlConsult.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                Llena_Campos()


            Else
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If
                Dim primera As Boolean = False

                For Each row As DataGridViewRow In DGVParametros.Rows
                    ' Convert.ToBoolean(Nothing) returns False, so a checkbox cell that was never
                    ' set counts as unchecked.
                    Dim seleccion As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
                    If seleccion Then
                        ' Set for every checked row, even one later refused for having payments.
                        ' The "select a record" message therefore appears only when no row was
                        ' checked at all.
                        primera = True



                        txtIdDetFinanciamiento.Text = row.Cells("iddetfinanciamiento").Value.ToString()

                        ValorR = row.Cells("valorpagado").Value


                        ' A paid row gets its own message, and the loop goes on to the remaining
                        ' checked rows.
                        If ValorR > 0 Then
                            MsgBox("No es posible eliminar registros con Montos Pagados ")
                        Else

                            ' Each checked row opens and closes its own connection, so rows
                            ' deleted before a failure stay deleted.
                            Abre_Coneccion(False)

                            Dim sqlConsult As New SqlCommand("TORVEREX_VIFinanciamientoDet_Eliminar", Conn)

                            sqlConsult.CommandType = CommandType.StoredProcedure
                            'Agregamos los parametros
                            Dim ParamCodigo As New SqlParameter("@iddetfinanciamiento", SqlDbType.BigInt)
                            ParamCodigo.Value = Val(txtIdDetFinanciamiento.Text)
                            sqlConsult.Parameters.Add(ParamCodigo)
                            Try
                                sqlConsult.ExecuteReader()

                            Catch ex As Exception
                                MsgBox(ex.ToString)
                            End Try

                            Cierra_Coneccion()

                        End If

                    End If
                Next


                If primera = False Then

                    MsgBox("Debe seleccionar un registro.")
                    Exit Sub
                End If


                Llena_Campos()

            End If

        Else

            MsgBox("Debe seleccionar un registro.")

        End If

        Llena_Detalle()
        iniciarDatosLin()
        totalPagado()

    End Sub
    Public Sub totalPagado()
        Dim total As Double
        Dim valorpagado As Double
        For conta As Integer = 0 To DGVParametros.Rows.Count - 1
            total = total + DGVParametros.Rows(conta).Cells("Valor").Value
            valorpagado = valorpagado + DGVParametros.Rows(conta).Cells("Valorpagado").Value
        Next

        TxtTotalufs.Text = total
        Txt_totalpagado.Text = valorpagado
        txtTotalPesos.Text = CDbl(txttotalNegocio.Text) - CDbl(Txt_totalpagado.Text)
        TxtSaldoNegocio.Text = CDbl(txttotalNegocio.Text) - CDbl(TxtTotalufs.Text)

        ' Formats as N2, with two decimals and group separators. The next CDbl calls read these
        ' strings back, so the comparison below uses the rounded values.
        TxtTotalufs.Text = (CDbl(TxtTotalufs.Text)).ToString("N2")
        txttotalNegocio.Text = (CDbl(txttotalNegocio.Text)).ToString("N2")

        TxtSaldoNegocio.Text = (CDbl(TxtSaldoNegocio.Text)).ToString("N2")
        txtTotalPesos.Text = (CDbl(txtTotalPesos.Text)).ToString("N2")
        Txt_totalpagado.Text = (CDbl(Txt_totalpagado.Text)).ToString("N2")

        ' "Pagado" here means the line amounts reach the business total; the paid column is not
        ' part of this check.
        If CDbl(TxtTotalufs.Text) < CDbl(txttotalNegocio.Text) Then
            lblaviso.Text = "Total No Cuadra"
            lblaviso.ForeColor = Color.Red
            lblaviso.Visible = True
        ElseIf CDbl(TxtTotalufs.Text) >= CDbl(txttotalNegocio.Text) Then

            lblaviso.Text = "Pagado"
            lblaviso.ForeColor = Color.Blue
            lblaviso.Visible = True
        End If


    End Sub


    ''' <summary>
    ''' Prints the plan. The report file depends on the approval state: CF when TxtEstadoAprobado
    ''' equals aEstadoAprobado(2), SF otherwise. Every report table is pointed at the configured
    ''' server and database before the parameters are set and the viewer is shown modally. Any load
    ''' or logon error is shown and nothing is displayed.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim Rep As New ReportDocument
        Dim Frm As New FormInformes
        Dim RutaInforme As String
        RutaInforme = ""

        'RUTAS
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            RutaInforme = "\imp_AdmClientesFinanciamientoCF.rpt"
        Else
            RutaInforme = "\imp_AdmClientesFinanciamientoSF.rpt"
        End If


        'CONEXION CON TABLA
        Try
            Rep.Load(VELTEVIK_RutaInformes & RutaInforme)
            Rep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Rep.Refresh()
            Dim Connect As New ConnectionInfo
            Dim tabla As Table
            Dim logon As TableLogOnInfo


            For Each tabla In Rep.Database.Tables 'Recorre las tablas del informe
                Connect.ServerName = VELTEVIK_Conn_ftp
                Connect.DatabaseName = VELTEVIK_Conn_bdatos
                Connect.UserID = VELTEVIK_Conn_usuario
                Connect.Password = VELTEVIK_Conn_clave
                logon = tabla.LogOnInfo 'Selecciona la conexión de cada tabla
                logon.ConnectionInfo = Connect 'Se le asignan los parámetros de conexión
                tabla.ApplyLogOnInfo(logon) 'Termina con la tabla

                tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave


                ' Qualifies each table as database.dbo.table, so the report reads from the
                ' configured database and not from the one saved in the .rpt.
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name


            Next
            ' Parameters set more than once with the same name keep the value of the last call,
            ' and here the repeated values are identical.
            Rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rep.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rep.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rep.SetParameterValue("@CodProy", VELTEVIK_Proyecto)
            Rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rep.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rep.SetParameterValue("@IdTesoreria", TxtIdTesoreria.Text)

            Frm.CrystalReportViewer1.ReportSource = Rep
            Frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the glosa picker with key 11 in selection mode. Whatever VELTEVIK_varstr1 holds after
    ''' the dialog replaces the payment method, including the empty string set here before the call.
    ''' </summary>
    Private Sub ButtonAyudaFichas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFichas.Click

        Dim MiForm = New FormVIGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        MiForm.ShowDialog()
        txttipodoc.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Opens the states dialog for this record, passing the financing id as both the second and the
    ''' third key.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click

        Dim MiForm = New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdFinanciamiento.Text)
        MiForm.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click

        Dim MiForm = New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdFinanciamiento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdFinanciamiento.Text)
        ' VELTEVIK_LlaveActual4 is "No" only when the plan's status is "Terminado".
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        ' Cleared before the dialog so a value left by an earlier dialog cannot be read as this
        ' dialog's answer.
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        MiForm.ShowDialog()

        ' An empty result means no state was chosen. The plan is saved only when the state actually
        ' changed, and a note logged only when that save succeeded.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()

                If XGrabaOk Then Graba_Notas(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".   " & XIdTipodesde & " Nº" & TxtIdFinanciamiento.Text)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the treasury detail dialog with the plan's person, totals and admin numbers in shared
    ''' globals. The selected row's IdFinanciamiento is passed in LlaveActual2, or "" when no cell
    ''' is selected. CDbl reads the N2-formatted business total that totalPagado left.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDetalleTesoeria.Click

        Dim MiForm = New FormVITesoreriaB1
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdTesoreria.Text
        VELTEVIK_LlaveActual2 = ""
        If Not IsNothing(DGVParametros.CurrentCell) Then

            If DGVParametros.CurrentCell.Selected = True Then

                VELTEVIK_LlaveActual2 = DGVParametros.Item("IdFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
            End If
        End If

        VELTEVIK_LlaveActual3 = CDbl(txttotalNegocio.Text)
        VELTEVIK_LlaveActual4 = TxtIdPer.Text
        VELTEVIK_LlaveActual5 = TxtNombre.Text
        VELTEVIK_LlaveActual6 = TxtRut.Text
        VELTEVIK_LlaveActual7 = "Financiamiento"
        VELTEVIK_LlaveActual8 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual9 = Val(TxtNroAdmin.Text)
        ' Llena_Detalle later searches the idDetFinanciamiento column for this treasury-based
        ' value when it repositions the grid.
        KeyBuscar = Val(VELTEVIK_LlaveActual)
        VELTEVIK_varnum1 = CDbl(TxtTotal.Text)

        MiForm.ShowDialog()
        ' The treasury form returns the treasury id in VELTEVIK_LlaveActual10.
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual10
        ' Keys 5, 6, 8 and 9 are reset after the dialog so later dialogs do not receive this
        ' person's data.
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = 0
        VELTEVIK_LlaveActual9 = 0

        Llena_Detalle()
        iniciarDatosLin()
        totalPagado()

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub BuscarTesoreria()


    End Sub
End Class
