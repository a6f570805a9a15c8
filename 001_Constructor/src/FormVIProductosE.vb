' Loads one product record by document number, shows its attachments and parameter grids, and
' switches the screen among create, edit and view modes by enabling panels and buttons. Saving
' calls a stored procedure that returns the document and product ids through output parameters;
' the form then refreshes the parameter rows for the chosen product type, reloads every field from
' the database and enters view mode. Input and output pass through the VELTEVIK_ globals: Load
' copies them, each dialog opened here overwrites them, and closing writes the document number
' back for the parent grid. Each database step runs against the shared Conn, opened by
' Abre_Coneccion and closed by Cierra_Coneccion around the call. Option Compare Text makes every =
' and <> string test below case-insensitive, so "usuario" matches "Usuario".
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports System.IO

''' <summary>
''' Edit screen for a single product. It takes its action, document number and type from the VELTEVIK_
''' globals at load, and hands the document number back through VELTEVIK_varnum1 when it closes.
''' </summary>
Public Class FormVIProductosE
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdContdet of the parameter row last edited or cleared. BuscarGrillaDatos uses it to reselect
    ''' and scroll to that row after a reload; 0 means there is no row to restore.
    ''' </summary>
    Public KeyBuscar As Int64
    ''' <summary>
    ''' IdAdjunto of the attachment last picked for deletion. Llena_Detalle tries to reselect it,
    ''' and because the row is usually gone by then, Find returns -1 and no scroll happens.
    ''' </summary>
    Public KeyBuscar1 As Int64
    ''' <summary>
    ''' Document type key taken from VELTEVIK_LlaveActual2. It is the attachment tipodoc, the prefix
    ''' of uploaded file names, and the key passed to notes, approvals, states and the in-use check
    ''' before deletion.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' Path chosen in ButtonCapturar_Click and read by GrabarImagen; it is set only just before
    ''' that call.
    ''' </summary>
    Public wArchivoImagen As String
    ''' <summary>
    ''' wmodulo and wclave hold the same two globals that fill TxtIdDocumento and XIdTipodesde.
    ''' LlenaCampos_Imagen loads a signature image only when wmodulo equals "Usuario" or "Empresa".
    ''' </summary>
    Public wmodulo As String
    Public wclave

    ''' <summary>
    ''' Val turns empty or non-numeric text into 0, so a parent that opened the form for a new
    ''' product and never saved receives 0.
    ''' </summary>
    Private Sub FormVIProductosE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Return numero de paquete para actualizar grilla padre
        VELTEVIK_varnum1 = Val(TxtIdDocumento.Text)
        Call ClearMemory()
    End Sub

    ''' <summary>
    ''' The VELTEVIK_ globals are copied first because the dialogs opened from this form overwrite them.
    ''' </summary>
    Private Sub FormERecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The document number arrives as text; Val of it later decides between create mode (0) and
        ' view mode (any other number).
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2

        wmodulo = VELTEVIK_LlaveActual
        wclave = VELTEVIK_LlaveActual2

        ' Both restore keys start at 0 so the first fills of the grids select no particular row.
        KeyBuscar = 0
        KeyBuscar1 = 0
        ' Filled before Llena_Campos, because that method sets ComboTipoProducto.Text, which can
        ' only match an item once the list is loaded, and BuscarGrillaDatos reads the combo's
        ' SelectedValue.
        Llena_TipoProductos()

        ' Defaults are set first and then overwritten by Llena_Campos when a record exists, so a
        ' new document keeps "Si", "Si" and the first entries of the state arrays.
        Inicia_campos()
        Llena_Campos()

        ' Runs after the header fields because the parameter query is filtered by both the
        ' document number and the selected product type.
        BuscarGrillaDatos()

        ' Example: a document number of "125" gives Val 125, so the form opens read-only in view
        ' mode; "0" or "" gives 0 and opens in create mode.
        If Val(TxtIdDocumento.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

    End Sub

    ''' <summary>
    ''' Resets header fields to the defaults of a new product: blank text boxes, the first entry of
    ''' aEstadoDoc and aEstadoAprobado, and both yes/no combos on "Si".
    ''' </summary>
    Private Sub Inicia_campos()
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtUnidad.Text = ""
        ComboVigente.Text = "Si"
        ComboConStock.Text = "Si"

        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        ' The items are cleared and re-added on every call, so calling it again from ButtonNuevo
        ' does not duplicate "Si"/"No". SelectedIndex 0 then leaves both combos on "Si" whatever
        ' the Text lines above set.
        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")

        ComboConStock.SelectedIndex = 0

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")

        ComboVigente.SelectedIndex = 0

        ' Whole-row single selection means the CurrentCell.Selected checks in the grid handlers
        ' always refer to exactly one row.
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        DGVAdjuntos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVAdjuntos.MultiSelect = False

        ' The import-from-another-company panel stays hidden until ButtonImportaOtraEmp is
        ' pressed.
        PanelEmpresaOrigen.Visible = False

    End Sub

    ''' <summary>
    ''' Sets mode 1 (create), 2 (edit) or 3 (view); any other value changes nothing. In modes 2 and
    ''' 3, the New, Edit, Delete, Duplicate, Send and Notes buttons depend on Valida_Usuario("M9",
    ''' n): action 2 for New, Duplicate, Send and Notes, 3 for Edit, 4 for Delete.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'Agregar
            ComboTipoProducto.Enabled = True
            TxtCodigo.ReadOnly = False
            PanelCabeza.Enabled = True
            ' The detail panels stay off while creating, because attachments, parameters and the
            ' image are keyed by TxtIdDocumento, which is 0 until Grabar returns the new number.
            PanelParametros.Enabled = False
            PanelAdjuntos.Enabled = False
            PanelImagen.Enabled = False

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonDuplicar.Enabled = False

            ButtonEnviar.Enabled = False
            ButtonNotas.Enabled = False

            ButtonImportaOtraEmp.Enabled = True
            ' LblAccion doubles as the mode flag. ButtonGrabar_Click reads it to tell whether
            ' Grabar got as far as view mode.
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Editar
            ' Type and code are locked once the product exists. The type also selects which
            ' parameter rows actualizar and BuscarGrillaDatos work with.
            ComboTipoProducto.Enabled = False
            TxtCodigo.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelParametros.Enabled = True
            PanelAdjuntos.Enabled = True
            PanelImagen.Enabled = True
            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = Valida_Usuario("M9", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("M9", 4)
            ButtonDuplicar.Enabled = Valida_Usuario("M9", 2)

            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True

            ButtonImportaOtraEmp.Enabled = False
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then 'Vista
            TxtCodigo.ReadOnly = True
            ' View mode disables the header panel and every detail panel, so only the
            ' permission-checked buttons stay usable.
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            PanelParametros.Enabled = False
            PanelAdjuntos.Enabled = False
            PanelImagen.Enabled = False
            ButtonGrabar.Enabled = False

            ButtonNuevo.Enabled = Valida_Usuario("M9", 2)
            ButtonEditar.Enabled = Valida_Usuario("M9", 3)
            ButtonEliminar.Enabled = Valida_Usuario("M9", 4)
            ButtonDuplicar.Enabled = Valida_Usuario("M9", 2)

            ButtonEnviar.Enabled = Valida_Usuario("M9", 2)
            ButtonNotas.Enabled = Valida_Usuario("M9", 2)

            ButtonImportaOtraEmp.Enabled = False
            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' A nonzero document number reads the stored product into the controls, turning DBNull columns
    ''' into "", and then lists its attachments. Zero only repaints the grids. Both paths end in
    ''' LlenaCampos_Imagen.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim Dr As SqlDataReader
        Dim Cmd As SqlCommand
        Dim Ds As New DataSet


        If Val(TxtIdDocumento.Text) <> 0 Then 'Llena a partir de numeraciones
            Call Abre_Coneccion(False)
            Cmd = New SqlCommand
            Cmd.CommandText = "exec TORVEREX_ViMrecursos_editar @Cliente, @Empresa, @IdDocumento"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The number is sent as the string of its Val, so text such as " 42 " is passed as
            ' "42".
            Cmd.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))

            Cmd.Connection = Conn
            Dr = Cmd.ExecuteReader

            ' When no row comes back, the controls keep the values Inicia_campos or an earlier
            ' load left in them.
            If Dr.Read Then
                TxtIdDocumento.Text = IIf(DBNull.Value.Equals(Dr("IdDocumento")), "", Dr("IdDocumento"))
                TxtCodigo.Text = IIf(DBNull.Value.Equals(Dr("Idrec")), "", Dr("Idrec"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(Dr("Nombre")), "", Dr("Nombre"))
                TxtClase.Text = IIf(DBNull.Value.Equals(Dr("Clase")), "", Dr("Clase"))
                TxtNombreClase.Text = IIf(DBNull.Value.Equals(Dr("NombreClase")), "", Dr("NombreClase"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(Dr("Unidad")), "", Dr("Unidad"))

                ComboVigente.Text = IIf(DBNull.Value.Equals(Dr("Vigente")), "", Dr("Vigente"))
                ' Setting Text selects the loaded item whose Nombre matches; a stored type that is
                ' not in the list leaves no valid selection behind it.
                ComboTipoProducto.Text = IIf(DBNull.Value.Equals(Dr("TipoRecursoV")), "", Dr("TipoRecursoV"))
                ComboConStock.Text = IIf(DBNull.Value.Equals(Dr("ConStock")), "", Dr("ConStock"))

                TxtEstado.Text = IIf(DBNull.Value.Equals(Dr("Estado")), "", Dr("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Dr("EstadoAprobado")), "", Dr("EstadoAprobado"))

                ' The Image column is decoded through a MemoryStream. The stream is left open
                ' because GDI+ needs it for as long as the Bitmap is displayed.
                If Not DBNull.Value.Equals(Dr("Imagen")) Then
                    Dim Imagen() As Byte = IIf(DBNull.Value.Equals(Dr("Imagen")), "", Dr("Imagen"))
                    Dim ms As New IO.MemoryStream(Imagen)
                    Dim bm As New Bitmap(ms)

                    ' The product image goes into the same PictureFirmaDigital box that
                    ' LlenaCampos_Imagen may overwrite right afterwards.
                    PictureFirmaDigital.Image = bm
                End If

            End If
            ' The reader is closed before the connection and before Llena_Detalle, which runs its
            ' own query on the same Conn.
            Dr.Close()
            Call Cierra_Coneccion()

            Llena_Detalle()
        Else
            DGVAdjuntos.Refresh()
            DGVParametros.Refresh()

        End If
        LlenaCampos_Imagen()

    End Sub

    ''' <summary>
    ''' Runs only when wmodulo equals "Usuario" or "Empresa". It then reads the FirmaDigital column
    ''' from the user or company procedure, keyed by wclave as a string, and shows it. For any other
    ''' wmodulo it only opens and closes the connection, leaving the product image in place.
    ''' </summary>
    Private Sub LlenaCampos_Imagen()
        Call Abre_Coneccion(False)
        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader
        If wmodulo = "Usuario" Then
            Cmd = New SqlCommand
            Cmd.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente, @Clave"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Clave", Convert.ToString(wclave))
            Cmd.Connection = Conn
            Dr = Cmd.ExecuteReader

            If Dr.Read() Then
                If Not DBNull.Value.Equals(Dr("FirmaDigital")) Then
                    ' The DBNull test just above ensures that IIf yields the column's byte array
                    ' here.
                    Dim Imagen() As Byte = IIf(DBNull.Value.Equals(Dr("FirmaDigital")), "", Dr("FirmaDigital"))
                    Dim ms As New IO.MemoryStream(Imagen)
                    Dim bm As New Bitmap(ms)
                    PictureFirmaDigital.Image = bm
                End If
            End If
            Dr.Close()


        ElseIf wmodulo = "Empresa" Then
            Cmd = New SqlCommand
            ' The company procedure takes a third argument, passed here as a literal empty string.
            Cmd.CommandText = "exec TORVEREX_mempresas_Editar @Cliente, @Clave, ''"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Clave", Convert.ToString(wclave))
            Cmd.Connection = Conn
            Dr = Cmd.ExecuteReader

            If Dr.Read() Then
                If Not DBNull.Value.Equals(Dr("FirmaDigital")) Then
                    Dim Imagen() As Byte = IIf(DBNull.Value.Equals(Dr("FirmaDigital")), PictureFirmaDigital.Image, Dr("FirmaDigital"))
                    Dim ms As New IO.MemoryStream(Imagen)
                    Dim bm As New Bitmap(ms)
                    PictureFirmaDigital.Image = bm
                End If
            End If
            Dr.Close()

        End If
        Call Cierra_Coneccion()

    End Sub

    'Codigo del Boton para Grabar los datos 
    Private Sub Grabar()
        ' Sends the header to the save procedure. A document number of 0 goes in for a new
        ' product, and the procedure returns the document and product ids through the two output
        ' parameters.
        Dim Cmd As SqlCommand

        Try
            ' Realiza la nueva creacion del documento
            Call Abre_Coneccion(False)
            Cmd = New SqlCommand("TORVEREX_VImrecursos_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            ' For VarChar and Char parameters, SqlClient cuts values longer than the declared
            ' size, so a 150-character name is saved as its first 120 characters.
            Dim param0 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param0.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(param0)

            Dim param1 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            param2.Value = TxtCodigo.Text
            Cmd.Parameters.Add(param2)

            Dim param4 As SqlParameter = New SqlParameter("@clase", SqlDbType.VarChar, 10)
            param4.Value = TxtClase.Text
            Cmd.Parameters.Add(param4)

            Dim param5 As SqlParameter = New SqlParameter("@nombre", SqlDbType.VarChar, 120)
            param5.Value = TxtNombre.Text
            Cmd.Parameters.Add(param5)

            Dim param6 As SqlParameter = New SqlParameter("@unidad", SqlDbType.VarChar, 20)
            param6.Value = TxtUnidad.Text
            Cmd.Parameters.Add(param6)

            ' Char(2) holds the combo values "Si" and "No" exactly.
            Dim param7 As SqlParameter = New SqlParameter("@constock", SqlDbType.Char, 2)
            param7.Value = ComboConStock.Text
            Cmd.Parameters.Add(param7)

            Dim param8 As SqlParameter = New SqlParameter("@vigente", SqlDbType.Char, 2)
            param8.Value = ComboVigente.Text
            Cmd.Parameters.Add(param8)

            Dim param10 As SqlParameter = New SqlParameter("@TipoRecursoV", SqlDbType.VarChar, 50)
            ' SelectedValue rather than Text is sent. Both are the Nombre column, because
            ' Llena_TipoProductos binds DisplayMember and ValueMember to the same field.
            param10.Value = ComboTipoProducto.SelectedValue
            Cmd.Parameters.Add(param10)

            Dim param11 As SqlParameter = New SqlParameter("@IdDocumento", SqlDbType.BigInt)
            param11.Value = Val(TxtIdDocumento.Text)
            Cmd.Parameters.Add(param11)

            Dim param12 As SqlParameter = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            param12.Value = TxtEstado.Text
            Cmd.Parameters.Add(param12)

            Dim param13 As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            param13.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(param13)

            ' SqlClient fills output parameters only after the reader is finished, so their values
            ' are read after the connection is closed.
            Dim param14 As SqlParameter = New SqlParameter("@IdDocumentoAct", SqlDbType.BigInt)
            param14.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(param14)

            Dim param15 As SqlParameter = New SqlParameter("@IdRecAct", SqlDbType.BigInt)
            param15.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(param15)


            Dim dr As SqlDataReader = Cmd.ExecuteReader
            Call Cierra_Coneccion()
            'capturamos el codigo correlativo del documento            
            TxtIdDocumento.Text = param14.Value
            ' actualizar runs with the newly returned document number, so the parameter rows for
            ' the chosen type are created or updated under that number and the grid is reloaded.
            actualizar()
            TxtCodigo.Text = param15.Value

            ' The reload shows the values as stored. Activa_Campos(3) then sets LblAccion to
            ' "Vista". If any step above throws, the catch shows the error and the mode label
            ' stays as it was.
            Llena_Campos()
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Every check runs, so each missing field shows its own message before nothing is saved. An
    ''' empty type shows two messages, since it is tested twice. Example: an empty name and an empty
    ''' unit give two message boxes and no save.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Validar As Boolean = True

        If ComboTipoProducto.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Tipo de Producto.")
        End If

        If TxtClase.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Clase de Recurso")
        End If

        If TxtUnidad.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Unidad de Recurso")
        End If

        If TxtNombre.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Nombre")
        End If

        If ComboTipoProducto.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Producto")
        End If

        If ComboConStock.Text = "" Then
            Validar = False
            MsgBox("Debe agregar Con Stock")
        End If

        If Validar = True Then
            Grabar()
            ' Grabar switches to view mode only when the save completed.
            If LblAccion.Text = "Vista" Then
                Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Graba", "Graba Productos Nº" & TxtCodigo.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts a new product on the same form. The number is set to 0, so Llena_Campos only
    ''' refreshes the grids and image, Llena_Detalle lists attachments for number 0,
    ''' BuscarGrillaDatos skips its query, and create mode is enabled.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtIdDocumento.Text = 0
        TxtCodigo.Text = ""
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
        Llena_Detalle()
        BuscarGrillaDatos()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' An approved document, aEstadoAprobado(2), cannot be edited; the approval must be
        ' withdrawn first through ButtonAprobado.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Deletion asks Control_Eliminacion first, stops with a message when it answers "No", and then
    ''' asks the user to confirm. Only then does it run the delete procedure with the document
    ''' number and type, write an audit note and close the form.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim Cmd As SqlCommand

        If Control_Eliminacion(XIdTipodesde, Val(TxtIdDocumento.Text)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try

            ' Realiza la eliminacion del Registro
            Call Abre_Coneccion(False)
            Cmd = New SqlCommand("TORVEREX_VImrecursos_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim param11 As SqlParameter = New SqlParameter("@idDocumento", SqlDbType.BigInt)
            param11.Value = Val(TxtIdDocumento.Text)
            Cmd.Parameters.Add(param11)

            Dim param12 As SqlParameter = New SqlParameter("@IdTipoDesde", SqlDbType.VarChar)
            param12.Value = XIdTipodesde
            Cmd.Parameters.Add(param12)

            Dim dr As SqlDataReader = Cmd.ExecuteReader
            Call Cierra_Coneccion()

            ' The note is written after the delete, using the number and code still shown on the
            ' form.
            Graba_Notas(XIdTipodesde, TxtIdDocumento.Text, "Eliminar", "Eliminar Producto Nº" & TxtCodigo.Text)
            ' FormClosing hands this document number back to the parent through VELTEVIK_varnum1.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Picks a file, keeps only the part after the last backslash, uploads it, records the
    ''' attachment row and reloads.
    ''' </summary>
    Private Sub ButtonEspNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspNueva.Click
        Dim Archivo As String
        Dim j As Integer
        Dim Largo As Integer
        Dim NuevoNombre As String
        Dim Answer As DialogResult

        Answer = ofdArchivo.ShowDialog()
        If Answer = Windows.Forms.DialogResult.OK Then
            Largo = Len(ofdArchivo.FileName)

            ' Scanning backward stops at the last backslash. Example: "C:\docs\spec.pdf" has 16
            ' characters with the last "\" at 8, so Mid from 9 gives "spec.pdf". With no backslash
            ' the loop ends at j = 0 and the whole name is kept.
            For j = Largo To 1 Step -1
                If Mid(ofdArchivo.FileName, j, 1) = "\" Then
                    Exit For
                End If
            Next j

            NuevoNombre = Mid(ofdArchivo.FileName, j + 1)


            Archivo = NuevoNombre
            Try
                ' The stored name is the type key, a space and the file name. Editar downloads by
                ' the same composed name, while the database row keeps only the plain file name.
                Subir_Archivo(XIdTipodesde & " " & Archivo, ofdArchivo.FileName)

                Call Abre_Coneccion(False)
                Dim Cmd As SqlCommand
                Cmd = New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                Dim param1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                param1.Value = VELTEVIK_Cliente
                Cmd.Parameters.Add(param1)

                Dim param2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                param2.Value = VELTEVIK_Empresa
                Cmd.Parameters.Add(param2)

                Dim param3 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                param3.Value = XIdTipodesde
                Cmd.Parameters.Add(param3)

                Dim param4 As SqlParameter = New SqlParameter("@numero", SqlDbType.Int)
                param4.Value = Val(TxtIdDocumento.Text)
                Cmd.Parameters.Add(param4)

                Dim param5 As SqlParameter = New SqlParameter("@archivo", SqlDbType.VarChar, 200)
                param5.Value = Archivo
                Cmd.Parameters.Add(param5)

                Dim dr As SqlDataReader = Cmd.ExecuteReader

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' The connection is closed after the Try, whether or not the upload and insert
            ' succeeded.
            Call Cierra_Coneccion()

            ' Llena_Campos reaches Llena_Detalle, which refreshes the attachment grid with the new
            ' row.
            Llena_Campos()

        End If
    End Sub

    ''' <summary>
    ''' Lists the attachments for the current type and number. SqlDataAdapter.Fill opens Conn itself
    ''' when it is closed and returns it to that state, so no Abre_Coneccion is needed first.
    ''' </summary>
    Private Sub Llena_Detalle()
        Dim ad As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @Cliente, @Empresa, @TipoDoc, @Numero", Conn)
        ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' A Nothing type key is sent as an empty string instead of a null parameter.
        ad.SelectCommand.Parameters.AddWithValue("@TipoDoc", If(XIdTipodesde, ""))
        ad.SelectCommand.Parameters.AddWithValue("@Numero", Val(TxtIdDocumento.Text))
        Dim bs As New BindingSource
        Dim Dt As New DataTable

        ad.Fill(Dt)
        bs.DataSource = Dt
        ' The grid is bound to the table first. It is rebound through the BindingSource only when
        ' a row must be restored, so that the position applies.
        DGVAdjuntos.DataSource = bs.DataSource
        If KeyBuscar1 <> 0 Then
            ' Find returns -1 when the remembered attachment no longer exists, for example right
            ' after deleting it, and the scroll is then skipped.
            Dim k As Integer = bs.Find("IdAdjunto", KeyBuscar1)
            bs.Position = k
            DGVAdjuntos.DataSource = bs
            If k >= 0 Then
                DGVAdjuntos.FirstDisplayedScrollingRowIndex = k
            End If
        End If

        Call Cierra_Coneccion()
    End Sub

    Private Sub ButtonEspEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspEditar.Click
        Call Editar()
    End Sub

    ''' <summary>
    ''' Opens the selected attachment: it downloads the stored name into VELTEVIK_RutaTemporales
    ''' under the plain file name, then starts it with the program Windows has registered for its
    ''' extension. Example: type key T and file "spec.pdf" download "T spec.pdf" to RutaTemporales
    ''' &amp; "/spec.pdf".
    ''' </summary>
    Private Sub Editar()
        Dim Carpeta As New FolderBrowserDialog
        Dim procesar1 As Boolean

        ' CurrentCell is Nothing when the grid is empty, and Selected is false when no row is
        ' highlighted; both cases end in the same message.
        If Not IsNothing(DGVAdjuntos.CurrentCell) Then
            If DGVAdjuntos.CurrentCell.Selected Then
                Dim Archivo As String = XIdTipodesde & " " & DGVAdjuntos.Item("Archivo", DGVAdjuntos.CurrentCell.RowIndex).Value
                Dim RutaTemporal As String = VELTEVIK_RutaTemporales & "/" & DGVAdjuntos.Item("Archivo", DGVAdjuntos.CurrentCell.RowIndex).Value

                procesar1 = Bajar_Archivo(Archivo, RutaTemporal)
                ' Launching happens only when Bajar_Archivo reports success.
                If procesar1 Then System.Diagnostics.Process.Start(RutaTemporal)
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVAdjuntos.DoubleClick
        Call Editar()
    End Sub

    ''' <summary>
    ''' The id is stored in KeyBuscar1 before the confirmation, so even a cancelled delete changes
    ''' which row a later Llena_Detalle tries to reselect.
    ''' </summary>
    Private Sub ButtonEspBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspBorrar.Click
        If Not IsNothing(DGVAdjuntos.CurrentCell) Then
            If DGVAdjuntos.CurrentCell.Selected Then
                KeyBuscar1 = DGVAdjuntos.Item("IdAdjunto", DGVAdjuntos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Call Abre_Coneccion(False)
                Dim Cmd As New SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Dim param1 As SqlParameter = New SqlParameter("@idadjunto", SqlDbType.BigInt)
                param1.Value = DGVAdjuntos.Item("IdAdjunto", DGVAdjuntos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(param1)
                Try
                    Dim dr0 As SqlDataReader = Cmd.ExecuteReader
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Call Cierra_Coneccion()

                ' The reload goes through Llena_Campos, which calls Llena_Detalle for a saved
                ' document.
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        actualizar()
    End Sub

    ''' <summary>
    ''' Asks the server to bring the document's parameter rows in line with the selected product
    ''' type, then reloads the grid. It runs after each save and from the Actualizar button.
    ''' </summary>
    Private Sub actualizar()
        Dim Cmd As SqlCommand
        Try

            ' Actualiza la grilla de Parametros
            Call Abre_Coneccion(False)
            Cmd = New SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim param0 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            param0.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(param0)

            Dim param1 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@idDesde", SqlDbType.BigInt)
            param2.Value = Val(TxtIdDocumento.Text)
            Cmd.Parameters.Add(param2)

            Dim param26 As SqlParameter = New SqlParameter("@uso", SqlDbType.VarChar, 50)
            param26.Value = ComboTipoProducto.SelectedValue
            Cmd.Parameters.Add(param26)

            Dim param27 As SqlParameter = New SqlParameter("@IdTipoDesde", SqlDbType.VarChar, 50)
            param27.Value = XIdTipodesde
            Cmd.Parameters.Add(param27)

            Dim dr2 As SqlDataReader = Cmd.ExecuteReader
            Call Cierra_Coneccion()
            BuscarGrillaDatos()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BuscarGrillaDatos()
        'Encabezado Origen
        Dim Sql As String

        ' The grid is queried only for a saved document; with number 0 it keeps whatever rows it
        ' already shows.
        If TxtIdDocumento.Text <> 0 Then
            Call Abre_Coneccion(False)

            'Buscamos encabezado datos fuente a llenar
            Sql = "exec TORVEREX_VIParametrosRecibe_Buscar @Cliente, @Empresa, @IdDesde, 'Producto'"

            Sql = Sql + ",'Si'"
            Sql = Sql + ", @Uso"

            Dim ad As New SqlDataAdapter(Sql, Conn)
            ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ad.SelectCommand.Parameters.AddWithValue("@IdDesde", TxtIdDocumento.Text)
            ' With no type selected, SelectedValue is Nothing, which VB compares equal to "", so
            ' an empty @Uso is sent.
            ad.SelectCommand.Parameters.AddWithValue("@Uso", IIf(ComboTipoProducto.SelectedValue <> "", ComboTipoProducto.SelectedValue, ""))
            Dim bs As New BindingSource
            Dim Dt As New DataTable
            ad.Fill(Dt)
            bs.DataSource = Dt
            DGVParametros.DataSource = bs.DataSource
            Call Cierra_Coneccion()

            ' Restores the row remembered in KeyBuscar; Find returns -1 when the row is gone, and
            ' the scroll is then skipped.
            If KeyBuscar <> 0 Then
                Dim k As Integer = bs.Find("Idcontdet", KeyBuscar)
                bs.Position = k
                DGVParametros.DataSource = bs

                If k >= 0 Then
                    DGVParametros.FirstDisplayedScrollingRowIndex = k
                End If
            End If
        End If
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Hands the selected row to FormVIParametrosEdit through the VELTEVIK_ globals. It also remembers
    ''' the row's IdContDet in KeyBuscar so the row is reselected after the reload.
    ''' </summary>
    Private Sub Editar_Grilla()
        Dim FrmPars As New FormVIParametrosEdit

        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected Then
                KeyBuscar = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVParametros.Item("TipoDato", DGVParametros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVParametros.Item("Nombre", DGVParametros.CurrentCell.RowIndex).Value
                FrmPars.ShowDialog()
                ' Reloads after the dialog closes, and KeyBuscar brings the edited row back into
                ' view.
                BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Clears the stored value of the selected parameter through the Limpiar procedure; the row
    ''' itself stays in the grid. KeyBuscar is set before the confirmation so the row is reselected
    ''' after the reload.
    ''' </summary>
    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        Dim Cmd As SqlCommand

        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected Then
                KeyBuscar = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Cmd = New SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                Dim param0 As SqlParameter = New SqlParameter("@idContDet", SqlDbType.BigInt)
                param0.Value = DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(param0)

                Try
                    Dim dr As SqlDataReader = Cmd.ExecuteReader
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Call Cierra_Coneccion()
                BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' The audit dialog receives the type key and document number. The two extra keys are blanked
    ''' so values left by an earlier dialog are not read.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim FrmNotas As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""

        FrmNotas.ShowDialog()
    End Sub

    ''' <summary>
    ''' An approved document cannot be resent. Otherwise the approvers are mailed and recorded, and
    ''' the approval state becomes whatever Llena_EstadoAprobado reports. A draft document moves to
    ''' the next aEstadoDoc state, and Grabar then stores both states.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        Else
            Lee_Aprobadores_Mail("", XIdTipodesde, XIdTipodesde, TxtIdDocumento.Text, 0)
            Graba_Aprobadores("", XIdTipodesde, Val(TxtIdDocumento.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(1)

            ' Only when the recalculated state equals aEstadoAprobado(2) does the document show as
            ' approved; any other answer leaves it at aEstadoAprobado(1).
            If Llena_EstadoAprobado("", XIdTipodesde) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        End If

        ' The document state moves forward only from the first state, aEstadoDoc(0), to
        ' aEstadoDoc(1), and the change is logged with Graba_Estados; later states are left alone.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(XIdTipodesde, Val(TxtIdDocumento.Text), "Estado", TxtEstado.Text)
        End If

        ' The save procedure takes @Estado and @EstadoAprobado from the text boxes, so this call
        ' is what stores the new states. Grabar shows its own error, and the completion message
        ' appears anyway.
        Grabar()
        Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Enviar", "Envia Mail Aprobadores Productos Nº" & TxtCodigo.Text)

        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' Opens the approval dialog. An empty VELTEVIK_varstr1 afterwards means no choice was made.
    ''' Only a state that differs from the current one is shown, saved and noted.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Frm As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        ' Val keeps only leading digits, so code "12AB" is passed as 12, and a code starting with
        ' a letter is passed as 0.
        VELTEVIK_LlaveActual3 = Val(TxtCodigo.Text)
        ' Under Option Compare Text, "terminado" in any case also gives "No".
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""

        Frm.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".   " & XIdTipodesde & " Nº" & TxtCodigo.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the state dialog with the type, number and numeric code; nothing is read back from it.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim Frm As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtCodigo.Text)

        Frm.ShowDialog()

    End Sub

    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        ' The result global is cleared before the dialog, so closing it without a choice leaves
        ' the unit empty.
        VELTEVIK_varstr1 = ""
        Dim FrmDMas As New FormBGlosas

        ' The glossary dialog receives 51 through VELTEVIK_LlaveActual, passed unchanged.
        VELTEVIK_LlaveActual = 51
        VELTEVIK_AccionActual = "Seleccionar"

        FrmDMas.ShowDialog()

        TxtUnidad.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaClase_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim FrmDMas As New FormVIRecclasesEn

        ' The fields and the VELTEVIK_ results are cleared first, so if the dialog sets nothing the
        ' class ends up empty.
        TxtClase.Text = ""
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        FrmDMas.ShowDialog()

        TxtClase.Text = VELTEVIK_varstr1 'Clase
        TxtNombreClase.Text = VELTEVIK_varstr2 ' Nombre Clase

    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click

    End Sub

    Private Sub DGVParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParametros.DoubleClick
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Loads the product types from the glossary procedure, passing the fixed argument 46, and
    ''' binds them to the combo by their Nombre column.
    ''' </summary>
    Private Sub Llena_TipoProductos()
        Dim ad As SqlDataAdapter
        Dim Dt As New DataTable
        Dim Sql As String

        ' Fill maps result columns by name, so the Nombre column declared here is the one the
        ' combo binds to even when the query returns no rows.
        Dt.Columns.Add("Nombre", GetType(String))

        Call Abre_Coneccion(False)

        Sql = "exec TORVEREX_VIglosas_Buscar @Cliente, @Empresa, 46"

        ad = New SqlDataAdapter(Sql, Conn)
        ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ad.Fill(Dt)
        ComboTipoProducto.DataSource = Dt
        ComboTipoProducto.DisplayMember = "Nombre"
        ComboTipoProducto.ValueMember = "Nombre"

        ' An empty list has no index 0, so the first type is selected only when rows exist.
        If Dt.Rows.Count > 0 Then ComboTipoProducto.SelectedIndex = 0
        Call Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Reads the whole chosen file into a byte array, stores it as the product image through the
    ''' Imagenes procedure, and returns True. Any exception is shown and returns False. Example: a
    ''' 2,048-byte file gives b(0 To 2047). A file over Int32.MaxValue bytes makes Convert.ToInt32
    ''' throw, which also returns False.
    ''' </summary>
    Private Function GrabarImagen() As Boolean
        Try
            Call Abre_Coneccion(False)

            ' Abre un Archivo
            Dim fs As New FileStream(wArchivoImagen, FileMode.Open)

            Dim fi As New FileInfo(wArchivoImagen)

            'Obtiene los datos del archivo
            Dim lgt = fi.Length
            Dim ln = Convert.ToInt32(lgt)
            'Prepara un array de bytes que contendra los datos.
            Dim b(ln - 1) As Byte
            fs.Read(b, 0, ln)
            fs.Close()

            Dim cmd As New SqlCommand("TORVEREX_VImrecursos_Imagenes", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param0 As SqlParameter = New SqlParameter("@IdDoc", SqlDbType.VarChar, 20)
            param0.Value = TxtIdDocumento.Text
            cmd.Parameters.Add(param0)
            Dim param1 As SqlParameter = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            param1.Value = TxtCodigo.Text
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            param2.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param2)
            Dim param3 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            param3.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@Imagen", SqlDbType.Image)
            param4.Value = b
            cmd.Parameters.Add(param4)

            Dim dr1 As SqlDataReader = cmd.ExecuteReader
            Call Cierra_Coneccion()
            Return True

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' The picture is shown from the file only after the database write succeeds, so the screen
    ''' never shows an image that was not stored.
    ''' </summary>
    Private Sub ButtonCapturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCapturar.Click
        Dim Answer As DialogResult
        Dim GrabaOK As Boolean


        Answer = ofdArchivo.ShowDialog()

        If Answer = Windows.Forms.DialogResult.OK Then
            wArchivoImagen = ofdArchivo.FileName

            GrabaOK = GrabarImagen()

            If GrabaOK Then
                PictureFirmaDigital.Image = System.Drawing.Image.FromFile(ofdArchivo.FileName)
            End If
        End If

    End Sub

    Private Sub ButtonBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBorrar.Click
        Try

            Call Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VImrecursos_Imagenes", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param0 As SqlParameter = New SqlParameter("@IdDoc", SqlDbType.VarChar, 20)
            param0.Value = TxtIdDocumento.Text
            cmd.Parameters.Add(param0)
            Dim param1 As SqlParameter = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            param1.Value = TxtCodigo.Text
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            param2.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param2)
            Dim param3 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            param3.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param3)
            Dim param4 As SqlParameter = New SqlParameter("@Imagen", SqlDbType.Image)
            param4.Value = SqlTypes.SqlInt32.Null
            cmd.Parameters.Add(param4)

            Dim dr1 As SqlDataReader = cmd.ExecuteReader
            Call Cierra_Coneccion()
            PictureFirmaDigital.Image = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonImportaOtraEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaOtraEmp.Click
        ' The panel holds the source-company picker and the import button.
        PanelEmpresaOrigen.Visible = True
    End Sub

    Private Sub ButtonSalirImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirImporta.Click
        PanelEmpresaOrigen.Visible = False
    End Sub

    Private Sub btnOtraEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtraEmpresa.Click
        Dim frm As New FormBEmpresas
        ' Import stays disabled until a company is picked. VELTEVIK_varstr1 is cleared afterwards so no
        ' other dialog reads the company code.
        btnImportaDesde.Enabled = False
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtEmpresaOrigen.Text = VELTEVIK_varstr1
            btnImportaDesde.Enabled = True
            VELTEVIK_varstr1 = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies data from the chosen source company into the current company under the same client.
    ''' The fixed arguments 3, 0 and "" are passed unchanged. A return value of 1 reports a fresh
    ''' import; anything else reports that the data already exist.
    ''' </summary>
    Private Sub btnImportaDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportaDesde.Click
        If TxtEmpresaOrigen.Text.Trim = "" Then
            MsgBox("Ingrese Empresa Origen")
            Exit Sub
        End If

        Dim Cmd As SqlCommand
        Try

            Call Abre_Coneccion(False)

            Cmd = New SqlCommand("TORVEREX_VIOpciones_duplicar_otrEmp", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim param0 As SqlParameter = New SqlParameter("@ClienteOrigen", SqlDbType.VarChar, 10)
            param0.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(param0)

            Dim param1 As SqlParameter = New SqlParameter("@EmpresaOrigen", SqlDbType.VarChar, 10)
            param1.Value = TxtEmpresaOrigen.Text
            Cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@ClienteDestino", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(param2)

            Dim param3 As SqlParameter = New SqlParameter("@EmpresaDestino", SqlDbType.VarChar, 10)
            param3.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@Numero", SqlDbType.BigInt)
            param4.Value = 3
            Cmd.Parameters.Add(param4)

            Dim param5 As SqlParameter = New SqlParameter("@tipoGlosa", SqlDbType.Int)
            param5.Value = 0
            Cmd.Parameters.Add(param5)

            Dim param6 As SqlParameter = New SqlParameter("@Uso", SqlDbType.VarChar, 50)
            param6.Value = ""
            Cmd.Parameters.Add(param6)

            Dim param7 As SqlParameter = Cmd.Parameters.Add("RetVal", SqlDbType.Int)
            param7.Direction = ParameterDirection.ReturnValue

            Dim dr0 As SqlDataReader = Cmd.ExecuteReader
            ' Closing the reader first lets SqlClient fill the return-value parameter before it is
            ' read.
            dr0.Close()
            Call Cierra_Coneccion()

            Dim wSalida As Integer = param7.Value

            If wSalida = 1 Then
                MsgBox("Datos importados.")
            Else
                MsgBox("Datos ya existen importados.")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            ' The catch closes the connection itself, because the exception skipped the close
            ' inside the Try.
            Call Cierra_Coneccion()
        End Try

        ' The source company is cleared and the panel hidden after every attempt, whether it
        ' succeeded or failed.
        TxtEmpresaOrigen.Clear()
        PanelEmpresaOrigen.Visible = False
    End Sub

End Class
