' A Windows Forms editor for one machine contract rate row. On load it copies its keys from the
' VELTEVIK_ globals, resets the fields and fills them through the edit stored procedure. It then
' picks view mode when IdMaqDet is nonzero and create mode otherwise. Saving runs four checks in
' turn (resource match, date order, date overlap, currency) before calling the save procedure and
' passing the purchase order line to Actualiza_Estados. Each query here opens and closes the
' shared Conn through Abre_Coneccion and Cierra_Coneccion, and Option Compare Text makes the
' string comparisons ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Color
''' <summary>
''' Edits one machine rate row. Keys arrive through the VELTEVIK_ globals set before the form opens, and
''' IdMaqDet 0 stands for a new record.
''' </summary>
Public Class FormEMaqTarifa
    '----------------------------------------------------------------------------------
    '             FORMULARIO DE EDICION DE MAQUINARIA
    '----------------------------------------------------------------------------------

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Resource ID handed in by the caller; when it is not empty, saving requires txtidrec to hold
    ''' the same value.
    ''' </summary>
    Public widrec As String
    Public validaGrabar As Boolean = False
    Public validafecha As Boolean = False

    Private Sub FormEMaqTarifa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEMaqTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The keys are copied before Inicia_campos runs, which never touches TxtIdMaqDet, TxtIdMaq
        ' or TxtIdper, so Llena_Campos can still read the key after the reset.
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtIdMaqDet.Text = VELTEVIK_LlaveActual
        TxtIdMaq.Text = VELTEVIK_LlaveActual2
        TxtIdper.Text = VELTEVIK_LlaveActual3
        widrec = VELTEVIK_LlaveActual4
        Inicia_campos()
        Llena_Campos()

        ' Val returns 0 for an empty or non-numeric key, so both cases open in create mode (1);
        ' any other ID opens read-only view mode (3).
        If (Val(TxtIdMaqDet.Text) <> 0) Then

            Activa_Campos(3)
        Else
            Activa_Campos(1)

        End If

    End Sub


    ''' <summary>
    ''' Sets defaults for a blank record: obra from VELTEVIK_Obra, start date from VELTEVIK_Fecha,
    ''' amounts at 0, and the status combo filled with the first two entries of aComboVigente with
    ''' the first one selected.
    ''' </summary>
    Private Sub Inicia_campos()
        txtidrec.Text = ""
        TxtIdODetalle.Text = 0
        TxtNroOCObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        TxtCantidadOC.Text = 0
        TxtPrecioOC.Text = 0
        TxtSubTotOC.Text = 0
        DTPVigenciaDesde.Value = VELTEVIK_Fecha
        DTPVigenciaHasta.Value = CDate("01/01/2020")
        TxtCantConsumo.Text = 0
        TxtValConsumo.Text = 0
        ComboVigencia.Items.Clear()
        ComboVigencia.Items.Add(aComboVigente(0))
        ComboVigencia.Items.Add(aComboVigente(1))
        ComboVigencia.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Mode 1 is create (lookup allowed), 2 is edit (panel open but the purchase order lookup stays
    ''' off, so the linked line cannot change), 3 is view with only New, Edit and Delete active; any
    ''' other value leaves the controls as they are.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonAyudaOC.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."


        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            ButtonAyudaOC.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            ButtonAyudaOC.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = True
            ButtonEliminar.Enabled = True
            LblAccion.Text = "Vista"

        End If


    End Sub

    ''' <summary>
    ''' Loads the row for the current key; if the procedure returns no row the Inicia_campos
    ''' defaults remain, so Load and New both rely on it being called after the reset.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)

        Dim Comm As New SqlCommand
        Comm.CommandText = "exec TORVEREX_maqcontratotarifas_Editar @IdMaqDet"
        Comm.Parameters.AddWithValue("@IdMaqDet", Val(TxtIdMaqDet.Text))

        Comm.Connection = Conn
        Dim Lector As SqlDataReader = Comm.ExecuteReader()


        If Lector.Read Then

            ' Each null column is swapped for "0", an empty string or the 01/01/1900 date text, so
            ' a null never reaches the controls.
            TxtIdODetalle.Text = IIf(DBNull.Value.Equals(Lector.Item("IdODetalle")), "0", Lector.Item("IdODetalle"))
            TxtNroOCObra.Text = IIf(DBNull.Value.Equals(Lector.Item("NroOCObra")), "0", Lector.Item("NroOCObra"))
            ' The fallback is a string that is implicitly converted to a date when assigned to the
            ' picker.
            DTPVigenciaDesde.Value = IIf(DBNull.Value.Equals(Lector.Item("VigenciaDesde")), "01/01/1900", Lector.Item("VigenciaDesde"))
            DTPVigenciaHasta.Value = IIf(DBNull.Value.Equals(Lector.Item("VigenciaHasta")), "01/01/1900", Lector.Item("VigenciaHasta"))
            TxtCantidadOC.Text = IIf(DBNull.Value.Equals(Lector.Item("CantidadOC")), "0", Lector.Item("CantidadOC"))
            TxtPrecioOC.Text = IIf(DBNull.Value.Equals(Lector.Item("PrecioOC")), "0", Lector.Item("PrecioOC"))
            TxtSubTotOC.Text = IIf(DBNull.Value.Equals(Lector.Item("SubTotOC")), "0", Lector.Item("SubTotOC"))
            TxtCantConsumo.Text = IIf(DBNull.Value.Equals(Lector.Item("CantConsumo")), "0", Lector.Item("CantConsumo"))
            TxtValConsumo.Text = IIf(DBNull.Value.Equals(Lector.Item("ValConsumo")), "0", Lector.Item("ValConsumo"))
            DtpFechaEmision.Text = IIf(DBNull.Value.Equals(Lector.Item("FEmision")), "01/01/1900", Lector.Item("FEmision"))
            ComboVigencia.Text = IIf(DBNull.Value.Equals(Lector.Item("EstadoVigente")), "", Lector.Item("EstadoVigente"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(Lector.Item("moneda")), "", Lector.Item("moneda"))
            txtidrec.Text = IIf(DBNull.Value.Equals(Lector.Item("idrec")), "", Lector.Item("idrec"))
            ' Quantities and totals are reformatted with two decimals and group separators, e.g.
            ' 1234.5 shows as 1,234.50 in a culture using comma grouping; PrecioOC keeps the raw
            ' text.
            If IsNumeric(TxtCantidadOC.Text) Then TxtCantidadOC.Text = CDbl(TxtCantidadOC.Text).ToString("N2")
            If IsNumeric(TxtSubTotOC.Text) Then TxtSubTotOC.Text = CDbl(TxtSubTotOC.Text).ToString("N2")
            If IsNumeric(TxtCantConsumo.Text) Then TxtCantConsumo.Text = CDbl(TxtCantConsumo.Text).ToString("N2")
            If IsNumeric(TxtValConsumo.Text) Then TxtValConsumo.Text = CDbl(TxtValConsumo.Text).ToString("N2")

        End If
        Lector.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Sends every field to the save procedure, reads back the row ID from its output parameter and
    ''' closes the form on success.
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand("TORVEREX_maqcontratotarifas_Grabar", Conn)



            'Establece el CommandType a StoredProcedure.'
            Cmd.CommandType = CommandType.StoredProcedure

            Dim prmIdMaq As New SqlParameter("@IdMaqDet", SqlDbType.BigInt)
            prmIdMaq.Value = Val(TxtIdMaqDet.Text)
            Cmd.Parameters.Add(prmIdMaq)

            Dim prmIdObras As New SqlParameter("@IdMaq", SqlDbType.BigInt)
            prmIdObras.Value = Val(TxtIdMaq.Text)

            Cmd.Parameters.Add(prmIdObras)
            Dim prmIdODetalle As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
            prmIdODetalle.Value = Val(TxtIdODetalle.Text)

            Cmd.Parameters.Add(prmIdODetalle)
            Dim prmVigenciaDesde As New SqlParameter("@VigenciaDesde", SqlDbType.VarChar, 10)
            prmVigenciaDesde.Value = DTPVigenciaDesde.Value


            Cmd.Parameters.Add(prmVigenciaDesde)

            Dim prmVigenciaHasta As New SqlParameter("@VigenciaHasta", SqlDbType.VarChar, 10)
            prmVigenciaHasta.Value = DTPVigenciaHasta.Value

            Cmd.Parameters.Add(prmVigenciaHasta)

            Dim prmCantConsumo As New SqlParameter("@CantConsumo", SqlDbType.Money)
            prmCantConsumo.Value = CDbl(TxtCantConsumo.Text)

            Cmd.Parameters.Add(prmCantConsumo)
            Dim prmValConsumo As New SqlParameter("@ValConsumo", SqlDbType.Money)
            prmValConsumo.Value = CDbl(TxtValConsumo.Text)

            Cmd.Parameters.Add(prmValConsumo)

            Dim prmTipoMaq As New SqlParameter("@TipoMaq", SqlDbType.VarChar, 20)
            prmTipoMaq.Value = ComboVigencia.Text
            Cmd.Parameters.Add(prmTipoMaq)
            '' Id Auto
            Dim prmIdMaqDet1 As New SqlParameter("@IdMaqDetAct", SqlDbType.BigInt)
            ' Output parameter carrying the ID of the saved row back to the form.
            prmIdMaqDet1.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmIdMaqDet1)

            ''' Estado Vigente
            Dim prmEstadoVigente As New SqlParameter("@EstadoVigente", SqlDbType.VarChar, 10)
            prmEstadoVigente.Value = ComboVigencia.Text

            Cmd.Parameters.Add(prmEstadoVigente)
            ''' Moneda
            Dim prmMoneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            prmMoneda.Value = TxtMoneda.Text
            Cmd.Parameters.Add(prmMoneda)

            Dim dr1 As SqlDataReader = Cmd.ExecuteReader()

            ' The reader is closed before the connection, since SqlClient fills output parameters
            ' only once the reader is done.
            dr1.Close()
            Cierra_Coneccion()

            ' For a new record this replaces 0 with the ID assigned by the procedure.
            TxtIdMaqDet.Text = prmIdMaqDet1.Value

            ' Runs after the connection is closed and passes the purchase order line ID, which is
            ' the same line whether the record was new or edited.
            Actualiza_Estados("O.Compra", Val(TxtIdODetalle.Text))

            Me.Close()
            Activa_Campos(3)

        Catch ex As Exception

            ' Any failure closes the connection and shows the full exception text; the form stays
            ' open in its current mode.
            Cierra_Coneccion()
            MsgBox(ex.ToString())


        End Try


    End Sub

    ''' <summary>
    ''' Checks run in order and each failure exits before anything is written.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Example: widrec "R01" with txtidrec "R02" blocks the save, while "r01" passes because
        ' Option Compare Text ignores case.
        If widrec <> "" Then
            If txtidrec.Text <> widrec Then

                MsgBox("Recurso : " & txtidrec.Text & "debe coincidir con el anterior")
                Exit Sub
            End If
        End If

        ' Both values are round-tripped through strings, so the comparison covers the full date
        ' and time shown by the pickers.
        If Date.Parse(DTPVigenciaHasta.Value) < Date.Parse(DTPVigenciaDesde.Value) Then
            MessageBox.Show("La Fecha Hasta no puede ser menor a la fecha Desde ")
            Exit Sub
        End If
        ' Chequea_Moneda only runs when the overlap check passes, and Grabar only when both return
        ' True.
        If Chequea_Fecha() Then

            If Chequea_Moneda() Then
                Grabar()
            End If
        End If

    End Sub


    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        ' A new rate requires a selected obra, since Inicia_campos copies VELTEVIK_Obra into the form.
        If VELTEVIK_Obra = "" Then
            ' Inicia_campos copies VELTEVIK_Obra into the form.
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        ' A key of 0 puts the form in the same state as opening it for a new record before the
        ' fields are reset and reloaded.
        TxtIdMaqDet.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)

    End Sub

    Private Sub ButtonEliminar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            ''cancelo la eliminacion del registro
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)


            Dim Cmd As New SqlCommand("TORVEREX_maqcontratotarifas_Eliminar", Conn)


            'Establece el CommandType a StoredProcedure.'
            Cmd.CommandType = CommandType.StoredProcedure

            'Pasa los parámetros al SP'
            Dim prmIdMaq As New SqlParameter("@IdMaqDet", SqlDbType.BigInt)
            prmIdMaq.Value = Val(TxtIdMaqDet.Text)
            Cmd.Parameters.Add(prmIdMaq)


            ' The delete procedure gets only the row key; the form then refreshes the linked
            ' purchase order line and closes.
            Dim dr1 As SqlDataReader = Cmd.ExecuteReader()
            Cierra_Coneccion()

            Actualiza_Estados("O.Compra", Val(TxtIdODetalle.Text))

            Me.Close()

        Catch ex As Exception

            Cierra_Coneccion()
            MsgBox(ex.ToString())

        End Try

    End Sub


    Private Sub ButtonEditar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Edit mode reopens the panel but keeps the purchase order lookup disabled.
        Activa_Campos(2)
    End Sub


    ''' <summary>
    ''' Values pass to and from the lookup dialog through the VELTEVIK_ globals. VELTEVIK_varnum1 first
    ''' carries TxtIdper into VELTEVIK_LlaveActual, then is reset to 0 so that on return it holds the
    ''' chosen line's ID.
    ''' </summary>
    Private Sub ButtonAyudaOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOC.Click

        VELTEVIK_varnum1 = Val(TxtIdper.Text)
        Dim frmB As New FormBComprasOCRecursos

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_varnum1
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_varnum1 = 0.0
        VELTEVIK_varnum5 = 0.0
        VELTEVIK_varstr6 = ""
        frmB.ShowDialog()

        ' Only varnum1, varnum5 and varstr6 were reset before the dialog, so if it returns without
        ' a choice those fields show 0 or empty, while quantity, price, resource and currency keep
        ' whatever the globals last held.
        TxtIdODetalle.Text = VELTEVIK_varnum1
        TxtNroOCObra.Text = VELTEVIK_varnum5
        DtpFechaEmision.Text = VELTEVIK_varstr6
        TxtCantidadOC.Text = VELTEVIK_varnum2
        TxtPrecioOC.Text = VELTEVIK_varnum3
        ' Subtotal is price times quantity, e.g. 12.5 × 3 gives 37.5, shown as 37.50 after the
        ' formatting below.
        TxtSubTotOC.Text = VELTEVIK_varnum3 * VELTEVIK_varnum2
        txtidrec.Text = VELTEVIK_varstr1
        TxtMoneda.Text = VELTEVIK_varstr7

        If IsNumeric(TxtCantidadOC.Text) Then TxtCantidadOC.Text = CDbl(TxtCantidadOC.Text).ToString("N2")
        If IsNumeric(TxtSubTotOC.Text) Then TxtSubTotOC.Text = CDbl(TxtSubTotOC.Text).ToString("N2")

    End Sub


    ''' <summary>
    ''' The help form opens without blocking this form and receives this form's name as its key.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim frmB As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEMaqTarifa"
        frmB.Show()


    End Sub


    ''' <summary>
    ''' Rejects a start date that is on or before the end date of any other rate for the same
    ''' machine, excluding the row being edited (for a new record the key is 0). Example: an
    ''' existing rate ending 31/03 blocks a new start of 15/03 but allows 01/04.
    ''' </summary>
    Private Function Chequea_Fecha() As Boolean
        Dim Lector As SqlDataReader = Nothing
        Try
            Dim Comm2 As SqlCommand
            Dim strsqlxp As String

            strsqlxp = ("Select * from MaqContratoTarifas where IdMaq=@IdMaq and IdMaqDet" _
                        & "<>@IdMaqDet and VigenciaHasta>=@VigenciaDesde")

            Abre_Coneccion(False)

            Comm2 = New SqlCommand
            Comm2.CommandText = strsqlxp
            Comm2.Parameters.AddWithValue("@IdMaq", Val(TxtIdMaq.Text))
            Comm2.Parameters.AddWithValue("@IdMaqDet", Val(TxtIdMaqDet.Text))
            ' The start date is sent as dd/MM/yyyy text rather than as a date value.
            Comm2.Parameters.AddWithValue("@VigenciaDesde", DTPVigenciaDesde.Value.ToString("dd/MM/yyyy"))

            Comm2.Connection = Conn
            Lector = Comm2.ExecuteReader

            ' Any single matching row is enough to block the save.
            If Lector.Read Then
                MsgBox("Existe registro con fecha hasta, superior a actual fecha desde. Debe corregir para continuar")
                Chequea_Fecha = False
            Else
                Chequea_Fecha = True
            End If
        Catch ex As Exception

            MsgBox(ex.ToString + "  " + DTPVigenciaDesde.Value.ToString)
            Chequea_Fecha = False
        Finally
            ' The Finally block closes the reader and connection on every path, including after an
            ' exception.
            If Lector IsNot Nothing Then Lector.Close()
            Cierra_Coneccion()
        End Try


    End Function

    ''' <summary>
    ''' Compares the currency typed on the form with the currency already used by this machine's
    ''' other rates. The query returns one row per currency, and only the first row returned is
    ''' compared.
    ''' </summary>
    Private Function Chequea_Moneda() As Boolean
        Abre_Coneccion(False)
        Dim moneda As String

        Dim Comm2 As New SqlCommand
        Comm2.CommandText = String.Format("select max(IdmaqDet),Moneda FROM MaqContratoTarifas where Idmaq= @IdMaq" & _
                                          " group by moneda")
        Comm2.Parameters.AddWithValue("@IdMaq", Val(TxtIdMaq.Text))

        Comm2.Connection = Conn
        Dim Lector As SqlDataReader = Comm2.ExecuteReader
        ' Starts as True, so a machine with no rates yet passes the check.
        Chequea_Moneda = True
        If Lector.Read Then
            moneda = IIf(DBNull.Value.Equals(Lector.Item("moneda")), "", Lector.Item("moneda"))


            ' With Option Compare Text, "usd" and "USD" count as the same currency; a null
            ' currency becomes an empty string and only matches an empty TxtMoneda.
            If moneda <> TxtMoneda.Text Then

                MsgBox("Existe Orden de Compra ingresada anteriormente con otra Moneda, dede corregir Orden de Compra")
                Chequea_Moneda = False

            Else
                Chequea_Moneda = True
            End If

        End If
        Lector.Close()
        Cierra_Coneccion()

    End Function

End Class
