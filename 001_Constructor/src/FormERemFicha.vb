' Maintains one employee's file: its child records (contracts, family allowances, vacations,
' voluntary pension savings, loans) are listed by stored procedures keyed on client, company and
' file number, and saved or deleted by other procedures, after which the grid is refilled and its
' totals recomputed. Lookups and editor dialogs talk to this form only through shared VELTEVIK_
' globals: the caller clears the result variables, sets the key and the action "Seleccionar" or
' "Nuevo"/"Editar", shows the dialog modally, then reads the results only if the first one is
' non-empty. Child records can be added only once the file is saved, which Xidficha being non-zero
' shows. A separate settlement panel is switched on by its checkbox and is either saved new or
' updated, depending on whether a settlement id already exists.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboTipoTrabajador As System.Windows.Forms.ComboBox
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents cboZona As System.Windows.Forms.ComboBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents cboVia As System.Windows.Forms.ComboBox
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents cboNacionalidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents cboTipoDocIdentidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents cboTipoActividad As System.Windows.Forms.ComboBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents btnCalcularIndeminizaciòn As System.Windows.Forms.Button
    Friend WithEvents PanelIndemNormal As System.Windows.Forms.Panel
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents TxtValorIndemnizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents txtAnosIndem As System.Windows.Forms.TextBox
    Friend WithEvents btnCacularVacaciones As System.Windows.Forms.Button
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents txtNL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Grid columns declared by the designer; because Llena_Grilla turns AutoGenerateColumns off,
    ''' only columns like these appear, filled from the result column named in each one's
    ''' DataPropertyName.
    ''' </summary>
    Friend WithEvents CodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCondet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcontrato2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empresa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RemVarEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NFicha1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Detalle1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodVar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCuota1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoTotal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFichaPago1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboCodINE As System.Windows.Forms.ComboBox

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' Key of the APV line that Llena_GrillaAPV moves the grid to after a refill; 0 means no
    ''' repositioning. The edit handler sets it and the delete handler resets it.
    ''' </summary>
    Public KeyBuscarApv As Long
    ''' <summary>
    ''' Key of the loan line that BuscarPrestamos moves the grid to after a refill; 0 leaves the
    ''' grid on its first row.
    ''' </summary>
    Public KeyBuscarPres As Long

    ''' <summary>
    ''' Numeric copy of TxtNficha kept up to date by TxtNficha_TextChanged; Val reads only leading
    ''' digits, so "12A" gives 12 and a blank box gives 0.
    ''' </summary>
    Public XNficha As Long
    ''' <summary>
    ''' Kept as text; Val(Xidficha) = 0 is the test used throughout for "file not saved yet", and it
    ''' blocks new child records and printing.
    ''' </summary>
    Public Xidficha As String
    Public Xtipotrabajador As Integer
    Public KeyBuscar2 As String

    Public XMESES As Double
    Public XDIAS As Integer
    Public XDIAI As Integer
    Public XDIAF As Integer
    Public XANO As Integer

    Public iContSucursal As Long
    Public iContIdContacto As Long
    Public vContContacto As String
    Public vContCargo As String
    Public vContFax As String
    Public vContVigente As String
    Public vContNotas As String

    Public IdFichaPago As Integer

    ''' <summary>
    ''' Binds Grilla to the rows of the procedure (Cliente, Empresa and the file's number) and, when
    ''' Llave is not 0, puts the grid on the row whose Campo holds it.
    ''' </summary>
    Private Sub Llena_Grilla(ByVal Grilla As DataGridView, ByVal Procedimiento As String, ByVal Campo As String, ByVal Llave As Long)
        ' The BindingSource sits between the table and the grid so Find and Position can pick a
        ' row by key value.
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        ' The procedure name goes into the command text while the three values are bound as
        ' parameters, so every procedure passed in here must take client, company and file number
        ' in that order.
        Dim DA As New SqlClient.SqlDataAdapter("exec " & Procedimiento & " @Cliente, @Empresa, @NFicha", Conn)
        ' Appending "" turns a Nothing global into an empty string, so the parameter always has a
        ' value.
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@NFicha", TxtNficha.Text & "")
        ' If the fill fails, the error is shown and BS keeps no data source, so the grid below is
        ' bound to an empty list and shows no rows.
        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Reached on both paths, because the Catch does not rethrow.
        Call Cierra_Coneccion()
        Grilla.AutoGenerateColumns = False
        Grilla.DataSource = BS
        ' Llave 0 means "no row to select", and the column check keeps Find from running on a
        ' column the result lacks. For example, with KeyBuscarApv = 15 and a match at row 3, the
        ' grid is placed on row 3 and scrolled so it is the first row shown; with no match Find
        ' returns -1 and the scroll is skipped.
        If Llave <> 0 And DT.Columns.Contains(Campo) Then
            Dim i As Integer = BS.Find(Campo, Llave)
            BS.Position = i
            If i >= 0 Then Grilla.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    ''' <summary>
    ''' These wrappers fix the grid, procedure and key column for each child list; only the APV and
    ''' loan lists pass a remembered key, and the others always reopen on their first row.
    ''' </summary>
    Private Sub Llena_Detalle_GrillaCargas()
        Llena_Grilla(DVDcargas, "TORVEREX_RemCargas_Buscar", "IdCarga", 0)
    End Sub

    Private Sub Llena_Detalle_GrillaVaca()
        Llena_Grilla(DGVVaca, "TORVEREX_RemFichaVacaciones_Buscar", "IdVaca", 0)
    End Sub

    Private Sub Llena_GrillaAPV()
        Llena_Grilla(DGVApv, "TORVEREX_RemFichaApv_Buscar", "IdremApv", KeyBuscarApv)
    End Sub

    Private Sub BuscarContrato()
        Llena_Grilla(DGVContrato, "TORVEREX_RemContratoCabeza_Buscar", "IdContrato", 0)
    End Sub

    Private Sub BuscarPrestamos()
        Llena_Grilla(DGVPrestamos, "TORVEREX_RemPrestamos_Buscar", "ID", KeyBuscarPres)
    End Sub

    ''' <summary>
    ''' Number of family allowances (cargas) in force at the system date.
    ''' </summary>
    Private Sub Suma()
        Dim Total As Integer = 0
        ' Counts the displayed rows, so callers must refill DVDcargas before calling this. The
        ' comparison is inclusive at both ends: a line ending on the system date still counts, and
        ' one starting the next day does not. A date cell that is blank or not a date leaves that
        ' side open.
        For Each Fila As DataGridViewRow In DVDcargas.Rows
            If Fila.IsNewRow Then Continue For
            Dim Desde As Object = Fila.Cells("VigenciaDesde").Value
            Dim Hasta As Object = Fila.Cells("VigenciaHasta").Value
            If IsDate(Desde) AndAlso CDate(Desde) > VELTEVIK_Fecha Then Continue For
            If IsDate(Hasta) AndAlso CDate(Hasta) < VELTEVIK_Fecha Then Continue For
            Total = Total + 1
        Next
        ' The Integer is converted to text implicitly.
        TxtTotalCargas.Text = Total
    End Sub

    ''' <summary>
    ''' Days of vacation taken: the sum of the Dias of the vacation lines.
    ''' </summary>
    Private Sub SumaVacaciones()
        Dim Total As Double = 0
        ' Cells that are blank or not numeric add nothing, and fractional days are kept, so lines
        ' of 5 and 2.5 days give 7.5.
        For Each Fila As DataGridViewRow In DGVVaca.Rows
            If Fila.IsNewRow Then Continue For
            If IsNumeric(Fila.Cells("Dias").Value) Then Total = Total + CDbl(Fila.Cells("Dias").Value)
        Next
        TxtDiasVacaTomados.Text = Total
    End Sub

    ''' <summary>
    ''' The settlement must exist before its document is built: a new one is generated (saved), an
    ''' existing one has its variables brought up to date.
    ''' </summary>
    Private Sub Generar()
        ' Val of a blank box is 0, so an empty settlement id also takes the "new" branch.
        If Val(TxtidContratof.Text) = 0 Then
            grabarFiniquito()
        Else
            actualizavariablesfiniquito()
        End If
    End Sub

    ''' <summary>
    ''' Opens a code table with RUT (FormBGlosasRut) of the given type and returns the chosen
    ''' entry's name and code in the two boxes.
    ''' </summary>
    Private Sub Ayuda_GlosaRut(ByVal Tipo As Integer, ByVal CajaNombre As TextBox, ByVal CajaCodigo As TextBox)
        ' The results are cleared before the dialog opens, so closing it without a choice leaves
        ' varstr1 empty and both boxes as they were. Only varstr1 is tested, so a chosen entry
        ' with an empty code still overwrites CajaCodigo.
        Dim f As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' The dialog reads this number to know which code table to show.
        VELTEVIK_LlaveActual = Tipo
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            CajaNombre.Text = VELTEVIK_varstr1
            CajaCodigo.Text = VELTEVIK_varstr2
        End If
    End Sub

    ' APV institutions (table 7), one button per kind of APV.
    Private Sub ButtonAyudaInstApv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaInstApv.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVIndiv, TxtCodIntsAPVIndiv)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVIndiv2, TxtCodIntsAPVIndiv2)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVDepConv, TxtCodIntsAPVDepConv)
    End Sub

    Private Sub ButtonAyudaInstaApv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaInstaApv2.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVColecTraba, TxtCodIntsAPVColecTraba)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ayuda_GlosaRut(7, TxtInstitucionAPVColecEmp, TxtCodIntsAPVColecEmp)
    End Sub

    ' Former-regime funds (table 9) and their severance funds (table 11).
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Ayuda_GlosaRut(9, TxtNombreExCajaReg, TxtCodExCaja)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Ayuda_GlosaRut(11, TxtNombreExCajaDesa, TxtCodRegImpo)
    End Sub

    ''' <summary>
    ''' The AFP of the unemployment insurance.
    ''' </summary>
    Private Sub btnayudaafpSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnayudaafpSC.Click
        ' Same selection protocol as Ayuda_GlosaRut, but with no table key, because the AFP list
        ' has its own dialog.
        Dim formbaf As New FormBAFP
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formbaf.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            txtafpsc.Text = VELTEVIK_varstr1
            txtcodafpsc.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonAyudaCargo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCargo.Click
        ' Table 31 of the plain code-table dialog; only the name comes back, so there is no code
        ' box to fill.
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 31
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCargo1.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The branch (address) of the person where the employee works.
    ''' </summary>
    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        ' A branch can be chosen only once the file has a person id, since that id is what the
        ' dialog lists branches for.
        If Val(TxtIdPer.Text) = 0 Then Exit Sub
        Dim f As New FormBPersonasSucursal
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        ' varnum1 is reset and then tested through Val(... & ""), so a dialog closed without a
        ' choice, which leaves it 0 or Nothing, changes nothing. The branch fields come back in
        ' varstr1, 3, 4, 5, 7 and 8; varstr2 and varstr6 are not read.
        VELTEVIK_varnum1 = 0
        f.ShowDialog()
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            txtIdSucursal.Text = VELTEVIK_varnum1
            TxtTipoSucursal.Text = VELTEVIK_varstr1
            TxtDireccion.Text = VELTEVIK_varstr3
            TxtComuna.Text = VELTEVIK_varstr4
            TxtProvincia.Text = VELTEVIK_varstr5
            TxtTelefono.Text = VELTEVIK_varstr7
            TxtTelefono2.Text = VELTEVIK_varstr8
        End If
    End Sub

    ''' <summary>
    ''' Contracts of the file: edited in FormERemContrato, listed again on return.
    ''' </summary>
    Private Sub Abre_Contrato(ByVal Accion As String, ByVal IdContrato As Object)
        ' The contract dialog gets its whole context through LlaveActual to LlaveActual8: action,
        ' contract id, file number, full name, term type, file id, RUT and the year and month of
        ' the system date.
        Dim f As New FormERemContrato
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdContrato
        VELTEVIK_LlaveActual2 = TxtNficha.Text
        ' Trim removes only the outer spaces, so a missing second surname leaves no trailing
        ' blank, but an empty middle part would leave a double space inside.
        VELTEVIK_LlaveActual3 = Trim(TxtNombres.Text & " " & TxtApellido1.Text & " " & TxtApellido2.Text)
        VELTEVIK_LlaveActual4 = ComboTipoPlazoContrato.Text
        VELTEVIK_LlaveActual5 = Xidficha
        VELTEVIK_LlaveActual6 = TxtRut.Text
        VELTEVIK_LlaveActual7 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual8 = Month(VELTEVIK_Fecha)
        f.ShowDialog()
        ' The list is refilled however the dialog was closed, so saves and deletes made inside it
        ' show at once.
        BuscarContrato()
    End Sub

    Private Sub ButtonContratoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContratoNuevo.Click
        ' Unlike the allowance, vacation and APV buttons, this check does not also test that the
        ' file number is non-blank.
        If Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        Abre_Contrato("Nuevo", 0)
    End Sub

    Private Sub ButtonContratoEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContratoEditar.Click
        ' CurrentCell is Nothing when the grid has no rows, which is what this guard catches.
        If IsNothing(DGVContrato.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The id is read from the IdContrato column of the current row, not from the selected
        ' cell, so clicking any cell of a row edits that row.
        Abre_Contrato("Editar", DGVContrato.Item("IdContrato", DGVContrato.CurrentCell.RowIndex).Value)
    End Sub

    Private Sub ButtonContratoBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContratoBorrar.Click
        If IsNothing(DGVContrato.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' Answering No leaves before anything is sent to the database.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlClient.SqlCommand("TORVEREX_RemContratoCabeza_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            ' The contract is identified by its id together with client, company and file id; Val
            ' turns a non-numeric file id into 0.
            CMD.Parameters.Add("@idcontrato", SqlDbType.BigInt).Value = DGVContrato.Item("IdContrato", DGVContrato.CurrentCell.RowIndex).Value
            CMD.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            CMD.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            CMD.Parameters.Add("@idficha", SqlDbType.BigInt).Value = Val(Xidficha)
            CMD.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' The connection is closed on the failure path too, and the list below is refilled in
            ' both cases so the grid matches the database.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        BuscarContrato()
    End Sub

    ''' <summary>
    ''' Family allowances (cargas): edited in FormERemCargas, listed and counted again on return.
    ''' </summary>
    Private Sub Abre_Carga(ByVal Accion As String, ByVal IdCarga As Object)
        ' Suma runs after Llena_Detalle_GrillaCargas because it counts the grid's rows, so the
        ' order matters.
        Dim f As New FormERemCargas
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdCarga
        VELTEVIK_LlaveActual2 = TxtNficha.Text
        f.ShowDialog()
        Llena_Detalle_GrillaCargas()
        Suma()
    End Sub

    Private Sub ButtonNuevaCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaCarga.Click
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        Abre_Carga("Nuevo", 0)
    End Sub

    Private Sub ButtonEditarCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarCarga.Click
        If IsNothing(DVDcargas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Abre_Carga("Editar", DVDcargas.Item("IdCarga", DVDcargas.CurrentCell.RowIndex).Value)
    End Sub

    Private Sub ButtonEliminarCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarCarga.Click
        If IsNothing(DVDcargas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_Remcarga_Eliminar", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            ' Appending "" before Val makes an empty or null cell 0 instead of raising an error.
            Comando.Parameters.Add("@Idcarga", SqlDbType.Int).Value = Val(DVDcargas.Item("IdCarga", DVDcargas.CurrentCell.RowIndex).Value & "")
            Comando.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        Llena_Detalle_GrillaCargas()
        Suma()
    End Sub

    ' Pension by AFP or by the former regime (INP), not both; health and family-allowance fund
    ' data apply only when marked.
    Private Sub CheckBoxCAFP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCAFP.CheckedChanged
        ' Each of the two pension checkboxes disables the other while it is checked, so the user
        ' cannot mark both; unchecking one enables the other again.
        PanelAFP.Enabled = CheckBoxCAFP.Checked
        CheckBoxCINP.Enabled = Not CheckBoxCAFP.Checked
    End Sub

    Private Sub CheckBoxCINP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCINP.CheckedChanged
        PanelINP.Enabled = CheckBoxCINP.Checked
        CheckBoxCAFP.Enabled = Not CheckBoxCINP.Checked
    End Sub

    Private Sub CheckBoxCIsapre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCIsapre.CheckedChanged
        PanelIsapre1.Enabled = CheckBoxCIsapre.Checked
    End Sub

    Private Sub CheckBoxCCajaComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCCajaComp.CheckedChanged
        PanelCaja.Enabled = CheckBoxCCajaComp.Checked
    End Sub

    ''' <summary>
    ''' Marking the settlement loads its parameters and variables and totals it, as on load.
    ''' </summary>
    Private Sub Cheqfiniquito_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cheqfiniquito.CheckedChanged
        ' The panels follow the checkbox either way, but data is loaded only when checking and
        ' only if a settlement id exists, so a new settlement opens empty.
        PanelFiniquitoCabeza.Enabled = Cheqfiniquito.Checked
        PanelFiniquitoDetalle.Enabled = Cheqfiniquito.Checked
        If Cheqfiniquito.Checked And Val(TxtidContratof.Text) <> 0 Then
            BuscarParamFiniquito()
            buscar_variableFiniquito()
            ' The contract start is copied again here because the TextChanged handler may not have
            ' run since the settlement values were loaded; the total is computed last, after the
            ' loads.
            DTPFecha1Cont.Value = DTPFInicioContra.Value
            calcula_totalfiniquito()
        End If
    End Sub

    ''' <summary>
    ''' The unemployment insurance's AFP applies only with the right to it.
    ''' </summary>
    Private Sub ComboDerechoSegCesantia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboDerechoSegCesantia.SelectedIndexChanged
        ' The AFP fields are enabled only when the chosen text equals the first entry of
        ' aComboDerechoSegCesantia; any other choice disables them but keeps their contents.
        Dim Derecho As Boolean = (ComboDerechoSegCesantia.Text = aComboDerechoSegCesantia(0))
        txtafpsc.Enabled = Derecho
        txtcodafpsc.Enabled = Derecho
        btnayudaafpSC.Enabled = Derecho
    End Sub

    Private Sub ComboTipoPlazoContrato_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoPlazoContrato.TextChanged
        ' The match is exact and case-sensitive, so a term typed as "plazo fijo" would not show
        ' the fixed-term combo.
        ComboTipoPlazoFijo.Visible = (ComboTipoPlazoContrato.Text = "Plazo Fijo")
    End Sub

    ''' <summary>
    ''' The settlement's first contract date follows the contract start.
    ''' </summary>
    Private Sub DTPFInicioContra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFInicioContra.TextChanged
        ' Fires on every change of the picker's value, so DTPFecha1Cont always ends up equal to
        ' the contract start date.
        DTPFecha1Cont.Value = DTPFInicioContra.Value
    End Sub

    ''' <summary>
    ''' Vacations accrue from the hiring date.
    ''' </summary>
    Private Sub DTPFIngreso_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFIngreso.TextChanged
        DtpIngresoVacaciones.Value = DTPFIngreso.Value
    End Sub

    ''' <summary>
    ''' Area, item (partida) and resource of the work's budget where the file's cost is charged.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        ' The work's budget id comes first, because the area/partida dialog lists entries of one
        ' budget only.
        Dim IdPptoTrabajo As Long = 0
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' The typed work is used if present; otherwise the session's current work, VELTEVIK_Obra,
        ' is used.
        Comando.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, "" & VELTEVIK_Obra))
        Dim DR As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' A missing row leaves the id at 0 and a null id becomes 0, and both end in the "not
        ' found" message below.
        If DR.Read Then IdPptoTrabajo = IIf(DBNull.Value.Equals(DR.Item("IdPptoTrabajo")), 0, DR.Item("IdPptoTrabajo"))
        ' The reader is closed before the connection, since the connection cannot be closed while
        ' the reader is still open on it.
        DR.Close()
        Cierra_Coneccion()
        If IdPptoTrabajo = 0 Then
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        Dim FormA As New FormBAreaPartidaRec2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = IdPptoTrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        FormA.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtRecurso.Text = VELTEVIK_varstr3
            ' The resource id comes back as a number in varnum2, separate from the three text
            ' parts.
            TxtIdRec.Text = VELTEVIK_varnum2
        End If
    End Sub

    ''' <summary>
    ''' Generates (saves) the settlement or brings its variables up to date.
    ''' </summary>
    Private Sub ButtongrabaF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtongrabaF.Click
        Generar()
        ' The total is recomputed after Generar, so it shows the settlement as saved or updated.
        calcula_totalfiniquito()
    End Sub

    Private Sub ButtonImportarDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportarDatos.Click
        ' Llena_Campos runs after the import, so the form shows the fields as they stand after
        ' importartipos.
        importartipos("DATOS")
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' A piece worker, or staff outside the works, carries no cost-download parameters.
    ''' </summary>
    Private Sub chk_tratero_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tratero.CheckedChanged
        PanelCentraliza.Enabled = Not chk_tratero.Checked
    End Sub

    ''' <summary>
    ''' The factor converts the unit of time to the month: by the month it is 1.
    ''' </summary>
    Private Sub cb_utiempo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_utiempo.SelectedIndexChanged
        ' For "Mes" the factor is forced to 1 and locked. Any other unit unlocks it but keeps the
        ' old value, so switching away from "Mes" leaves 1 until the user types a new factor.
        If cb_utiempo.Text = "Mes" Then txtfactor.Text = 1
        txtfactor.Enabled = (cb_utiempo.Text <> "Mes")
    End Sub

    Private Sub TxtNficha_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNficha.TextChanged
        XNficha = Val(TxtNficha.Text)
    End Sub

    Private Sub TxtNficha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNficha.LostFocus
        ' The check is skipped when the box is blank or the header panel is disabled, that is,
        ' when the number cannot be edited.
        If TxtNficha.Text.Trim = "" Or Not PanelCabeza.Enabled Then Exit Sub
        ' A duplicate only raises a warning; the number stays in the box and focus moves on.
        If chequea_numeroFicha(0) = False Then MsgBox("Número de Ficha Ya Existe")
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Val(Xidficha) = 0 Then Exit Sub
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Try
            ' The report file is read from the configured reports folder, so it must exist there
            ' under this name.
            rpt.Load(VELTEVIK_RutaInformes & "\Inf_RemFicha.rpt")
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim ci As New CrystalDecisions.Shared.ConnectionInfo
            ' Each table gets the session's server, database and login, and its Location is
            ' rewritten to database.dbo.table. This makes the report read from the configured
            ' database, whatever database it was designed against.
            For Each tabla As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                ci.ServerName = VELTEVIK_Conn_ftp
                ci.DatabaseName = VELTEVIK_Conn_bdatos
                ci.UserID = VELTEVIK_Conn_usuario
                ci.Password = VELTEVIK_Conn_clave
                Dim tli As CrystalDecisions.Shared.TableLogOnInfo = tabla.LogOnInfo
                tli.ConnectionInfo = ci
                tabla.ApplyLogOnInfo(tli)
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
            Next
            ' The report is limited to this file by its id; Val was already checked above to be
            ' non-zero.
            rpt.SetParameterValue("@IdFicha", Val(Xidficha))
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            ' Only the message is shown here, unlike the database handlers, which show the full
            ' exception text.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A vacation taken: its dates, its days (the calendar days between them unless typed) and its
    ''' certificate, saved as a line of the file (IdVaca 0 = new).
    ''' </summary>
    Private Sub Graba_Vacacion(ByVal IdVaca As Object, ByVal Desde As String, ByVal Hasta As String, ByVal Dias As String, ByVal Certificado As String)
        ' InputBox returns an empty string on Cancel, so cancelling the first or second prompt
        ' fails IsDate and ends the method without saving.
        Desde = InputBox("Desde (fecha)", "Vacaciones", Desde)
        If Not IsDate(Desde) Then Exit Sub
        ' When no end date is known, the start date is offered, so a one-day vacation needs only
        ' Enter.
        Hasta = InputBox("Hasta (fecha)", "Vacaciones", IIf(Hasta = "", Desde, Hasta))
        ' An end date earlier than the start date ends the method without saving.
        If Not IsDate(Hasta) OrElse CDate(Hasta) < CDate(Desde) Then Exit Sub
        ' The offered day count includes both ends: dates nine days apart give DateDiff 9 + 1 =
        ' 10. An existing line's own count is offered instead, so it is not recalculated on edit.
        Dias = InputBox("Días", "Vacaciones", IIf(Dias = "", DateDiff(DateInterval.Day, CDate(Desde), CDate(Hasta)) + 1, Dias))
        If Not IsNumeric(Dias) Then Exit Sub
        ' Cancelling here does not abort: the certificate is saved as an empty string.
        Certificado = InputBox("Nº Certificado", "Vacaciones", Certificado)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaVacaciones_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Val of the id gives 0 for a new line, which is how the procedure can tell new lines
            ' from existing ones.
            cmd.Parameters.Add("@IdVaca", SqlDbType.BigInt).Value = Val(IdVaca & "")
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@NFicha", SqlDbType.VarChar, 10).Value = TxtNficha.Text
            cmd.Parameters.Add("@Desde", SqlDbType.DateTime).Value = CDate(Desde)
            cmd.Parameters.Add("@Hasta", SqlDbType.DateTime).Value = CDate(Hasta)
            cmd.Parameters.Add("@Dias", SqlDbType.Float).Value = CDbl(Dias)
            cmd.Parameters.Add("@NumCertificado", SqlDbType.VarChar, 20).Value = Certificado
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Refill, total and balance run in this order because SumaVacaciones reads the refilled
        ' grid and CalcularSaldoVacaciones comes after the taken total is updated. They run even
        ' when the save failed.
        Llena_Detalle_GrillaVaca()
        SumaVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    Private Sub ButtonNuevaVac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaVac.Click
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        Graba_Vacacion(0, "", "", "", "")
    End Sub

    Private Sub ButtonEditarVaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarVaca.Click
        If IsNothing(DGVVaca.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim F As DataGridViewRow = DGVVaca.Rows(DGVVaca.CurrentCell.RowIndex)
        ' Cell values become text here and are parsed back with IsDate/CDate, so dates take a
        ' round trip through the current culture's format.
        Graba_Vacacion(F.Cells("IdVaca").Value, F.Cells("Desde").Value & "", F.Cells("Hasta").Value & "", F.Cells("Dias").Value & "", F.Cells("NumCertificado").Value & "")
    End Sub

    Private Sub ButtonEliminarVaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarVaca.Click
        If IsNothing(DGVVaca.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaVacaciones_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdVaca", SqlDbType.BigInt).Value = Val(DGVVaca.Item("IdVaca", DGVVaca.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        Llena_Detalle_GrillaVaca()
        SumaVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    ''' <summary>
    ''' An APV of the file: institution (table 7), contract, payment form, amount and kind, saved as
    ''' a line of the file (IdremApv 0 = new).
    ''' </summary>
    Private Sub Graba_Apv(ByVal F As DataGridViewRow)
        ' F Nothing means a new line; otherwise the row's values prefill every prompt and its id
        ' is reused.
        Dim Institucion As String = "", Codigo As String = ""
        If F IsNot Nothing Then
            Institucion = F.Cells("NombreIavp").Value & ""
            Codigo = F.Cells("CodIntsAPV").Value & ""
        End If
        ' The institution lookup always opens, even on edit. Closing it without a choice keeps the
        ' row's current institution, and for a new line it leaves Institucion empty, which stops
        ' the method.
        Dim fb As New FormBGlosasRut
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 7
        VELTEVIK_AccionActual = "Seleccionar"
        fb.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            Institucion = VELTEVIK_varstr1
            Codigo = VELTEVIK_varstr2
        End If
        If Institucion = "" Then Exit Sub
        Dim Contrato As String = InputBox("Nº Contrato", "APV", If(F Is Nothing, "", F.Cells("NumContratoAPV").Value & ""))
        Dim FormaPago As String = InputBox("Forma de Pago", "APV", If(F Is Nothing, "", F.Cells("FormaPagoApv").Value & ""))
        Dim Monto As String = InputBox("Monto " & VELTEVIK_SignoMoneda, "APV", If(F Is Nothing, "0", F.Cells("MontoAPV").Value & ""))
        Dim Tipo As String = InputBox("Tipo APV", "APV", If(F Is Nothing, "", F.Cells("TipoAPV").Value & ""))
        ' Only the amount is validated: cancelling its prompt gives "", which is not numeric,
        ' while cancelling any other prompt saves that field empty.
        If Not IsNumeric(Monto) Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaApv_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdremApv", SqlDbType.BigInt).Value = If(F Is Nothing, 0, Val(F.Cells("IdremApv").Value & ""))
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@NFicha", SqlDbType.VarChar, 10).Value = TxtNficha.Text
            cmd.Parameters.Add("@IdfichaAPV", SqlDbType.BigInt).Value = Val(Xidficha)
            cmd.Parameters.Add("@CodIntsAPV", SqlDbType.VarChar, 20).Value = Codigo
            cmd.Parameters.Add("@NombreIavp", SqlDbType.VarChar, 100).Value = Institucion
            cmd.Parameters.Add("@NumContratoAPV", SqlDbType.VarChar, 30).Value = Contrato
            cmd.Parameters.Add("@FormaPagoApv", SqlDbType.VarChar, 30).Value = FormaPago
            ' The amount is parsed with CDbl under the current culture before being sent as money.
            cmd.Parameters.Add("@MontoAPV", SqlDbType.Money).Value = CDbl(Monto)
            cmd.Parameters.Add("@TipoAPV", SqlDbType.VarChar, 30).Value = Tipo
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The refill returns to KeyBuscarApv; after a new line this is still the last edited key,
        ' if any, so the new line is not selected.
        Llena_GrillaAPV()
    End Sub

    Private Sub ButtonNuevoAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoAPV.Click
        If TxtNficha.Text.Trim = "" Or Val(Xidficha) = 0 Then
            MsgBox("Debe grabar la ficha primero.")
            Exit Sub
        End If
        Graba_Apv(Nothing)
    End Sub

    Private Sub ButtonEditarAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarAPV.Click
        If IsNothing(DGVApv.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The key is remembered before the edit so the refilled grid returns to the same line.
        KeyBuscarApv = Val(DGVApv.Item("IdremApv", DGVApv.CurrentCell.RowIndex).Value & "")
        Graba_Apv(DGVApv.Rows(DGVApv.CurrentCell.RowIndex))
    End Sub

    Private Sub ButtonEliminarAPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarAPV.Click
        If IsNothing(DGVApv.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemFichaApv_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdremApv", SqlDbType.BigInt).Value = Val(DGVApv.Item("IdremApv", DGVApv.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The deleted line no longer exists, so the key is cleared and the grid reopens without
        ' repositioning.
        KeyBuscarApv = 0
        Llena_GrillaAPV()
    End Sub

    ''' <summary>
    ''' The worker's labour (labor), from code table 52 (the table the labour buttons of the
    ''' machinery tariff screens open).
    ''' </summary>
    Private Sub ButtonAyudaLabor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaLabor.Click
        ' Only the name of the chosen labour is kept, since TxtLabor has no code box beside it.
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 52
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtLabor.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The payer of the subsidy (the menu's Pagadores de Subsidio, table 11 of FormBGlosas1): its
    ''' name and its code.
    ''' </summary>
    Private Sub ButtonAyudaPagadorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPagadorSub.Click
        ' This dialog differs from the one Button4 opens with key 11, so the same number selects a
        ' different list here; the payer's code comes back in varstr2.
        Dim f As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtPagadorSubsidio.Text = VELTEVIK_varstr1
            TxtRutPagadorSub.Text = VELTEVIK_varstr2
        End If
    End Sub

End Class
