' Shows one area record and its detail lines in a three-level grid, and lets the user edit,
' reorder, group, copy, colour and delete those lines. Llena_Campos reads the area header, then
' the area's lines, which ProcesaDatos sorts into linked Padre, Hijo and Nieto tables and totals
' for group rows before DGVPartidas is bound to them. Each button either calls a stored procedure
' on the shared Conn or opens a dialog, passing data through the shared VELTEVIK_ variables, and
' most then call Llena_Campos to reload. IdDetAntiguo names the line to reselect after that
' reload, and dtm carries ids from BT_Copiar to BT_pegar. Option Compare Text makes the string
' tests written with = and <> here, such as the "Grupo" checks, ignore case.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports System.Runtime.CompilerServices
Public Class FormEPresupuestoArea1
    Public MOD_AccionActual As String             'Almacen la accion
    Public MOD_LlaveActual                   'Almacen la llave del Registro actual
    ''' <summary>
    ''' Filled from the header's TipoUbicacion column and handed to the line dialogs as
    ''' VELTEVIK_varstr1. Inicia_campos empties it first, so an area with no header row passes an
    ''' empty string.
    ''' </summary>
    Public wtipoubicacion As String
    ''' <summary>
    ''' Holds the IdDet of the line most recently acted on by the view, delete, move and cell-edit
    ''' handlers. It is reset to 0 on load.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Built anew by ProcesaDatos on every reload and bound as the grid's DataSource.
    ''' </summary>
    Private miDst As DataSet
    ''' <summary>
    ''' Reset to Nothing on each reload and set again only when the line in IdDetAntiguo is found.
    ''' </summary>
    Private miFilaActiva As Infragistics.Win.UltraWinGrid.UltraGridRow
    ''' <summary>
    ''' Copy buffer of detail ids in a single column, iddet. Nothing means nothing has been copied,
    ''' and BT_pegar sets it back to Nothing after a paste.
    ''' </summary>
    Public dtm As DataTable
    ''' <summary>
    ''' Parameter table from NParamDT. NParammBuscar reads decimal counts from it for the text boxes
    ''' and grid columns.
    ''' </summary>
    Public dsN As New DataTable
    ''' <summary>
    ''' IdDet of the line to reselect after the next Llena_Campos, which uses it and then resets it
    ''' to 0. A value of 0 means no line is reselected.
    ''' </summary>
    Private IdDetAntiguo As Integer
    Private miDtColores As DataTable



    Private Sub FormEPresupuestoArea_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEPresupuestoArea_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub


    Private Sub FormEPresupuestoArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loaded first because Llena_Campos formats amounts and grid columns with values looked up
        ' in dsN.
        dsN = NParamDT()
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The area id comes from the shared VELTEVIK_LlaveActual, which must be set before this form
        ' loads.
        TxtIdArea.Text = CStr(VELTEVIK_LlaveActual)
        KeyBuscar = 0
        TraerColores()

        ' Clears wtipoubicacion before Llena_Campos may fill it from the header row.
        Inicia_campos()
        Llena_Campos()

        ' The id text is compared as a number, so id 0 passes 1 to Activa_Campos and any other id
        ' passes 3.
        If TxtIdArea.Text <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub Inicia_campos()
        wtipoubicacion = ""
    End Sub
    ''' <summary>
    ''' All four line-editing buttons take their state from the same Valida_Usuario call with "C1"
    ''' and 3.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        ButtonParNueva.Enabled = Valida_Usuario("C1", 3)
        ButtonParInsertar.Enabled = Valida_Usuario("C1", 3)
        ButtonParBorrar.Enabled = Valida_Usuario("C1", 3)
        ButtonParEditar.Enabled = Valida_Usuario("C1", 3)

        LblAccion.Text = "Editando..."
    End Sub
    ''' <summary>
    ''' Reloads everything for the area in TxtIdArea. For id 0 it skips the queries and only applies
    ''' the grid layout settings. Both queries run on the shared Conn opened by Abre_Coneccion.
    ''' After binding, it reselects the line whose IdDet is in IdDetAntiguo and then clears that
    ''' field, so callers must set IdDetAntiguo just before they call.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim Reader As SqlDataReader
        Dim Comm As SqlCommand
        Dim Fecha As Date

        If TxtIdArea.Text <> 0 Then
            'Busca Parametros
            Abre_Coneccion(False)
            Comm = New SqlClient.SqlCommand
            Comm.CommandText = "exec TORVEREX_obrapresuparea_editar @IdArea"
            Comm.Parameters.AddWithValue("@IdArea", TxtIdArea.Text)
            Comm.Connection = Conn
            Reader = Comm.ExecuteReader()

            ' When no header row comes back, the header boxes keep their current text and the
            ' detail query below uses them unchanged.
            If Reader.Read() Then
                TxtIdPpto.Text = IIf(System.DBNull.Value.Equals(Reader.Item("IdPpto")) = True, "", Reader.Item("IdPpto"))
                TxtCodigoArea.Text = IIf(System.DBNull.Value.Equals(Reader.Item("CodigoArea")) = True, "", Reader.Item("CodigoArea"))
                TxtNombreArea.Text = IIf(System.DBNull.Value.Equals(Reader.Item("NombreArea")) = True, "", Reader.Item("NombreArea"))
                wtipoubicacion = IIf(System.DBNull.Value.Equals(Reader.Item("TipoUbicacion")) = True, "", Reader.Item("TipoUbicacion"))

                ' The value is converted with the invariant culture, and a null amount is shown
                ' as zero. "N" plus the configured decimals, for
                ' example N2, fixes the number of decimals shown.
                TxtCantidad.Text = Convert.ToDouble(IIf(System.DBNull.Value.Equals(Reader.Item("Cantidad")) = True, 0, Reader.Item("Cantidad")), InvariantCulture).ToString("N" + NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString)
                TxtVUnitario.Text = Convert.ToDouble(IIf(System.DBNull.Value.Equals(Reader.Item("VUnitario")) = True, 0, Reader.Item("VUnitario")), InvariantCulture).ToString("N" + NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
                TxtSubTotal.Text = Convert.ToDouble(IIf(System.DBNull.Value.Equals(Reader.Item("Total")) = True, 0, Reader.Item("Total")), InvariantCulture).ToString("N" + NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString)
                ' The net box shows the same formatted text as the subtotal.
                TxtNeto.Text = TxtSubTotal.Text
            End If
            ' The reader must be closed before the adapter runs. By default a SqlConnection allows
            ' only one open reader, and the adapter uses the same Conn.
            Reader.Close()

            ' Lines are looked up by the budget id and area code just read from the header, so the
            ' header read has to come first.
            Dim sqlSelect = "exec TORVEREX_obrapresupdet_buscar @IdPpto,@CodigoArea"
            Dim Comm2 As New SqlDataAdapter(sqlSelect, Conn)
            Comm2.SelectCommand.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
            Comm2.SelectCommand.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            Dim Tabla As New DataTable
            Comm2.Fill(Tabla)
            ' The relations that ProcesaDatos adds are what give the bound grid its three bands.
            ProcesaDatos(Tabla)
            DGVPartidas.DataSource = miDst
            Cierra_Coneccion()
            miFilaActiva = Nothing
            ' For an Integer, comparing with Nothing is the same as comparing with 0, so this
            ' block runs only when a line id was stored.
            If IdDetAntiguo <> Nothing Then


                Dim myRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Nothing
                ' The match is remembered and every other row is deselected. The match itself is
                ' skipped by Continue For, so its selection state is left as it is here.
                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In DGVPartidas.Rows
                    If row.Cells("iddet").Value = IdDetAntiguo Then
                        myRow = row
                        Continue For
                    Else
                        row.Selected = False
                    End If
                Next

                If Not IsNothing(myRow) Then
                    miFilaActiva = myRow
                    myRow.Selected = True
                    myRow.Activated = True
                    ' Scrolls the grid so that the reselected line is at the top of the view.
                    DGVPartidas.ActiveRowScrollRegion.FirstRow = myRow
                End If
            End If
            ' Cleared so that a later reload with no new id does not jump back to this line.
            IdDetAntiguo = Nothing
            Cierra_Coneccion()

        End If

        ' Row selectors are turned on and the default row selection type applies, so the user can
        ' select several rows for BT_Copiar.
        DGVPartidas.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Default



        DGVPartidas.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        ' Columns 9, 10 and 11 are addressed by position in all three bands, so the column order
        ' returned by TORVEREX_obrapresupdet_buscar must stay fixed.
        DGVPartidas.DisplayLayout.Bands(0).Columns(9).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(0).Columns(10).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(0).Columns(11).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString)

        DGVPartidas.DisplayLayout.Bands(1).Columns(9).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(1).Columns(10).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(1).Columns(11).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString)

        DGVPartidas.DisplayLayout.Bands(2).Columns(9).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(2).Columns(10).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
        DGVPartidas.DisplayLayout.Bands(2).Columns(11).Format = "###,###,###,###,###" & NRetornaDecInfra(NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString)


    End Sub
    Private Sub ButtonParNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParNueva.Click
        ' The shared VELTEVIK_ values are the data handed to the dialog from here, so they are set
        ' before ShowDialog.
        Dim newForm As New FormEPresupuestoPartidaEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        VELTEVIK_varnum1 = 1000
        VELTEVIK_varstr1 = wtipoubicacion

        newForm.ShowDialog()

        ' No IdDetAntiguo is set before this reload, so no line is reselected after a new line is
        ' added here.
        Llena_Campos()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoMultiple.Click

        Dim newForm As New FormEPartida2
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        VELTEVIK_varnum1 = 1000
        VELTEVIK_varstr1 = wtipoubicacion
        VELTEVIK_varnum2 = 0
        newForm.ShowDialog()
        IdDetAntiguo = VELTEVIK_varnum2
        Llena_Campos()

    End Sub
    ''' <summary>
    ''' Sends the active line's IdDet as the key and stores it in IdDetAntiguo, so the edited line
    ''' is selected again after the reload.
    ''' </summary>
    Private Sub ButtonParEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonParEditar.Click
        Dim newForm As New FormEPresupuestoPartidaEdit
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("IdDet").Value
            IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
            VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
            VELTEVIK_LlaveActual3 = TxtIdPpto.Text
            VELTEVIK_varnum1 = 1000
            VELTEVIK_varstr1 = wtipoubicacion
            newForm.ShowDialog()
            Llena_Campos()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Opens FormEPartida2 with the insertion order in VELTEVIK_varnum1. An active line with Orden
    ''' 5 gives 4, and with no active line the value is 0.
    ''' </summary>
    Private Sub ButtonParInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParInsertar.Click
        Dim newForm As New FormEPartida2
        VELTEVIK_AccionActual = "Insertar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        VELTEVIK_varstr1 = wtipoubicacion

        If Not IsNothing(DGVPartidas.ActiveRow) Then

            VELTEVIK_varnum1 = DGVPartidas.ActiveRow.Cells("Orden").Value - 1
            IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value

        Else
            VELTEVIK_varnum1 = 0
            KeyBuscar = 0

        End If
        ' After the dialog, IdDetAntiguo is taken from VELTEVIK_varnum2, which replaces the value
        ' set above. A dialog that leaves it at 0 means no line is reselected.
        VELTEVIK_varnum2 = 0
        newForm.ShowDialog()
        IdDetAntiguo = VELTEVIK_varnum2
        Llena_Campos()
    End Sub
    Private Sub ButtonVerPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPartida.Click
        VerPartida()
    End Sub
    ''' <summary>
    ''' Only lines whose TipoLinea equals aTipoLinea(1) open FormEPartidasSub. Any other line gets
    ''' the title-line message. The line's Partida goes in as the key and the budget id as the
    ''' second key. No reload follows.
    ''' </summary>
    Private Sub VerPartida()

        Dim newForm As New FormEPartidasSub
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            If DGVPartidas.ActiveRow.Cells("TipoLinea").Value = aTipoLinea(1) Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("Partida").Value
                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
                VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                newForm.ShowDialog()

            Else
                MsgBox("Linea de Titulo. No es Partida")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Runs the same checks and the same FormEPartidasSub hand-off as VerPartida.
    ''' </summary>
    Private Sub VerPartida2()

        Dim newForm As New FormEPartidasSub
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            If DGVPartidas.ActiveRow.Cells("TipoLinea").Value = aTipoLinea(1) Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("Partida").Value
                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
                VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                newForm.ShowDialog()

            Else
                MsgBox("Linea de Titulo. No es Partida")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' After a Yes answer, deletes the active line with TORVEREX_obrapresupdet_Eliminar, passing
    ''' the budget id and IdDet as BigInt values.
    ''' </summary>
    Private Sub ButtonParBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParBorrar.Click
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            If (MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                Exit Sub
            End If
            KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
            Try
                Abre_Coneccion(False)
                Dim comm As New SqlCommand("TORVEREX_obrapresupdet_Eliminar", Conn)
                comm.CommandType = CommandType.StoredProcedure
                Dim prm1 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                ' Val gives 0 for empty or non-numeric text and reads leading digits otherwise, so
                ' "12abc" is sent as 12.
                prm1.Value = Val(TxtIdPpto.Text)
                comm.Parameters.Add(prm1)
                Dim prm2 As New SqlParameter("@iddet", SqlDbType.BigInt)
                prm2.Value = DGVPartidas.ActiveRow.Cells("IdDet").Value
                comm.Parameters.Add(prm2)
                Dim Reader As SqlDataReader = comm.ExecuteReader()
                Cierra_Coneccion()

            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
            ' The reload sits outside the Try, so it runs whether the delete succeeded or failed.
            Llena_Campos()
            Exit Sub
        End If

        MsgBox("Debe seleccionar un registro.")



    End Sub
    Private Sub Suma_Partida()


    End Sub
    ''' <summary>
    ''' Saves a new order for the active line with TORVEREX_obrapresupdet_GrabarOrden. It then calls
    ''' Llena_Campos, which reselects the moved line through IdDetAntiguo.
    ''' </summary>
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            Try
                Abre_Coneccion(False)
                Dim comm As New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", Conn)
                comm.CommandType = CommandType.StoredProcedure
                Dim prm0 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                prm0.Value = Val(TxtIdPpto.Text)
                comm.Parameters.Add(prm0)
                Dim prm1 As New SqlParameter("@iddet", SqlDbType.BigInt)
                prm1.Value = DGVPartidas.ActiveRow.Cells("IdDet").Value
                IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
                comm.Parameters.Add(prm1)
                Dim prm = New SqlParameter("@orden", SqlDbType.Int)
                ' The active line moves to three below its current order, and
                ' TORVEREX_obrapresupdet_Reordena is then run for the area. For example, with orders
                ' 2, 4 and 6, the line at 6 gets 3 and lands between 2 and 4.
                prm.Value = DGVPartidas.ActiveRow.Cells("Orden").Value - 3
                comm.Parameters.Add(prm)
                comm.ExecuteNonQuery()

                comm = New SqlCommand
                comm.CommandText = "exec TORVEREX_obrapresupdet_Reordena @IdPpto,@CodigoArea"
                comm.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
                comm.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
                comm.Connection = Conn
                comm.ExecuteNonQuery()

                Cierra_Coneccion()

                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
                Llena_Campos()

            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Mirror of ButtonUp that adds 3 to the order. With orders 2, 4 and 6, the line at 2 gets 5
    ''' and lands between 4 and 6.
    ''' </summary>
    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            Try
                Abre_Coneccion(False)
                Dim comm As New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", Conn)
                comm.CommandType = CommandType.StoredProcedure
                Dim prm0 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                prm0.Value = Val(TxtIdPpto.Text)
                comm.Parameters.Add(prm0)
                Dim prm1 As New SqlParameter("@iddet", SqlDbType.BigInt)
                prm1.Value = DGVPartidas.ActiveRow.Cells("IdDet").Value
                IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
                comm.Parameters.Add(prm1)
                Dim prm = New SqlParameter("@orden", SqlDbType.Int)
                prm.Value = DGVPartidas.ActiveRow.Cells("Orden").Value + 3
                comm.Parameters.Add(prm)
                comm.ExecuteNonQuery()

                comm = New SqlCommand
                comm.CommandText = "exec TORVEREX_obrapresupdet_Reordena @IdPpto,@CodigoArea"
                comm.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
                comm.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
                comm.Connection = Conn
                comm.ExecuteNonQuery()

                Cierra_Coneccion()
                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
                Llena_Campos()

            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click

        ' Recalculates the budget named by TxtIdPpto, using 0 if the text is not numeric. The
        ' reload then shows what is stored after the recalculation.
        Recalcula_Presupuesto(Val(TxtIdPpto.Text))
        Llena_Campos()

    End Sub

    Private Sub DGVPartidas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVPartidas.DoubleClick
        VerPartida()
    End Sub

    ''' <summary>
    ''' Opens FormBPartidas in "Seleccionar" mode with the active line's Partida as the key. No
    ''' reload follows.
    ''' </summary>
    Private Sub ButtonPartidasVersiones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPartidasVersiones.Click
        Dim newForm As New FormBPartidas
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("Partida").Value
            VELTEVIK_AccionActual = "Seleccionar"
            newForm.ShowDialog()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Returns True when TORVEREX_obrapresupdet_ChequeaConsumo returns at least one row for the
    ''' active line. Without an active line it exits before any query and returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function Chequea_Consumos() As Boolean
        If IsNothing(DGVPartidas.ActiveRow) Then
            Exit Function
        End If
        Dim Reader As SqlDataReader
        Dim Comm As SqlCommand
        Abre_Coneccion(False)
        Comm = New SqlClient.SqlCommand
        Comm.CommandText = "exec TORVEREX_obrapresupdet_ChequeaConsumo @IdPpto,@Partida,@IdDet"
        Comm.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        Comm.Parameters.AddWithValue("@Partida", DGVPartidas.ActiveRow.Cells("Partida").Value)
        Comm.Parameters.AddWithValue("@IdDet", DGVPartidas.ActiveRow.Cells("IdDet").Value)
        Comm.Connection = Conn
        Reader = Comm.ExecuteReader()
        If Reader.Read Then
            Chequea_Consumos = True
        Else
            Chequea_Consumos = False
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Splits the flat line list by IdObraPresupDetRef into three tables with identical columns and
    ''' links them with two relations. Group totals are then written into the subtotal column of
    ''' those tables.
    ''' </summary>
    Private Sub ProcesaDatos(ByVal tabla As DataTable)
        Dim padre As New DataTable("Padre")
        Dim hijo As New DataTable("Hijo")
        Dim nieto As New DataTable("Nieto")
        'Sacar Las Columnas al Dataset para poder crear Posteriormente las Relaciones
        For Each columna As DataColumn In tabla.Columns
            padre.Columns.Add(columna.ColumnName, columna.DataType)
            hijo.Columns.Add(columna.ColumnName, columna.DataType)
            nieto.Columns.Add(columna.ColumnName, columna.DataType)
        Next


        'Para cargar los padres
        For Each registro As DataRow In tabla.Select("IdObraPresupDetRef=0")
            padre.ImportRow(registro)
        Next


        'establecer un campo clave
        Dim keyField(0) As DataColumn
        keyField(0) = padre.Columns("IdObraPresupDet")
        ' The key lets Rows.Contains look up lines by IdObraPresupDet. Setting it throws if two
        ' top-level lines share an id.
        padre.PrimaryKey = keyField

        'Obtener los hijos
        For Each registro As DataRow In tabla.Select("IdObraPresupDetRef<>0")
            If padre.Rows.Contains(registro("IdObraPresupDetRef")) Then
                hijo.ImportRow(registro)
            Else

            End If
        Next
        'Establecer el campo clave del hijo
        Dim keyField2(0) As DataColumn
        keyField2(0) = hijo.Columns("IdObraPresupDet")
        hijo.PrimaryKey = keyField2

        'Obtener los nietos 
        For Each nietorow As DataRow In tabla.Select("IdObraPresupDetRef<>0")
            If hijo.Rows.Contains(nietorow("IdObraPresupDetRef")) And Not hijo.Rows.Contains(nietorow("IdObraPresupDet")) Then
                nieto.ImportRow(nietorow)
            Else
                If Not hijo.Rows.Contains(nietorow("IdObraPresupDet")) Then
                    padre.ImportRow(nietorow)
                End If
            End If
        Next

        ' A new DataSet is made on each call, so nothing from an earlier load remains in it.
        Me.miDst = New DataSet

        miDst.Tables.Add(padre)
        miDst.Tables.Add(hijo)
        miDst.Tables.Add(nieto)



        ' Adding a relation also adds a foreign-key constraint by default, so every child
        ' reference must match a parent id. The sorting above gives exactly that, because each
        ' Hijo's reference is a Padre id and each Nieto's is a Hijo id.
        Try

            miDst.Relations.Add("Padre2Hijo", padre.Columns("IdObraPresupDet"), hijo.Columns("IdObraPresupDetRef"))
            miDst.Relations.Add("Hijo2Nieto", hijo.Columns("IdObraPresupDet"), nieto.Columns("IdObraPresupDetRef"))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try


        'SUMAR 
        For Each cfila In padre.Select("tipolinea='" + "Grupo" + "'")
            Dim totalh As Double = 0
            For Each h As DataRow In cfila.GetChildRows("Padre2Hijo")
                Dim totaln As Double = 0
                For Each n As DataRow In h.GetChildRows("Hijo2Nieto")
                    totaln += IIf(IsDBNull(n.Item("subtotal")) = True, 0, n.Item("subtotal"))
                Next
                If h.Item("tipolinea") = "Grupo" Then
                    h.Item("subtotal") = totaln
                End If
                totalh += IIf(IsDBNull(h.Item("subtotal")) = True, 0, h.Item("subtotal"))
            Next
            cfila.Item("subtotal") = totalh
        Next
    End Sub

    ''' <summary>
    ''' Cell edits are matched by column position. Position 3 saves the line's Orden with
    ''' GrabarOrden. The other listed positions save Cantidad and Comentario with
    ''' TORVEREX_obrapresupdet_GrabarCantPartida. Only the columns that InitializeLayout leaves
    ''' editable can reach here from user input.
    ''' </summary>
    Private Sub DGVPartidas_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGVPartidas.AfterCellUpdate

        If (e.Cell.Column.Index = 3) Or (e.Cell.Column.Index = 6) Or (e.Cell.Column.Index = 7) Or (e.Cell.Column.Index = 9) Or (e.Cell.Column.Index = 12) Or (e.Cell.Column.Index = 12) Then

            If IsNothing(DGVPartidas.ActiveCell) = False Then
                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value

                Try
                    If e.Cell.Column.Index = 3 Then
                        Abre_Coneccion(False)
                        Dim comm As New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", Conn)
                        comm.CommandType = CommandType.StoredProcedure
                        Dim prm0 As New SqlParameter("@idppto", SqlDbType.BigInt)
                        prm0.Value = Val(DGVPartidas.ActiveRow.Cells("IdPpto").Value)
                        comm.Parameters.Add(prm0)
                        Dim prm1 As New SqlParameter("@iddet", SqlDbType.BigInt)
                        prm1.Value = Val(DGVPartidas.ActiveRow.Cells("IdDet").Value)
                        comm.Parameters.Add(prm1)
                        ' Orden goes to the procedure as Money, so a typed value such as 4.5
                        ' arrives without rounding.
                        Dim prm2 As New SqlParameter("@orden", SqlDbType.Money)
                        prm2.Value = DGVPartidas.ActiveRow.Cells("Orden").Value
                        comm.Parameters.Add(prm2)
                        Dim Reader As SqlDataReader = comm.ExecuteReader()
                        Cierra_Coneccion()
                    Else
                        Abre_Coneccion(False)
                        Dim comm As New SqlCommand("TORVEREX_obrapresupdet_GrabarCantPartida", Conn)
                        comm.CommandType = CommandType.StoredProcedure
                        Dim prm1 As New SqlParameter("@iddet", SqlDbType.BigInt)
                        prm1.Value = Val(DGVPartidas.ActiveRow.Cells("IdDet").Value)
                        comm.Parameters.Add(prm1)
                        Dim prm0 As New SqlParameter("@idppto", SqlDbType.BigInt)
                        prm0.Value = Val(DGVPartidas.ActiveRow.Cells("IdPpto").Value)
                        comm.Parameters.Add(prm0)
                        Dim prm2 As New SqlParameter("@Cantidad", SqlDbType.Money)
                        prm2.Value = CDbl(DGVPartidas.ActiveRow.Cells("Cantidad").Value)
                        comm.Parameters.Add(prm2)
                        Dim prm3 As New SqlParameter("@Comentario", SqlDbType.VarChar, 50)
                        prm3.Value = DGVPartidas.ActiveRow.Cells("Comentario").Value
                        comm.Parameters.Add(prm3)
                        Dim Reader As SqlDataReader = comm.ExecuteReader()
                        Cierra_Coneccion()
                        ' Subtotal is recomputed in the grid only after the save succeeds. For
                        ' example, Cantidad 2.5 and Punitario 40 give 100. A non-numeric unit
                        ' price leaves the old subtotal in place.
                        If IsNumeric(DGVPartidas.ActiveRow.Cells("Punitario").Value) Then
                            DGVPartidas.ActiveRow.Cells("Subtotal").Value = CDbl(DGVPartidas.ActiveRow.Cells("Cantidad").Value) * CDbl(DGVPartidas.ActiveRow.Cells("Punitario").Value)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString())
                End Try

            Else
                MsgBox("Debe seleccionar un registro.")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Sets which buttons are enabled for the line just activated. The OrElse chains stop before
    ''' any cell is read when there is no active row.
    ''' </summary>
    Private Sub DGVPartidas_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVPartidas.AfterRowActivate
        ' Copying is allowed for lines in the first two bands that are not groups.
        If IsNothing(DGVPartidas.ActiveRow) OrElse DGVPartidas.ActiveRow.Band.Index = 2 OrElse DGVPartidas.ActiveRow.Cells("tipolinea").Value = "Grupo" Then
            Me.BT_Copiar.Enabled = False
        Else
            Me.BT_Copiar.Enabled = True
        End If

        ' Only lines that sit under a group, in band 1 or 2, can be taken out of it.
        If IsNothing(DGVPartidas.ActiveRow) OrElse DGVPartidas.ActiveRow.Band.Index = 0 Then
            Me.BT_SacarGrupo.Enabled = False
        Else
            Me.BT_SacarGrupo.Enabled = True
        End If

        ' Pasting needs an active group and a copy buffer. An emptied buffer still counts, because
        ' only Nothing is checked.
        If IsNothing(DGVPartidas.ActiveRow) OrElse DGVPartidas.ActiveRow.Cells("tipolinea").Value <> "Grupo" OrElse IsNothing(Me.dtm) Then
            Me.BT_pegar.Enabled = False
        Else
            Me.BT_pegar.Enabled = True
        End If

        ' New groups are created only from a top-level line, and new subgroups only from a
        ' top-level group.
        If IsNothing(DGVPartidas.ActiveRow) OrElse DGVPartidas.ActiveRow.Band.Index <> 0 Then
            Me.BT_NuevoGrupo.Enabled = False
            Me.BT_NuevoSubGrupo.Enabled = False
        Else
            Me.BT_NuevoGrupo.Enabled = True
            If DGVPartidas.ActiveRow.Cells("tipolinea").Value = "Grupo" Then
                Me.BT_NuevoSubGrupo.Enabled = True
            Else
                Me.BT_NuevoSubGrupo.Enabled = False
            End If
        End If

    End Sub

    Private Sub DGVPartidas_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGVPartidas.CellChange

    End Sub

    Private Sub DGVPartidas_DoubleClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickCellEventArgs) Handles DGVPartidas.DoubleClickCell


        VerPartida()
    End Sub

    ''' <summary>
    ''' The outer loop variable holds each band and the inner one each column. Column headers are
    ''' shown only for band 0. Every column starts read-only, and only Orden, CodigoPU, Descripcion,
    ''' Cantidad and Comentario are opened for editing.
    ''' </summary>
    Private Sub DGVPartidas_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles DGVPartidas.InitializeLayout

        For Each column As Infragistics.Win.UltraWinGrid.UltraGridBand In e.Layout.Bands


            If column.Index <> 0 Then
                column.ColHeadersVisible = False
            End If


            For Each band As Infragistics.Win.UltraWinGrid.UltraGridColumn In column.Columns

                band.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                ' Any key that starts with "ID", in any case, is hidden, together with COLOR,
                ' Grupoubic and CodigoArea.
                If band.Key.ToUpper.StartsWith("ID") Then
                    band.Hidden = True
                End If


                If band.DataType Is GetType(Integer) Then
                    band.Format = "#,##0"
                    band.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                ' Floating-point and Decimal columns show no decimals here. The Cantidad rule
                ' below gives that column two places, and Llena_Campos sets formats for columns 9
                ' to 11 again after binding.
                If band.DataType Is GetType(Double) OrElse band.DataType Is GetType(Decimal) Then
                    band.Format = "#,##0"
                    band.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If
                If band.Key.ToUpper = "Cantidad".ToUpper Then
                    band.Format = "#,##0.#0"
                    band.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If
                If band.Key = "Orden" Or band.Key = "CodigoPU" Or band.Key = "Descripcion" Or band.Key = "Cantidad" Or band.Key = "Comentario" Then
                    band.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                End If
                band.CellAppearance.BackColor = Color.White
                band.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                If band.Key.ToUpper = "COLOR" OrElse band.Key.ToUpper = "Grupoubic".ToUpper OrElse band.Key = "CodigoArea" Then
                    band.Hidden = True
                End If
                If band.Key.ToUpper = "CodigoPU".ToUpper Then
                    band.Header.Caption = "Item"
                End If
                ' These columns get a fixed width of 50, Cantidad and the unit-price and subtotal
                ' columns get fixed widths, and Descripcion may range from 250 to 350.
                If band.Key.ToUpper = "CodigoPU".ToUpper OrElse band.Key.ToUpper = "Tipolinea".ToUpper _
                      OrElse band.Key.ToUpper = "Partida".ToUpper OrElse band.Key.ToUpper = "Unidad" _
                      OrElse band.Key.ToUpper = "Orden" Then
                    band.MinWidth = 50
                    band.MaxWidth = 50

                ElseIf band.Key.ToUpper = "Descripcion".ToUpper Then
                    band.MinWidth = 250
                    band.MaxWidth = 350

                ElseIf band.Key.ToUpper = "COmentario".ToUpper Then
                    band.MinWidth = 150
                ElseIf band.Key.ToUpper = "Cantidad".ToUpper Then
                    band.MinWidth = 70
                    band.MaxWidth = 70
                ElseIf band.Key.ToUpper = "Punitario".ToUpper Then
                    band.MinWidth = 100
                    band.MaxWidth = 100

                ElseIf band.Key.ToUpper = "Subtotal".ToUpper Then
                    band.MinWidth = 100
                    band.MaxWidth = 100

                End If


            Next

        Next

    End Sub
    ''' <summary>
    ''' Fills a new copy buffer with the IdObraPresupDet of each selected row. If any selected row
    ''' is a group, the buffer is emptied and the copy is refused. With nothing selected, the
    ''' previous buffer stays as it is.
    ''' </summary>
    Private Sub BT_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Copiar.Click

        If Me.DGVPartidas.Selected.Rows.Count > 0 Then
            Me.dtm = New DataTable
            Me.dtm.Columns.Add("iddet")
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.DGVPartidas.Selected.Rows
                If row.Cells("TipoLinea").Value = "Grupo" Then
                    MsgBox("Seleccion no Valida")
                    Me.dtm.Clear()
                    Exit Sub
                End If

                Dim newrow As DataRow = Me.dtm.NewRow
                newrow("iddet") = row.Cells("IdObraPresupDet").Value
                Me.dtm.Rows.Add(newrow)
            Next

        End If


    End Sub

    ''' <summary>
    ''' Attaches every copied line under the active group through AsociarDetalle. It returns early
    ''' when the active line is not a group. An error on one line does not stop the others.
    ''' </summary>
    Private Sub BT_pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_pegar.Click
        If IsNothing(DGVPartidas.ActiveRow) = False AndAlso DGVPartidas.ActiveRow.Cells("TipoLinea").Value <> "Grupo" Then
            Exit Sub
        End If

        If IsNothing(dtm) Then Exit Sub
        If Me.dtm.Rows.Count > 0 Then

            For Each cRow As DataRow In Me.dtm.Rows
                Try
                    AsociarDetalle(DGVPartidas.ActiveRow.Cells("IdObraPresupDet").Value, cRow(0).ToString())

                Catch ex As Exception


                End Try

            Next

        End If
        ' The buffer is used once, so a second paste needs a new copy.
        dtm = Nothing

        IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Sets a line's parent reference by running LORVIBEX_obrapresupdet_AgregaGrupo with the line
    ''' id and the new parent id. It opens Conn only if Conn is closed, but closes it in Finally
    ''' whenever it is open, even if it was already open when the call began. Errors are shown and
    ''' not passed on.
    ''' </summary>
    Private Sub AsociarDetalle(ByVal IDOrigen As Long, ByVal IDHijo As Long)

        Dim sqlComm As New SqlCommand("LORVIBEX_obrapresupdet_AgregaGrupo", Conn)
        With sqlComm
            .Parameters.Add("@Iddet", SqlDbType.Int).Value = IDHijo
            .Parameters.Add("@idref", SqlDbType.Int).Value = IDOrigen
            .Parameters.Add("@idppto", SqlDbType.Int).Value = Me.TxtIdPpto.Text

            .CommandType = CommandType.StoredProcedure
            Try
                If Conn.State = ConnectionState.Closed Then
                    Conn.Open()
                End If

                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                If Conn.State = ConnectionState.Open Then
                    Conn.Close()
                End If
            End Try

        End With
    End Sub

    Private Sub BT_SacarGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_SacarGrupo.Click
        If IsNothing(DGVPartidas.ActiveRow) OrElse DGVPartidas.ActiveRow.Band.Index = 0 Then
            Exit Sub
        End If
        ' A parent id of 0 makes the line top-level, which is how ProcesaDatos files lines with a
        ' reference of 0.
        AsociarDetalle(0, DGVPartidas.ActiveRow.Cells("IdObraPresupDet").Value)
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Creates a top-level group, passing parent 0 and the active line's Orden as the position. The
    ''' button is enabled only when a top-level line is active, and Llena_Campos runs only if
    ''' Desplegar returns True.
    ''' </summary>
    Private Sub BT_NuevoGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_NuevoGrupo.Click
        Dim frmD As New frm_PresupuestoNuevoGrupo
        Me.AddOwnedForm(frmD)

        Dim XIDPARENT As Integer = 0
        Dim dorden As Double = Me.DGVPartidas.ActiveRow.Cells("Orden").Value

        If frmD.Desplegar(Me.TxtCodigoArea.Text, CInt(Me.TxtIdPpto.Text), XIDPARENT, dorden) Then
            Llena_Campos()
        End If

    End Sub

    Private Sub BT_NuevoSubGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_NuevoSubGrupo.Click
        Dim frmd As New frm_PresupuestoNuevoGrupo
        Me.AddOwnedForm(frmd)
        Dim XIDPARENT As Integer = 0
        ' The active top-level group becomes the parent of the new subgroup.
        XIDPARENT = Me.DGVPartidas.ActiveRow.Cells("IdObraPresupDet").Value
        Dim dorden As Double = Me.DGVPartidas.ActiveRow.Cells("Orden").Value
        If frmd.Desplegar(Me.TxtCodigoArea.Text, CInt(Me.TxtIdPpto.Text), XIDPARENT, dorden) Then
            Llena_Campos()
        End If


    End Sub
    Private Sub TraerColores()

    End Sub


    ''' <summary>
    ''' The color cell holds an ARGB integer for Color.FromArgb, so the top byte is the alpha. Rows
    ''' whose color is "0" or empty keep the default background.
    ''' </summary>
    Private Sub DGVPartidas_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGVPartidas.InitializeRow

        If IsNothing(e.Row) = False Then
            If e.Row.Cells("color").Value <> "0" And e.Row.Cells("color").Value <> "" Then
                e.Row.CellAppearance.BackColor = System.Drawing.Color.FromArgb(e.Row.Cells("color").Value)
            End If
        End If

    End Sub

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            ' Val turns an empty or non-numeric color into 0, which FromArgb reads as fully
            ' transparent black.
            Dim colorActual As Color = System.Drawing.Color.FromArgb(Val(DGVPartidas.ActiveRow.Cells("Color").Value))
            Dim frmd As New Frm_ColorPresupuesto
            Me.AddOwnedForm(frmd)
            IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
            ' The grid reloads only when Iniciar returns True. Otherwise IdDetAntiguo stays set
            ' and is used by the next reload.
            If frmd.Iniciar(DGVPartidas.ActiveRow.Cells("IdDet").Value, CInt(Me.TxtIdPpto.Text), colorActual) Then


                Llena_Campos()

            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Reloads the lines while keeping the active line selected.
    ''' </summary>
    Private Sub Buttonordenar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonordenar.Click
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            IdDetAntiguo = DGVPartidas.ActiveRow.Cells("IdDet").Value
        End If
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Runs the same checks and the same FormEPartidasSub hand-off as VerPartida.
    ''' </summary>
    Private Sub ButtonEditPu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditPu.Click
        Dim newForm As New FormEPartidasSub
        If Not IsNothing(DGVPartidas.ActiveRow) Then
            If DGVPartidas.ActiveRow.Cells("TipoLinea").Value = aTipoLinea(1) Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("Partida").Value
                KeyBuscar = DGVPartidas.ActiveRow.Cells("IdDet").Value
                VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                newForm.ShowDialog()

            Else
                MsgBox("Linea de Titulo. No es Partida")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim objForm As New FormAAyuda
        ' The shared key is overwritten with this form's name for the help form. Show does not
        ' wait, so the help form reads the key when it loads.
        VELTEVIK_LlaveActual = "FormEPresupuestoArea1"
        objForm.Show()
    End Sub
End Class
