' Loads one budget area's header and its lines through SQL Server stored procedures and shows the
' lines in DGVPartidas. The user can add, insert, edit, delete, reorder, copy and paste lines
' there. Most line actions pass their keys to a dialog or procedure through the VELTEVIK_*
' globals, then call Llena_Campos, which re-reads the data and uses KeyBuscar to scroll back to
' the line that was acted on. Load must fill dsN before Llena_Campos, because every number shown
' takes its decimal count from dsN, and must call Llena_fechas after it, because that needs the
' budget id the header read supplies. Copy fills setglobal1 and paste reads it, so the two can run
' in different instances of this form. Option Compare Text makes string comparisons here, such as
' TipoLinea against aTipoLinea(1), ignore case.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits the lines of one budget area. It receives its area id and returns values through the
''' shared VELTEVIK_* globals. setglobal1 serves as the copy and paste store between instances of this
''' form.
''' </summary>
Public Class FormEPresupuestoArea

    ''' <summary>
    ''' Holds the action the opener put in VELTEVIK_AccionActual, captured in Load before any dialog
    ''' opened from here overwrites that global.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Location type of the area, read from TipoUbicacion in Llena_Campos ("" when null) and passed
    ''' to the new, insert and edit line dialogs through VELTEVIK_varstr1.
    ''' </summary>
    Public wtipoubicacion As String
    ''' <summary>
    ''' IdDet of the line to bring back into view after Llena_Campos reloads the grid; 0 means leave
    ''' the grid where binding puts it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Budget id chosen in the paste-destination panel; "" until ButtonAyudaPpto fills it, and "0"
    ''' if that picker closes without a choice.
    ''' </summary>
    Public xidptodestino As String
    ''' <summary>
    ''' Area id chosen in the same panel; Btnaceptar opens that area in a new instance of this form.
    ''' </summary>
    Public xidareadestino As String
    ''' <summary>
    ''' The resultado value returned by Torverex_ObraPresup_Fecha; a nonzero value makes
    ''' BtnEditarmes visible.
    ''' </summary>
    Public Xresultado As Long
    ''' <summary>
    ''' Decimal-count parameters from NParamDT; NParammBuscar reads them by name to build each N
    ''' format string in this form.
    ''' </summary>
    Public dsN As DataTable = New DataTable

    Private Sub FormEPresupuestoArea_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEPresupuestoArea_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ClearMemory runs on every close, including the close that ButtonSelecCot triggers.
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' dsN must be loaded first, because Llena_Campos formats the header totals with the digit
        ' counts it holds.
        dsN = NParamDT()
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The area id comes from the opener through VELTEVIK_LlaveActual; Llena_Campos turns a
        ' non-numeric value into 0.
        TxtIdArea.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0
        Inicia_campos()
        Llena_Campos()
        ' Order matters here: Llena_Campos fills TxtIdPpto from the area row, and Llena_fechas
        ' needs that id to decide whether BtnEditarmes shows.
        Llena_fechas()
        ButtonSelecCot.Visible = True
        ' This compares text with a number, which converts the text; it runs after Llena_Campos,
        ' which has already replaced non-numeric text with 0.
        If TxtIdArea.Text <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' Single full-row selection matters because every action reads its cells from the current row;
    ''' BtnEditarmes starts hidden until Llena_fechas decides.
    ''' </summary>
    Private Sub Inicia_campos()
        DGVPartidas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVPartidas.MultiSelect = False
        BtnEditarmes.Visible = False
        wtipoubicacion = ""
    End Sub
    ''' <summary>
    ''' The button states come only from Valida_Usuario("C1", 3), so both values of n that Load
    ''' passes give the same result, and the label always reads "Editando...".
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ButtonParNueva.Enabled = Valida_Usuario("C1", 3)
        ButtonParInsertar.Enabled = Valida_Usuario("C1", 3)
        ButtonParBorrar.Enabled = Valida_Usuario("C1", 3)
        ButtonParEditar.Enabled = Valida_Usuario("C1", 3)

        LblAccion.Text = "Editando..."
    End Sub
    ''' <summary>
    ''' Re-reads the area header and its lines and rebinds DGVPartidas. When the area id is 0 or not
    ''' numeric, nothing is queried and the grid keeps what it showed. When KeyBuscar is nonzero,
    ''' the grid moves to the row with that IdDet, so callers set KeyBuscar before they call this.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim dr As SqlDataReader
        Dim dscmd As SqlDataAdapter
        Dim Dstable As DataTable
        Dim dsview As BindingSource

        If Not IsNumeric(TxtIdArea.Text) Then
            TxtIdArea.Text = 0
        End If

        If TxtIdArea.Text <> 0 Then
            Abre_Coneccion(False)
            Dim cm As New SqlCommand
            ' The header row supplies IdPpto and CodigoArea, which the line query below uses as
            ' its keys.
            cm.CommandText = "exec TORVEREX_obrapresuparea_editar @IdArea"
            cm.Parameters.AddWithValue("@IdArea", TxtIdArea.Text)
            cm.Connection = conn
            dr = cm.ExecuteReader()

            ' When no header row comes back, the text boxes keep their previous values and the
            ' line query runs with those.
            If dr.Read Then

                Me.TxtIdPpto.Text = IIf(DBNull.Value.Equals(dr("IdPpto")) = True, "", dr("IdPpto"))

                Me.TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dr("CodigoArea")) = True, "", dr("CodigoArea"))
                Me.TxtNombreArea.Text = IIf(DBNull.Value.Equals(dr("NombreArea")) = True, "", dr("NombreArea"))
                wtipoubicacion = IIf(DBNull.Value.Equals(dr("TipoUbicacion")) = True, "", dr("TipoUbicacion"))

                ' Each number uses the digit count named for it in dsN, and a null becomes 0; for
                ' example, with 2 digits a null Cantidad shows as 0.00.
                Me.TxtCantidad.Text = CDbl(IIf(DBNull.Value.Equals(dr("Cantidad")) = True, 0, dr("Cantidad"))).ToString("N" + NParammBuscar("Can_ObraPresupDet_Cantidad", dsN).ToString)
                Me.TxtVUnitario.Text = CDbl(IIf(DBNull.Value.Equals(dr("VUnitario")) = True, 0, dr("VUnitario"))).ToString("N" + NParammBuscar("Can_ObraPresupDet_PUnitario", dsN).ToString)
                ' SubTotal and Neto both show the same Total column, each with its own digit
                ' count.
                Me.TxtSubTotal.Text = CDbl(IIf(DBNull.Value.Equals(dr("Total")) = True, 0, dr("Total"))).ToString("N" + NParammBuscar("Can_ObraPresupDet_SubTotal", dsN).ToString)
                TxtNeto.Text = CDbl(IIf(DBNull.Value.Equals(dr("Total")) = True, 0, dr("Total"))).ToString("N" + NParammBuscar("Can_ObraPresupDet_Neto", dsN).ToString)

            End If
            ' The reader must be closed before the adapter below can run a command on the same
            ' connection.
            dr.Close()

            ' Lines are selected by budget id and area code, not by area id.
            dscmd = New SqlDataAdapter("exec TORVEREX_obrapresupdet_buscar @IdPpto, @CodigoArea", conn)
            dscmd.SelectCommand.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
            dscmd.SelectCommand.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            dsview = New BindingSource
            Dstable = New DataTable
            dscmd.Fill(Dstable)
            dsview.DataSource = Dstable
            DGVPartidas.DataSource = dsview.DataSource

            Cierra_Coneccion()

            If KeyBuscar <> 0 Then
                ' Find returns -1 when the IdDet is no longer in the table, such as after that
                ' line was deleted; in that case only the scroll below is skipped.
                Dim rowIndex As Integer = dsview.Find("IdDet", KeyBuscar)
                dsview.Position = rowIndex
                ' Binding the grid to the BindingSource itself, rather than its DataTable, lets
                ' the grid follow the position set above.
                DGVPartidas.DataSource = dsview
                If Not (rowIndex < 0) Then
                    DGVPartidas.FirstDisplayedScrollingRowIndex = rowIndex
                End If

            End If

            Cierra_Coneccion()

        End If

        DGVPartidas.Refresh()
    End Sub

    Private Sub ButtonParNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParNueva.Click
        Dim FormE As New FormEPresupuestoPartidaEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text

        ' varnum1 carries the order value for the new line; ButtonParInsertar passes the current
        ' row's Orden minus 1 instead.
        VELTEVIK_varnum1 = 1000
        VELTEVIK_varstr1 = wtipoubicacion
        FormE.ShowDialog()
        ' KeyBuscar comes from the last displayed row before the reload. Because lastRow > 0
        ' excludes index 0, with one row (or none, where GetLastRow gives -1) KeyBuscar keeps its
        ' previous value.
        Dim lastRow As Integer = DGVPartidas.Rows.GetLastRow(DataGridViewElementStates.Displayed)
        If lastRow > 0 Then
            KeyBuscar = DGVPartidas("IdDet", lastRow).Value
        Else
            lastRow = 0
        End If
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Opens FormEPartida2 to add several lines, with the same keys that ButtonParNueva passes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoMultiple.Click
        Dim FormE As New FormEPartida2

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        VELTEVIK_varnum1 = 1000
        VELTEVIK_varstr1 = wtipoubicacion

        ' VELTEVIK_varnum2 is reset so that, after the dialog, KeyBuscar takes whatever the dialog left
        ' there. If it is still 0, the grid is not repositioned.
        VELTEVIK_varnum2 = 0
        FormE.ShowDialog()
        KeyBuscar = VELTEVIK_varnum2
        ' lastRow only decides whether the assignment repeats; KeyBuscar already holds
        ' VELTEVIK_varnum2 either way.
        Dim lastRow As Integer = DGVPartidas.Rows.GetLastRow(DataGridViewElementStates.Displayed)
        If lastRow > 0 Then
            KeyBuscar = VELTEVIK_varnum2
        Else
            lastRow = 0
        End If
        Llena_Campos()
    End Sub

    Private Sub ButtonParEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParEditar.Click
        Dim FormE As New FormEPresupuestoPartidaEdit
        ' Both checks guard the row reads below: CurrentCell can be Nothing when the grid is
        ' empty, and a current cell may be unselected.
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' The editor gets the current row's IdDet, and KeyBuscar gets the same id so the
                ' edited line stays in view after the reload.
                VELTEVIK_LlaveActual = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
                VELTEVIK_LlaveActual3 = TxtIdPpto.Text
                VELTEVIK_varnum1 = 1000
                VELTEVIK_varstr1 = wtipoubicacion
                FormE.ShowDialog()

                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonParInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParInsertar.Click
        Dim FormE As New FormEPartida2
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Insertar"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
                VELTEVIK_LlaveActual3 = TxtIdPpto.Text
                ' The dialog gets one less than the current row's Orden; for example, a row at 7
                ' passes 6.
                VELTEVIK_varnum1 = DGVPartidas("Orden", DGVPartidas.CurrentCell.RowIndex).Value - 1
                VELTEVIK_varstr1 = wtipoubicacion
                KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value

                VELTEVIK_varnum2 = 0
                FormE.ShowDialog()
                ' This overwrites the KeyBuscar set above with whatever the dialog left in
                ' VELTEVIK_varnum2.
                KeyBuscar = VELTEVIK_varnum2
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonVerPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPartida.Click
        VerPartida()

    End Sub

    ''' <summary>
    ''' Opens FormEPartidasSub for the current row's Partida, passing the budget id and the row's
    ''' Cantidad. Rows whose TipoLinea differs from aTipoLinea(1) are treated as title lines and
    ''' only get a message. Both ButtonVerPartida and a double-click on the grid use this.
    ''' </summary>
    Private Sub VerPartida()
        Dim FormE As New FormEPartidasSub

        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                If DGVPartidas("TipoLinea", DGVPartidas.CurrentCell.RowIndex).Value = aTipoLinea(1) Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                    VELTEVIK_LlaveActual3 = DGVPartidas("Cantidad", DGVPartidas.CurrentCell.RowIndex).Value

                    FormE.ShowDialog()
                    Llena_Campos()
                Else
                    MsgBox("Linea de Titulo. No es Partida")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    ''' <summary>
    ''' BtnEditarmes stays hidden unless Llena_fechas finds a nonzero resultado for this budget.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditarmes.Click
        VerPartidaMes()
    End Sub
    Private Sub VerPartidaMes()
        Dim FormE As New FormEPartidasSub

        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                If DGVPartidas("TipoLinea", DGVPartidas.CurrentCell.RowIndex).Value = aTipoLinea(1) Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                    VELTEVIK_LlaveActual3 = DGVPartidas("Cantidad", DGVPartidas.CurrentCell.RowIndex).Value

                    ' Same as VerPartida, except VELTEVIK_LlaveActual4 is set to "Mes" before the
                    ' dialog opens.
                    VELTEVIK_LlaveActual4 = "Mes"
                    FormE.ShowDialog()
                    Llena_Campos()
                Else
                    MsgBox("Linea de Titulo. No es Partida")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    Private Sub ButtonParBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParBorrar.Click
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' KeyBuscar moves to the previous visible row so the grid lands above the deleted
                ' line. When the first row is deleted, prevRow is -1 and becomes 0, so KeyBuscar
                ' holds the deleted line's own IdDet; Find then returns -1 and the grid is not
                ' scrolled.
                Dim prevRow As Integer = DGVPartidas.Rows.GetPreviousRow(DGVPartidas.CurrentCell.RowIndex, DataGridViewElementStates.Visible)
                If prevRow < 0 Then prevRow = 0
                KeyBuscar = DGVPartidas("IdDet", prevRow).Value
                Try
                    Abre_Coneccion(False)
                    Dim cm As New SqlCommand("TORVEREX_obrapresupdet_Eliminar", conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim prmIdPpto As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    prmIdPpto.Value = Val(TxtIdPpto.Text)
                    cm.Parameters.Add(prmIdPpto)

                    Dim prmIdDet As New SqlParameter("@iddet", SqlDbType.BigInt)
                    ' The IdDet is read again from the current row; changing KeyBuscar above does
                    ' not move the current cell.
                    prmIdDet.Value = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmIdDet)

                    cm.ExecuteReader()

                    Cierra_Coneccion()

                    Llena_Campos()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Suma_Partida()

    End Sub
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click

        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then

                Try
                    Dim cm As SqlCommand
                    Abre_Coneccion(False)

                    cm = New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim prmIdPpto As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    prmIdPpto.Value = Val(TxtIdPpto.Text)
                    cm.Parameters.Add(prmIdPpto)

                    Dim prmiddet As New SqlParameter("@iddet", SqlDbType.BigInt)
                    prmiddet.Value = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmiddet)

                    Dim prmorden As New SqlParameter("@orden", SqlDbType.Int)
                    ' The saved order is the current one minus 3, e.g. 12 becomes 9.
                    ' TORVEREX_obrapresupdet_Reordena then runs for the same budget and area
                    ' before the reload.
                    prmorden.Value = DGVPartidas("Orden", DGVPartidas.CurrentCell.RowIndex).Value - 3
                    cm.Parameters.Add(prmorden)

                    cm.ExecuteNonQuery()

                    cm = New SqlCommand
                    cm.CommandText = "exec TORVEREX_obrapresupdet_Reordena @IdPpto, @CodigoArea"
                    cm.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
                    cm.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
                    cm.Connection = conn
                    cm.ExecuteNonQuery()

                    Cierra_Coneccion()

                    ' The IdDet is read before Llena_Campos replaces the grid's data, so the moved
                    ' line comes back into view.
                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    Llena_Campos()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then


                Try
                    Dim cm As SqlCommand
                    Abre_Coneccion(False)

                    cm = New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim prmIdPpto As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    prmIdPpto.Value = Val(TxtIdPpto.Text)
                    cm.Parameters.Add(prmIdPpto)

                    Dim prmiddet As New SqlParameter("@iddet", SqlDbType.BigInt)
                    prmiddet.Value = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmiddet)

                    Dim prmorden As New SqlParameter("@orden", SqlDbType.Int)
                    ' Same steps as ButtonUp, but the order is raised by 3, e.g. 12 becomes 15.
                    prmorden.Value = DGVPartidas("Orden", DGVPartidas.CurrentCell.RowIndex).Value + 3
                    cm.Parameters.Add(prmorden)


                    cm.ExecuteNonQuery()

                    cm = New SqlCommand
                    cm.CommandText = "exec TORVEREX_obrapresupdet_Reordena @IdPpto, @CodigoArea"
                    cm.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
                    cm.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
                    cm.Connection = conn
                    cm.ExecuteNonQuery()


                    Cierra_Coneccion()
                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    Llena_Campos()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")

            End If
        Else
            MsgBox("Debe seleccionar un registro.")

        End If

    End Sub

    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click

        ' Val turns a blank or non-numeric budget id into 0 before the recalculation.
        Recalcula_Presupuesto(Val(TxtIdPpto.Text))
        Llena_Campos()

    End Sub

    Private Sub DGVPartidas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVPartidas.DoubleClick
        VerPartida()
    End Sub

    Private Sub ButtonPartidasVersiones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPartidasVersiones.Click
        Dim fr As New FormBPartidas
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                ' FormBPartidas opens in selection mode for the current row's Partida; the grid
                ' reloads when it closes.
                VELTEVIK_LlaveActual = DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Seleccionar"
                fr.ShowDialog()
                Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when TORVEREX_obrapresupdet_ChequeaConsumo returns at least one row for the
    ''' current line. It reads the current row directly, so CurrentCell must be set before the call.
    ''' </summary>
    Private Function Chequea_Consumos() As Boolean
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = "exec TORVEREX_obrapresupdet_ChequeaConsumo @IdPpto, @Partida, @IdDet"
        cm.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        cm.Parameters.AddWithValue("@Partida", Convert.ToString(DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value))
        cm.Parameters.AddWithValue("@IdDet", DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value)
        cm.Connection = conn
        dr = cm.ExecuteReader()
        If dr.Read Then
            Chequea_Consumos = True
        Else
            Chequea_Consumos = False
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVPartidas.CellValueChanged

        ' Only columns 4, 7, 8, 10 and 13 trigger a save. Column 4 writes the row's Orden; the
        ' others save Cantidad, Comentario, Descripcion and CodigoPU together in one call. The
        ' indexes are positions in the grid's column order.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 10 Or e.ColumnIndex = 13 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If Not IsNothing(DGVPartidas.CurrentCell) Then
                If DGVPartidas.CurrentCell.Selected = True Then

                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value

                    Try
                        If e.ColumnIndex = 4 Then
                            Abre_Coneccion(False)

                            Dim cm As New SqlCommand("TORVEREX_obrapresupdet_GrabarOrden", conn)
                            cm.CommandType = CommandType.StoredProcedure


                            Dim prmidppto = New SqlParameter("@idppto", SqlDbType.BigInt)
                            ' The keys come from the grid row, not the text boxes; Val turns a
                            ' blank cell into 0.
                            prmidppto.Value = Val(DGVPartidas("IdPpto", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmidppto)

                            Dim prmiddet = New SqlParameter("@iddet", SqlDbType.BigInt)
                            prmiddet.Value = Val(DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmiddet)

                            Dim prmorden = New SqlParameter("@orden", SqlDbType.Float)
                            prmorden.Value = CDbl(DGVPartidas("Orden", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmorden)


                            cm.ExecuteReader()

                            Cierra_Coneccion()
                        Else
                            Abre_Coneccion(False)

                            Dim cm As New SqlCommand("TORVEREX_obrapresupdet_GrabarCantPartida", conn)
                            cm.CommandType = CommandType.StoredProcedure

                            Dim prmiddet = New SqlParameter("@iddet", SqlDbType.BigInt)
                            prmiddet.Value = Val(DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmiddet)

                            Dim prmidppto = New SqlParameter("@idppto", SqlDbType.BigInt)
                            prmidppto.Value = Val(DGVPartidas("IdPpto", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmidppto)

                            Dim prmcantidad As New SqlParameter("@Cantidad", SqlDbType.Float)
                            prmcantidad.Value = CDbl(DGVPartidas("Cantidad", DGVPartidas.CurrentCell.RowIndex).Value)
                            cm.Parameters.Add(prmcantidad)

                            Dim prmComentario As New SqlParameter("@Comentario", SqlDbType.VarChar, 50)
                            prmComentario.Value = DGVPartidas("Comentario", DGVPartidas.CurrentCell.RowIndex).Value
                            cm.Parameters.Add(prmComentario)

                            Dim prmDescripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 50)
                            prmDescripcion.Value = DGVPartidas("Descripcion", DGVPartidas.CurrentCell.RowIndex).Value
                            cm.Parameters.Add(prmDescripcion)

                            Dim prmCodigoPu As New SqlParameter("@CodigoPu", SqlDbType.VarChar, 50)
                            prmCodigoPu.Value = DGVPartidas("CodigoPU", DGVPartidas.CurrentCell.RowIndex).Value
                            cm.Parameters.Add(prmCodigoPu)

                            cm.ExecuteReader()

                            Cierra_Coneccion()

                            ' After the save, the shown SubTotal is recomputed locally, only when
                            ' PUnitario is numeric; for example, Cantidad 2.5 with PUnitario 40
                            ' gives 100.
                            If IsNumeric(DGVPartidas("PUnitario", DGVPartidas.CurrentCell.RowIndex).Value) Then
                                DGVPartidas("SubTotal", DGVPartidas.CurrentCell.RowIndex).Value = DGVPartidas("Cantidad", DGVPartidas.CurrentCell.RowIndex).Value * DGVPartidas("PUnitario", DGVPartidas.CurrentCell.RowIndex).Value
                            End If

                        End If


                    Catch ex As Exception
                        ' A failure only shows the exception; the cell keeps the value the user
                        ' typed.
                        MsgBox(ex.ToString)
                    End Try

                End If
            End If
        End If

    End Sub

    Private Sub Buttonordenar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonordenar.Click
        ' This only reloads; the row order is whatever TORVEREX_obrapresupdet_buscar returns.
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Same as VerPartida, except that no Cantidad is passed.
    ''' </summary>
    Private Sub ButtonEditPu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditPu.Click
        Dim FormE As New FormEPartidasSub
        If Not IsNothing(DGVPartidas.CurrentCell) Then
            If DGVPartidas.CurrentCell.Selected = True Then
                If DGVPartidas("TipoLinea", DGVPartidas.CurrentCell.RowIndex).Value = aTipoLinea(1) Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVPartidas("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = TxtIdPpto.Text
                    FormE.ShowDialog()
                    Llena_Campos()
                Else
                    MsgBox("Linea de Titulo. No es Partida")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim frm As New FormAAyuda

        ' FormAAyuda gets this form's name as its key; Show is not modal, so no reload follows.
        VELTEVIK_LlaveActual = "FormEPresupuestoArea"
        frm.Show()
    End Sub

    ''' <summary>
    ''' Copies the lines whose Sel box is ticked into setglobal1, which is a new Hashtable on every
    ''' copy. Row n's fields go under keys ending in n, along with the source budget and area ids,
    ''' "Clave" and "Filas". For example, two ticked rows give IdDet1 and IdDet2 (and so on for each
    ''' field) and Filas = 2. Every field value is stored as text.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Verifica filas Seleccionadas
        If DGVPartidas.Rows.Count = 0 Then
            MsgBox("No existen Filas a Copiar")
            Exit Sub
        End If
        Dim fsel = False
        For Each dgvrow As DataGridViewRow In DGVPartidas.Rows
            Dim Seleccionado As Boolean = Convert.ToBoolean(dgvrow.Cells("Sel").Value)
            If Seleccionado = True Then
                fsel = True
                Exit For
            End If
        Next
        If fsel = False Then
            MsgBox("Debe Seleccionar las Filas a copiar")
            Exit Sub
        End If

        ' xcont starts at 1, so after the loop it is one past the number of rows copied; that is
        ' why Filas stores xcont - 1.
        Dim xcont As Integer = 1
        setglobal1 = New Hashtable

        setglobal1.Add("idPresupuesto", TxtIdPpto.Text)

        setglobal1.Add("idArea", TxtIdArea.Text)

        For Each dgvrow As DataGridViewRow In DGVPartidas.Rows
            Dim Seleccionado As Boolean = Convert.ToBoolean(dgvrow.Cells("Sel").Value)
            If Seleccionado = True Then
                setglobal1.Add("IdDet" & xcont.ToString, dgvrow.Cells("IdDet").Value.ToString)
                setglobal1.Add("TipoLinea" & xcont.ToString, dgvrow.Cells("TipoLinea").Value.ToString)
                setglobal1.Add("Partida" & xcont.ToString, dgvrow.Cells("Partida").Value.ToString)
                setglobal1.Add("Descripcion" & xcont.ToString, dgvrow.Cells("Descripcion").Value.ToString)
                setglobal1.Add("Comentario" & xcont.ToString, dgvrow.Cells("Comentario").Value.ToString)
                setglobal1.Add("Orden" & xcont.ToString, dgvrow.Cells("Orden").Value.ToString)
                setglobal1.Add("CodigoPU" & xcont.ToString, dgvrow.Cells("CodigoPU").Value.ToString)
                setglobal1.Add("Cantidad" & xcont.ToString, dgvrow.Cells("Cantidad").Value.ToString)
                xcont = xcont + 1
            End If
        Next
        setglobal1.Add("Clave", "IdDet")
        setglobal1.Add("Filas", xcont - 1)

        MsgBox("Registros Copiados")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Verifica filas Seleccionadas
        If DGVPartidas.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If
        Dim fsel = False
        For Each dgvrow As DataGridViewRow In DGVPartidas.Rows
            Dim Seleccionado As Boolean = Convert.ToBoolean(dgvrow.Cells("Sel").Value)
            If Seleccionado = True Then
                fsel = True
                Exit For
            End If
        Next
        If fsel = False Then
            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Each ticked line is deleted with its own call and connection. A failure on one line
        ' shows its exception and the loop moves on to the next, and the grid reloads once at the
        ' end.
        For Each dgvrow As DataGridViewRow In DGVPartidas.Rows
            Dim Seleccionado As Boolean = Convert.ToBoolean(dgvrow.Cells("Sel").Value)
            If Seleccionado = True Then
                Try
                    Dim cm As SqlCommand
                    Abre_Coneccion(False)

                    cm = New SqlCommand("TORVEREX_obrapresupdet_Eliminar", conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim prmIdPpto As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    prmIdPpto.Value = Val(TxtIdPpto.Text)
                    cm.Parameters.Add(prmIdPpto)

                    Dim prmiddet As New SqlParameter("@iddet", SqlDbType.BigInt)
                    prmiddet.Value = dgvrow.Cells("IdDet").Value.ToString
                    cm.Parameters.Add(prmiddet)

                    cm.ExecuteReader()

                    Cierra_Coneccion()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End If
        Next
        Llena_Campos()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If setglobal1.Contains("idPresupuesto") Then
            If Val(setglobal1("Filas").ToString) = 0 Then
                MsgBox("No Existen filas a Pegar")
                Exit Sub
            End If
            Dim clave As String = setglobal1("Clave").ToString
            Dim CantidadFilas As Integer = Val(setglobal1("Filas").ToString)
            Dim Orden As Integer = 0

            For xcont As Integer = 1 To CantidadFilas
                Dim TipoLinea As String = setglobal1("TipoLinea" & xcont.ToString).ToString
                Dim Partida As String = setglobal1("Partida" & xcont.ToString).ToString
                Dim Descripcion As String = setglobal1("Descripcion" & xcont.ToString).ToString
                Dim Comentario As String = setglobal1("Comentario" & xcont.ToString).ToString
                Dim Ordenf As String = setglobal1("Orden" & xcont.ToString).ToString
                Dim CodigoPU As String = setglobal1("CodigoPU" & xcont.ToString).ToString
                ' CDbl parses the text the copy stored, using the current culture.
                Dim Cantidad As Double = CDbl(setglobal1("Cantidad" & xcont.ToString).ToString)
                'Buscar Maxima Orden
                If Orden = 0 Then
                    For Each dgvrow As DataGridViewRow In DGVPartidas.Rows
                        If Val(dgvrow.Cells("Orden").Value.ToString) > Orden Then
                            Orden = Val(dgvrow.Cells("Orden").Value.ToString)
                        End If
                    Next
                    Orden = Orden + 1
                Else
                    Orden = Orden + 1
                End If

                Try
                    Abre_Coneccion(False)

                    Dim cm As New SqlCommand("TORVEREX_obrapresupdet_Grabar", conn)
                    cm.CommandType = CommandType.StoredProcedure

                    Dim prmiddet As New SqlParameter("@iddet", SqlDbType.BigInt)
                    prmiddet.Value = 0
                    cm.Parameters.Add(prmiddet)

                    Dim prmcodigoarea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
                    prmcodigoarea.Value = TxtCodigoArea.Text
                    cm.Parameters.Add(prmcodigoarea)

                    Dim prmIdppto As New SqlParameter("@idppto", SqlDbType.BigInt)
                    prmIdppto.Value = TxtIdPpto.Text
                    cm.Parameters.Add(prmIdppto)

                    Dim prmTipoLinea As New SqlParameter("@tipolinea", SqlDbType.VarChar, 20)
                    prmTipoLinea.Value = TipoLinea
                    cm.Parameters.Add(prmTipoLinea)

                    Dim prmpartida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
                    prmpartida.Value = Partida
                    cm.Parameters.Add(prmpartida)

                    Dim prmdescripcion As New SqlParameter("@descripcion", SqlDbType.VarChar, 50)
                    prmdescripcion.Value = Descripcion
                    cm.Parameters.Add(prmdescripcion)

                    Dim prmCantidad = New SqlParameter("@cantidad", SqlDbType.Decimal)
                    prmCantidad.Precision = 18
                    prmCantidad.Scale = 5
                    prmCantidad.Value = Cantidad
                    cm.Parameters.Add(prmCantidad)

                    Dim prmsubtotal As New SqlParameter("@subtotal", SqlDbType.Decimal)
                    prmsubtotal.Precision = 18
                    prmsubtotal.Scale = 5
                    ' Subtotal is sent as 0 rather than copied from the source line.
                    prmsubtotal.Value = 0
                    cm.Parameters.Add(prmsubtotal)

                    Dim prmcomentario As New SqlParameter("@comentario", SqlDbType.VarChar, 50)
                    prmcomentario.Value = Comentario
                    cm.Parameters.Add(prmcomentario)

                    Dim prmorden As New SqlParameter("@orden", SqlDbType.Decimal)
                    prmorden.Value = Orden
                    cm.Parameters.Add(prmorden)

                    Dim prmidpptoFrom As New SqlParameter("@idpptoFrom", SqlDbType.BigInt)
                    prmidpptoFrom.Value = setglobal1("idPresupuesto").ToString
                    cm.Parameters.Add(prmidpptoFrom)

                    Dim prmtipoact As New SqlParameter("@tipoact", SqlDbType.VarChar, 20)
                    prmtipoact.Value = "NUEVA"
                    cm.Parameters.Add(prmtipoact)

                    Dim prmGrupoubic As New SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
                    prmGrupoubic.Value = ""
                    cm.Parameters.Add(prmGrupoubic)

                    Dim prmCodigoPU As New SqlParameter("@CodigoPU", SqlDbType.VarChar, 20)
                    prmCodigoPU.Value = CodigoPU
                    cm.Parameters.Add(prmCodigoPU)

                    Dim prmiddetAct As New SqlParameter("@IdDetAct", SqlDbType.BigInt)
                    prmiddetAct.Direction = ParameterDirection.Output
                    cm.Parameters.Add(prmiddetAct)
                    ' CommandTimeout is measured in seconds.
                    cm.CommandTimeout = 5000
                    cm.ExecuteReader()

                    Cierra_Coneccion()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next
            Llena_Campos()
            MsgBox("Pegado Exitosamente")
            ' The clipboard is emptied after a paste. A second paste finds no idPresupuesto key
            ' and does nothing, with no message, as a paste before any copy (an empty store) does.
            setglobal1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Opens the destination panel with any previous budget and area choice cleared.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        xidareadestino = ""
        xidptodestino = ""
        txtpptodestino.Clear()
        txtpptodesnom.Clear()
        txtcodarea.Clear()
        txtnomarea.Clear()
        PanleSelpptodest.Visible = True
    End Sub

    Private Sub ButtonAyudaPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto.Click
        Dim fr As New FormBPresupuesto
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        txtcodarea.Text = ""
        txtnomarea.Text = ""
        xidareadestino = ""
        fr.ShowDialog()
        ' VELTEVIK_varnum1 and VELTEVIK_varnum2 were zeroed before the dialog, so closing it without a
        ' choice leaves 0 and a blank name. The area fields are cleared because an area belongs to
        ' the budget picked earlier.
        xidptodestino = VELTEVIK_varnum1
        txtpptodestino.Text = VELTEVIK_varnum2
        txtpptodesnom.Text = VELTEVIK_varstr1
    End Sub

    Private Sub BtnayudaArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnayudaArea.Click
        Dim fr As New FormBPresupuestoAreaPartida

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The picker receives the budget chosen in ButtonAyudaPpto and MOD_desde "PegarPPTO". Its
        ' choice comes back as id, code and name in VELTEVIK_varnum1, varstr1 and varstr2, which
        ' are zeroed or blanked first, so closing without a choice leaves 0 and blanks.
        fr.widpptoO = xidptodestino
        fr.MOD_desde = "PegarPPTO"
        fr.ShowDialog()

        xidareadestino = VELTEVIK_varnum1
        txtcodarea.Text = VELTEVIK_varstr1
        txtnomarea.Text = VELTEVIK_varstr2
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Only hides the panel; the chosen ids stay in their fields.
        PanleSelpptodest.Visible = False
    End Sub

    Private Sub Btnaceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnaceptar.Click
        Dim frm As New FormEPresupuestoArea
        ' The new instance reads VELTEVIK_LlaveActual in its Load event, so this must be set before
        ' Show. An empty xidareadestino becomes 0 there, and no area is loaded. Show is not modal,
        ' so this form stays open and the panel stays visible.
        VELTEVIK_LlaveActual = xidareadestino
        VELTEVIK_AccionActual = "Editar"
        frm.WindowState = FormWindowState.Normal
        frm.LayoutMdi(MdiLayout.Cascade)
        frm.Show()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Reads resultado from Torverex_ObraPresup_Fecha for the current client, company and budget,
    ''' and shows BtnEditarmes only when it is nonzero. With a budget id of 0 nothing is queried,
    ''' and the button keeps the hidden state that Inicia_campos gave it.
    ''' </summary>
    Private Sub Llena_fechas()
        Dim dr As SqlDataReader
        ' Non-numeric text is replaced with 0 so that the numeric comparison below can convert it.
        If Not IsNumeric(TxtIdPpto.Text) Then
            TxtIdPpto.Text = 0
        End If

        If TxtIdPpto.Text <> 0 Then

            Abre_Coneccion(False)
            Dim cm As New SqlCommand
            cm.CommandText = "exec Torverex_ObraPresup_Fecha @Cliente, @Empresa, @IdPpto"
            cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cm.Parameters.AddWithValue("@IdPpto", TxtIdPpto.Text)
            cm.Connection = conn
            dr = cm.ExecuteReader()

            If dr.Read Then
                Xresultado = IIf(DBNull.Value.Equals(dr("resultado")) = True, 0, dr("resultado"))

                If Xresultado = 0 Then
                    BtnEditarmes.Visible = False
                Else
                    BtnEditarmes.Visible = True
                End If
            Else
                BtnEditarmes.Visible = False
            End If
            dr.Close()
            Cierra_Coneccion()
        End If

    End Sub


    ''' <summary>
    ''' Indexes 8, 9 and 10 are positions in the designer's AddRange order, so moving a column
    ''' changes which cell gets each format. The digit count comes from dsN. For example, a value of
    ''' 3 builds "N3", and 1234.5 then shows as 1,234.500 in the current culture.
    ''' </summary>
    Private Sub DGVPartidas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVPartidas.CellFormatting
        If e.ColumnIndex = 8 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupDet_Cantidad", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 9 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupDet_PUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If

        If e.ColumnIndex = 10 Then
            If Not IsDBNull(e.Value) AndAlso Convert.ToString(e.Value) <> "" Then
                e.Value = CDbl(e.Value).ToString("N" + NParammBuscar("Can_ObraPresupDet_SubTotal", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If


    End Sub

    Private Sub ButtonSelecCot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelecCot.Click

        ' The budget, area, Partida and PUnitario of the current row are handed back through the
        ' globals, and the form then closes. Without a current cell (no lines) nothing is handed
        ' back and the form stays open.
        If IsNothing(DGVPartidas.CurrentCell) Then Exit Sub
        VELTEVIK_LlaveActual4 = TxtIdPpto.Text 'ID PRESUPUESTO
        VELTEVIK_LlaveActual5 = TxtIdArea.Text 'ID AREA
        VELTEVIK_LlaveActual6 = DGVPartidas("Partida", DGVPartidas.CurrentCell.RowIndex).Value ' PARTIDA
        VELTEVIK_LlaveActual7 = DGVPartidas("PUnitario", DGVPartidas.CurrentCell.RowIndex).Value ' PRECIO UNITARIO 

        Me.Close()

    End Sub

End Class
