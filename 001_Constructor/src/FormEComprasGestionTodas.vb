' Shows one saved dash record, identified by XIdAvance, with its description and two dates, plus a
' four-level hierarchy of detail rows in an UltraGrid; the user can create, recalculate, delete,
' export or report on it. On load the id is read from the globals and Inicia_campos resets the
' header fields. Llena_Campos then reads the header and builds the grid's DataSet through
' PROCESARNIVELES, which calls ObtenerRegistros once per level and links the four tables by
' relations on obra, clase1 and clase2. Activa_Campos switches between create (1), edit (2) and
' view (3) modes, and gates the buttons through Valida_Usuario permissions that depend on xtipo.
' Grabar runs a stored procedure that returns the record id and then reloads everything. Option
' Compare Text makes string comparisons such as xtipo = "Compras" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid


Public Class FormEComprasGestionTodas
    Inherits System.Windows.Forms.Form
    Public MOD_AccionActual As String
    Public xiddash As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    ''' <summary>
    ''' Id of the current record: 0 means a new, unsaved record, and a positive value means an
    ''' existing record whose header and levels are loaded. It is written on load, by Grabar from
    ''' the output parameter, and by ButtonNuevo.
    ''' </summary>
    Public XIdAvance As Long
    Public xtipo As String


    Private Sub FormEComprasGestionTodas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEComprasGestionTodas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These values are taken from the VELTEVIK_ globals when the form loads, so the caller must set
        ' them before showing it. xtipo must also be assigned beforehand because the permission
        ' checks read it.
        MOD_AccionActual = VELTEVIK_AccionActual
        XIdAvance = VELTEVIK_LlaveActual
        Me.Inicia_campos()
        Me.Llena_Campos()
        ' A zero id opens in create mode, and Llena_Campos has loaded nothing because it skips ids
        ' of 0 or less. Any other id opens in view mode with the header panel locked.
        If Val(XIdAvance) = 0 Then
            Me.Activa_Campos(1)
        Else
            Me.Activa_Campos(3)
        End If
        ' The grid is read-only in every mode, because its rows come from the server's level
        ' queries rather than from user input.
        Grilla1.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

    End Sub


    ''' <summary>
    ''' Sets the defaults that Llena_Campos overwrites when a record exists and its row is found.
    ''' </summary>
    Private Sub Inicia_campos()
        Me.TxtDesc.Text = ""
        Me.DTPFEmision.Value = VELTEVIK_Fecha
        Me.DateTimePicker2.Value = VELTEVIK_Fecha

    End Sub
    ''' <summary>
    ''' Mode 1 sets the buttons without permission checks, while modes 2 and 3 take Nuevo, Editar
    ''' and Eliminar from Valida_Usuario using action codes 2, 3 and 4. Any other value of n changes
    ''' nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            'Nuevo

            Me.PanelCabeza.Enabled = True
            Me.ButtonGrabar.Enabled = True
            Me.ButtonNuevo.Enabled = False
            Me.ButtonEditar.Enabled = False
            Me.ButtonEliminar.Enabled = False
            Me.LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            'Editar
            Me.PanelCabeza.Enabled = True
            Me.ButtonGrabar.Enabled = True
            ' Because of Option Compare Text, "compras" or "COMPRAS" also selects G7.
            If xtipo = "Compras" Then
                Me.ButtonNuevo.Enabled = Valida_Usuario("G7", 2)
                Me.ButtonEliminar.Enabled = Valida_Usuario("G7", 4)

            Else
                Me.ButtonNuevo.Enabled = Valida_Usuario("G8", 2)
                Me.ButtonEliminar.Enabled = Valida_Usuario("G8", 4)

            End If
            Me.ButtonEditar.Enabled = False


            Me.LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            'Consulta Visualiza

            Me.PanelCabeza.Enabled = False
            Me.ButtonGrabar.Enabled = False
            If xtipo = "Compras" Then
                Me.ButtonNuevo.Enabled = Valida_Usuario("G7", 2)
                Me.ButtonEditar.Enabled = Valida_Usuario("G7", 3)
                Me.ButtonEliminar.Enabled = Valida_Usuario("G7", 4)

            Else
                Me.ButtonNuevo.Enabled = Valida_Usuario("G8", 2)
                Me.ButtonEditar.Enabled = Valida_Usuario("G8", 3)
                Me.ButtonEliminar.Enabled = Valida_Usuario("G8", 4)

            End If
            Me.LblAccion.Text = "Vista"
        End If

    End Sub
    ''' <summary>
    ''' Does nothing when the id is 0 or less. Otherwise it fills the header from a single row and
    ''' then rebinds the grid.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim dataXX As New DataSet

        If Val(XIdAvance) > 0 Then
            Try
                Call Abre_Coneccion(False)
                Dim cond As New SqlCommand
                ' Runs the procedure through a text batch with a named parameter, so the id is
                ' bound as a value rather than spliced into the SQL.
                cond.CommandText = "exec Dasch_ComprasGestion_Editar @IdAvance"
                cond.Parameters.AddWithValue("@IdAvance", Val(XIdAvance))
                cond.Connection = Conn
                Dim red0 As SqlDataReader = cond.ExecuteReader()
                ' If no row comes back, the header keeps its Inicia_campos values, but the grid is
                ' still rebuilt below.
                If red0.Read Then
                    Me.TxtDesc.Text = IIf((System.DBNull.Value.Equals(red0("descripcion"))), "", red0("descripcion"))
                    ' A null date falls back to the string "01/01/1900"; IIf returns it as Object
                    ' and it is converted to a Date on assignment, so the picker shows 1 January
                    ' 1900.
                    Me.DTPFEmision.Value = IIf((System.DBNull.Value.Equals(red0("Fecha"))), "01/01/1900", red0("Fecha"))
                    Me.DateTimePicker2.Value = IIf((System.DBNull.Value.Equals(red0("FActualiza"))), "01/01/1900", red0("FActualiza"))

                End If
                ' The reader is closed before the connection is released, and before
                ' ObtenerRegistros opens the connection again for each level.
                red0.Close()
                Call Cierra_Coneccion()

                ' The grid's bands follow the DataSet's relations: band 0 is the level-0 table and
                ' bands 1 to 3 are its nested children.
                Grilla1.DataSource = PROCESARNIVELES()



            Catch ex As Exception
                Call Cierra_Coneccion()
                MsgBox(ex.Message.ToString)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Returns a DataSet with levels 0 to 3 in table order. The named tables created just below are
    ''' replaced when each variable is reassigned from ObtenerRegistros.
    ''' </summary>
    Private Function PROCESARNIVELES() As DataSet
        Dim DSHIJO As DataSet
        Dim T1 As New DataTable("Tabla1")
        Dim T2 As New DataTable("Tabla2")
        Dim T3 As New DataTable("Tabla3")
        Dim T4 As New DataTable("Tabla4")
        DSHIJO = New DataSet

        T1 = ObtenerRegistros(0)
        T2 = ObtenerRegistros(1)
        T3 = ObtenerRegistros(2)
        T4 = ObtenerRegistros(3)


        DSHIJO.Tables.Add(T1)
        DSHIJO.Tables.Add(T2)
        DSHIJO.Tables.Add(T3)
        DSHIJO.Tables.Add(T4)
        Try

            ' The first argument in each Add is the parent side. For example, a level-1 row with
            ' obra 5 and clase1 2 becomes the parent of every level-2 row with the same obra and
            ' clase1. Adding a relation this way also creates constraints, so parent key values
            ' must be unique and each child must have a matching parent.
            DSHIJO.Relations.Add("T1T2", T1.Columns("obra"), T2.Columns("obra"))

            'clase1
            Dim dcFK(1) As DataColumn
            Dim DcPK(1) As DataColumn

            dcFK(0) = T2.Columns("obra")
            dcFK(1) = T2.Columns("clase1")

            DcPK(0) = T3.Columns("obra")
            DcPK(1) = T3.Columns("clase1")

            DSHIJO.Relations.Add("T2T3", dcFK, DcPK)

            Dim dcFK1(2) As DataColumn
            Dim DcPK1(2) As DataColumn

            dcFK1(0) = T3.Columns("obra")
            dcFK1(1) = T3.Columns("clase1")
            dcFK1(2) = T3.Columns("clase2")

            DcPK1(0) = T4.Columns("obra")
            DcPK1(1) = T4.Columns("clase1")
            DcPK1(2) = T4.Columns("clase2")

            DSHIJO.Relations.Add("T3T4", dcFK1, DcPK1)



        Catch myexception As Exception
            MsgBox(myexception.ToString())

        End Try

        Return DSHIJO
    End Function

    ''' <summary>
    ''' Runs the detail procedure for one level and returns its rows. Fill leaves the connection
    ''' open here because Abre_Coneccion already opened it.
    ''' </summary>
    Private Function ObtenerRegistros(ByVal nivel As Integer) As DataTable
        Dim sqlComm As New SqlCommand
        Dim dtTabla As New DataTable
        Dim da As SqlDataAdapter

        Try
            Call Abre_Coneccion(False)

            sqlComm.Connection = Conn
            sqlComm.CommandText = "Dasch_ComprasGestionDetalle_Buscar"
            sqlComm.CommandType = CommandType.StoredProcedure

            ' AddWithValue returns the new parameter, so its SQL type can be fixed in the same
            ' statement.
            sqlComm.Parameters.AddWithValue("@IdAvance", XIdAvance).SqlDbType = SqlDbType.BigInt
            sqlComm.Parameters.AddWithValue("@Nivel", nivel).SqlDbType = SqlDbType.Int

            da = New SqlDataAdapter(sqlComm)
            da.Fill(dtTabla)
        Catch ex As Exception
            MsgBox((ex.Message))
            Cierra_Coneccion()
        Finally
            If Not (sqlComm Is Nothing) Then sqlComm.Dispose()
        End Try
        Return dtTabla
    End Function

    Private Sub Grabar()
        Try


            Call Abre_Coneccion(False)
            Dim Command As SqlCommand
            Command = New SqlCommand("AADash_GestiondeCostosTodasLasObras_Crea", Conn)
            Command.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is measured in seconds.
            Command.CommandTimeout = 5000000
            Dim par1 As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            par1.Value = VELTEVIK_Cliente
            Command.Parameters.Add(par1)
            Dim par2 As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            par2.Value = VELTEVIK_Empresa
            Command.Parameters.Add(par2)
            Dim par7 As SqlParameter = New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            par7.Value = DTPFEmision.Value
            Command.Parameters.Add(par7)
            Dim par8 As SqlParameter = New SqlParameter("@Descripcion", SqlDbType.VarChar, 200)
            par8.Value = TxtDesc.Text
            Command.Parameters.Add(par8)

            Dim parp As SqlParameter = New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
            parp.Value = xtipo
            Command.Parameters.Add(parp)


            Dim par20 As SqlParameter = New SqlParameter("@IdAvance", SqlDbType.BigInt)
            par20.Value = Val(XIdAvance)
            Command.Parameters.Add(par20)
            Dim par24 As SqlParameter = New SqlParameter("@IdAvanceOut", SqlDbType.BigInt)
            par24.Direction = ParameterDirection.Output
            Command.Parameters.Add(par24)


            Command.ExecuteNonQuery()
            Call Cierra_Coneccion()


            ' This is read after the command has run because SqlClient fills output
            ' parameters only once all returned results have been processed.
            XIdAvance = par24.Value
            ' View mode is set before reloading, so the reload runs against the locked header. The
            ' success message appears only if nothing threw.
            Me.Activa_Campos(3)
            Me.Llena_Campos()

        Catch myerror As Exception
            MsgBox(myerror.ToString())
            Exit Sub
        End Try
        MsgBox("Grabado Exitosamente.")

    End Sub
    ''' <summary>
    ''' The empty-description check only clears flag; the recalculation question is still asked for
    ''' an existing record. Answering No stops at once, and Grabar runs only if flag is still True.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click


        Dim flag As Boolean = True

        If TxtDesc.Text = "" Then
            MsgBox("Debe ingresar descripcion del Dash.")
            flag = False
        End If

        If Val(XIdAvance) > 0 Then
            ' MsgBox returns a MsgBoxResult, which is compared with vbNo.
            Dim x As Integer = MsgBox("Si continua recalculará el informe y reemplazará el anterior ?", MsgBoxStyle.YesNo)
            If x = vbNo Then
                Exit Sub
            End If
        End If


        If flag Then
            Grabar()
        End If

    End Sub
    ''' <summary>
    ''' Returns to create mode. Llena_Campos sees id 0 and loads nothing.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtDesc.Text = ""
        xiddash = ""
        XIdAvance = 0
        Me.Inicia_campos()
        Me.Llena_Campos()
        Me.Activa_Campos(1)
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Me.Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' The form closes only after the delete procedure succeeds; on an exception the message is
    ''' shown and the form stays open.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        Dim x As Integer = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        If x = vbNo Then Exit Sub

        Try

            Call Abre_Coneccion(False)
            Dim Command As SqlCommand
            Command = New SqlCommand("Dasch_ComprasGestion__Eliminar", Conn)
            Command.CommandType = CommandType.StoredProcedure
            Dim par20 As SqlParameter = New SqlParameter("@IdAvance", SqlDbType.BigInt)
            par20.Value = Val(XIdAvance)
            Command.Parameters.Add(par20)
            Command.ExecuteReader()
            Call Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try



    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

    End Sub
    ''' <summary>
    ''' Indexes bands 0 to 3 directly, so it needs all four bands, which exist only when
    ''' PROCESARNIVELES added all three relations.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla1.InitializeLayout
        'setea columnas numericas ancho de columna, etc

        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns

            ' Int32, Int64, Double and Decimal columns use "#,##0", which drops decimals with
            ' rounding: 1234.56 shows as 1,235 under an en-US culture.
            If (col.DataType Is GetType(Int32) Or col.DataType Is GetType(Double) Or col.DataType Is GetType(Decimal)) Or col.DataType Is GetType(Int64) Then

                'Alinear hacia la derecha
                col.Format = "#,##0"
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            ' Header order is made to follow the column order of the source table.
            col.Header.VisiblePosition = col.Index
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(1).Columns

            If (col.DataType Is GetType(Int32) Or col.DataType Is GetType(Double) Or col.DataType Is GetType(Decimal)) Or col.DataType Is GetType(Int64) Then

                'Alinear hacia la derecha
                col.Format = "#,##0"
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            col.Header.VisiblePosition = col.Index
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(2).Columns

            If (col.DataType Is GetType(Int32) Or col.DataType Is GetType(Double) Or col.DataType Is GetType(Decimal)) Or col.DataType Is GetType(Int64) Then

                'Alinear hacia la derecha
                col.Format = "#,##0"
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            col.Header.VisiblePosition = col.Index
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(3).Columns

            If (col.DataType Is GetType(Int32) Or col.DataType Is GetType(Double) Or col.DataType Is GetType(Decimal)) Or col.DataType Is GetType(Int64) Then

                'Alinear hacia la derecha
                col.Format = "#,##0"
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            col.Header.VisiblePosition = col.Index
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        e.Layout.Bands(0).Columns(0).MinWidth = 100


        ' In child bands only the leading columns are hidden: column 0 in band 1, the first three
        ' in band 2 and the first five in band 3.
        e.Layout.Bands(1).Columns(0).Hidden = True
        e.Layout.Bands(1).Columns(1).MinWidth = 100
        e.Layout.Bands(1).Columns(2).MinWidth = 200

        e.Layout.Bands(2).Columns(0).Hidden = True
        e.Layout.Bands(2).Columns(1).Hidden = True
        e.Layout.Bands(2).Columns(2).Hidden = True

        e.Layout.Bands(3).Columns(0).Hidden = True
        e.Layout.Bands(3).Columns(1).Hidden = True
        e.Layout.Bands(3).Columns(2).Hidden = True
        e.Layout.Bands(3).Columns(3).Hidden = True
        e.Layout.Bands(3).Columns(4).Hidden = True

    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        Me.ExportarExcel()
    End Sub

    ''' <summary>
    ''' An empty file name after the dialog means the user cancelled, so nothing is exported.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.Filter = "Libro de Excel 97-2003|*.xls|Libro de Excel|*.xlsx"
        SaveFile.ShowDialog()
        If (SaveFile.FileName <> "") Then
            Exportador.Export(Grilla1, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub


    ''' <summary>
    ''' Each report parameter is a list of three strings: name, value and a flag. XIdAvance, 1 and
    ''' False are converted to text as they are added, and Nivel is always 1.
    ''' </summary>
    Private Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Dim RPT As New Reporting(VELTEVIK_Cliente)

        RPT.BuscaReporte(VELTEVIK_Empresa, "Inf_DashGestionCompras")

        Dim param As New ArrayList
        Dim parametros As New List(Of String)

        parametros.Add("IdAvance")
        parametros.Add(XIdAvance)
        parametros.Add(False)
        param.Add(parametros)

        parametros = New List(Of String)
        parametros.Add("Nivel")
        parametros.Add(1)
        parametros.Add(False)
        param.Add(parametros)

        Call RPT.CargaParametros(param)
        RPT.ShowDialog()
    End Sub

    ''' <summary>
    ''' The selected grid row must expose Clase3, Obra and NombreClase3. Any exception, such as a
    ''' row from a band without those cells, is reported as needing a level-3 class.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(Grilla1.ActiveCell) Then
            Try
                If xtipo = "Compras" Then
                    Dim f As New FormGClasesDoc

                    f.KeyBuscar = Grilla1.ActiveRow.Cells("Clase3").Value
                    f.Obra = Grilla1.ActiveRow.Cells("Obra").Value
                    f.mNombreClase = Grilla1.ActiveRow.Cells("NombreClase3").Value
                    f.wtipo = "OC-EP"

                    f.ShowDialog()
                Else
                    Dim f As New FormEAvancePptoVerGastosClases

                    f.xclase = Grilla1.ActiveRow.Cells("Clase3").Value
                    f.xobra = Grilla1.ActiveRow.Cells("Obra").Value
                    f.xmNombreClase = Grilla1.ActiveRow.Cells("NombreClase3").Value
                    f.xwtipo = ""
                    f.ShowDialog()
                End If

            Catch ex As Exception
                MsgBox("Debe seleccionar clase de nivel 3")
            End Try
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
End Class
