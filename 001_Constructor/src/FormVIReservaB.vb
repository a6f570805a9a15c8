' Searches reservations with a stored procedure, filtered by the on-screen fields, and lists them
' in DGVBuscar, then opens FormVIReservaE modally to create or edit one and runs the search again
' afterwards. Data passes to and from other forms only through shared VELTEVIK_ globals: mode and
' keys are set before ShowDialog, and VELTEVIK_varnum1 carries a reservation id back. KeyBuscar
' holds the id to bring into view, so it must be set before Buscar runs. Printing loads the
' current row's data and products into a Word template. Option Compare Text makes = and <> on
' strings here case-insensitive, so "seleccionar" also matches.
Option Compare Text

Imports System.Data.SqlClient
Imports Word = Microsoft.Office.Interop.Word

Public Class FormVIReservaB
    ''' <summary>
    ''' Only the value "Seleccionar" enables ButtonSeleccionar at load; any other value leaves it
    ''' disabled.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdReserva that Buscar selects and scrolls to after loading results; 0 means no row is
    ''' targeted.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Reassigned on each imprimir call and left open afterwards unless ForzarCierre is passed.
    ''' </summary>
    Dim wrdApp As Word.Application
    Dim wrdDoc As Word._Document
    ''' <summary>
    ''' Captured when the form is created; the template path and the output folder are both built
    ''' from it.
    ''' </summary>
    Dim DirectorioActivo As String = My.Computer.FileSystem.CurrentDirectory

    Private Sub FormVIReservaB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub


    ''' <summary>
    ''' Llena_ComboProyecto runs before Inicia_campos so the project text set there is matched
    ''' against loaded items, and the date helpers run after it so their values replace the January
    ''' 1 default before the first search.
    ''' </summary>
    Private Sub FormVIReservaB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode is copied at load because Nuevo and Editar overwrite VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Zero keeps the first search from jumping to any row.
        KeyBuscar = 0
        Llena_ComboProyecto()

        Inicia_campos()
        Inicia_Usuario()

        Dim DTDesdeEx As String
        DTDesdeEx = Fechas_Retornar_Desde()
        DTPDesde.Text = DTDesdeEx.ToString


        Dim DTHastaEx As String
        DTHastaEx = Fechas_Retornar_Hasta()
        DTPHasta.Text = DTHastaEx.ToString

        ' Populates the grid once with the default filters.
        Buscar()


        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Each status combo gets a blank first entry that is selected, so the search starts by sending
    ''' an empty string for that status.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        ' The number box starts as "0", and Buscar sends that text as @NroReserva.
        TxtNroReserva.Text = 0
        ' Both the day and the month are 01, so this parses to January 1 of VELTEVIK_Fecha's year
        ' whether the culture reads day or month first.
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha)
        DTPHasta.Value = VELTEVIK_Fecha
        ComboProyecto.Text = VELTEVIK_Proyecto

        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0

        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0

        ' Stays disabled until the first Buscar finishes.
        ButtonEditar.Enabled = False

        ' With one full row selected at a time, CurrentCell.RowIndex identifies the reservation
        ' used by Editar, TraerDatos and BuscarGrillaProductos.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Inicia_Usuario()
        ' When this permission check returns False, new reservations cannot be started from this
        ' form.
        If Valida_Usuario("M19", 2) = False Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' Clears VELTEVIK_LlaveActual and VELTEVIK_varnum1 first, so if the editor sets no id the
    ''' search afterwards selects no row.
    ''' </summary>
    Private Sub Nuevo()
        Dim f As New FormVIReservaE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Reserva"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_varnum1 = 0
        f.ShowDialog()

        ' Whatever id the editor stored in VELTEVIK_varnum1 becomes the row to show once the
        ' search has run.
        KeyBuscar = VELTEVIK_varnum1
        Buscar()


    End Sub

    ''' <summary>
    ''' Every filter goes as a named parameter, and a blank box is sent as an empty string; the
    ''' dates are sent as text in the current culture's date format.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "EXEC TORVEREX_VIReserva_Buscar @Cliente,@Empresa,@NroReserva,@Nombre,@Estado,@EstadoAprobado,@Desde,@Hasta,@Proyecto"

        Dim da As New SqlDataAdapter(sql, conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@NroReserva", IIf(TxtNroReserva.Text <> "", TxtNroReserva.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        Dim bsLista As New BindingSource
        Dim dt As New DataTable

        ' On a failed fill, the exception is shown, bsLista has no data source, and the grid is
        ' then bound to Nothing and shows no rows.
        Try
            da.Fill(dt)
            bsLista.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' Bound to the table first; the grid is switched to bsLista only when a row must be
        ' targeted, so that Position moves the current row.
        DGVBuscar.DataSource = bsLista.DataSource

        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row has that id, for example when the target is outside the
            ' date range; the scroll is then skipped.
            Dim rowIndex = bsLista.Find("IdReserva", KeyBuscar)
            bsLista.Position = rowIndex
            DGVBuscar.DataSource = bsLista
            If rowIndex >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If

        ' Enabled after every search, including one that returned no rows.
        ButtonEditar.Enabled = True


    End Sub

    ''' <summary>
    ''' Acts only when a current cell exists and is selected, and Buscar runs on every path,
    ''' including after Me.Close in the select case.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormVIReservaE
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual2 = "Reserva"
                    ' The editor key comes from the idAdmin column, while KeyBuscar keeps
                    ' idreserva so the next search returns to this row.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("idAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("idreserva", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The chosen IdReserva is handed back to the caller through VELTEVIK_varnum1.
                    VELTEVIK_varnum1 = DGVBuscar.Item("idreserva", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Takes the header row from TraerDatos and the template from the Variables folder under
    ''' DirectorioActivo.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim dt As New DataTable
        dt = TraerDatos()
        imprimir(DirectorioActivo & "\Variables\Variables.docx", dt)
    End Sub


    ''' <summary>
    ''' Binds the combo to the "personal" table, so CodProy is both the shown text and the value.
    ''' </summary>
    Private Sub Llena_ComboProyecto()
        Dim Sql As String
        Dim ds As New DataSet
        Dim da As SqlDataAdapter

        Sql = "EXEC TORVEREX_VIproyecto_Buscar1 @Cliente,@Empresa"

        da = New SqlDataAdapter(Sql, conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "personal")

        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()

        ComboProyecto.DataSource = ds.Tables("personal")
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"

    End Sub

    ''' <summary>
    ''' Only the first row of midt is used: for each column, every #Name# marker in the document is
    ''' replaced with that row's value, and DBNull becomes an empty string.
    ''' </summary>
    Public Sub imprimir(ByVal miarchivo As String, ByVal midt As DataTable, Optional ByVal ForzarCierre As Boolean = False)
        'Abrimos la aplicacion de word

        wrdApp = New Word.ApplicationClass
        wrdApp.Visible = True
        Dim archivo As String = miarchivo

        Dim dtProd As New DataTable
        dtProd = BuscarGrillaProductos()
        wrdDoc = wrdApp.Documents.Open(archivo)
        wrdDoc.Select()

        Dim row = midt.Rows(0)
        For Each column As DataColumn In midt.Columns
            Dim ColumnName = String.Concat("#", column.ColumnName, "#")
            Dim ColumnValue As String = IIf(IsDBNull(row(column.ColumnName)), "", row(column.ColumnName))

            With wrdDoc.Content.Find
                '' you can use the options on the find dialog box of word here
                .Execute(FindText:=ColumnName, ReplaceWith:=ColumnValue, Replace:=Word.WdReplace.wdReplaceAll)
            End With
        Next
        wrdApp.Selection.TypeParagraph()
        ' Each product is typed as one paragraph, with each of its eight fields followed by " | ".
        For Each Rowx As DataRow In dtProd.Rows
            wrdApp.Selection.TypeText(Rowx("CodProd") & " | ")
            wrdApp.Selection.TypeText(Rowx("NombreProd") & " | ")
            wrdApp.Selection.TypeText(Rowx("UniProd") & " | ")
            wrdApp.Selection.TypeText(Rowx("Precio") & " | ")
            wrdApp.Selection.TypeText(Rowx("Ubicacion") & " | ")
            wrdApp.Selection.TypeText(Rowx("Notas") & " | ")
            wrdApp.Selection.TypeText(Rowx("pdescuento") & " | ")
            wrdApp.Selection.TypeText(Rowx("total") & " | ")
            wrdApp.Selection.TypeParagraph()
        Next

        ' Creates the output folder on first use; the file name is fixed, so each print targets
        ' the same Salida.doc.
        If Not System.IO.Directory.Exists(DirectorioActivo & "\Archivos Salida") Then
            System.IO.Directory.CreateDirectory(DirectorioActivo & "\Archivos Salida")
        End If

        wrdApp.ActiveDocument.SaveAs(DirectorioActivo & "\Archivos Salida" + "\Salida.doc")

        '  Forzar cerrar Word

        If ForzarCierre = True Then
            wrdApp.ActiveDocument.Close()
            wrdApp.Quit()
        End If
    End Sub

    ''' <summary>
    ''' Reads the reservation's data with the id placed directly in the command text, opening the
    ''' shared connection only if closed and closing it in Finally.
    ''' </summary>
    Private Function TraerDatos() As DataTable
        
        Dim idcot As Integer = DGVBuscar.Item("idreserva", DGVBuscar.CurrentCell.RowIndex).Value
        Dim dtCot As New DataTable  
        
        Dim dacot As New SqlDataAdapter("exec ppp " & idcot.ToString, Conn)
        Try
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If

            dacot.Fill(dtCot)
           
        Catch ex As Exception
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try

        Return dtCot
    End Function


    ''' <summary>
    ''' Returns the product lines of the current row's reservation, passing 'Reserva' as the first
    ''' argument.
    ''' </summary>
    Private Function BuscarGrillaProductos() As DataTable
        Abre_Coneccion(False)
        Dim Sql As String
        Sql = "EXEC TORVEREX_VIProductoDet_Buscar 'Reserva',@IdReserva"

        Dim da As New SqlDataAdapter(Sql, conn)
        da.SelectCommand.Parameters.AddWithValue("@IdReserva", DGVBuscar.Item("idreserva", DGVBuscar.CurrentCell.RowIndex).Value)
        Dim bsLista As New BindingSource
        Dim dt As New DataTable


        da.Fill(dt)
        bsLista.DataSource = dt

        Return dt
    End Function

    ''' <summary>
    ''' Opened without a modal wait, with this form's name passed through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        VELTEVIK_LlaveActual = "FormVIReservaB"
        F.Show()
    End Sub




    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
    End Sub

    ''' <summary>
    ''' Clicking a cell's content opens the editor for that row, then the grid is searched again.
    ''' </summary>
    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Editar("Editar")

    End Sub
End Class
