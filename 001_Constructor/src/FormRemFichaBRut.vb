' Shows the rows returned by the Rpt_Informe_RemDatosEmpleado procedure for the current client and
' company, optionally filtered by TxtRut, in an Infragistics grid. Loading copies the module's
' current action, resets KeyBuscar and the fields, then runs Buscar, which the search button also
' reruns. Editing writes the selected IdFicha to module-level state and to KeyBuscar before
' opening FormERemFicha modally, so a later Buscar reselects that record. Option Compare Text
' makes string comparisons such as Param = "Editar" ignore case.
Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Constructor.ModuloConstructor
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Public Class FormRemFichaBRut
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdFicha of the last edited row as text, and "0" means no row needs reselecting.
    ''' </summary>
    Public KeyBuscar As String

    Public zTipoDoc As String
    Public zClaseDoc As String
    Public zCResultado As String
    Public ztipo As String
    Public zmoneda As String
    Public xiva As Int64

    Private dtAnccho As DataTable
    Private Sub FormBCompraOCRecursosMultDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()

        Buscar()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub Buscar()
        Dim mstoBuscar As String
        Abre_Coneccion(False)
        mstoBuscar = "Rpt_Informe_RemDatosEmpleado @Cliente,@Empresa"
        mstoBuscar &= ",@Rut"
        ' Uses the shared Conn opened just above, and the Finally block closes it whether Fill
        ' succeeds or throws.
        Dim DataadapBuscar As New SqlDataAdapter(mstoBuscar, Conn)
        ' If(…, "") sends an empty string when the module value is Nothing.
        DataadapBuscar.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        DataadapBuscar.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        DataadapBuscar.SelectCommand.Parameters.AddWithValue("@Rut", IIf(TxtRut.Text <> "", TxtRut.Text, ""))
        Dim bs As New BindingSource
        Dim dtBuscar As New DataTable

        ' The timeout is in seconds, so a long report query is allowed over an hour.
        DataadapBuscar.SelectCommand.CommandTimeout = 5000
        Cursor = Cursors.WaitCursor

        Try
            DataadapBuscar.Fill(dtBuscar)
            bs.DataSource = dtBuscar
        Catch ex As Exception
            ' On failure the cursor is restored and the full exception shown, and the grid keeps
            ' its previous data.
            Cursor = Cursors.Default
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            Cierra_Coneccion()
        End Try


        Grilla.DataSource = bs.DataSource
        ' KeyBuscar is a string compared with the number 0, so the initial "0" skips reselection.
        If KeyBuscar <> 0 Then
            ' Find returns the first row whose IdFicha equals the key, or -1, which is skipped.
            Dim Pos As Integer = bs.Find("IdFicha", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                Grilla.Rows(Pos).Cells("IdFicha").Activate()
            End If
        End If
        Cursor = Cursors.Default

        ' Relies on the result having a Rut column, and its caption comes from the configured name
        ' for the person identifier.
        Grilla.DisplayLayout.Bands(0).Columns("Rut").Header.Caption = VELTEVIK_NombreIdPersona
        Grilla.DisplayLayout.Bands(0).Columns("Rut").PerformAutoResize()
    End Sub
    Private Sub Inicia_campos()
        Dim zFecha As Date = Date.Now
        TxtRut.Text = ""
        ' The option passes through Double before CLng, so a setting of 19.5 becomes 20.
        xiva = CLng(CDbl(Lee_Opciones("Iva")))
    End Sub

    Private Sub Grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grilla.DoubleClick
        Editar("Editar")
    End Sub
    Private Sub ButtonEditarNV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNV.Click
        Editar("Editar")
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormERemFicha

        ' With no active row nothing opens, but the unused form is still disposed.
        If Not IsNothing(Grilla.ActiveRow) Then
            If Param = "Editar" Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Grilla.ActiveRow.Cells("Idficha").Value
                ' Remembered so the next Buscar places the cursor back on this record.
                KeyBuscar = Grilla.ActiveRow.Cells("Idficha").Value
                f.ShowDialog()
            End If
        End If
        f.Dispose()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    Private Sub FormRemFichaBRut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label26.Text = VELTEVIK_NombreIdPersona
    End Sub
    Private Sub ExportarExcel()
        ' Clearing the name first means a cancelled dialog leaves it empty and the export is
        ' skipped.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Me.Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()
        Dim Celda As Infragistics.Win.UltraWinGrid.UltraGridColumn

        For Each Celda In e.Layout.Bands(0).Columns
            ' Right-aligns only numeric columns after the first five.
            If (Celda.DataType Is GetType(Integer) Or Celda.DataType Is GetType(Double) Or Celda.DataType Is GetType(Decimal) Or Celda.DataType Is GetType(Int64)) And Celda.Index > 4 Then
                Celda.CellAppearance.TextHAlign = HAlign.Right
            End If
            Celda.Hidden = False
            Celda.AllowRowFiltering = DefaultableBoolean.True

        Next
        ' Freezes the first six column headers while scrolling, so the result needs at least six
        ' columns.
        e.Layout.Bands(0).Columns(0).Header.Fixed = True
        e.Layout.Bands(0).Columns(1).Header.Fixed = True
        e.Layout.Bands(0).Columns(2).Header.Fixed = True
        e.Layout.Bands(0).Columns(3).Header.Fixed = True
        e.Layout.Bands(0).Columns(4).Header.Fixed = True
        e.Layout.Bands(0).Columns(5).Header.Fixed = True

        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        e.Layout.PerformAutoResizeColumns(True, PerformAutoSizeType.VisibleRows)

    End Sub


End Class
