' Searches the current obra's consumption records through stored procedures and shows them in two
' grids, prints Crystal reports, and exports results to a file or to an Excel workbook. The obra
' is identified by the VELTEVIK_Cliente, VELTEVIK_Empresa and VELTEVIK_Obra globals, and every
' query and report narrows it by the three filter boxes for area, partida and resource. Those
' boxes are filled by hand or by a selection dialog that reports back only through VELTEVIK_
' globals. DGVBuscar and Grilla2 share the screen, and each search toggles which one is visible.
' Both exports first rebind Grilla2 to DGVBuscar's data. Option Compare Text makes string
' comparisons in the file case-insensitive, such as the "Seleccionar" mode check and the ".xls"
' extension test.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop

Public Class FormGObraConsumos
        ''' <summary>
        ''' The form's own mode, set once at load. A double-click runs Editar("Seleccionar") when it
        ''' equals "Seleccionar" in any letter case, and Editar("Editar") otherwise.
        ''' </summary>
        Public MOD_AccionActual As String
        ''' <summary>
        ''' IdRec value that a search should scroll to. This form only ever sets it to empty at
        ''' load, so a search relocates a row only when outside code has assigned it.
        ''' </summary>
        Public KeyBuscar As String

        Private Sub FormGObraConsumos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        End Sub

        Private Sub FormGObraConsumos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
            ClearMemory()
        End Sub

        Private Sub FormGObraConsumos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The mode is copied once at load, so the VELTEVIK_AccionActual = "Seleccionar" set later
            ' by the area/partida help does not change how this form's double-click behaves.
            MOD_AccionActual = VELTEVIK_AccionActual
            KeyBuscar = ""
            ' Inicia_campos reads VELTEVIK_Obra and VELTEVIK_NombreCR, so those globals must be
            ' set before the form loads.
            Inicia_campos()
            Inicia_Usuario()
        End Sub

        Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
            Editar("Editar")
        End Sub

        Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
            Buscar()
        End Sub

        Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
            Imprimir(2)
        End Sub

        Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
            Imprimir(1)
        End Sub

        Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
            If MOD_AccionActual = "Seleccionar" Then
                Editar("Seleccionar")
            Else
                Editar("Editar")
            End If
        End Sub

        Private Sub Editar(ByVal Param As String)

        End Sub

        ''' <summary>
        ''' Detailed search. It runs Rpt_Informe_obraconsumos_ubicacion, shows the full result in
        ''' DGVBuscar, and gives the hidden Grilla2 a 25-column copy.
        ''' </summary>
        Private Sub Buscar()
            DGVBuscar.Visible = True
            Grilla2.Visible = False

            Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)
        Dim SQL As String = "exec Rpt_Informe_obraconsumos_ubicacion @Cliente,@Empresa,@Obra"
        SQL = (SQL & ",@CodigoArea")
        SQL = (SQL & ",@Partida")
        SQL = (SQL & ",@IdRec")
        Dim dad As New SqlDataAdapter(SQL, Conn)
        ' Concatenating with "" turns a Nothing global into an empty string, so the parameter
        ' value is never null.
        dad.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        dad.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        dad.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        ' Both IIf branches give the box's text, so an empty box is sent as an empty string, not
        ' DBNull. The same holds for @Partida and @IdRec.
        dad.SelectCommand.Parameters.AddWithValue("@CodigoArea", IIf(TxtCodigoArea.Text <> "", TxtCodigoArea.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))

            Dim bs As New BindingSource
            Dim dta As New DataTable

            Dim dv_buscador As New DataView

            ' A failed fill shows the message, closes the connection, resets the cursor and leaves
            ' the search without binding the grids.
            Try
                dad.Fill(dta)
                bs.DataSource = dta

                dv_buscador = New DataView(dta)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Exit Sub
            Finally
                Cierra_Coneccion()
                Cursor = Cursors.Default
            End Try

            DGVBuscar.DataSource = bs.DataSource

            ' ToTable(False, ...) builds a new table with only these 25 columns in this order and
            ' keeps duplicate rows. Every name must exist in the procedure's result, or the call
            ' throws outside the Try.
            Grilla2.DataSource = dv_buscador.ToTable(False, "Obra", "NombreObra", "CodigoArea", "NombreArea", "CantidadArea", "Partida", "NombrePartida", "CantidadPartida", "CodigoRecurso", "NombreRecurso", "Unidad", "Cantidad", "GrupoUbic", "Ubicacion", "CantPptoO", "PUPptoO", "TotalPptoO", "CantPptoW", "PUPptoW", "TotalPptoW", "CantGasto", "PUGasto", "TotalGasto", "RazonSocial", "Rut")

            DGVBuscar.Refresh()
            Grilla2.Refresh()

            ' DGVBuscar is rebound to the BindingSource itself rather than to the table, so the
            ' grid follows bs.Position. For example, a KeyBuscar that matches the third row gives
            ' iRow 2, and the grid scrolls to show that row first. A miss gives -1, and the grid
            ' does not scroll.
            If KeyBuscar <> "" Then
                Dim iRow As Integer = bs.Find("IdRec", KeyBuscar)
                bs.Position = iRow
                DGVBuscar.DataSource = bs
                If iRow >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = iRow
                End If
            End If
        ' Editar stays disabled from Inicia_campos until a search has run.
        ButtonEditar.Enabled = True
        End Sub

        ''' <summary>
        ''' Summary search. It runs Rpt_Informe_obraconsumos_ubicacion2 with the same six parameters
        ''' and binds the whole result, with no column projection, to both grids, showing Grilla2.
        ''' </summary>
        Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
            DGVBuscar.Visible = False
            Grilla2.Visible = True

            Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)
        Dim SQL As String = "exec Rpt_Informe_obraconsumos_ubicacion2 @Cliente,@Empresa,@Obra"
        SQL = (SQL & ",@CodigoArea")
        SQL = (SQL & ",@Partida")
        SQL = (SQL & ",@IdRec")
        Dim dad As New SqlDataAdapter(SQL, Conn)
        dad.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        dad.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        dad.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        dad.SelectCommand.Parameters.AddWithValue("@CodigoArea", IIf(TxtCodigoArea.Text <> "", TxtCodigoArea.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        dad.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))

            Dim bs As New BindingSource
            Dim dta As New DataTable

            Dim dv_buscador As New DataView

            Try
                dad.Fill(dta)
                Dim dv As DataView = New DataView(dta)
                bs.DataSource = dta

                dv_buscador = New DataView(dta)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Cierra_Coneccion()

            Cursor = Cursors.Default

            DGVBuscar.DataSource = bs.DataSource

            Grilla2.DataSource = bs.DataSource

            DGVBuscar.Refresh()
            Grilla2.Refresh()

            If KeyBuscar <> "" Then
                Dim iRow As Integer = bs.Find("IdRec", KeyBuscar)
                bs.Position = iRow
                DGVBuscar.DataSource = bs
                If iRow >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = iRow
                End If
            End If
        ButtonEditar.Enabled = True
        End Sub

        ''' <summary>
        ''' Prints with a Crystal report. n = 1 loads Inf_ObraConsumosAP.rpt and any other value,
        ''' such as 2, loads Inf_ObraConsumosAPR.rpt. The report's parameters receive the current
        ''' obra keys and the raw text of the filter boxes.
        ''' </summary>
        Private Sub Imprimir(ByVal n As Integer)
            Dim cryrpt As New ReportDocument

            Dim frm As New FormInformes

            If n = 1 Then
                cryrpt.Load(VELTEVIK_RutaInformes & "\Inf_ObraConsumosAP.rpt")
            Else
                cryrpt.Load(VELTEVIK_RutaInformes & "\Inf_ObraConsumosAPR.rpt")
            End If


            ' The report-wide logon alone is not relied on. Each table below also gets its own
            ' connection info and location, so the report reads the configured server and
            ' database.
            cryrpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim table As Table

            Dim conInfo As New ConnectionInfo
            Dim tableLogonInfo As TableLogOnInfo

            ' conInfo is one object reused for every table, filled with the same server, database,
            ' user and password on each pass.
            For Each table In cryrpt.Database.Tables
                conInfo.ServerName = VELTEVIK_Conn_ftp
                conInfo.DatabaseName = VELTEVIK_Conn_bdatos
                conInfo.UserID = VELTEVIK_Conn_usuario
                conInfo.Password = VELTEVIK_Conn_clave
                tableLogonInfo = table.LogOnInfo
                tableLogonInfo.ConnectionInfo = conInfo
                table.ApplyLogOnInfo(tableLogonInfo)
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Repoints each table to the configured database. With database DB and table T,
                ' the location becomes DB.dbo.T.
                table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
            Next table

        cryrpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        cryrpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        cryrpt.SetParameterValue("@obra", VELTEVIK_Obra)
        cryrpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        cryrpt.SetParameterValue("@Partida", TxtPartida.Text)
        cryrpt.SetParameterValue("@IdRec", TxtIdRec.Text)

            ' ShowDialog blocks until the viewer closes. Only then are the viewer form disposed
            ' and the report closed and disposed.
            frm.CrystalReportViewer1.ReportSource = cryrpt
            frm.ShowDialog()
            frm.Dispose()
            cryrpt.Close()
            cryrpt.Dispose()
        End Sub

        ''' <summary>
        ''' Resets the screen to its starting state. It clears the three filters, disables Editar
        ''' until a search runs, shows the detail grid, and limits that grid to selecting one whole
        ''' row.
        ''' </summary>
        Private Sub Inicia_campos()
            TxtObra.Text = VELTEVIK_Obra

            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdRec.Text = ""

        ButtonEditar.Enabled = False

            DGVBuscar.Visible = True
            Grilla2.Visible = False

            DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGVBuscar.MultiSelect = False
            LabelObra.Text = VELTEVIK_NombreCR.Trim

        End Sub

        Private Sub Inicia_Usuario()

        End Sub

        ''' <summary>
        ''' Opens the area/partida/resource picker for the current obra. It first reads the obra's
        ''' IdPptoTrabajo through TORVEREX_mobras_Editar and uses only the first returned row.
        ''' </summary>
        Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
            Dim Form_A As FormBAreaPartidaRec2

            Form_A = New FormBAreaPartidaRec2

            Dim IdPastre As Int64

            Abre_Coneccion(False)

        Dim Cmd As New SqlCommand()
        Cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
            Cmd.Connection = Conn
            Dim tbl As SqlDataReader = Cmd.ExecuteReader

            If tbl.Read Then
                ' A DBNull IdPptoTrabajo becomes 0. IIf returns Object, which is converted to
                ' Int64 on assignment.
                IdPastre = IIf(System.DBNull.Value.Equals(tbl("IdPptoTrabajo")), 0, tbl("IdPptoTrabajo"))

                ' The reader is closed before the connection on both branches, so the connection
                ' is not closed while the reader still holds it.
                tbl.Close()
                Cierra_Coneccion()
            Else
                ' When the obra is not found, the method returns before the dialog opens, and the
                ' filter boxes keep their values.
                IdPastre = 0

                tbl.Close()
                Cierra_Coneccion()

                MsgBox("No encontro Obra.")

                Exit Sub
            End If

            ' The selection dialog reports back only through these globals. Clearing them first
            ' means a dialog closed without a choice leaves area, partida and resource empty.
            VELTEVIK_varstr1 = ""
            VELTEVIK_varstr2 = ""
            VELTEVIK_varstr3 = ""
            VELTEVIK_varnum1 = 0

            ' The dialog reads the obra's IdPptoTrabajo from VELTEVIK_LlaveActual and its mode from
            ' VELTEVIK_AccionActual.
            VELTEVIK_LlaveActual = IdPastre
            VELTEVIK_AccionActual = "Seleccionar"


            Form_A.ShowDialog()

            ' The boxes are overwritten whether or not a choice was made. VELTEVIK_varnum1 is
            ' cleared above but not read here.
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtIdRec.Text = VELTEVIK_varstr3

        End Sub

        ''' <summary>
        ''' Rebinding Grilla2 to DGVBuscar's data means the export receives DGVBuscar's current
        ''' result, with all its columns, rather than Buscar's 25-column copy. Grilla2 keeps that
        ''' binding afterwards.
        ''' </summary>
        Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
            SaveFile.FileName = ""

            Grilla2.DataSource = DGVBuscar.DataSource

            ' FileName is emptied before the dialog, so a cancelled dialog leaves it empty and no
            ' export runs.
            SaveFile.ShowDialog()

            If SaveFile.FileName <> "" Then
                Exportador.Export(Grilla2, SaveFile.FileName)
                MsgBox("Exportacion completa")
            End If
        End Sub

        ''' <summary>
        ''' Builds an Excel workbook cell by cell from DGVBuscar's rows through Office interop. The
        ''' header goes in row 1 and data starts in row 2.
        ''' </summary>
        Private Sub ButtonExportarMasivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportarMasivo.Click

            SaveFile.FileName = ""
            SaveFile.Filter = "Libro de Excel 97-2003|*.xls|Libro de Excel|*.xlsx"

            Grilla2.DataSource = DGVBuscar.DataSource

            SaveFile.ShowDialog()

            If SaveFile.FileName <> "" Then
                Dim obj_excel As Excel._Application = Nothing
                Dim Libro_trabajo As Excel._Workbook = Nothing
                Dim Hoja_trabajo As Excel._Worksheet = Nothing
                Try
                    Cursor = Cursors.WaitCursor

                    ' Starts a new Excel instance hidden. It is shown only after a successful
                    ' save.
                    obj_excel = New Excel.ApplicationClass 'creamos un objeto ApplicationClass llamado obj_excel
                    Libro_trabajo = obj_excel.Workbooks.Add

                    'creamos la hoja de trabajo
                    Hoja_trabajo = Libro_trabajo.Sheets("Hoja1")
                    Hoja_trabajo = Libro_trabajo.ActiveSheet

                    ' Seventeen fixed headers. Each one lines up with the named grid column
                    ' written to the same sheet column in the loop below.
                    Hoja_trabajo.Cells(1, 1) = "Tipo Doc"
                    Hoja_trabajo.Cells(1, 2) = "Nro Doc"
                    Hoja_trabajo.Cells(1, 3) = "Fecha"
                    Hoja_trabajo.Cells(1, 4) = "Codigo Area"
                    Hoja_trabajo.Cells(1, 5) = "Partida"
                    Hoja_trabajo.Cells(1, 6) = "Nombre Partida"
                    Hoja_trabajo.Cells(1, 7) = "Uni Partida"
                    Hoja_trabajo.Cells(1, 8) = "Codigo Rec"
                    Hoja_trabajo.Cells(1, 9) = "Nombre Recurso"
                    Hoja_trabajo.Cells(1, 10) = "Uni_Rec"
                    Hoja_trabajo.Cells(1, 11) = "Grupo Ubic"
                    Hoja_trabajo.Cells(1, 12) = "Ubicacion"
                    Hoja_trabajo.Cells(1, 13) = "Cantidad"
                    Hoja_trabajo.Cells(1, 14) = "Precio"
                    Hoja_trabajo.Cells(1, 15) = "Total"
                    Hoja_trabajo.Cells(1, 16) = "TipoCosto"
                    Hoja_trabajo.Cells(1, 17) = "Notas"


                    ' Grid row i goes to sheet row i + 2. For example, grid row 0 lands in sheet
                    ' row 2, under the header. Every named column, such as tipodoc, Nrodoc and
                    ' TipoCosto, must exist in the grid's current data source.
                    For rowCounter As Integer = 0 To DGVBuscar.Rows.Count - 1

                        Hoja_trabajo.Cells(rowCounter + 2, 1) = DGVBuscar.Rows(rowCounter).Cells("tipodoc").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 2) = DGVBuscar.Rows(rowCounter).Cells("Nrodoc").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 3) = DGVBuscar.Rows(rowCounter).Cells("fecha").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 4) = DGVBuscar.Rows(rowCounter).Cells("CodigoArea").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 5) = DGVBuscar.Rows(rowCounter).Cells("Partida").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 6) = DGVBuscar.Rows(rowCounter).Cells("NombrePartida").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 7) = DGVBuscar.Rows(rowCounter).Cells("UniPartida").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 8) = DGVBuscar.Rows(rowCounter).Cells("CodigoRec").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 9) = DGVBuscar.Rows(rowCounter).Cells("NombreRecurso").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 10) = DGVBuscar.Rows(rowCounter).Cells("Uni_Rec").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 11) = DGVBuscar.Rows(rowCounter).Cells("GrupoUbic").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 12) = DGVBuscar.Rows(rowCounter).Cells("Ubicacion").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 13) = DGVBuscar.Rows(rowCounter).Cells("Cantidad").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 14) = DGVBuscar.Rows(rowCounter).Cells("Precio").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 15) = DGVBuscar.Rows(rowCounter).Cells("Total").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 16) = DGVBuscar.Rows(rowCounter).Cells("TipoCosto").Value.ToString
                        Hoja_trabajo.Cells(rowCounter + 2, 17) = DGVBuscar.Rows(rowCounter).Cells("Notas").Value.ToString

                    Next

                    ' The extension test picks the file format. ".xls" in any letter case saves as
                    ' Excel 97-2003 (xlExcel8), and any other extension saves as an Open XML
                    ' workbook.
                    Libro_trabajo.SaveAs(SaveFile.FileName, IIf(IO.Path.GetExtension(SaveFile.FileName) = ".xls", Excel.XlFileFormat.xlExcel8, Excel.XlFileFormat.xlOpenXMLWorkbook))

                    MsgBox("Proceso Terminado.")


                    'cambiemos la opcion de visible a true para que nos muestre la aplicacion de excel
                    obj_excel.Visible = True

                    obj_excel = Nothing
                    Libro_trabajo = Nothing
                    Hoja_trabajo = Nothing

                    FileClose(1)
                    GC.Collect()
                Catch ex As Exception
                    MsgBox("Error durante la exportacion :" & ex.Message.ToString)
                    ' An export that fails midway closes the hidden spreadsheet instead of leaving
                    ' it running.
                    If Libro_trabajo IsNot Nothing Then Libro_trabajo.Close(False)
                    If obj_excel IsNot Nothing Then obj_excel.Quit()
                Finally
                    ' The cursor is reset on success and failure alike.
                    Cursor = Cursors.Default
                End Try

            End If

        End Sub

    End Class
