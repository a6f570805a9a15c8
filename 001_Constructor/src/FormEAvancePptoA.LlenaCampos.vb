' Loads, shows and filters one progress record and its detail rows on this form. Inicia_campos
' resets the header fields and fills the choice lists. Activa_Campos switches the buttons between
' create, edit and view modes. Llena_Campos reads the header and the detail rows from the database
' into the shared table tabla and wraps it in the view miVista, and Buscar_Campos narrows that
' view with a filter built from the search controls and binds it to the grid, so Llena_Campos must
' run first. Option Compare Text makes the string comparisons below ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

#Region "Nuevo programacion"
    ''' <summary>
    ''' Returns the form to a blank state: numbers and sums become 0, the start date 01/01/2000 and
    ''' the other dates today.
    ''' </summary>
    Private Sub Inicia_campos()
        nnivel = Lee_Opciones("RecCantNiveles")

        TxtNroAvance.Text = 0
        DTPFecha.Value = Today
        ' The string is converted to a Date implicitly; 01/01 reads the same whether the culture
        ' puts the day or the month first.
        DTPFDesde.Value = "01/01/2000"
        DTPFActualiza.Value = Today
        TxtDescripcion.Text = ""

        TxtSumaPptoW.Text = 0
        TxtSumaPptoO.Text = 0
        TxtSumaPptoE.Text = 0
        TxtSumaGastoE.Text = 0
        TxtSumaDifE.Text = 0
        TxtSumaTotPorGastarE.Text = 0
        TxtSumaCostoEsperadoE.Text = 0
        TxtSumaDiferenciaEx.Text = 0
        TxtCantAArea.Text = 0
        TxtCantAPartida.Text = 0
        TxtCantAAreaToda.Text = 0

        ComboTipoAct.Items.Clear()
        ComboTipoAct.Items.Add("Avance")
        ComboTipoAct.Items.Add("Avance (por gastar)")
        ' Index 1 selects "Avance (por gastar)" as the default, which Llena_Campos later
        ' overwrites with the stored TipoAct.
        ComboTipoAct.SelectedIndex = 1

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Area/partida/Rec")
        ComboOrden.Items.Add("Partida/recurso")
        ComboOrden.Items.Add("Recurso")
        ComboOrden.Items.Add("Cant.Recurso/pto")
        ComboOrden.Items.Add("Cant.Recurso/gastado")
        ComboOrden.Items.Add("Cant.Recurso/Dif")
        ComboOrden.Items.Add("Val.Recurso/pto")
        ComboOrden.Items.Add("val.Recurso/gastado")
        ComboOrden.Items.Add("Val.Recurso/Dif")
        ' Llena_Campos sends ComboOrden.Text as @Orden to the detail query, so these item texts
        ' are the values the query receives and renaming one changes what is sent.
        ComboOrden.SelectedIndex = 0

        ' Val gives 0 for empty or non-numeric text, so a record without an id skips loading
        ' areas.
        If Val(TxtIdAvance.Text) <> 0 Then
            Llena_Areas()
        End If

        ComboInformes.Items.Clear()
        ComboInformes.Items.Add("E.Resultado Area")
        ComboInformes.Items.Add("E.Resultado Partida")
        ComboInformes.Items.Add("E.Resultado Recurso")
        ComboInformes.SelectedIndex = 0

        DGVRecursos.MultiSelect = False
        ' Under Option Compare Text this match ignores case; the button is shown for that one user
        ' name only.
        If VELTEVIK_Usuario = "usuario1" Then
            ButtonPptoWConsumo.Visible = True
        Else
            ButtonPptoWConsumo.Visible = False
        End If
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    ''' <summary>
    ''' n = 1 is creating, 2 editing and 3 viewing; any other value leaves every control unchanged.
    ''' Only mode 1 switches every action button off; modes 2 and 3 enable most of them through
    ''' Valida_Usuario with group "G1" and a level number.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonActualizar.Enabled = False
            ButtonAvanceArea.Enabled = False
            ButtonAvancePartida.Enabled = False
            ButtonSalBodega.Enabled = False
            ButtonKardex.Enabled = False


            LblAccion.Text = "Creando..."
        End If

        If n = 2 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True

            ' Editing keeps the header and save open, turns Editar off and lets the other actions
            ' follow Valida_Usuario.
            ButtonNuevo.Enabled = Valida_Usuario("G1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("G1", 4)
            ButtonActualizar.Enabled = Valida_Usuario("G1", 3)
            ButtonAvanceArea.Enabled = Valida_Usuario("G1", 3)
            ButtonAvancePartida.Enabled = Valida_Usuario("G1", 3)
            ButtonSalBodega.Enabled = True
            ButtonKardex.Enabled = True


            LblAccion.Text = "Editando..."
        End If

        If n = 3 Then
            ' View mode locks the header and save, while Editar follows the same
            ' Valida_Usuario("G1", 3) check as Actualizar and the two avance buttons.
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False

            ButtonNuevo.Enabled = Valida_Usuario("G1", 2)
            ButtonEditar.Enabled = Valida_Usuario("G1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("G1", 4)
            ButtonActualizar.Enabled = Valida_Usuario("G1", 3)
            ButtonAvanceArea.Enabled = Valida_Usuario("G1", 3)
            ButtonAvancePartida.Enabled = Valida_Usuario("G1", 3)
            ButtonSalBodega.Enabled = True
            ButtonKardex.Enabled = True


            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' Reads the header only when an id is present but always queries the detail rows, then
    ''' rebuilds tabla, creates a new view and closes the connection. n only decides whether the
    ''' columns are created.
    ''' </summary>
    Private Sub Llena_Campos(ByVal n As Integer)
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)

        If Val(TxtIdAvance.Text) <> 0 Then
            Dim cmd As New SqlCommand
            ' Val turns the id into a number that is appended as a literal, for example text "12"
            ' gives "exec TORVEREX_obraavance_Editar 12".
            cmd.CommandText = String.Format("exec TORVEREX_obraavance_Editar " & Val(TxtIdAvance.Text))
            cmd.Connection = Conn
            cmd.CommandTimeout = 15000
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' Only the first returned row is read; if none comes back the header controls keep
            ' their earlier values.
            If reader.Read Then
                TxtNroAvance.Text = IIf(DBNull.Value.Equals(reader("NroAvance")) = True, "", reader("NroAvance"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(reader("Descripcion")) = True, "", reader("Descripcion"))
                ComboTipoAct.Text = IIf(DBNull.Value.Equals(reader("TipoAct")) = True, "", reader("TipoAct"))
                ' A null date becomes 01/01/1900 and a null text field becomes empty.
                DTPFecha.Value = IIf(DBNull.Value.Equals(reader("Fecha")) = True, "01/01/1900", reader("Fecha"))
                DTPFDesde.Value = IIf(DBNull.Value.Equals(reader("FDesde")) = True, "01/01/1900", reader("FDesde"))
                DTPFActualiza.Value = IIf(DBNull.Value.Equals(reader("FActualiza")) = True, "01/01/1900", reader("FActualiza"))
            End If
            ' The reader must be closed before cmd2 runs on the same connection, since a
            ' SqlConnection allows only one open reader unless multiple active result sets are
            ' enabled.
            reader.Close()
        End If


        Dim sSql As String
        ' The procedure's arguments are positional: the id, fixed empty strings and zeros, @Orden,
        ' then 0, so their order must match its parameter list.
        sSql = "exec TORVEREX_obraavancedet_buscar1 " & Val(TxtIdAvance.Text) & ",'','','','',0,0,0,0,0,0,0" _
                                                & ",@Orden,0"

        ' Clear removes rows but keeps the columns, which is why later reloads can skip creating
        ' them.
        tabla.Clear()

        ' Columns are created only when n is 0, so the first call must pass 0 and later reloads
        ' must not. Otherwise Columns.Add throws DuplicateNameException for names already present.
        If n = 0 Then
            ' This column order is the order the Rows.Add array below must follow, so adding or
            ' moving a column needs the same change in both places.
            tabla.Columns.Add("IdAvanceDet", GetType(Int64))
            tabla.Columns.Add("IdAvance", GetType(Int64))
            tabla.Columns.Add("SelecManual", GetType(String))
            tabla.Columns.Add("AvanceManual", GetType(String))

            tabla.Columns.Add("CodigoArea", GetType(String))
            tabla.Columns.Add("NombreArea", GetType(String))
            tabla.Columns.Add("UnidadArea", GetType(String))
            tabla.Columns.Add("Partida", GetType(String))
            tabla.Columns.Add("IdDet", GetType(Int64))
            tabla.Columns.Add("IdDetO", GetType(Int64))
            tabla.Columns.Add("NombrePartida", GetType(String))
            tabla.Columns.Add("ComentarioPartida", GetType(String))
            tabla.Columns.Add("UnidadPartida", GetType(String))
            tabla.Columns.Add("TipoCosto", GetType(String))
            tabla.Columns.Add("IdRec", GetType(String))
            tabla.Columns.Add("IdAnalisis", GetType(Int64))
            tabla.Columns.Add("IdAnalisisO", GetType(Int64))
            tabla.Columns.Add("NombreRec", GetType(String))
            tabla.Columns.Add("ComentarioRec", GetType(String))
            tabla.Columns.Add("UnidadRec", GetType(String))
            tabla.Columns.Add("CantArea", GetType(Double))
            tabla.Columns.Add("CantAreaO", GetType(Double))
            tabla.Columns.Add("CantPartida", GetType(Double))
            tabla.Columns.Add("CantPartidaO", GetType(Double))
            tabla.Columns.Add("CantRec", GetType(Double))
            tabla.Columns.Add("CantRecO", GetType(Double))
            tabla.Columns.Add("PrecArea", GetType(Double))
            tabla.Columns.Add("PrecAreaO", GetType(Double))
            tabla.Columns.Add("PrecPartida", GetType(Double))
            tabla.Columns.Add("PrecPartidaO", GetType(Double))
            tabla.Columns.Add("PrecRecO", GetType(Double))
            tabla.Columns.Add("SubTArea", GetType(Double))
            tabla.Columns.Add("SubTAreaO", GetType(Double))
            tabla.Columns.Add("SubTPartida", GetType(Double))
            tabla.Columns.Add("SubTPartidaO", GetType(Double))
            tabla.Columns.Add("SubTRec", GetType(Double))
            tabla.Columns.Add("SubTRecO", GetType(Double))
            tabla.Columns.Add("PorcValor", GetType(Double))
            tabla.Columns.Add("PorcValorO", GetType(Double))
            tabla.Columns.Add("TotRec", GetType(Double))
            tabla.Columns.Add("TotRecO", GetType(Double))
            tabla.Columns.Add("CantTotPptoO", GetType(Double))
            tabla.Columns.Add("PrecTotPptoO", GetType(Double))
            tabla.Columns.Add("ValTotPptoO", GetType(Double))
            tabla.Columns.Add("CantTotPpto", GetType(Double))
            tabla.Columns.Add("PrecRec", GetType(Double))
            tabla.Columns.Add("PrecTotPpto", GetType(Double))
            tabla.Columns.Add("ValTotPpto", GetType(Double))
            tabla.Columns.Add("CantEjecArea", GetType(Double))
            tabla.Columns.Add("CantEjecPartida", GetType(Double))
            tabla.Columns.Add("CantPpto", GetType(Double))
            tabla.Columns.Add("CantGasto", GetType(Double))
            tabla.Columns.Add("ValGasto", GetType(Double))
            tabla.Columns.Add("CantPorGastar", GetType(Double))
            tabla.Columns.Add("PUnitPorGastar", GetType(Double))
            tabla.Columns.Add("TotalPorGastar", GetType(Double))
            tabla.Columns.Add("CostoEsperado", GetType(Double))
            tabla.Columns.Add("Diferencia", GetType(Double))
            tabla.Columns.Add("CantDif", GetType(Double))
            tabla.Columns.Add("ValPpto", GetType(Double))
            tabla.Columns.Add("ValDif", GetType(Double))
        End If

        Dim cmd2 As New SqlCommand(sSql, Conn)
        cmd2.CommandTimeout = 15000
        ' Only the sort order travels as a parameter; the id is already inside the command text.
        cmd2.Parameters.AddWithValue("@Orden", ComboOrden.Text)
        Try
            Dim reader As SqlDataReader = cmd2.ExecuteReader()
            While reader.Read
                ' Values are placed by position, not by name; each is converted to its column's
                ' type and a DBNull becomes a null cell.
                tabla.Rows.Add(New Object() {reader("IdAvanceDet"), reader("IdAvance"), reader("SelecManual"), reader("AvanceManual"), reader("CodigoArea"), reader("NombreArea"), reader("UnidadArea"), reader("Partida") _
                                   , reader("IdDet"), reader("IdDetO"), reader("NombrePartida"), reader("ComentarioPartida"), reader("UnidadPartida"), reader("TipoCosto"), reader("IdRec") _
                                   , reader("IdAnalisis"), reader("IdAnalisisO"), reader("NombreRec"), reader("ComentarioRec"), reader("UnidadRec") _
                                   , reader("CantArea"), reader("CantAreaO"), reader("CantPartida"), reader("CantPartidaO") _
                                   , reader("CantRec"), reader("CantRecO"), reader("PrecArea"), reader("PrecAreaO"), reader("PrecPartida") _
                                   , reader("PrecPartidaO"), reader("PrecRecO"), reader("SubTArea"), reader("SubTAreaO"), reader("SubTPartida"), reader("SubTPartidaO") _
                                   , reader("SubTRec"), reader("SubTRecO"), reader("PorcValor"), reader("PorcValorO"), reader("TotRec"), reader("TotRecO") _
                                   , reader("CantTotPptoO"), reader("PrecTotPptoO"), reader("ValTotPptoO") _
                                   , reader("CantTotPpto"), reader("PrecRec"), reader("PrecTotPpto"), reader("ValTotPpto") _
                                   , reader("CantEjecArea"), reader("CantEjecPartida") _
                                   , reader("CantPpto"), reader("CantGasto"), reader("ValGasto"), reader("CantPorGastar") _
                                   , reader("PUnitPorGastar"), reader("TotalPorGastar"), reader("CostoEsperado"), reader("Diferencia"), reader("CantDif"), reader("ValPpto"), reader("ValDif")})

            End While
            reader.Close()

        Catch ex As Exception
            ' A failure during the detail load is shown to the user and then passed over: rows
            ' added before it stay in tabla, and the method still builds the view and closes the
            ' connection.
            MsgBox(ex.ToString)
            MsgBox(ex.Message)
        End Try

        ' The new view replaces the old one, so any RowFilter or Sort set by Buscar_Campos is gone
        ' until it runs again.
        miVista = New DataView(tabla)

        Cierra_Coneccion()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a DataView filter by joining conditions with "and". For example, id 5, area "A1" and
    ''' IdRec text "x" give "IdAvance=5 and CodigoArea = 'A1' and IdRec like '%x%'".
    ''' </summary>
    Private Sub Buscar_Campos()
        Dim sFiltro As String


        sFiltro = "IdAvance=" & Val(TxtIdAvance.Text)


        ' Area must match exactly, while Partida matches as a substring; only the two typed text
        ' boxes go through Escapa_Like.
        If ListBArea.SelectedValue <> "" Then
            sFiltro = sFiltro & " and CodigoArea = '" & IIf(ListBArea.SelectedValue <> "", ListBArea.SelectedValue, "") & "'"
        End If

        If ListBPartida.SelectedValue <> "" Then
            sFiltro = sFiltro & " and Partida like '%" & IIf(ListBPartida.SelectedValue <> "", ListBPartida.SelectedValue, "") & "%'"
        End If
        If TxtBIdRec.Text <> "" Then
            sFiltro = sFiltro & " and IdRec like '%" & IIf(TxtBIdRec.Text <> "", Escapa_Like(TxtBIdRec.Text), "") & "%'"
        End If
        If TxtBNombreRec.Text <> "" Then
            sFiltro = sFiltro & " and NombreRec like '%" & IIf(TxtBNombreRec.Text <> "", Escapa_Like(TxtBNombreRec.Text), "") & "%'"
        End If
        ' Each checked cost-type box adds its own ANDed condition on TipoCosto, taking aTipoCosto
        ' indexes 0, 3, 1, 2, 4 and 5 in the order of the boxes.
        If CheckMaterial.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(0) & "'"
        End If

        If CheckMaquinaria.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(3) & "'"
        End If

        If CheckManoObra.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(1) & "'"
        End If


        If CheckSubcontrato.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(2) & "'"
        End If

        If CheckHerramienta.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(4) & "'"
        End If

        If CheckGastoGen.Checked = True Then
            sFiltro = sFiltro & " and TipoCosto = '" & aTipoCosto(5) & "'"
        End If

        ' The two consumption boxes test the sign of CantGasto and are ANDed like the other
        ' conditions.
        If CheckConsumoMas.Checked = True Then
            sFiltro = sFiltro & " and CantGasto > 0"
        End If

        If CheckConsumoMenos.Checked = True Then
            sFiltro = sFiltro & " and CantGasto < 0"
        End If

        miVista.RowFilter = sFiltro
        DGVRecursos.DataSource = miVista

        DGVRecursos.Refresh()

        ' Find searches the view's sort column, so Sort is set to IdAvanceDet first. This also
        ' replaces the order the query returned for ComboOrden and lasts until Llena_Campos builds
        ' a new view.
        If KeyBuscar <> "" Then
            miVista.Sort = "IdAvanceDet"
            ' Find gives -1 when the key is absent; otherwise its index counts rows in the
            ' filtered, sorted view, which is the grid's row order because the grid is bound to
            ' that view.
            If miVista.Find(KeyBuscar) >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar) 'ubicar
            End If
        End If

    End Sub

#End Region

End Class
