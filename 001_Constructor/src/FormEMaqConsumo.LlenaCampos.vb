' Loads one machine consumption header into the form's controls and fills in defaults when the
' header is new. Llena_Campos reads the stored header by its id and formats the numeric fields. It
' then calls Define_Paneles and recupera_Horometro, and, if a machine id is set, builds a combined
' machine description from the machine contract query. recupera_moneda and recupera_Horometro only
' act when the header id evaluates to zero through Val. Llena_CamposContrato reloads contract data
' for the machine and, when nparam is 2, the tariff valid on the chosen date. Each query runs on
' the shared Conn between Abre_Coneccion and Cierra_Coneccion, and its reader is closed before the
' connection is closed.
Option Compare Text
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Partial Public Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every header control from the row returned for TxtIdMConsumoCab, so that box must
    ''' already hold the header id when this is called.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)
        Dim cmdCargaReg As New SqlCommand
        ' The header id is passed as a parameter; because the reader reads only once, only the
        ' first returned row is used.
        cmdCargaReg.CommandText = String.Format("exec TORVEREX_MaqConsumocab_editar @IdMConsumoCab")
        cmdCargaReg.Parameters.AddWithValue("@IdMConsumoCab", TxtIdMConsumoCab.Text)
        cmdCargaReg.Connection = Conn
        Dim RegCarga As SqlDataReader
        RegCarga = cmdCargaReg.ExecuteReader
        ' If no row comes back, the controls keep whatever they held before, and the panel, meter
        ' and description steps below still run.
        If RegCarga.Read Then
            TxtIdMConsumoCab.Text = IIf(DBNull.Value.Equals(RegCarga!IdMConsumoCab), "", RegCarga!IdMConsumoCab)
            txtIdMaq.Text = IIf(DBNull.Value.Equals(RegCarga!IdMaq), "", RegCarga!IdMaq)
            DTPFecha.Text = IIf(DBNull.Value.Equals(RegCarga!Fecha), "", RegCarga!Fecha)
            ComboDia.Text = IIf(DBNull.Value.Equals(RegCarga!Dia), "", RegCarga!Dia)
            TxtNBitacora.Text = IIf(DBNull.Value.Equals(RegCarga!NBitacora), "", RegCarga!NBitacora)
            txtIdMLiq.Text = IIf(DBNull.Value.Equals(RegCarga!IdMLiq), "", RegCarga!IdMLiq)
            txtOperador.Text = IIf(DBNull.Value.Equals(RegCarga!Operador), "", RegCarga!Operador)
            TxtUnidad.Text = IIf(DBNull.Value.Equals(RegCarga!Unidad), "", RegCarga!Unidad)
            txtTipoMinimo.Text = IIf(DBNull.Value.Equals(RegCarga!TipoMinimo), "", RegCarga!TipoMinimo)
            txtcantMinimo.Text = IIf(DBNull.Value.Equals(RegCarga!CantMinimo), "", RegCarga!CantMinimo)
            ComboTipoMaquina.Text = IIf(DBNull.Value.Equals(RegCarga!TipoMaquina), "", RegCarga!TipoMaquina)
            TxtNEntra.Text = IIf(DBNull.Value.Equals(RegCarga!NEntra), "", RegCarga!NEntra)
            TxtNSale.Text = IIf(DBNull.Value.Equals(RegCarga!NSale), "", RegCarga!NSale)
            TxtCantidad.Text = IIf(DBNull.Value.Equals(RegCarga!Cantidad), "", RegCarga!Cantidad)
            txtIdMaqTray.Text = IIf(DBNull.Value.Equals(RegCarga!IdMaqTray), "", RegCarga!IdMaqTray)
            txtDistancia.Text = IIf(DBNull.Value.Equals(RegCarga!Distancia), "", RegCarga!Distancia)
            txtCapacidad.Text = IIf(DBNull.Value.Equals(RegCarga!Capacidad), "", RegCarga!Capacidad)
            TxtUniCapacidad.Text = IIf(DBNull.Value.Equals(RegCarga!UniCapacidad), "", RegCarga!UniCapacidad)
            txtTarifaTrayecto.Text = IIf(DBNull.Value.Equals(RegCarga!TarifaTrayecto), "", RegCarga!TarifaTrayecto)
            txtPUnitarios.Text = IIf(DBNull.Value.Equals(RegCarga!PUnitarios), "", RegCarga!PUnitarios)
            TxtTotal.Text = IIf(DBNull.Value.Equals(RegCarga!Total), "", RegCarga!Total)
            TxtNotas.Text = IIf(DBNull.Value.Equals(RegCarga!Notas), "", RegCarga!Notas)
            ComboTipoMaquina.Text = IIf(DBNull.Value.Equals(RegCarga!Tipomaquina), "", RegCarga!Tipomaquina)
            txtMinimo.Text = IIf(DBNull.Value.Equals(RegCarga!Minimo), "", RegCarga!Minimo)
            ComboTipo.Text = IIf(DBNull.Value.Equals(RegCarga!TipoConsumoMaq), "", RegCarga!TipoConsumoMaq)
            ' Unlike the text fields above, a null exchange rate, company currency rate or
            ' currency becomes 0 rather than an empty string.
            TxtCambio.Text = IIf(DBNull.Value.Equals(RegCarga!Cambio), 0, RegCarga!Cambio)
            TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(RegCarga!CambioAMonedaEmp), 0, RegCarga!CambioAMonedaEmp)
            TxtMoneda.Text = IIf(DBNull.Value.Equals(RegCarga!Moneda), 0, RegCarga!Moneda)
            'Preguntar si IsNumber para dar forma contable
            If IsNumeric(TxtNEntra.Text) Then
                ' Meter readings get four decimals with thousands grouping from the current
                ' culture; for example, 1234.5 becomes "1,234.5000" under a culture that uses
                ' comma grouping.
                TxtNEntra.Text = CDbl(TxtNEntra.Text).ToString("N4")
            End If
            If IsNumeric(TxtNSale.Text) Then
                TxtNSale.Text = CDbl(TxtNSale.Text).ToString("N4")
            End If
            ' Quantities and amounts get two decimals; values that are not numeric, such as the
            ' empty string left by a null, stay as they are.
            If IsNumeric(TxtCantidad.Text) Then
                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            End If
            If IsNumeric(txtMinimo.Text) Then
                txtMinimo.Text = CDbl(txtMinimo.Text).ToString("N2")
            End If
            If IsNumeric(txtDistancia.Text) Then
                txtDistancia.Text = CDbl(txtDistancia.Text).ToString("N2")
            End If
            If IsNumeric(txtCapacidad.Text) Then
                txtCapacidad.Text = CDbl(txtCapacidad.Text).ToString("N2")
            End If
            If IsNumeric(txtTarifaTrayecto.Text) Then
                txtTarifaTrayecto.Text = CDbl(txtTarifaTrayecto.Text).ToString("N2")
            End If
            If IsNumeric(txtPUnitarios.Text) Then
                txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
            End If
            If IsNumeric(TxtTotal.Text) Then
                TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
            End If
            If IsNumeric(txtMinimo.Text) Then
                txtMinimo.Text = CDbl(txtMinimo.Text).ToString("N2")
            End If
        End If
        ' The reader is closed before the connection so that the next command can open a fresh
        ' one.
        RegCarga.Close()
        Cierra_Coneccion()
        Define_Paneles()
        ' For an existing header this does nothing, because recupera_Horometro only queries when
        ' the header id evaluates to zero.
        recupera_Horometro()
        ' The description is built only when a machine is set; otherwise txtTodo keeps its
        ' previous text.
        If txtIdMaq.Text <> "" Then
            Dim RegCarga2 As SqlDataReader
            Dim NombrePer As String, Nombre As String, Unidad As String, Marca As String, Modelo As String, Patente As String, Sigla As String, NroMaq As String
            Abre_Coneccion(False)
            cmdCargaReg = New SqlCommand
            ' The machine contract is looked up by client, company and machine id, passing all
            ' three as parameters.
            cmdCargaReg.CommandText = String.Format("TORVEREX_maqcontrato_Editar @Cliente,@Empresa,@IdMaq")
            cmdCargaReg.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmdCargaReg.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmdCargaReg.Parameters.AddWithValue("@IdMaq", txtIdMaq.Text)
            cmdCargaReg.Connection = Conn
            RegCarga2 = cmdCargaReg.ExecuteReader
            If RegCarga2.Read Then
                NombrePer = IIf(DBNull.Value.Equals(RegCarga2!NombrePer), "", RegCarga2!NombrePer)
                Nombre = IIf(DBNull.Value.Equals(RegCarga2!Nombre), "", RegCarga2!Nombre)
                Unidad = IIf(DBNull.Value.Equals(RegCarga2!Unidad), "", RegCarga2!Unidad)
                Marca = IIf(DBNull.Value.Equals(RegCarga2!Marca), "", RegCarga2!Marca)
                Modelo = IIf(DBNull.Value.Equals(RegCarga2!Modelo), "", RegCarga2!Modelo)
                Patente = IIf(DBNull.Value.Equals(RegCarga2!Patente), "", RegCarga2!Patente)
                Sigla = IIf(DBNull.Value.Equals(RegCarga2!Sigla), "", RegCarga2!Sigla)
                NroMaq = IIf(DBNull.Value.Equals(RegCarga2!NroMaq), "", RegCarga2!NroMaq)
                ' Null columns become empty strings, so the joined text always holds seven
                ' separating spaces; when every column is null, it is just those spaces.
                txtTodo.Text = NombrePer + " " + Nombre + " " + Unidad + " " + Marca + " " + Modelo + " " + Patente + " " + Sigla + " " + NroMaq
                If txtTodo.Text <> "" Then
                    ' Setting the selection length to 0 leaves the description shown without any
                    ' text selected.
                    txtTodo.SelectionLength = 0
                End If
            End If
            RegCarga2.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub recupera_moneda()
        ' Applies only to a new record; an existing one already brought its currency from
        ' TORVEREX_MaqConsumocab_editar.
        If Val(TxtIdMConsumoCab.Text) = 0 Then
            Abre_Coneccion(False)
            Dim cmdCargaReg As New SqlCommand
            Dim RegCarga As SqlDataReader
            ' The machine id is built into the query text through Val, which reads only a leading
            ' number; "12abc" gives 12 and text with no leading digits gives 0.
            cmdCargaReg.CommandText = String.Format("select top 1 moneda from maqcontratotarifas  where IdMaq = " & Val(txtIdMaq.Text))
            cmdCargaReg.Connection = Conn
            RegCarga = cmdCargaReg.ExecuteReader
            If RegCarga.Read Then
                ' A null currency on the tariff row becomes 0.
                TxtMoneda.Text = IIf(DBNull.Value.Equals(RegCarga!moneda), 0, RegCarga!moneda)
            Else
                ' With no tariff row for the machine, the default currency comes from the stored
                ' option TipoMonedaPredet.
                TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
            End If
            RegCarga.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' For a new header, asks the server for the log number and starting meter reading of the
    ''' machine on the chosen date; existing headers are left untouched.
    ''' </summary>
    Private Sub recupera_Horometro()
        If Val(TxtIdMConsumoCab.Text) = 0 Then
            Abre_Coneccion(False)
            Dim cmdCargaReg As New SqlCommand
            Dim RegCarga As SqlDataReader
            ' The machine id goes into the text as a number through Val, while the date is passed
            ' as the DTPFecha text in a parameter.
            cmdCargaReg.CommandText = String.Format("exec TORVEREX_maqconsumocab_Nuevo " & Val(txtIdMaq.Text) & ",@Fecha")
            cmdCargaReg.Parameters.AddWithValue("@Fecha", DTPFecha.Text)
            cmdCargaReg.Connection = Conn
            RegCarga = cmdCargaReg.ExecuteReader
            If RegCarga.Read Then
                ' Nulls become 0 here, not empty strings, so a new header with no earlier data
                ' starts from log 0 and reading 0.
                TxtNBitacora.Text = IIf(DBNull.Value.Equals(RegCarga!NBitacora), 0, RegCarga!NBitacora)
                TxtNEntra.Text = IIf(DBNull.Value.Equals(RegCarga!NEntra), 0, RegCarga!NEntra)
                If IsNumeric(TxtNEntra.Text) Then
                    ' This path formats the starting reading with two decimals, whereas
                    ' Llena_Campos uses four decimals for the same box.
                    TxtNEntra.Text = CDbl(TxtNEntra.Text).ToString("N2")
                End If
            End If
            RegCarga.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the contract fields for the machine; with nparam equal to 2 it also reloads the
    ''' tariff values for the date in DTPFecha, and with any other value it skips the tariff step.
    ''' </summary>
    Private Sub Llena_CamposContrato(ByVal nparam As Int16)
        '
        '  OJO, esto se usa para un nuevo item no existente aun, tambien para recuperar los precios al camba rla fecha etc...
        '
        Abre_Coneccion(False)
        Dim cmdCargaReg As New SqlCommand
        ' The machine id is built into the text through Val; the client and company are passed as
        ' parameters.
        cmdCargaReg.CommandText = String.Format("exec TORVEREX_MaqContrato_editar @Cliente,@Empresa," & Val(txtIdMaq.Text))
        cmdCargaReg.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmdCargaReg.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmdCargaReg.Connection = Conn
        Dim RegCarga As SqlDataReader
        RegCarga = cmdCargaReg.ExecuteReader
        If RegCarga.Read Then
            TxtUnidad.Text = IIf(DBNull.Value.Equals(RegCarga!Unidad), "", RegCarga!Unidad)
            txtCapacidad.Text = IIf(DBNull.Value.Equals(RegCarga!Capacidad), "", RegCarga!Capacidad)
            TxtUniCapacidad.Text = IIf(DBNull.Value.Equals(RegCarga!UniCapacidad), "", RegCarga!UniCapacidad)
            txtOperador.Text = IIf(DBNull.Value.Equals(RegCarga!Operador), "", RegCarga!Operador)
            ComboTipoMaquina.Text = IIf(DBNull.Value.Equals(RegCarga!TipoMaquina), "", RegCarga!TipoMaquina)
            ComboTipo.Text = IIf(DBNull.Value.Equals(RegCarga!TipoConsumoMaq), "", RegCarga!TipoConsumoMaq)
            ' These reformat values already in txtMinimo and txtPUnitarios, because this query
            ' does not set either box.
            If IsNumeric(txtMinimo.Text) Then
                txtMinimo.Text = CDbl(txtMinimo.Text).ToString("N2")
            End If
            If IsNumeric(txtCapacidad.Text) Then
                txtCapacidad.Text = CDbl(txtCapacidad.Text).ToString("N2")
            End If
            If IsNumeric(txtPUnitarios.Text) Then
                txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
            End If
        End If
        RegCarga.Close()
        Cierra_Coneccion()
        'esto se hace para recuperar los valores de cantminimo, etc para un día 
        Abre_Coneccion(False)
        cmdCargaReg = New SqlCommand
        Dim RegCarga2 As SqlDataReader
        If nparam = 2 Then
            ' Picks one tariff row whose validity range contains the date, reading the date text
            ' as day/month/year (style 103), so 05/03 means 5 March. The left joins keep the
            ' tariff even without a detail line, and isnull turns a missing price into 0.
            cmdCargaReg.CommandText = String.Format("select top 1 isnull(b.Precio,0) as precio ,c.CantMinimo,c.tipominimo,c.HoraExtra,c.PUSinOperador from maqcontratotarifas a left join compocdetalle b on a.IdODetalle=b.IdODetalle left join compocdetmaq c on b.IdODetalle=c.IdODetalle where a.IdMaq = " & Val(txtIdMaq.Text) & "and	vigenciadesde<=convert(datetime,@Fecha, 103) and vigenciahasta>=convert(datetime,@Fecha, 103) ")
            cmdCargaReg.Parameters.AddWithValue("@Fecha", DTPFecha.Text)
            cmdCargaReg.Connection = Conn
            RegCarga2 = cmdCargaReg.ExecuteReader
            If RegCarga2.Read Then
                txtcantMinimo.Text = IIf(DBNull.Value.Equals(RegCarga2!cantMinimo), "", RegCarga2!cantMinimo)
                If IsNumeric(txtcantMinimo.Text) Then
                    txtcantMinimo.Text = CDbl(txtcantMinimo.Text).ToString("N2")
                End If
                txtTipoMinimo.Text = IIf(DBNull.Value.Equals(RegCarga2!tipominimo), "", RegCarga2!tipominimo)
                txtPUnitarios.Text = IIf(DBNull.Value.Equals(RegCarga2!Precio), "", RegCarga2!Precio)
                If IsNumeric(txtPUnitarios.Text) Then
                    txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
                End If
                ' txtPUnitariosIni keeps a copy of the unit price exactly as loaded, before any
                ' later edit of txtPUnitarios.
                txtPUnitariosIni.Text = txtPUnitarios.Text
                TxtPUHE.Text = IIf(DBNull.Value.Equals(RegCarga2!HoraExtra), "", RegCarga2!HoraExtra)
                If IsNumeric(TxtPUHE.Text) Then
                    TxtPUHE.Text = CDbl(TxtPUHE.Text).ToString("N2")
                End If
                TxtPUSinOp.Text = IIf(DBNull.Value.Equals(RegCarga2!PUSinOperador), "", RegCarga2!PUSinOperador)
                If IsNumeric(TxtPUSinOp.Text) Then
                    TxtPUSinOp.Text = CDbl(TxtPUSinOp.Text).ToString("N2")
                End If
            Else
                'si no existe maqlote, no hay precios y se asume 0
                txtcantMinimo.Text = 0
                ' With no tariff valid on the date, the minimum, minimum type and all prices are
                ' reset to 0.
                txtTipoMinimo.Text = 0
                txtPUnitarios.Text = 0
                txtPUnitariosIni.Text = 0
                TxtPUHE.Text = 0
                TxtPUSinOp.Text = 0
            End If
            RegCarga2.Close()
        End If
        ' This close runs whether or not the tariff branch ran, and matches the connection opened
        ' before the branch.
        Cierra_Coneccion()
        ' Define_Paneles runs after the contract and tariff fields are in place, so it sees the
        ' refreshed values.
        Define_Paneles()
    End Sub

End Class
