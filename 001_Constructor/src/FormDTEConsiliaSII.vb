' Queries reconciliation records for the chosen year, month, document type, number, requester and
' state, shows them in a grid, counts received and not-received rows, and exports the grid to a
' file the user picks. On load the filter controls are filled from VELTEVIK_Fecha and the type
' list, then a first search runs; the search button reruns it and the print button exports
' whatever the grid holds. Option Compare Text makes string equality ignore case, so the state
' checks in calculartotales match any casing.
Option Compare Text

Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class FormDTEConsiliaSII

    Public MOD_AccionActual As String
    Public KeyBuscar As Long
    Public widper As Long

    Public xtipodoc As String
    Public xestado As String
    Public xidper As String

    Private Sub FormBCompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub Buscar()

        Dim ds As New DataSet
        Dim bs As New BindingSource

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Val keeps the leading number of the text and CStr turns it back into a string, so
            ' "2024abc" is sent as "2024" and non-numeric text as "0"; the blank type entry added
            ' by llena_tipos has Codigo "0", so CInt gives 0.
            ds = ClaseFacturador.DTE_DAOObtenerConcilia(CStr(Val(Comboano.Text)),
                                                                CStr(Val(ComboMes.Text)),
                                                                CInt(ComboTipoDoc.SelectedValue),
                                                                TxtNroDoc.Text,
                                                                TxtSolicita.Text,
                                                                ComboEstadoDoc.Text)
            ' Only the first table of the returned set is shown.
            bs.DataSource = ds.Tables(0)
            DGVBuscar.DataSource = bs.DataSource
            DGVBuscar.Refresh()
            ' Totals read the grid rows, so they must run after the new source is bound.
            calculartotales()


        Catch ex As Exception
            ' If the query throws, the grid keeps its previous source and the exception text is
            ' shown.
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub calculartotales()
        Dim z As Integer = 0
        Dim t As Integer = 0
        Dim n As Integer = 0

        lblnorecibidos.Text = ""
        lbltotales.Text = ""
        lbltrecibidos.Text = ""

        If DGVBuscar.RowCount > 0 Then
            For Each dr As DataGridViewRow In DGVBuscar.Rows
                ' n counts every row, including states other than these two; for 3 "NO RECIBIDO",
                ' 5 "RECIBIDO" and 1 other row the labels show 3, 5 and 9. Only not-received rows
                ' are painted Tomato.
                If dr.Cells("EstadoDoc").Value.ToString = "NO RECIBIDO" Then
                    z = z + 1
                    dr.DefaultCellStyle.BackColor = Color.Tomato
                ElseIf dr.Cells("EstadoDoc").Value.ToString = "RECIBIDO" Then
                    t = t + 1
                End If
                n = n + 1
            Next
        End If
        lblnorecibidos.Text = "DTE No Recibidos: " + z.ToString
        lbltrecibidos.Text = "DTE Recibidos : " + t.ToString
        lbltotales.Text = "Total Documentos : " + n.ToString
    End Sub
    Private Sub Imprimir()
        'Paso el contenido del DTGV a la grilla oculta Grilla2
        '----------------------------------------------
        Grilla2.DataSource = DGVBuscar.DataSource

        ' Captura de variable Nombre del archivo----
        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        ' FileName was cleared before the dialog, so a cancelled dialog leaves it empty and
        ' nothing is exported.
        If SaveFile.FileName <> "" Then
            ' Grilla2 was just bound to the same source as DGVBuscar, so it holds the current
            ' results.
            Exportador.Export(Me.Grilla2, Me.SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    Private Sub Inicia_campos()

        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha) - 2)
        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha) - 1)
        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha))
        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha) + 1)
        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha) + 2)
        Comboano.Items.Add(Microsoft.VisualBasic.DateAndTime.Year(VELTEVIK_Fecha) + 3)
        ' The list runs from two years before to three years after VELTEVIK_Fecha, so index 2 is the
        ' current year.
        Comboano.SelectedIndex = 2

        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' The month number is assigned as text, matching one of the "1" to "12" items above.
        ComboMes.Text = Microsoft.VisualBasic.DateAndTime.Month(VELTEVIK_Fecha)

        TxtNroDoc.Text = 0
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha

        llena_tipos()

        ComboEstadoDoc.Items.Clear()
        ' The blank first entry is selected by no code here, so the state sent to the query is
        ' empty text until the user picks one.
        ComboEstadoDoc.Items.Add("")
        ComboEstadoDoc.Items.Add("RECIBIDO")
        ComboEstadoDoc.Items.Add("NO RECIBIDO")

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    Private Sub llena_tipos()
        Dim dt As New DataTable
        dt = ClaseFacturador.DTE_obtenertipos()

        Dim row As DataRow
        ' A blank row with Codigo "0" goes first, giving the combo an empty choice that Buscar
        ' sends as type 0.
        row = dt.NewRow
        row("Nombre") = ""
        row("Codigo") = "0"
        dt.Rows.InsertAt(row, 0)

        ComboTipoDoc.DataSource = dt
        ComboTipoDoc.DisplayMember = "Nombre"
        ComboTipoDoc.ValueMember = "Codigo"

        ' Column 1 of each bound row is compared with xtipodoc; if nothing matches, the blank
        ' first row stays selected.
        For Each linea As Data.DataRowView In ComboTipoDoc.Items
            If linea(1).ToString() = xtipodoc Then
                ComboTipoDoc.SelectedValue = xtipodoc
                Exit For
            End If
        Next
    End Sub

End Class
