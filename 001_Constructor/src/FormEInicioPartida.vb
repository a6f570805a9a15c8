' Shows one item of a work budget within one area: its start record, its cost analysis lines, the
' areas that use it, and a comparison with the site's original budget. On load, the caller's
' global keys fill the key text boxes. Inicia_campos then resets fields and looks up the original
' budget id, Llena_Campos reads the item and start record and calls Llena_Detalle and Llena_Areas,
' and Activa_Campos(3) leaves the form in view mode. The key text boxes (TxtIdPpto, TxtPartida,
' TxtCodigoArea, TxtIdPar, TxtIdPptoO) are the state every query reads, so they must be set before
' any loader runs. Child dialogs get their keys through VELTEVIK_ globals overwritten just before
' each ShowDialog, and several handlers then restore VELTEVIK_AccionActual from MOD_AccionActual.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEInicioPartida
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboAsignaCosto As System.Windows.Forms.ComboBox

  ''' <summary>
  ''' Public fields are shared state. Any code holding the form can set them before or after it is
  ''' shown, so a handler reading them cannot assume they were set on this form.
  ''' </summary>
  Public MOD_AccionActual As String
  ''' <summary>
  ''' With no As clause this field is Object, which compiles only under Option Strict Off. It keeps
  ''' whatever runtime type is assigned, value types are boxed, and operations on it bind late, so
  ''' type errors appear at run time, not at compile time.
  ''' </summary>
  Public MOD_LlaveActual
  ''' <summary>
  ''' KeyBuscar is a 64-bit Long while XIdDet is a 32-bit Integer. Copying a key above 2,147,483,647
  ''' into XIdDet raises an OverflowException. For example, 3,000,000,000 fits here but not there.
  ''' </summary>
  Public KeyBuscar As Long
  ''' <summary>
  ''' String fields start as Nothing until assigned. Calling a method on one before it is set throws
  ''' a NullReferenceException.
  ''' </summary>
  Public KeyBuscar1 As String
  Public XIdDet As Integer
  Public Idtex As String
  Public xnombre As String
  Public wcambia_abierto As String


    ''' <summary>
    ''' Opens on the line item of the work budget the caller passes: budget, item, area and line
    ''' (VELTEVIK_LlaveActual to VELTEVIK_LlaveActual4).
    ''' </summary>
    Private Sub FormEInicioPartida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the caller's action so handlers that open child dialogs can put
        ' VELTEVIK_AccionActual back after overwriting it.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val with & "" turns a Nothing or non-numeric key into 0 instead of throwing; a key of
        ' "125abc" gives 125.
        TxtIdPpto.Text = Val(VELTEVIK_LlaveActual & "")
        TxtPartida.Text = VELTEVIK_LlaveActual2 & ""
        TxtCodigoArea.Text = VELTEVIK_LlaveActual3 & ""
        XIdDet = Val(VELTEVIK_LlaveActual4 & "")
        ' Zero tells Llena_Detalle not to reposition on any particular analysis row.
        KeyBuscar = 0
        ' Must run before Llena_Campos: it sets TxtIdPptoO, which Llena_Areas checks, and the
        ' default state and IdPar that Llena_Campos keeps when no start record exists.
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    Private Sub FormEInicioPartida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub Inicia_campos()
        ' IdPar 0 means no start record saved yet; Grabar then inserts and takes the new id, and
        ' ButtonEnviar stays disabled while it is 0.
        TxtIdPar.Text = 0
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtIdPptoO.Text = 0
        PanelPuO.Visible = False
        ComboAprobar.Items.Clear()
        ' The three entries of aEstadoAprobado, indexes 0 to 2, become the states offered for
        ' marking analysis lines.
        For i As Integer = 0 To 2
            ComboAprobar.Items.Add(aEstadoAprobado(i))
        Next
        ' Defaults to index 2, the state ButtonEditar and Activa_Campos treat as approved, so
        ' ButtonAprobar uses it unless the user picks another.
        ComboAprobar.SelectedIndex = 2
        ComboAsignaCosto.Items.Clear()
        ComboAsignaCosto.Items.Add("Si")
        ComboAsignaCosto.Items.Add("No")
        ' Index 1 selects "No".
        ComboAsignaCosto.SelectedIndex = 1
        ' Full-row, single selection lets CurrentCell.RowIndex identify exactly one analysis line
        ' for approve, edit and delete.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        ' The original budget of the site, to compare with this work budget.
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        ' With no row or a DBNull id, TxtIdPptoO stays 0, which makes Llena_Areas skip the
        ' original comparison and ButtonVerPUO refuse to open.
        If Rs.Read Then TxtIdPptoO.Text = Val(IIf(DBNull.Value.Equals(Rs("IdPpto")), 0, Rs("IdPpto")) & "")
        Rs.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' 2: editing (analysis and areas open); 3: viewing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Only modes 1 and 2 can edit, and only while the state is not index 2; for example, mode
        ' 2 with state index 1 edits, while mode 3 never does.
        Dim xEdita As Boolean = (n = 1 Or n = 2) And TxtEstadoAprobado.Text <> aEstadoAprobado(2)
        PanelRecursos.Enabled = xEdita
        DGVAreas.ReadOnly = Not xEdita
        ButtonGrabar.Enabled = xEdita
        ButtonEditar.Enabled = Not xEdita
        ' Enviar needs view mode and a saved start record, so a new item cannot be sent until
        ' Grabar has produced an IdPar.
        ButtonEnviar.Enabled = Not xEdita And Val(TxtIdPar.Text) <> 0
    End Sub

    ''' <summary>
    ''' Loads the item (TORVEREX_mpartidas_editar), its start record (InicioPartida), its analysis,
    ''' the areas where it is used and the comparison with the original budget.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        ' When the item is not found, the header text boxes keep whatever they showed before,
        ' which on a reload means the previous values.
        Dim Cmm As New SqlCommand("exec TORVEREX_mpartidas_editar @cliente,@empresa,@idppto,@partida", Conn)
        Cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        Cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        Cmm.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
        Cmm.Parameters.AddWithValue("@partida", TxtPartida.Text)
        Dim dtr As SqlDataReader = Cmm.ExecuteReader
        If dtr.Read() Then
            TxtNombre.Text = IIf(DBNull.Value.Equals(dtr.Item("Nombre")), "", dtr.Item("Nombre"))
            TxtGrupo.Text = IIf(DBNull.Value.Equals(dtr.Item("Grupo")), "", dtr.Item("Grupo"))
            TxtNombreGrupo.Text = IIf(DBNull.Value.Equals(dtr.Item("NombreGrupo")), "", dtr.Item("NombreGrupo"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dtr.Item("Unidad")), "", dtr.Item("Unidad"))
            TxtFechaActualizacion.Text = IIf(DBNull.Value.Equals(dtr.Item("FechaActualizacion")), "", dtr.Item("FechaActualizacion"))
            TxtNroPpto.Text = IIf(DBNull.Value.Equals(dtr.Item("NroPpto")), "0", dtr.Item("NroPpto"))
            ' Val yields a Double and "N2" formats it in the current culture with grouping and two
            ' decimals, so 1234.5 shows as "1,234.50".
            TxtSumaVU.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("SumaVU")), 0, dtr.Item("SumaVU")) & "").ToString("N2")
            TxtSumaPorc.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("SumaPorc")), 0, dtr.Item("SumaPorc")) & "").ToString("N2")
            TxtImprevistos.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("Imprevistos")), 0, dtr.Item("Imprevistos")) & "").ToString("N2")
            TxtGastosGenerales.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("GastosGenerales")), 0, dtr.Item("GastosGenerales")) & "").ToString("N2")
            TxtUtilidad.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("Utilidad")), 0, dtr.Item("Utilidad")) & "").ToString("N2")
            TxtPUnitario.Text = Val(IIf(DBNull.Value.Equals(dtr.Item("PUnitario")), 0, dtr.Item("PUnitario")) & "").ToString("N2")
        End If
        dtr.Close()

        ' The start record is looked up per area as well; the previous reader is closed first
        ' because the connection serves one open reader at a time.
        Dim CmmI As New SqlCommand("exec TORVEREX_InicioPartida_Editar @Cliente,@Empresa,@IdPpto,@Partida,@CodigoArea", Conn)
        CmmI.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmmI.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmmI.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        CmmI.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        CmmI.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
        Dim drI As SqlDataReader = CmmI.ExecuteReader
        If drI.Read() Then
            TxtIdPar.Text = Val(IIf(DBNull.Value.Equals(drI.Item("IdPar")), 0, drI.Item("IdPar")) & "")
            ' With no start record, IdPar and the state keep their prior values, which after
            ' Inicia_campos are 0 and index 0.
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(drI.Item("EstadoAprobado")), aEstadoAprobado(0), drI.Item("EstadoAprobado"))
        End If
        drI.Close()
        ' The connection is closed here because Llena_Detalle and Llena_Areas each open their own.
        Cierra_Coneccion()
        Llena_Detalle()
        Llena_Areas()
    End Sub

    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar1 @cliente,@empresa,@idppto,@partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@partida", TxtPartida.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        Dim bs As New BindingSource
        bs.DataSource = dt
        DGVRecursos.DataSource = bs
        ' KeyBuscar, set by approve and edit and cleared by delete, re-selects that analysis row
        ' after the grid is rebuilt; Find returns -1 when the id is gone, leaving the first row
        ' current.
        If KeyBuscar <> 0 Then
            Dim I As Integer = bs.Find("IdAnalisis", KeyBuscar)
            If I >= 0 Then
                bs.Position = I
                ' Scrolls so the re-selected row is visible, not just current.
                DGVRecursos.FirstDisplayedScrollingRowIndex = I
            End If
        End If
    End Sub

    ''' <summary>
    ''' The areas of the work budget that use this item, and the comparison of its quantity, price
    ''' and total with the original budget (for the whole site and for this area).
    ''' </summary>
    Private Sub Llena_Areas()
        Abre_Coneccion(False)
        ' Returns the rows of this item in every area of the work budget, which DGVAreas shows and
        ' which are summed below.
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupdet_buscar @IdPpto,@Partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(TxtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        DGVAreas.DataSource = dt
        Dim xCantTrab, xTotalTrab, xCantOrig, xTotalOrig, xAreaTrab, xAreaOrig As Double
        For Each Fila As DataRow In dt.Rows
            ' Contains guards leave a total at 0 when the result lacks that column; area A with
            ' qty 10 and subtotal 100 plus area B with 5 and 60, current area A, give qty 15,
            ' total 160 and area total 100.
            If dt.Columns.Contains("Cantidad") Then xCantTrab = xCantTrab + Val(Fila("Cantidad") & "")
            If dt.Columns.Contains("SubTotal") Then xTotalTrab = xTotalTrab + Val(Fila("SubTotal") & "")
            If dt.Columns.Contains("CodigoArea") AndAlso Fila("CodigoArea") & "" = TxtCodigoArea.Text AndAlso dt.Columns.Contains("SubTotal") Then xAreaTrab = xAreaTrab + Val(Fila("SubTotal") & "")
        Next
        ' Runs the same query against the original budget only when one exists; otherwise all
        ' original figures stay 0.
        If Val(TxtIdPptoO.Text) <> 0 Then
            Dim daO As New SqlDataAdapter("exec TORVEREX_obrapresupdet_buscar @IdPpto,@Partida", Conn)
            daO.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(TxtIdPptoO.Text))
            daO.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida.Text)
            Dim dtO As New DataTable
            daO.Fill(dtO)
            For Each Fila As DataRow In dtO.Rows
                If dtO.Columns.Contains("Cantidad") Then xCantOrig = xCantOrig + Val(Fila("Cantidad") & "")
                If dtO.Columns.Contains("SubTotal") Then xTotalOrig = xTotalOrig + Val(Fila("SubTotal") & "")
                If dtO.Columns.Contains("CodigoArea") AndAlso Fila("CodigoArea") & "" = TxtCodigoArea.Text AndAlso dtO.Columns.Contains("SubTotal") Then xAreaOrig = xAreaOrig + Val(Fila("SubTotal") & "")
            Next
        End If
        Cierra_Coneccion()
        TxtCantidadTrab.Text = xCantTrab.ToString("N2")
        TxtTotalTrab.Text = xTotalTrab.ToString("N2")
        ' Unit price is total over quantity, 160 / 15 = 10.67 in the example; IIf evaluates both
        ' branches, but Double division by zero yields Infinity or NaN instead of throwing, and
        ' the guard then picks 0.
        TxtPrecioTrab.Text = CDbl(IIf(xCantTrab <> 0, xTotalTrab / xCantTrab, 0)).ToString("N2")
        TxtCantidadOrig.Text = xCantOrig.ToString("N2")
        TxtTotalOrig.Text = xTotalOrig.ToString("N2")
        TxtPrecioOrig.Text = CDbl(IIf(xCantOrig <> 0, xTotalOrig / xCantOrig, 0)).ToString("N2")
        ' Positive means the original exceeds the work budget: original 200 against work 160 shows
        ' 40.00.
        TxtDifObra.Text = (xTotalOrig - xTotalTrab).ToString("N2")
        TxtDifArea.Text = (xAreaOrig - xAreaTrab).ToString("N2")
    End Sub

    ''' <summary>
    ''' Asks the server to recompute the item's totals; an error is shown and swallowed, so callers
    ''' go on with the following steps.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("exec TORVEREX_mpartidas_Suma @cliente,@empresa,@idppto,@partida", Conn)
            Cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Cmm.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
            Cmm.Parameters.AddWithValue("@partida", TxtPartida.Text)
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the start record of the item in this area (InicioPartida) and gets its id.
    ''' </summary>
    Private Sub Grabar()
        ' Saves the start record with @IdPar 0 for a new one or the existing id for an update,
        ' dating it today as year-month-day text.
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_InicioPartida_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdPar", SqlDbType.BigInt).Value = Val(TxtIdPar.Text)
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add("@CodigoArea", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
            cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = XIdDet
            cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtNombre.Text
            cmd.Parameters.Add("@Fecha", SqlDbType.VarChar, 10).Value = Today.ToString("yyyy-MM-dd")
            cmd.Parameters.Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
            Dim xId As Object = cmd.ExecuteScalar()
            Cierra_Coneccion()
            ' The scalar result is taken as the new id only for a first save; a Nothing result
            ' becomes "" and Val gives 0, so IdPar stays unsaved.
            If Val(TxtIdPar.Text) = 0 Then TxtIdPar.Text = Val(xId & "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' An approved start record cannot be edited until its state is changed through
        ' ButtonAprobado.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then MsgBox("Inicio de Partida Aprobado. Debe desaprobar para continuar.") : Exit Sub
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Order matters: totals are recomputed, the record saved so IdPar exists for the audit
        ' note, then everything is reloaded and returned to view mode.
        Suma()
        Grabar()
        Graba_Notas("Inic.Partida", Val(TxtIdPar.Text), "Grabar", "Graba Inicio de Partida " & TxtPartida.Text & " Area:" & TxtCodigoArea.Text)
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    ''' <summary>
    ''' Sends the start of the item to its approvers, as the approval list then shows it.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then MsgBox("Inicio de Partida Aprobado.") : Exit Sub
        ' A never-saved record is saved first so approvers and the mail receive a real id instead
        ' of 0.
        If Val(TxtIdPar.Text) = 0 Then Grabar()
        ' CDbl parses the N2 text back under the current culture, so "1,234.50" becomes 1234.5.
        Graba_Aprobadores(VELTEVIK_Obra, "Inic.Partida", Val(TxtIdPar.Text), CDbl(TxtTotalTrab.Text))
        Envia_Email_Aprobadores(VELTEVIK_Obra, "Inic.Partida", "Inic.Partida", TxtPartida.Text, Val(TxtIdPar.Text))
        ' State moves to index 1 and the second Grabar stores it against the existing IdPar.
        TxtEstadoAprobado.Text = aEstadoAprobado(1)
        Grabar()
        Graba_Notas("Inic.Partida", Val(TxtIdPar.Text), "Enviar", "Envia Mail Aprobadores de Inicio de Partida " & TxtPartida.Text & " Area:" & TxtCodigoArea.Text)
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiForm3 As New FormEEstadosAprob
        ' The state dialog gets its keys through the globals; VELTEVIK_varstr1 is cleared first so
        ' a non-empty value afterwards means the dialog chose a state.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Inic.Partida"
        VELTEVIK_LlaveActual2 = Val(TxtIdPar.Text)
        VELTEVIK_LlaveActual3 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = "Si"
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        MiForm3.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' Saves and logs only when a state was returned and differs from the current one.
        If VELTEVIK_varstr1 <> "" AndAlso TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
            TxtEstadoAprobado.Text = VELTEVIK_varstr1
            Grabar()
            Graba_Notas("Inic.Partida", Val(TxtIdPar.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Partida " & TxtPartida.Text)
        End If
    End Sub

    ''' <summary>
    ''' Marks the chosen analysis line (or all of them) with the state chosen in ComboAprobar.
    ''' </summary>
    Private Sub Aprueba_Linea(ByVal vIdAnalisis As Object)
        ' The parameter is Object so both KeyBuscar's Long and raw grid cell values can be passed;
        ' Val(... & "") turns a DBNull cell into 0.
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_obrapresupanalisis_ActualizaEstado", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = Val(vIdAnalisis & "")
        cmd.Parameters.Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = ComboAprobar.Text
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        If IsNothing(DGVRecursos.CurrentCell) Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        ' Remembered so Llena_Detalle re-selects this line after reloading.
        KeyBuscar = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value & "")
        Aprueba_Linea(KeyBuscar)
        Llena_Detalle()
    End Sub

    Private Sub ButtonAprobarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobarTodo.Click
        ' One update per grid row, each opening and closing the connection, with a single reload
        ' after the loop.
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            Aprueba_Linea(Fila.Cells("IdAnalisis").Value)
        Next
        Llena_Detalle()
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Dim Forma As New FormEPresupuestoRecursosEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        Forma.ShowDialog()
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonNuevoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoMult.Click
        Dim frec As New FormEPresupuestoRecursosEdit2
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        frec.ShowDialog()
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click, DGVRecursos.DoubleClick
        ' The handler also runs on grid double-click, so it requires a current cell that is
        ' actually selected.
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        ' Editing analysis lines is allowed only in edit mode; in view mode the click is ignored
        ' without a message.
        If Not PanelRecursos.Enabled Then Exit Sub
        Dim Forma As New FormEPresupuestoRecursosEdit
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
        ' The raw cell value goes to the dialog, and the numeric copy is kept to re-select the row
        ' afterwards.
        KeyBuscar = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value & "")
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        Forma.ShowDialog()
        ' Totals are recomputed and the form reloaded whether or not the dialog saved anything.
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' A failed delete is reported, but the reload below still runs.
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("TORVEREX_obrapresupanalisis_Eliminar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Cmm.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmm.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmm.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
            Cmm.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            Cmm.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value & "")
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The deleted row no longer exists, so no re-selection is attempted.
        KeyBuscar = 0
        Suma()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' A quantity of the item changed in an area is saved for that budget line.
    ''' </summary>
    Private Sub DGVAreas_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAreas.CellValueChanged
        ' Ignores header rows and every column except CantidadPartida.
        If e.RowIndex < 0 OrElse DGVAreas.Columns(e.ColumnIndex).Name <> "CantidadPartida" Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_obrapresupdet_ActualizaCantidad", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = Val(DGVAreas.Item("IdDet", e.RowIndex).Value & "")
            ' Text that Val cannot parse is saved as quantity 0.
            cmd.Parameters.Add("@Cantidad", SqlDbType.Decimal).Value = CDec(Val(DGVAreas.Item("CantidadPartida", e.RowIndex).Value & ""))
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The reload is deferred until this handler returns, because rebinding DGVAreas inside its
        ' own cell event can fail with a reentrant-call error.
        BeginInvoke(New MethodInvoker(AddressOf Llena_Areas))
    End Sub

    ''' <summary>
    ''' Shows the analysis of the same item in the original budget.
    ''' </summary>
    Private Sub ButtonVerPUO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPUO.Click
        ' The original budget's analysis for the same item is shown in a side panel that Button1
        ' hides.
        If Val(TxtIdPptoO.Text) = 0 Then MsgBox("Obra sin Presupuesto Original.") : Exit Sub
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar1 @cliente,@empresa,@idppto,@partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@idppto", Val(TxtIdPptoO.Text))
        da.SelectCommand.Parameters.AddWithValue("@partida", TxtPartida.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        DGVrecursos2.DataSource = dt
        PanelPuO.Visible = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PanelPuO.Visible = False
    End Sub

    Private Sub Ver_Presupuesto(ByVal vIdPpto As Long)
        ' Id 0 means no budget to open, and the budget form opens only if Valida_UsuarioObra
        ' returns True for it.
        If vIdPpto = 0 Then MsgBox("No encontro Presupuesto.") : Exit Sub
        If Valida_UsuarioObra(vIdPpto) = True Then
            Dim f As New FormEPresupuesto
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = vIdPpto
            f.ShowDialog()
            VELTEVIK_AccionActual = MOD_AccionActual
        End If
    End Sub

    Private Sub ButtonVerPptoO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoO.Click
        Ver_Presupuesto(Val(TxtIdPptoO.Text))
    End Sub

    Private Sub ButtonVerPptoW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoW.Click
        Ver_Presupuesto(Val(TxtIdPpto.Text))
    End Sub

    ''' <summary>
    ''' Saves, then recalculates the whole work budget with this item's new analysis.
    ''' </summary>
    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click
        ' Item totals are recomputed first so the whole-budget recalculation sees this item's
        ' current analysis.
        Suma()
        Cursor = Cursors.WaitCursor
        Recalcula_Presupuesto(CLng(Val(TxtIdPpto.Text)))
        Cursor = Cursors.Default
        Llena_Campos()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        ' Audit notes are keyed by "Inic.Partida" and IdPar, the same key Graba_Notas writes with.
        Dim Wk As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Inic.Partida"
        VELTEVIK_LlaveActual2 = Val(TxtIdPar.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Wk.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        ' Attachments use the same "Inic.Partida" and IdPar key as the audit notes.
        Dim Wk As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Inic.Partida"
        VELTEVIK_LlaveActual2 = Val(TxtIdPar.Text)
        Wk.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form opens non-modally, keyed by this form's name, and the global key is not
        ' restored afterwards.
        VELTEVIK_LlaveActual = "FormEInicioPartida"
        f.Show()
    End Sub

    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        ' A failure to start the calculator is reported with a message instead of being raised.
        Try
            Dim app As New System.Diagnostics.Process()
            app.StartInfo.FileName = "calc.exe"
            app.StartInfo.Arguments = ""
            app.Start()
        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the start of the item with the report given (with or without values, or the form
    ''' in either format).
    ''' </summary>
    Private Sub Imprimir(ByVal vReporte As String)
        Dim rpDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes
        ' The report file path is the reports folder plus the report name and ".rpt".
        rpDoc.Load(VELTEVIK_RutaInformes & "\" & vReporte & ".rpt")
        rpDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim ci As New CrystalDecisions.Shared.ConnectionInfo
        ' Every table in the report is pointed at the application's server and database and given
        ' a Location of database.dbo.table, so the report reads the current database and not the
        ' one saved in the file.
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In rpDoc.Database.Tables
            ci.ServerName = VELTEVIK_Conn_ftp
            ci.DatabaseName = VELTEVIK_Conn_bdatos
            ci.UserID = VELTEVIK_Conn_usuario
            ci.Password = VELTEVIK_Conn_clave
            Dim t = table.LogOnInfo
            t.ConnectionInfo = ci
            table.ApplyLogOnInfo(t)
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next
        ' The report is filtered by budget and item only; the area is not passed.
        rpDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rpDoc.SetParameterValue("@IdPpto", Val(TxtIdPpto.Text))
        rpDoc.SetParameterValue("@Partida", TxtPartida.Text)
        f.CrystalReportViewer1.ReportSource = rpDoc
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The four print buttons differ only in the report file they load.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir("Imp_Partida")
    End Sub

    Private Sub ButtonImprimir_SV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir_SV.Click
        Imprimir("Imp_PartidaSV")
    End Sub

    Private Sub ButtonImprimirFORM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimirFORM.Click
        Imprimir("Imp_InicioPartida")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Imprimir("Imp_InicioPartida2")
    End Sub

End Class
