' Lists records returned by a search stored procedure in a grid, filtered by folio, obra, name,
' state and a date range, and sends the rows the user marks to a second stored procedure as an XML
' list of IDs. On load the filters get their defaults and a first search fills the grid. Clicking
' Seleccionar builds the XML, sends it with the session client, company and date, then searches
' again. Each database step opens the shared connection and closes it when done.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.IO
Imports System.Xml

Public Class FormBFactAnticipada

    Public MOD_AccionActual As String
    ''' <summary>
    ''' When nonzero, Buscar moves the bound position and scrolls to the row whose IdCabeza equals
    ''' it; Load sets it to 0, so the first search does no positioning.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    Public xtipodoc As String
    Dim parDoc As Object = ""
    Private CambioAMonedaEmp As Object = ""

    Private Sub FormBFactAnticipada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0

        Inicia_campos()

        ' This replaces the fixed range set in Inicia_campos, so the helper values are what the
        ' first Buscar call uses.
        Dim xdesde As String = Fechas_Retornar_Desde()
        DTPDesde.Text = xdesde.ToString

        Dim xhasta As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = xhasta.ToString

        Buscar()

    End Sub

    Private Sub FormBFactAnticipada_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ClearMemory()

    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        ComboObra.Text = ""


        DTPDesde.Value = "01/01/2010"
        DTPHasta.Value = "01/01/2025"

        ComboEstadoOC.Items.Clear()
        ComboEstadoOC.Items.Add(aEstadoLinea(0))
        ComboEstadoOC.Items.Add(aEstadoLinea(1))
        ' Index 0 makes the first state the default @Estado filter.
        ComboEstadoOC.SelectedIndex = 0

        Llena_Obras()
        ' The combo must be bound by Llena_Obras before this, so the session obra becomes the
        ' starting obra filter.
        ComboObra.Text = VELTEVIK_Obra
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Buscar()

    End Sub

    Private Sub Llena_Obras()

        Dim myClientes As New DataSet

        ' The rows land in table "obras", and the Obra column is both the shown text and the
        ' value.
        Dim SQL As String = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"

        Abre_Coneccion(False)
        Dim CMD As SqlDataAdapter = New SqlDataAdapter(SQL, Conn)
        CMD.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        CMD.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        CMD.Fill(myClientes, "obras")
        ComboObra.DataSource = myClientes.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()

    End Sub

    Private Sub GeneraContabilizacion()

        Dim hayerror As Boolean = True

        Dim doc As New XmlDocument()

        ' 1. Creating the XML declaration. 
        Dim xmldecl As XmlDeclaration
        xmldecl = doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
        Dim root As XmlElement = doc.DocumentElement

        ' 2. Adding the declaration to the document. 
        doc.InsertBefore(xmldecl, root)

        Dim Element1 As XmlElement = doc.CreateElement(String.Empty, "SQL", String.Empty)
        doc.AppendChild(Element1)

        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
        Else


            Dim n As Integer
            Dim selected As Boolean = False

            ' This first pass only checks whether any row is marked, stopping at the first one, so
            ' an empty selection is reported before any XML is built.
            For Each fila As DataGridViewRow In DGVBuscar.Rows

                Dim marcada As Boolean = Convert.ToBoolean(fila.Cells("Sel").Value)
                If marcada = True Then
                    selected = True
                    Exit For
                End If

            Next

            If selected = False Then
                MsgBox("Debe Marcar las Filas a Seleccionar")
            Else

                n = -1
                ' Each marked row adds one ID element holding the text of cell 1. For example,
                ' marked rows whose cell 1 holds 15 and 22 give an SQL root containing an ID of 15
                ' followed by an ID of 22.
                For Each fila As DataGridViewRow In DGVBuscar.Rows
                    Dim marcada As Boolean = Convert.ToBoolean(fila.Cells("Sel").Value)
                    If marcada = True Then

                        n = n + 1
                        ' If one row fails, the error is shown and only that row is left out; the
                        ' loop goes on with the rest.
                        Try

                            Dim child3 As XmlElement = doc.CreateElement(String.Empty, "ID", String.Empty)
                            Dim text3 As XmlText = doc.CreateTextNode(fila.Cells(1).Value.ToString)

                            child3.AppendChild(text3)
                            Element1.AppendChild(child3)

                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try

                    End If
                Next

                ' The declaration and the SQL root are written to a string, and that string is the
                ' whole payload sent to Grabar.
                Dim sw As New StringWriter
                Dim xw As New XmlTextWriter(sw)
                doc.WriteTo(xw)
                Dim xmlstring As String = sw.ToString

                If hayerror Then
                    Grabar(xmlstring)
                    MsgBox("Proceso Terminado.")
                End If

            End If
        End If

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click

        GeneraContabilizacion()
        ' The search runs again with the current filters, which rebinds the grid and drops all the
        ' marks.
        Buscar()

    End Sub

    Private Sub Grabar(ByVal XmlString)

        Try
            Abre_Coneccion(False)
            ' The procedure gets the session client, company and date plus the XML of IDs; any
            ' error is shown in a message box.
            Dim Comm As New SqlCommand("TORVEREX_CENTRALIZACION_GENERICA_CREAR", Conn)
            Comm.CommandType = CommandType.StoredProcedure

            Dim p1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            p1.Value = VELTEVIK_Cliente
            Comm.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            p2.Value = VELTEVIK_Empresa
            Comm.Parameters.Add(p2)

            Dim p4 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            p4.Value = VELTEVIK_Fecha
            Comm.Parameters.Add(p4)

            Dim p5 As New SqlParameter("@XmlString", SqlDbType.VarChar)
            p5.Value = XmlString
            Comm.Parameters.Add(p5)

            Dim EXE As SqlDataReader = Comm.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Buscar()

        Abre_Coneccion(False)

        ' The arguments are positional, so the order here must match the procedure; the three ''
        ' literals fill fixed slots with empty strings.
        Dim SQL As String = "exec TORVEREX_FacturaAnticipada_buscar @Cliente,@Empresa"
        SQL = SQL & ",@Folio"
        SQL = SQL & ",@Obra"
        SQL = SQL & ",@Desde"
        SQL = SQL & ",@Hasta"
        SQL = SQL & ",''" 'Solo contabilizada
        SQL = SQL & ",@Nombre"
        SQL = SQL & ",@Estado" 'Solo Letra
        SQL = SQL & ",''" 'Solo tipo de Obras
        SQL = SQL & ",''" 'Solo boton anulacion

        Dim CMD As SqlDataAdapter = New SqlDataAdapter(SQL, Conn)
        CMD.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        CMD.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Both branches of each IIf yield the same text, so an empty box sends an empty string.
        CMD.SelectCommand.Parameters.AddWithValue("@Folio", IIf(TxtFolio.Text <> "", TxtFolio.Text, ""))
        CMD.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' The dates are sent as text through CStr, so their format follows the current culture.
        CMD.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        CMD.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        CMD.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        CMD.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstadoOC.Text <> "", ComboEstadoOC.Text, ""))
        Dim BindingSource1 As New BindingSource()
        Dim dt As New DataTable

        ' If the fill fails, the grid is bound to the empty table.
        Try
            CMD.Fill(dt)
            BindingSource1.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' The grid is first bound straight to the table; it is rebound to the BindingSource only
        ' when a key is set, so that Position takes effect.
        DGVBuscar.DataSource = BindingSource1.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row matches, so the scroll below is guarded.
            Dim Indexrow As Integer = BindingSource1.Find("IdCabeza", KeyBuscar)
            BindingSource1.Position = Indexrow
            DGVBuscar.DataSource = BindingSource1

            If Indexrow >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Indexrow
            End If

        End If

    End Sub

    Private Sub ButtonBuscar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' This is the handler wired to the search button; it runs the same query as the load.
        Buscar()
    End Sub

End Class
