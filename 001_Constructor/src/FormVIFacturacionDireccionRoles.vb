' Shows the billing detail rows of one project in a grid and saves a row's role, address and
' property values back as soon as one of those cells is edited. On load it reads the shared
' VELTEVIK_ values for action, detail type, person and project, and resets the controls. It then
' calls Buscar to find the project's document id, which Llena_Campos and LlenaGrillaDetalle need
' in TxtIdDocumento, so that call must come first. Grabar sends the current grid row to a stored
' procedure. The notes, attachments and export buttons hand the document id or grid data to other
' forms or to an exporter.
Option Compare Text
Imports System
Imports System.Data.SqlClient
Public Class FormVIFacturacionDireccionRoles
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public XIdTipodesde As String

    Private Sub FormVIProyectoEDatosEspecificos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Public xiva As Long

    Private Sub FormVIProyectoEDatosEspecificos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XIdTipodesde = "RolesDet"
        MOD_AccionActual = VELTEVIK_AccionActual

        ' The detail type used for loading the grid comes from the caller's VELTEVIK_LlaveActual2.
        XIdTipodesde = VELTEVIK_LlaveActual2
        TxtIdPer.Text = VELTEVIK_LlaveActual4


        KeyBuscar = 0
        KeyBuscar1 = 0


        ' Inicia_campos blanks TxtIdProyecto, so the project id has to be set after this call, not
        ' before.
        Inicia_campos()
        TxtIdProyecto.Text = VELTEVIK_Proyecto
        ' Buscar writes TxtIdDocumento from VELTEVIK_Proyecto; the next two calls key on that
        ' value.
        Buscar()
        Llena_Campos()
        LlenaGrillaDetalle()
        ' Val gives 0 for empty or non-numeric text, so "" takes the Else branch.
        If Val(TxtIdDocumento.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    Public ClienteConCamposEspeciales As Boolean

    ''' <summary>
    ''' Resets header fields, fills the sort combo and sets grid behaviour and columns before any
    ''' data is loaded.
    ''' </summary>
    Private Sub Inicia_campos() '  esto se ejecuta desde el load
        TxtNombreProyecto.Text = ""
        TxtCodProyecto.Text = ""
        TxtIdProyecto.Text = ""
        ' Header status boxes start at the first entry of the shared status arrays.
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtEstado.Text = aEstadoDoc(0)
        ComboOrden.Items.Clear()

        ComboOrden.Items.Add("Ubicacion")
        ComboOrden.Items.Add("NombreProd")
        ' Going from no selection to index 0 raises SelectedIndexChanged, which already runs
        ' LlenaGrillaDetalle here; an empty TxtIdDocumento is sent as "0".
        ComboOrden.SelectedIndex = 0

        DGVDetalle.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVDetalle.MultiSelect = True
        DGVDetalle.EditMode = DataGridViewEditMode.EditOnKeystroke
        DGVDetalle.DefaultCellStyle.NullValue = ""
        DGVDetalle.Columns("FechaEntrega").DefaultCellStyle.Format = "d"
        DGVDetalle.Refresh()
        DGVDetalle.Refresh()

        DGVDetalle.Columns("Propiedad").Visible = False

        ' The Propiedad column is shown only for Peru, where Rol is also relabelled; Option
        ' Compare Text makes the compare case-insensitive even without ToUpper.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVDetalle.Columns("Rol").HeaderText = "Reg. Públicos"
            DGVDetalle.Columns("Propiedad").Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the project header for the current document id; only the first returned row is used,
    ''' and DBNull fields become empty text.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim dt As New DataSet
        Abre_Coneccion(False)
        Dim SqlCmd As New SqlClient.SqlCommand
        SqlCmd.CommandText = String.Format("exec TORVEREX_ViProyecto_editar @Cliente, @Empresa, @IdDocumento")
        SqlCmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        SqlCmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' Val keeps the leading number, so "12abc" is sent as "12" and an empty box as "0".
        SqlCmd.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
        SqlCmd.Connection = Conn
        Dim DtR As SqlClient.SqlDataReader = SqlCmd.ExecuteReader

        If DtR.Read Then
            TxtIdDocumento.Text = IIf(IsDBNull(DtR.Item("IdDocumento")), "", DtR.Item("IdDocumento"))
            TxtCodProyecto.Text = IIf(IsDBNull(DtR.Item("CodProy")), "", DtR.Item("CodProy"))
            TxtNombreProyecto.Text = IIf(IsDBNull(DtR.Item("NombreProy")), "", DtR.Item("NombreProy"))
        End If
        DtR.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)
        TxtCodProyecto.ReadOnly = True
        PanelCabeza.Enabled = False
        LblAccion.Text = "Editar Detalle"

    End Sub


    ''' <summary>
    ''' Loads the detail rows for the current document and detail type, sorted by the column name
    ''' picked in ComboOrden.
    ''' </summary>
    Private Sub LlenaGrillaDetalle()

        Abre_Coneccion(False)

        Dim SqlPro As String
        ' The second and third arguments are fixed as '0' and an empty string.
        SqlPro = "exec TORVEREX_VIFacturacionDet_Buscar @IdDocumento,'0','',@IdTipodesde,@Orden"
        Dim DaPro As New SqlClient.SqlDataAdapter(SqlPro, Conn)
        DaPro.SelectCommand.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
        DaPro.SelectCommand.Parameters.AddWithValue("@IdTipodesde", "" & XIdTipodesde)
        DaPro.SelectCommand.Parameters.AddWithValue("@Orden", "" & ComboOrden.Text)
        Dim bsDA As New BindingSource
        Dim DtDA As New DataTable
        DaPro.Fill(DtDA)
        ' The result must include an IdProy column, or Remove throws and the grid is not rebound.
        DtDA.Columns.Remove("IdProy")
        bsDA.DataSource = DtDA

        ' The same DataTable feeds the visible grid and Grilla, so an export writes exactly the
        ' rows on screen.
        DGVDetalle.DataSource = bsDA.DataSource
        Grilla.DataSource = bsDA.DataSource

        ' Positions are set by name, so each of these columns must exist in the returned table.
        DGVDetalle.Columns("CodProd").DisplayIndex = 1
        DGVDetalle.Columns("NombreProd").DisplayIndex = 2
        DGVDetalle.Columns("Ubicacion").DisplayIndex = 3
        DGVDetalle.Columns("Rol").DisplayIndex = 4
        DGVDetalle.Columns("Direccion").DisplayIndex = 5
        DGVDetalle.Columns("Propiedad").DisplayIndex = 17
        DGVDetalle.Columns("NombreNivel1").DisplayIndex = 12
        DGVDetalle.Columns("NombreNivel2").DisplayIndex = 13
        DGVDetalle.Columns("NombreNivel3").DisplayIndex = 14
        DGVDetalle.Columns("NombreNivel4").DisplayIndex = 15
        DGVDetalle.Columns("Glosa").DisplayIndex = 16

        Cierra_Coneccion()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        ' The dialog reads these shared VELTEVIK_ values, so they must be set before ShowDialog, and
        ' they remain changed after it closes.
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the attachments dialog for this document under the "Proyecto" key.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Proyecto"
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        ' Edit and delete rights come from permission checks 3 and 4 on "M29" and are passed as
        ' the strings "Si" or "No".
        f.MOD_EDITA = IIf(Valida_Usuario("M29", 3) = True, "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("M29", 4) = True, "Si", "No")
        f.ShowDialog()
    End Sub




    ''' <summary>
    ''' Saves the row holding the current cell: the four ids go as BigInt and the text columns go
    ''' with DBNull replaced by "".
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)
            Dim SqlCmd As New SqlClient.SqlCommand("TORVEREX_VIFacturacionDirRolDet_Actualizar", Conn)
            SqlCmd.CommandType = CommandType.StoredProcedure

            ' CurrentCell must not be Nothing here; DGVDetalle_CellEndEdit checks that before
            ' calling.
            Dim parametroidProydet As SqlParameter = New SqlParameter("@idProyDet", SqlDbType.BigInt)
            parametroidProydet.Value = DGVDetalle("IdProyDet", DGVDetalle.CurrentCell.RowIndex).Value
            SqlCmd.Parameters.Add(parametroidProydet)

            Dim parametroIdAdminDet As SqlParameter = New SqlParameter("@IdAdminDet", SqlDbType.BigInt)
            parametroIdAdminDet.Value = DGVDetalle("IdAdminDet", DGVDetalle.CurrentCell.RowIndex).Value
            SqlCmd.Parameters.Add(parametroIdAdminDet)

            Dim parametroidadmin As SqlParameter = New SqlParameter("@IdAdmin", SqlDbType.BigInt)
            parametroidadmin.Value = DGVDetalle("IdAdmin", DGVDetalle.CurrentCell.RowIndex).Value
            SqlCmd.Parameters.Add(parametroidadmin)

            Dim parametroIdper As SqlParameter = New SqlParameter("@IdPer", SqlDbType.BigInt)
            parametroIdper.Value = DGVDetalle("IdPer", DGVDetalle.CurrentCell.RowIndex).Value
            SqlCmd.Parameters.Add(parametroIdper)

            ' The declared sizes, 50 here and 20 for the level names, cap how many characters of
            ' each value are sent.
            Dim parametroRol As SqlParameter = New SqlParameter("@Rol", SqlDbType.VarChar, 50)
            parametroRol.Value = IIf(IsDBNull(DGVDetalle("Rol", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("Rol", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroRol)

            Dim parametroDireccion As SqlParameter = New SqlParameter("@Direccion", SqlDbType.VarChar, 50)
            parametroDireccion.Value = IIf(IsDBNull(DGVDetalle("Direccion", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("Direccion", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroDireccion)

            Dim parametroPropiedad As SqlParameter = New SqlParameter("@Propiedad", SqlDbType.VarChar, 50)
            parametroPropiedad.Value = IIf(IsDBNull(DGVDetalle("Propiedad", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("Propiedad", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroPropiedad)

            ' Changes to the NombreNivel columns reach the database only when an edit to Rol,
            ' Direccion or Propiedad triggers this save.
            Dim parametroNombreNivel1 As SqlParameter = New SqlParameter("@NombreNivel1", SqlDbType.VarChar, 20)
            parametroNombreNivel1.Value = IIf(IsDBNull(DGVDetalle("NombreNivel1", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("NombreNivel1", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroNombreNivel1)

            Dim parametroNombreNivel2 As SqlParameter = New SqlParameter("@NombreNivel2", SqlDbType.VarChar, 20)
            parametroNombreNivel2.Value = IIf(IsDBNull(DGVDetalle("NombreNivel2", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("NombreNivel2", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroNombreNivel2)

            Dim parametroNombreNivel3 As SqlParameter = New SqlParameter("@NombreNivel3", SqlDbType.VarChar, 20)
            parametroNombreNivel3.Value = IIf(IsDBNull(DGVDetalle("NombreNivel3", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("NombreNivel3", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroNombreNivel3)

            Dim parametroNombreNivel4 As SqlParameter = New SqlParameter("@NombreNivel4", SqlDbType.VarChar, 20)
            parametroNombreNivel4.Value = IIf(IsDBNull(DGVDetalle("NombreNivel4", DGVDetalle.CurrentCell.RowIndex).Value), "", DGVDetalle("NombreNivel4", DGVDetalle.CurrentCell.RowIndex).Value)
            SqlCmd.Parameters.Add(parametroNombreNivel4)


            Dim DtR As SqlClient.SqlDataReader
            ' The procedure's work happens on execution; no rows are read back.
            DtR = SqlCmd.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Gets the document id for the project in VELTEVIK_Proyecto; if no row is found,
    ''' TxtIdDocumento keeps its previous text.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim dt As New DataSet
        Dim SqlCmd As New SqlClient.SqlCommand
        SqlCmd.CommandText = String.Format("exec TORVEREX_VIproyecto_Buscar @Cliente, @Empresa, @Proyecto")
        SqlCmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        SqlCmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        SqlCmd.Parameters.AddWithValue("@Proyecto", "" & VELTEVIK_Proyecto)
        SqlCmd.Connection = Conn
        Dim DtR As SqlClient.SqlDataReader = SqlCmd.ExecuteReader
        If DtR.Read Then
            TxtIdDocumento.Text = IIf(IsDBNull(DtR.Item("IdDocumento")), "", DtR.Item("IdDocumento"))
        End If
        DtR.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub DGVDetalle_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDetalle.CellEndEdit
        If Not IsNothing(DGVDetalle.CurrentCell) Then
            ' Only these three columns save on edit. Or evaluates every operand, so all three
            ' columns must exist even when the first one matches.
            If e.ColumnIndex = DGVDetalle.Columns("Rol").Index Or e.ColumnIndex = DGVDetalle.Columns("Direccion").Index Or e.ColumnIndex = DGVDetalle.Columns("Propiedad").Index Then
                Grabar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With this handler attached, the grid does not show its own error dialog; a value that fails
    ''' conversion is rolled back when the current cell is selected.
    ''' </summary>
    Private Sub DGVDetalle_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVDetalle.DataError
        If Not IsNothing(DGVDetalle.CurrentCell) Then
            If DGVDetalle.CurrentCell.Selected = True Then
                DGVDetalle.CancelEdit()
            End If
        End If
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click

        ' Clearing the name first means a cancelled dialog leaves it empty, so nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

    ''' <summary>
    ''' Each new sort choice reloads the grid from the database with that order.
    ''' </summary>
    Private Sub ComboOrden_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboOrden.SelectedIndexChanged
        LlenaGrillaDetalle()
    End Sub

End Class
