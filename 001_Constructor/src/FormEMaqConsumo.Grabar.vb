' Edits one machine consumption header and its detail lines against stored procedures, using the
' shared connection that Abre_Coneccion and Cierra_Coneccion open and close around each call.
' Saving checks the required log number, asks TORVEREX_maqconsumocab_Chequea whether the quantity
' still fits the remaining balance, and then writes the header, which returns its id. Quantity and
' total are worked out from the machine type whenever the relevant text boxes lose focus. Detail
' lines are added or edited in FormEMaqConsumoDetEdit, which gets its inputs through the shared
' VELTEVIK_ variables. After each change, the detail sums (Suma) are compared as text with the
' header total (define_descuadre) to show or hide LabelDescuadrado. Option Compare Text makes
' every string = and <> in this file case-insensitive.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient

Partial Public Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False when Grabar starts and to True only once the procedure has run and its output
    ''' id is in the text box. ButtonGrabar_Click reads it to decide whether to switch to edit mode.
    ''' </summary>
    Private GrabarExitoso As Boolean

    ''' <summary>
    ''' Reloads the detail grid for the current header id, then restores the selection to the row
    ''' whose IdMConsumoDet equals KeyBuscar and refreshes the mismatch label.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim Sentencia_Select As New SqlDataAdapter("exec TORVEREX_MaqConsumoDet_buscar @IdMConsumoCab", Conn)
        Sentencia_Select.SelectCommand.Parameters.AddWithValue("@IdMConsumoCab", TxtIdMConsumoCab.Text)
        Dim Tabla As New DataTable
        Dim Fuente As New BindingSource

        Sentencia_Select.Fill(Tabla)
        Fuente.DataSource = Tabla

        ' The grid first binds to the table itself. It is rebound to the BindingSource only when a
        ' key is set, so that Fuente.Position can mark the found row as current.
        DGVBuscar.DataSource = Fuente.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> Nothing Then
            Dim Indice As Integer
            ' Find returns -1 when no row has that id. The scroll below is guarded for that case.
            Indice = Fuente.Find("IdMConsumoDet", KeyBuscar)
            Fuente.Position = Indice
            DGVBuscar.DataSource = Fuente
            If Indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Indice
            End If
        End If
        ' define_descuadre reads txtSumaTotal, so this result reflects whatever Suma last wrote
        ' there.
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If

        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' Two checks run before saving: a log number must be given, and the consumption must not
    ''' exceed what is left. A failed check shows a message and saves nothing.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' An empty or blank text matches this check.
        If Trim(TxtNBitacora.Text) = "" Then
            MsgBox("Debe agregar N° de Bitacora.")
            Exit Sub
        End If

        ' VERIFICA_CANTIDAD_OC also returns False when no row comes back or an exception occurs,
        ' so those cases show this same message.
        If VERIFICA_CANTIDAD_OC() = False Then
            MsgBox("Consumos acumulados superar lo disponible, solicite nueva orden de compra")
            Exit Sub
        End If

        Grabar()
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()

        ' The mode only changes when Grabar got through without an exception.
        If GrabarExitoso Then MOD_AccionActual = "Editar"
    End Sub

    Private Sub Grabar()
        GrabarExitoso = False
        Try
            Abre_Coneccion(False)
            Dim Comm As New SqlCommand
            Dim CampoCodigoOUT As SqlParameter
            With Comm
                .CommandText = "TORVEREX_MaqConsumoCab_Grabar"
                .CommandType = CommandType.StoredProcedure
                .Connection = Conn

                ' @IdMConsumoCab bigint = Null,
                ' @IdMaq bigint = Null,
                ' @Fecha varchar (10) = Null,
                ' @Dia varchar (20) = Null,
                ' @NBitacora varchar (10) = Null,
                ' @IdMLiq bigint = Null,
                ' @Operador varchar (20) = Null,                        
                ' @TipoMinimo varchar (20) = Null,
                ' @TipoMaquina varchar (20) = Null,
                ' @NEntra money = Null,
                ' @NSale money = Null,
                ' @Cantidad money = Null,    
                ' @Minimo money = Null,              
                ' @IdMaqTray bigint = Null,
                ' @Distancia money = Null,         
                ' @Capacidad money = Null, 
                ' @TarifaTrayecto money = Null ,
                ' @PUnitarios money = Null,
                ' @Total money = Null,
                ' @Notas varchar (200) = Null,                      
                ' @IdMConsumoCabAct bigint  = null Output,   
                ' @TipoConsumoMaq varchar (20) 


                Dim CampoCodigo As New SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                ' Val turns empty or non-numeric text into 0. ButtonNuevo_Click sets the id to 0,
                ' so a new header goes out with @IdMConsumoCab = 0.
                CampoCodigo.Value = Val(TxtIdMConsumoCab.Text)
                .Parameters.Add(CampoCodigo)

                Dim CampoCodigo3 As New SqlParameter("@IdMaq", SqlDbType.BigInt)
                CampoCodigo3.Value = Val(txtIdMaq.Text)
                .Parameters.Add(CampoCodigo3)

                Dim CampoCodigo4 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
                CampoCodigo4.Value = DTPFecha.Text
                .Parameters.Add(CampoCodigo4)

                Dim CampoCodigo5 As New SqlParameter("@Dia", SqlDbType.VarChar, 20)
                CampoCodigo5.Value = ComboDia.Text
                .Parameters.Add(CampoCodigo5)

                Dim CampoCodigo6 As New SqlParameter("@NBitacora", SqlDbType.VarChar, 10)
                CampoCodigo6.Value = TxtNBitacora.Text
                .Parameters.Add(CampoCodigo6)

                Dim CampoCodigo7 As New SqlParameter("@IdMLiq", SqlDbType.BigInt)
                CampoCodigo7.Value = Val(txtIdMLiq.Text)
                .Parameters.Add(CampoCodigo7)


                Dim CampoCodigo9 As New SqlParameter("@Operador", SqlDbType.VarChar, 20)
                CampoCodigo9.Value = txtOperador.Text
                .Parameters.Add(CampoCodigo9)

                Dim CampoCodigo10 As New SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
                CampoCodigo10.Value = txtTipoMinimo.Text
                .Parameters.Add(CampoCodigo10)

                Dim CampoCodigo11 As New SqlParameter("@TipoMaquina", SqlDbType.VarChar, 20)
                CampoCodigo11.Value = ComboTipoMaquina.Text
                .Parameters.Add(CampoCodigo11)

                Dim CampoCodigo12 As New SqlParameter("@NEntra", SqlDbType.Money)
                CampoCodigo12.Value = TxtNEntra.Text
                .Parameters.Add(CampoCodigo12)

                Dim CampoCodigo13 As New SqlParameter("@NSale", SqlDbType.Money)
                CampoCodigo13.Value = TxtNSale.Text
                .Parameters.Add(CampoCodigo13)

                Dim CampoCodigo14 As New SqlParameter("@Cantidad", SqlDbType.Money)
                ' CDbl throws on empty or non-numeric text, unlike Val. The Catch below then
                ' reports it, and nothing is executed.
                CampoCodigo14.Value = CDbl(TxtCantidad.Text)
                .Parameters.Add(CampoCodigo14)

                Dim CampoCodigo15 As New SqlParameter("@Minimo", SqlDbType.Money)
                CampoCodigo15.Value = CDbl(txtMinimo.Text)
                .Parameters.Add(CampoCodigo15)

                Dim CampoCodigo16 As New SqlParameter("@IdMaqTray", SqlDbType.BigInt)
                CampoCodigo16.Value = Val(txtIdMaqTray.Text)
                .Parameters.Add(CampoCodigo16)

                Dim CampoCodigo16a As New SqlParameter("@Distancia", SqlDbType.Money)
                CampoCodigo16a.Value = CDbl(txtDistancia.Text)
                .Parameters.Add(CampoCodigo16a)

                Dim CampoCodigo16b As New SqlParameter("@Capacidad", SqlDbType.Money)
                CampoCodigo16b.Value = CDbl(txtCapacidad.Text)
                .Parameters.Add(CampoCodigo16b)

                Dim CampoCodigo16c As New SqlParameter("@TarifaTrayecto", SqlDbType.Money)
                CampoCodigo16c.Value = CDbl(txtTarifaTrayecto.Text)
                .Parameters.Add(CampoCodigo16c)

                Dim CampoCodigo17 As New SqlParameter("@PUnitarios", SqlDbType.Money)
                CampoCodigo17.Value = CDbl(txtPUnitarios.Text)
                .Parameters.Add(CampoCodigo17)

                Dim CampoCodigo18 As New SqlParameter("@Total", SqlDbType.Money)
                CampoCodigo18.Value = CDbl(TxtTotal.Text)
                .Parameters.Add(CampoCodigo18)

                Dim CampoCodigo19 As New SqlParameter("@Notas", SqlDbType.VarChar, 200)
                CampoCodigo19.Value = TxtNotas.Text
                .Parameters.Add(CampoCodigo19)


                CampoCodigoOUT = New SqlParameter("@IdMConsumoCabAct", SqlDbType.BigInt)
                CampoCodigoOUT.Direction = ParameterDirection.Output
                .Parameters.Add(CampoCodigoOUT)

                Dim CampoCodigo20 As New SqlParameter("@TipoConsumoMaq", SqlDbType.VarChar, 20)
                CampoCodigo20.Value = ComboTipo.Text
                .Parameters.Add(CampoCodigo20)

                Dim CampoCodigo21 As New SqlParameter("@cambio", SqlDbType.Decimal)
                CampoCodigo21.Value = CDbl(TxtCambio.Text)
                .Parameters.Add(CampoCodigo21)

                Dim CampoCodigo22 As New SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
                CampoCodigo22.Value = CDbl(TxtCambioAMonedaEmp.Text)
                .Parameters.Add(CampoCodigo22)

                Dim CampoCodigo23 As New SqlParameter("@Moneda", SqlDbType.VarChar, 20)
                CampoCodigo23.Value = TxtMoneda.Text
                .Parameters.Add(CampoCodigo23)


                .ExecuteReader()
            End With
            Cierra_Coneccion()

            ' From here on, Llena_Detalle, Suma, Nueva_Linea and VERIFICA_CANTIDAD_OC all use the
            ' id returned by the procedure.
            TxtIdMConsumoCab.Text = CampoCodigoOUT.Value
            Activa_Campos(3)
            GrabarExitoso = True

            If define_descuadre() = False Then
                LabelDescuadrado.Visible = False
            Else
                LabelDescuadrado.Visible = True
            End If
            ExcluyeAviso()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sends machine id, header id and quantity to TORVEREX_maqconsumocab_Chequea and returns True
    ''' when the returned Saldo is zero or more. A NULL Saldo counts as 0 and passes. Saldo -2.5
    ''' returns False.
    ''' </summary>
    Private Function VERIFICA_CANTIDAD_OC() As Boolean

        Try
            ' @IdMaq As bigint 
            '@IdMConsumoCab As bigint,             
            ' @Cantidad As money,

            Abre_Coneccion(False)
            Dim Comm As New SqlCommand
            With Comm
                .CommandText = "TORVEREX_maqconsumocab_Chequea"
                .CommandType = CommandType.StoredProcedure
                .Connection = Conn

                Dim CampoCodigo1 As New SqlParameter("@IdMaq", SqlDbType.BigInt)
                CampoCodigo1.Value = Val(txtIdMaq.Text)
                .Parameters.Add(CampoCodigo1)

                Dim CampoCodigo As New SqlParameter("@IdMConsumoCab", SqlDbType.BigInt)
                CampoCodigo.Value = Val(TxtIdMConsumoCab.Text)
                .Parameters.Add(CampoCodigo)

                Dim CampoCodigo3 As New SqlParameter("@Cantidad", SqlDbType.Money)
                CampoCodigo3.Value = CDbl(TxtCantidad.Text)
                .Parameters.Add(CampoCodigo3)

            End With

            Dim MReader As SqlDataReader
            MReader = Comm.ExecuteReader
            If MReader.Read Then
                ' IIf evaluates both branches. The DBNull test picks 0 before the >= comparison is
                ' made.
                If IIf(System.DBNull.Value.Equals(MReader("Saldo")), 0, MReader("Saldo")) >= 0 Then
                    VERIFICA_CANTIDAD_OC = True
                Else
                    VERIFICA_CANTIDAD_OC = False
                End If
            End If
            MReader.Close()

            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Worked hours are the exit reading minus the entry reading, for example 1250.5 - 1242 = 8.50.
    ''' The hours become the quantity, and Calcula then applies any minimum.
    ''' </summary>
    Private Sub TxtNSale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNSale.LostFocus

        TxtHorasTrabajadas.Text = (CDbl(TxtNSale.Text) - CDbl(TxtNEntra.Text)).ToString("N2")
        ' The daily minimum comes from txtcantMinimo only for metered machines billed daily whose
        ' type is neither "En Pane" nor "Suspendida". For any other combination, txtMinimo keeps
        ' its current value.
        If ComboTipoMaquina.Text = "Con Horómetro" And txtTipoMinimo.Text = "Diario" And ComboTipo.Text <> "En Pane" And ComboTipo.Text <> "Suspendida" Then
            txtMinimo.Text = CDbl(txtcantMinimo.Text)
        End If
        TxtCantidad.Text = TxtHorasTrabajadas.Text

        Calcula()

    End Sub

    Private Sub txtMinimo_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs)
        Calcula()
    End Sub

    ''' <summary>
    ''' The route tariff is distance × unit price × capacity. For example, 12 × 3.5 × 6 = 252.00.
    ''' This handler recalculates it whenever the route text changes, including when
    ''' ButtonAudaTrayecto_Click writes it.
    ''' </summary>
    Private Sub TxtDesdeHasta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDesdeHasta.TextChanged
        txtTarifaTrayecto.Text = ((CDbl(txtDistancia.Text) * CDbl(txtPUnitarios.Text)) * CDbl(txtCapacidad.Text)).ToString("N2")
    End Sub

    Private Sub txtDistancia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistancia.LostFocus
        txtTarifaTrayecto.Text = ((CDbl(txtDistancia.Text) * CDbl(txtPUnitarios.Text)) * CDbl(txtCapacidad.Text)).ToString("N2")
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    Private Sub txtMinimo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinimo.LostFocus
        Calcula()
    End Sub

    Private Sub txtPUnitarios_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPUnitarios.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Sets TxtTotal (and sometimes TxtCantidad) from the machine type, then refreshes the mismatch
    ''' label. The label refresh sits outside the Try, so it runs even when a conversion fails.
    ''' </summary>
    Private Sub Calcula()
        Try
            If ComboTipoMaquina.Text = "Otras" Then
                TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(txtPUnitarios.Text)).ToString("N2") 'y total
            ElseIf ComboTipoMaquina.Text = "Con Horómetro" Then
                ' Metered machines are billed for at least the minimum. With minimum 8, hours 6.5
                ' and price 100, the total is 800.00 and the quantity is raised to 8.
                If CDbl(txtMinimo.Text) > CDbl(TxtCantidad.Text) Then
                    TxtTotal.Text = (CDbl(txtMinimo.Text) * CDbl(txtPUnitarios.Text)).ToString("N2")
                    ' This copies the minimum's text unformatted, while the other branches write
                    ' N2-formatted text.
                    TxtCantidad.Text = txtMinimo.Text
                Else
                    TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(txtPUnitarios.Text)).ToString("N2")
                End If
            ElseIf ComboTipoMaquina.Text = "Por M3/km" Then
                ' For volume-distance machines, quantity is distance × capacity. For example, 12 ×
                ' 6 = 72.00, and at price 3.5 the total is 252.00.
                TxtCantidad.Text = (CDbl(txtDistancia.Text) * CDbl(txtCapacidad.Text)).ToString("N2")
                TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(txtPUnitarios.Text)).ToString("N2")
            Else
                ' Any other machine type text gives a total of 0.00.
                TxtTotal.Text = CDbl(0).ToString("N2")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' Shows the meter panel or the hopper panel for the machine type. In meter mode the quantity
    ''' box is read-only, because TxtNSale_LostFocus and Calcula derive its value. Text that matches
    ''' none of the three types leaves panels and read-only state as they were.
    ''' </summary>
    Private Sub Define_Paneles()
        If ComboTipoMaquina.Text = "Con Horómetro" Then
            PanelHorometro.Visible = True
            PanelTolva.Visible = False
            TxtCantidad.ReadOnly = True 'excluye uso manual siempre
        ElseIf ComboTipoMaquina.Text = "Por M3/km" Then
            PanelHorometro.Visible = False
            PanelTolva.Visible = True
            TxtCantidad.ReadOnly = False
        ElseIf ComboTipoMaquina.Text = "Otras" Then
            PanelHorometro.Visible = False
            PanelTolva.Visible = False
            TxtCantidad.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' The meter reading is fetched only when the type switches to the metered kind.
    ''' </summary>
    Private Sub ComboTipoMaquina_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoMaquina.TextChanged
        Define_Paneles()
        If ComboTipoMaquina.Text = "Con Horómetro" Then
            recupera_Horometro()
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected work site. Setting the id to 0 before the fields are initialised means the
    ''' next Grabar creates a new header, and Llena_Detalle loads the lines for id 0.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        TxtIdMConsumoCab.Text = 0

        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_CamposContrato(1)
        Llena_Campos()
        Llena_Detalle()
        Activa_Campos(1)

    End Sub

    ''' <summary>
    ''' A header that already has a liquidation id cannot be edited. The same rule blocks both
    ''' delete buttons.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(txtIdMLiq.Text) <> 0 Then
            MsgBox("Maquinaria con Liquidacion Consumo no se puede editar.")
            Exit Sub
        End If

        Activa_Campos(2)
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()
    End Sub

    Private Sub ButtonAudaTrayecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As New FormEMaqTrayectos

        ' Both parts are cleared first, so if the selection dialog sets neither one, the route
        ' text is built from empty parts.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = txtIdMaq
        VELTEVIK_AccionActual = "Seleccionar"

        F.ShowDialog()

        TxtDesdeHasta.Text = VELTEVIK_varstr1 & "--" & VELTEVIK_varstr2 & " " & VELTEVIK_varstr3
    End Sub

    ''' <summary>
    ''' Reads the quantity and total summed over the detail lines into txtSumaCant and txtSumaTotal,
    ''' treating NULL as 0 and formatting both as N2. The id goes through Val, so the command text
    ''' is the procedure name followed by a number. If no row is read, both boxes keep their
    ''' previous text before formatting.
    ''' </summary>
    Private Sub Suma()
        Dim campos As String
        campos = "TORVEREX_MaqConsumoCab_Suma " & Val(TxtIdMConsumoCab.Text)

        Abre_Coneccion(False)

        Dim mcoml As New SqlCommand
        Dim reader As SqlDataReader

        mcoml.CommandText = campos
        mcoml.Connection = Conn

        reader = mcoml.ExecuteReader

        If reader.Read Then
            txtSumaCant.Text = IIf(System.DBNull.Value.Equals(reader("SumaCant")), 0, reader("SumaCant"))
            txtSumaTotal.Text = IIf(System.DBNull.Value.Equals(reader("SumaTotal")), 0, reader("SumaTotal"))
        End If
        If IsNumeric(txtSumaCant.Text) Then txtSumaCant.Text = CDbl(txtSumaCant.Text).ToString("N2")
        If IsNumeric(txtSumaTotal.Text) Then txtSumaTotal.Text = CDbl(txtSumaTotal.Text).ToString("N2")

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the header, closes the form, and records a note with the
    ''' machine id, header number and work site. An exception at any step is shown in a message box.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click


        If Val(txtIdMLiq.Text) <> 0 Then
            MsgBox("Maquinaria con Liquidacion Consumo no se puede eliminar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Comm As New SqlCommand
            With Comm
                .CommandText = "TORVEREX_maqconsumocab_Eliminar"
                .CommandType = CommandType.StoredProcedure
                .Connection = Conn

                Dim campo1 As New SqlParameter("@idMConsumoCab", SqlDbType.BigInt)
                campo1.Value = Val(TxtIdMConsumoCab.Text)
                .Parameters.Add(campo1)

                .ExecuteReader()
            End With
            Cierra_Coneccion()
            Me.Close()

            Graba_Notas("Maquinaria", Val(txtIdMaq.Text), "Eliminar", "Elimina Maquinaria con Liquidacion Consumo  Nº" & TxtIdMConsumoCab.Text & " Obra:" & VELTEVIK_Obra)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the selected detail line, then recalculates the sums before reloading the grid.
    ''' Llena_Detalle's mismatch check reads txtSumaTotal, so the sums must be current before it
    ''' runs.
    ''' </summary>
    Private Sub ButtonEliminarLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarLinea.Click

        If Val(txtIdMLiq.Text) <> 0 Then
            MsgBox("Maquinaria con Liquidacion Consumo no se puede eliminar.")
            Exit Sub
        End If
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' KeyBuscar is set to the chosen line's id, and Llena_Detalle later searches for
                ' it to reposition the grid.
                KeyBuscar = (DGVBuscar.Item("IdMConsumoDet", DGVBuscar.CurrentCell.RowIndex).Value)

                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                Abre_Coneccion(False)
                Dim Comm As New SqlCommand
                With Comm
                    .CommandText = "TORVEREX_maqconsumodet_Eliminar"
                    .CommandType = CommandType.StoredProcedure
                    .Connection = Conn

                    Dim campo1 As New SqlParameter("@idMConsumodet", SqlDbType.BigInt)
                    campo1.Value = DGVBuscar.Item("IdMConsumoDet", DGVBuscar.CurrentCell.RowIndex).Value
                    .Parameters.Add(campo1)

                    Try
                        ' A failure here is only reported. The connection is closed and the grid
                        ' is reloaded anyway.
                        .ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try


                End With
                Cierra_Coneccion()

                Suma()

                Llena_Detalle()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' After the dialog closes, the grid is reloaded and then the sums are recomputed. The mismatch
    ''' label is evaluated again here because Llena_Detalle checked it before Suma ran.
    ''' </summary>
    Private Sub ButtonEditarLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarLinea.Click
        Editar("Editar")
        Llena_Detalle()
        Suma()
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' Only acts when a grid cell is both current and selected. "Editar" opens the detail dialog
    ''' with the line and header ids, and "Seleccionar" closes this form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim F As New FormEMaqConsumoDetEdit
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdMConsumoDet", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("IdMConsumoCab", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Here VELTEVIK_LlaveActual4 carries the detail sum. In Nueva_Linea it carries the
                    ' header quantity instead.
                    VELTEVIK_LlaveActual4 = txtSumaCant.Text
                    ' This is the header quantity not yet spread over lines. For example, 8 - 5 =
                    ' 3.
                    VELTEVIK_LlaveActual5 = CDbl(TxtCantidad.Text) - CDbl(txtSumaCant.Text)
                    VELTEVIK_LlaveActual6 = txtSumaTotal.Text

                    F.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Nueva_Linea already reloads and checks the sums. This handler repeats the reload, the sum
    ''' and the mismatch check once the dialog has closed.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaLinea.Click
        Nueva_Linea()
        Llena_Detalle()
        Suma()
        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' Opens the detail dialog in "Nuevo" mode with the header's quantity, remaining quantity and
    ''' total, then refreshes sums, grid and fields.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim F As New FormEMaqConsumoDetEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = TxtidConsumoDet.Text
        VELTEVIK_LlaveActual3 = TxtIdMConsumoCab.Text
        ' The dialog reads these shared VELTEVIK_ values. VELTEVIK_LlaveActual5 is the quantity still
        ' unassigned to lines.
        VELTEVIK_LlaveActual4 = TxtCantidad.Text
        VELTEVIK_LlaveActual5 = CDbl(TxtCantidad.Text) - CDbl(txtSumaCant.Text)
        VELTEVIK_LlaveActual6 = TxtTotal.Text

        F.ShowDialog()
        Suma()

        Llena_Detalle()
        Llena_Campos()

        If define_descuadre() = False Then
            LabelDescuadrado.Visible = False
        Else
            LabelDescuadrado.Visible = True
        End If
        ExcluyeAviso()
    End Sub

    ''' <summary>
    ''' True when the detail total and the header total differ as text. Both are normally
    ''' N2-formatted, so "800.00" equals "800.00". The same amount written in a different format,
    ''' such as "800" against "800.00", still counts as a mismatch.
    ''' </summary>
    Private Function define_descuadre() As Boolean
        If txtSumaTotal.Text <> TxtTotal.Text Then
            define_descuadre = True
        Else
            define_descuadre = False
        End If
    End Function

    ''' <summary>
    ''' Opens the glosses dialog in selection mode and copies the chosen name and code back. The
    ''' name is cleared first, so txtOperador ends up empty if nothing is picked.
    ''' </summary>
    Private Sub ButtonAyudaOperador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOperador.Click
        Dim F As New FormBGlosas
        'variables de control que envia
        VELTEVIK_varstr1 = "" 'nombre obtenido

        VELTEVIK_LlaveActual = 45 'id linea 
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()

        txtOperador.Text = VELTEVIK_varstr1
        TxtCodOperador.Text = VELTEVIK_varstr4
    End Sub
End Class
