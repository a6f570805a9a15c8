' Posts customer payments from the DTE grid into an accounting movement, and lets the user flag
' rows in the DTE and VI treasury grids as already moved without posting them. For posting, each
' checked DGVDTE row becomes a debit line and then a credit line for the same MontoCredito. Both
' lines are written by one stored procedure against the movement id in TxtIdMovto, and the source
' payment detail is then marked through a second procedure. Values pass through form-level Y* and
' x* variables, and each database call opens the shared Conn with Abre_Coneccion and closes it
' with Cierra_Coneccion. Each handler that changes data ends by re-running Suma, Llena_Campos,
' Buscar and the search for its own grid.
Imports System.Data.SqlClient

Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in this order: the grid has rows, at least one SelDte box is ticked, and
    ''' then, for each marked row, the header is saved and both accounts are chosen. An Exit Sub
    ''' from any of these checks also skips the refresh calls at the end.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInsertaSelcDTE.Click

        If Me.DGVDTE.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If

        Dim Marcados As Boolean = False

        ' This first pass only looks for one ticked box and stops at the first it finds. A cell
        ' value of Nothing converts to False, so rows never touched count as unmarked.
        For Each Fila As DataGridViewRow In DGVDTE.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelDte").Value)
            If CheckBoxCell = True Then
                Marcados = True
                Exit For
            End If
        Next

        If Marcados = False Then
            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub
        End If

        For Each Fila As DataGridViewRow In DGVDTE.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelDte").Value)
            If CheckBoxCell = True Then
                ' Val gives 0 for an empty or non-numeric TxtIdMovto, which is read as "header not
                ' saved yet". The first marked row meets this check before any insert, so nothing
                ' is written when it fails.
                If Val(TxtIdMovto.Text) = 0 Then
                    MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
                    Exit Sub
                Else
                    ' The combo boxes do not change inside the loop, so in practice this also
                    ' stops at the first marked row, before any insert.
                    If CbCuentaDebeDTE.Text = "" Or CbCuentaheberDTE.Text = "" Then
                        MsgBox("Debe seleccionar Cuentas Debe y Haber")
                        Exit Sub
                    End If
                    Try
                        'DEBE
                        yCuentadEBE = Me.CbCuentaDebeDTE.SelectedValue
                        ' On the debit side the classifier, person and RUT are left empty.
                        ' Document type and number come from the payment (TipoPago, Numero), and
                        ' both the document date and the due date take the row's FActualiza. Val
                        ' keeps only the leading number of Numero, so "5531" gives 5531 and text
                        ' with no leading digits gives 0.
                        yClasificadorDebe = ""
                        YTipoDocBebe = Fila.Cells("TipoPago").Value.ToString
                        YNroDocDebe = Val(Fila.Cells("Numero").Value.ToString)
                        YfechaDocDebe = Fila.Cells("FActualiza").Value.ToString
                        YfechaVctoDebe = Fila.Cells("FActualiza").Value.ToString
                        YIdLibroCabezaDebe = 0
                        YIdperDebe = 0
                        YrutDebe = ""
                        YcresultadoDebe = ""
                        ' Example: with TipoDocDTE "Factura", Folio 120, TipoPago "Cheque", Numero
                        ' 5531 and Banco "B1", the text is "Deposito Factura N° 120 Con
                        ' Cheque:5531_B1".
                        YglosaDebe = "Deposito " + Fila.Cells("TipoDocDTE").Value.ToString + " N° " + Fila.Cells("Folio").Value.ToString + " Con " + Fila.Cells("TipoPago").Value.ToString + ":" + Fila.Cells("Numero").Value.ToString + "_" + Fila.Cells("Banco").Value.ToString
                        ' Both lines carry the same MontoCredito, once as debe and once as haber,
                        ' so the pair balances. For 150000, the first line gets debe 150000 and
                        ' haber 0, and the second gets debe 0 and haber 150000.
                        Ymontodebe = Fila.Cells("MontoCredito").Value.ToString
                        ' The debit line refers to the payment detail (IdDetalle), while the
                        ' credit line refers to the DTE header (IdDteCabeza).
                        YIdLibroRefDebe = Val(Fila.Cells("IdDetalle").Value.ToString)

                        'HABER
                        yCuentah = Me.CbCuentaheberDTE.SelectedValue
                        ' The credit side reuses the debit side's document type, number and dates.
                        ' It differs in account, text and reference, and it carries the customer:
                        ' IdPerDTE as the person and RUTRecep as the RUT.
                        yClasificadorh = ""
                        YTipoDoch = Fila.Cells("TipoPago").Value.ToString
                        YNroDoch = Val(Fila.Cells("Numero").Value.ToString)
                        YfechaDoch = Fila.Cells("FActualiza").Value.ToString
                        YfechaVctoh = Fila.Cells("FActualiza").Value.ToString
                        YIdLibroCabezah = 0
                        YIdperh = Val(Fila.Cells("IdPerDTE").Value)
                        Yruth = Fila.Cells("RUTRecep").Value.ToString
                        Ycresultadoh = ""
                        ' With the same example row, the text is "Pago Cliente con
                        ' Cheque_5531_B1".
                        Yglosah = "Pago Cliente con " + Fila.Cells("TipoPago").Value.ToString + "_" + Fila.Cells("Numero").Value.ToString + "_" + Fila.Cells("Banco").Value.ToString
                        Ymontoh = Fila.Cells("MontoCredito").Value.ToString
                        YIdLibroRefh = Val(Fila.Cells("IdDteCabeza").Value.ToString)

                        ' Each of the three database calls for a row opens and closes the
                        ' connection on its own, so the debit line is written before the credit
                        ' line is attempted.
                        Abre_Coneccion(False)
                        Dim cmd As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                        cmd.CommandType = CommandType.StoredProcedure
                        Dim ParamIdMovtoDet As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                        ' @IdMovtoDet is sent as 0, and the id of the written line is read back
                        ' from the output parameter @IdMovtoDetAct.
                        ParamIdMovtoDet.Value = 0
                        cmd.Parameters.Add(ParamIdMovtoDet)
                        Dim ParamIdMovto As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idmovto", SqlDbType.BigInt)
                        ParamIdMovto.Value = Val(Me.TxtIdMovto.Text)
                        cmd.Parameters.Add(ParamIdMovto)
                        Dim Paramcuenta As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                        Paramcuenta.Value = yCuentadEBE
                        cmd.Parameters.Add(Paramcuenta)
                        Dim Paramcc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                        Paramcc.Value = yClasificadorDebe
                        cmd.Parameters.Add(Paramcc)
                        Dim Paramtipodoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                        Paramtipodoc.Value = YTipoDocBebe
                        cmd.Parameters.Add(Paramtipodoc)
                        Dim ParamNroDoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
                        ParamNroDoc.Value = YNroDocDebe
                        cmd.Parameters.Add(ParamNroDoc)
                        Dim ParamFechaDoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                        ParamFechaDoc.Value = YfechaDocDebe
                        cmd.Parameters.Add(ParamFechaDoc)
                        Dim ParamFechaVence As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                        ParamFechaVence.Value = YfechaVctoDebe
                        cmd.Parameters.Add(ParamFechaVence)
                        Dim ParamIdLibroCabeza As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                        ParamIdLibroCabeza.Value = YIdLibroCabezaDebe
                        cmd.Parameters.Add(ParamIdLibroCabeza)
                        Dim ParamIdper As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
                        ParamIdper.Value = YIdperDebe
                        cmd.Parameters.Add(ParamIdper)
                        Dim Paramrut As SqlClient.SqlParameter = New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
                        Paramrut.Value = YrutDebe
                        cmd.Parameters.Add(Paramrut)
                        Dim Paramcres As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                        Paramcres.Value = YcresultadoDebe
                        cmd.Parameters.Add(Paramcres)
                        Dim Paramglosa As SqlClient.SqlParameter = New SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 50)
                        Paramglosa.Value = YglosaDebe
                        cmd.Parameters.Add(Paramglosa)
                        Dim ParamDebe As SqlClient.SqlParameter = New SqlClient.SqlParameter("@debe", SqlDbType.Money)
                        ParamDebe.Value = Ymontodebe
                        cmd.Parameters.Add(ParamDebe)
                        Dim ParamHaber As SqlClient.SqlParameter = New SqlClient.SqlParameter("@haber", SqlDbType.Money)
                        ParamHaber.Value = 0
                        cmd.Parameters.Add(ParamHaber)
                        Dim ParamIdLibroRef As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                        ParamIdLibroRef.Value = YIdLibroRefDebe
                        cmd.Parameters.Add(ParamIdLibroRef)

                        'Parametro recupera el identity que se inserto
                        Dim ParamIdentity As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                        ParamIdentity.Direction = ParameterDirection.Output
                        cmd.Parameters.Add(ParamIdentity)

                        cmd.ExecuteReader()
                        Cierra_Coneccion()
                        ' xidmovtodet now holds the id returned for the debit line.
                        xidmovtodet = ParamIdentity.Value

                        'ABONO
                        Abre_Coneccion(False)
                        ' This command repeats the debit one parameter for parameter, using the h
                        ' variables and with debe and haber swapped.
                        Dim cmd1 As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                        cmd1.CommandType = CommandType.StoredProcedure

                        Dim ParamIdMovtoDet1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                        ParamIdMovtoDet1.Value = 0
                        cmd1.Parameters.Add(ParamIdMovtoDet1)
                        Dim ParamIdMovto1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idmovto", SqlDbType.BigInt)
                        ParamIdMovto1.Value = Val(Me.TxtIdMovto.Text)
                        cmd1.Parameters.Add(ParamIdMovto1)
                        Dim ParamCuenta1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                        ParamCuenta1.Value = yCuentah
                        cmd1.Parameters.Add(ParamCuenta1)
                        Dim ParamCc1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                        ParamCc1.Value = yClasificadorh
                        cmd1.Parameters.Add(ParamCc1)
                        Dim ParamTipodoc1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                        ParamTipodoc1.Value = YTipoDoch
                        cmd1.Parameters.Add(ParamTipodoc1)
                        Dim ParamNroDoc1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
                        ParamNroDoc1.Value = YNroDoch
                        cmd1.Parameters.Add(ParamNroDoc1)
                        Dim ParamFechaDoc1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                        ParamFechaDoc1.Value = YfechaDoch
                        cmd1.Parameters.Add(ParamFechaDoc1)
                        Dim ParamFechaVence1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                        ParamFechaVence1.Value = YfechaVctoh
                        cmd1.Parameters.Add(ParamFechaVence1)
                        Dim ParamIdLibroCabeza1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                        ParamIdLibroCabeza1.Value = YIdLibroCabezah
                        cmd1.Parameters.Add(ParamIdLibroCabeza1)
                        Dim ParamIdper1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
                        ParamIdper1.Value = Val(YIdperh)
                        cmd1.Parameters.Add(ParamIdper1)
                        Dim Paramrut1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
                        Paramrut1.Value = Yruth
                        cmd1.Parameters.Add(Paramrut1)
                        Dim Paramcres1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                        Paramcres1.Value = Ycresultadoh
                        cmd1.Parameters.Add(Paramcres1)
                        Dim Paramglosa1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 50)
                        Paramglosa1.Value = Yglosah
                        cmd1.Parameters.Add(Paramglosa1)
                        Dim ParamDebe1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@debe", SqlDbType.Money)
                        ParamDebe1.Value = 0
                        cmd1.Parameters.Add(ParamDebe1)
                        Dim ParamHaber1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@haber", SqlDbType.Money)
                        ParamHaber1.Value = Ymontoh
                        cmd1.Parameters.Add(ParamHaber1)

                        Dim ParamIdLibroRef1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                        ParamIdLibroRef1.Value = YIdLibroRefh
                        cmd1.Parameters.Add(ParamIdLibroRef1)

                        'Parametro recupera el identity que se inserto
                        Dim ParamIdentity1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                        ParamIdentity1.Direction = ParameterDirection.Output
                        cmd1.Parameters.Add(ParamIdentity1)

                        cmd1.ExecuteReader()
                        Cierra_Coneccion()

                        xidmovtodet = ParamIdentity.Value

                        xIdDetalle = Fila.Cells("IdDetalle").Value.ToString

                        'Marca TODETALLE COMO TRASLADADO
                        Abre_Coneccion(False)
                        Dim dr18 As New SqlCommand
                        ' xIdDetalle and xidmovtodet are placed directly in the command text,
                        ' while Cliente and Empresa go as parameters. Button6_Click_1 calls this
                        ' same procedure with -1 where this call passes a movement line id.
                        dr18.CommandText = String.Format("exec TORVEREX_VITesoreriaDetPago_CambiaEstado @Cliente,@Empresa," & xIdDetalle & "," & xidmovtodet.ToString & "")
                        ' If(x, "") turns a Nothing client or company into an empty string before
                        ' it is added as a parameter value.
                        dr18.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                        dr18.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                        dr18.Connection = Conn
                        dr18.ExecuteNonQuery()
                        Cierra_Coneccion()

                    Catch ex As Exception
                        ' A failure on one row closes the connection, shows the full exception
                        ' text and resets xidmovtodet to 0. The loop then goes on with the next
                        ' marked row.
                        Cierra_Coneccion()
                        MsgBox(ex.ToString)
                        xidmovtodet = 0
                    End Try
                End If
            End If
        Next

        ' The refresh runs once after the loop, even if some rows failed. It reloads the totals,
        ' fields, movement search, DTE payment grid and detail lines, in that order.
        Me.Suma()
        Me.Llena_Campos()
        Me.Buscar()
        Me.BuscarPagosDTe()
        Me.Llena_Detalle()

    End Sub
    ''' <summary>
    ''' Looks up the person whose RUT is in Yruth and shows the name in TxtNombre. With an empty
    ''' Yruth it does nothing and opens no connection.
    ''' </summary>
    Private Sub Carga_Rut()
        If Yruth <> "" Then
            Abre_Coneccion(False)
            Dim dr As New SqlCommand
            dr.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
            dr.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            dr.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            dr.Parameters.AddWithValue("@Rut", Yruth)
            dr.Connection = Conn
            Dim registro As SqlDataReader
            registro = dr.ExecuteReader
            If registro.Read Then
                ' A non-null RazonSocial overwrites the value taken from Nombre. If both are null
                ' the box ends up empty, and a RUT with no match shows a message and clears the
                ' box.
                TxtNombre.Text = IIf(DBNull.Value.Equals(registro("Nombre")) = True, "", registro("Nombre"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(registro("RazonSocial")) = True, TxtNombre.Text, registro("RazonSocial"))
            Else
                MsgBox("Persona No existe.")
                TxtNombre.Text = ""
            End If
            registro.Close()
            Cierra_Coneccion()
        End If

    End Sub

    ''' <summary>
    ''' Only shows a warning, when the user clicks tab 2 (VI treasury) or tab 3 (DTE) and the
    ''' matching debit and credit account flags are not both set. It does not stop the tab from
    ''' showing.
    ''' </summary>
    Private Sub Tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab.Click
        If Tab.SelectedIndex = 2 Then
            If CuentaVIDebeConDatos = False Or CuentaVIHaberConDatos = False Then
                MsgBox("Dirigirse al Menu Venta Inmobiliaria/Configuraciones y llenar Cuentas Contables de Depositos en Tesoreria.", MsgBoxStyle.Information, "Cuenta Debe/Haber Tesoreria VI")
            End If
        End If

        If Tab.SelectedIndex = 3 Then
            If CuentaDTEDebeConDatos = False Or CuentaDTEHaberConDatos = False Then
                MsgBox("Dirigirse al Menu VFacturación Electrónica/Configuraciones y llenar Cuentas Contables de Depositos en Tesoreria.", MsgBoxStyle.Information, "Cuenta Debe/Haber Tesoreria VI")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flags the checked DTE payment rows as moved without posting any lines. After the same two
    ''' checks as the posting handler and a Yes/No confirmation, it sets VentaPago.Idref to '-1' for
    ''' each row's IdDetalle.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Me.DGVDTE.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If

        Dim Marcados As Boolean = False

        For Each Fila As DataGridViewRow In DGVDTE.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelDte").Value)
            If CheckBoxCell = True Then
                Marcados = True
                Exit For
            End If
        Next

        If Marcados = False Then
            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub
        End If

        Dim result As MsgBoxResult

        result = MsgBox("¿ Está seguro de marcar como Trasladado los registros seleccionados ?", MsgBoxStyle.YesNo)

        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim xSelecIngreso As String = ""

        For Each Fila As DataGridViewRow In DGVDTE.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelDte").Value)
            If CheckBoxCell = True Then
                ' Each row gets its own connection open and close, and TxtIdMovto plays no part
                ' here.
                xSelecIngreso = Fila.Cells("IdDetalle").Value.ToString
                Abre_Coneccion(False)
                Dim dr18 As New SqlCommand
                dr18.CommandText = String.Format("update VentaPago set Idref='-1' where IdDetalle=@IdDetalle")
                dr18.Parameters.AddWithValue("@IdDetalle", xSelecIngreso.ToString)
                dr18.Connection = Conn
                dr18.ExecuteNonQuery()
                Cierra_Coneccion()

            End If
        Next

        MsgBox("Registros Marcados Correctamente")

        ' Refreshes the same lists as the posting handler, except the detail lines.
        Me.Suma()
        Me.Llena_Campos()
        Me.Buscar()
        Me.BuscarPagosDTe()
    End Sub

    ''' <summary>
    ''' Runs the same flag-as-moved flow for the VI treasury grid, keyed by the SelT checkbox and
    ''' the IdDetPago column. Instead of a direct UPDATE, it calls
    ''' TORVEREX_VITesoreriaDetPago_CambiaEstado with -1 in the place where the posting handler
    ''' passes a movement line id.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Me.DGVTesoVI.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If

        Dim Marcados As Boolean = False

        For Each Fila As DataGridViewRow In DGVTesoVI.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelT").Value)
            If CheckBoxCell = True Then
                Marcados = True
                Exit For
            End If
        Next

        If Marcados = False Then
            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub
        End If

        Dim result As MsgBoxResult

        result = MsgBox("¿ Está seguro de marcar como Trasladado los registros seleccionados ?", MsgBoxStyle.YesNo)

        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim xSelecIngreso As String = ""

        For Each Fila As DataGridViewRow In DGVTesoVI.Rows
            Dim CheckBoxCell As Boolean = Convert.ToBoolean(Fila.Cells("SelT").Value)
            If CheckBoxCell = True Then
                xSelecIngreso = Fila.Cells("IdDetPago").Value.ToString
                Abre_Coneccion(False)
                Dim dr18 As New SqlCommand
                ' Every value here is a parameter except the -1, which is literal in the command
                ' text.
                dr18.CommandText = String.Format("exec TORVEREX_VITesoreriaDetPago_CambiaEstado @Cliente,@Empresa,@IdDetPago,-1")
                dr18.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                dr18.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                dr18.Parameters.AddWithValue("@IdDetPago", xSelecIngreso.ToString)
                dr18.Connection = Conn
                dr18.ExecuteNonQuery()
                Cierra_Coneccion()

            End If
        Next

        MsgBox("Registros Marcados Correctamente")

        Me.Suma()
        Me.Llena_Campos()
        Me.Buscar()
        ' The last refresh call is BuscarTesoreriaVI, the search for this grid, in place of
        ' BuscarPagosDTe.
        Me.BuscarTesoreriaVI()
    End Sub

    Private Sub btnPagoDetracciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagoDetracciones.Click
        ' The handler does no checks of its own; all of its work happens in GeneraArchivo.
        Me.GeneraArchivo()
    End Sub

End Class
