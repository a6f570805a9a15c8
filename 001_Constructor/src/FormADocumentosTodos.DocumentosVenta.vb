' Option Compare Text makes every = string test in this file case-insensitive, including the
' approver-name checks and the grid column-name checks. The partial class adds row actions on the
' DGVBuscar search grid. Each action reads the current row into the shared VELTEVIK_ fields and
' KeyBuscar, opens a modal edit dialog, then reloads the list with the matching Buscar_ call.
' Aprobar_NV records the current user's approval of a sales note, saves all four approver slots
' through a stored procedure, then updates the header status and emails the approvers. The
' CellFormatting handler shows money columns with VELTEVIK_DecimalesMoneda decimals.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The user's approval date goes into the first of the four approver slots whose user matches.
    ''' The four users and four dates are then saved, the list is reloaded, the header status is
    ''' changed and an email is sent.
    ''' </summary>
    Private Sub Aprobar_NV()
        ' Every action here needs a current cell that is also selected. Without one, the method
        ' does nothing and gives no message.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' The slots are tested in order 1 to 4. If the same user sits in two slots, only
                ' the first gets a date. The comparison ignores case, so "ana" matches "ANA".
                If DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    ' The short date is text in the current culture's pattern. It is written into
                    ' the grid cell, and that cell is later sent as the VarChar(10) @fecha1.
                    DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                ElseIf DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                Else
                    ' This exit comes before any grid change or database call, so a user in none
                    ' of the slots leaves nothing modified.
                    MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
                    Exit Sub
                End If

                ' The row key is turned into text and then into a Long. The same value is passed
                ' as @nrodoc, and to the header and email calls below.
                Dim Llave As Long = (DGVBuscar("idadmin", DGVBuscar.CurrentCell.RowIndex).Value.ToString())
                ' These values are read before the Try, whose Buscar_NV call reloads the grid. The
                ' header and email calls then still use the row that was approved.
                Dim LlaveOC As String = DGVBuscar("NroOCObra", DGVBuscar.CurrentCell.RowIndex).Value
                Dim LlaveObra As String = DGVBuscar("Obra", DGVBuscar.CurrentCell.RowIndex).Value
                'Graba Estado y fecha de aprobacion
                Try
                    ' The command uses the shared Conn that this call opens, and Cierra_Coneccion
                    ' closes it after the procedure runs.
                    Abre_Coneccion(False)
                    Dim Cmd2 As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    Cmd2.CommandType = CommandType.StoredProcedure
                    ' CommandTimeout is in seconds, so this allows up to 5000 seconds.
                    Cmd2.CommandTimeout = 5000
                    Dim Param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    Param1.Value = VELTEVIK_Cliente
                    Cmd2.Parameters.Add(Param1)
                    Dim Param11 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    Param11.Value = VELTEVIK_Empresa
                    Cmd2.Parameters.Add(Param11)
                    Dim Param16 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' The same fixed document type text is passed again to
                    ' Cambia_Estado_CabezaForm1 and Envia_Email_Aprobadores.
                    Param16.Value = "Nota de Venta"
                    Cmd2.Parameters.Add(Param16)
                    Dim Param19 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    Param19.Value = Llave
                    Cmd2.Parameters.Add(Param19)
                    Dim Param2 As New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    ' All four users and dates are sent, not only the slot just set. The procedure
                    ' gets the row's whole approval state, including the date written above.
                    Param2.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param2)
                    Dim Param3 As New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    Param3.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param3)
                    Dim Param4 As New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    Param4.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param4)
                    Dim Param5 As New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    Param5.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param5)
                    Dim Param6 As New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    Param6.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param6)
                    Dim Param7 As New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    Param7.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param7)
                    Dim Param8 As New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    Param8.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param8)
                    Dim Param9 As New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    Param9.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    Cmd2.Parameters.Add(Param9)

                    ' The procedure is run through ExecuteReader. No rows are read back before the
                    ' connection is closed and the list reloaded.
                    Cmd2.ExecuteReader()
                    Cierra_Coneccion()
                    Buscar_NV()
                Catch ex As Exception
                    ' Any failure while opening, running or reloading shows the full exception
                    ' text and exits. The header status and emails are then skipped.
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' The header gets aEstadoAprobado(2) after every successful save by any approver,
                ' whether or not the other Fecha slots are filled.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, LlaveObra, "Nota de Venta", Llave, aEstadoAprobado(2), "Nota de Venta", LlaveOC)
                'Envio de correo avisando de estado de aprobacion a todos los aprobadores
                Envia_Email_Aprobadores(LlaveObra, "Nota de Venta", "Nota de Venta", LlaveOC, Llave)
            End If
        End If
    End Sub


    Private Sub Editar_Admin()
        ' The dialog is created before the selection check, so it is built even when no row is
        ' selected.
        Dim Editar As New FormVIAdminE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' The shared VELTEVIK_ fields are set before the modal ShowDialog. The Buscar_ reload
                ' after it runs only once the dialog closes.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "AdminVI"
                ' KeyBuscar gets the same IdAdmin value as VELTEVIK_LlaveActual.
                KeyBuscar = (DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_Admin()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A reservation edit passes the name, person id, Rut and both amounts in VELTEVIK_LlaveActual3
    ''' to 7. The row's Total goes in the dialog's Tag.
    ''' </summary>
    Private Sub Editar_Reserva()
        Dim Editar As New FormVIReservaE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Reserva"
                VELTEVIK_LlaveActual3 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVBuscar("idPer", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVBuscar("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual = DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual6 = DGVBuscar("MontoPie", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual7 = DGVBuscar("MontoReserva", DGVBuscar.CurrentCell.RowIndex).Value

                KeyBuscar = (DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.Tag = DGVBuscar("Total", DGVBuscar.CurrentCell.RowIndex).Value
                Editar.ShowDialog()
                Buscar_Reserva()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A financing edit passes values two ways: through shared fields and by filling the dialog's
    ''' text boxes before it is shown.
    ''' </summary>
    Private Sub Editar_Finaciamiento()
        Dim Editar As New FormVIFinanciamientoE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Financiamiento"
                VELTEVIK_LlaveActual3 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVBuscar("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVBuscar("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                ' This form puts the admin key in VELTEVIK_LlaveActual8, not VELTEVIK_LlaveActual, and puts
                ' the financing number in VELTEVIK_LlaveActual9.
                VELTEVIK_LlaveActual8 = DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual9 = DGVBuscar("Numero", DGVBuscar.CurrentCell.RowIndex).Value

                ' Total is set both in VELTEVIK_varnum1 and in the dialog's TxtTotal box.
                VELTEVIK_varnum1 = DGVBuscar("Total", DGVBuscar.CurrentCell.RowIndex).Value
                Editar.txtMontoPie.Text = DGVBuscar("MontoPie", DGVBuscar.CurrentCell.RowIndex).Value
                Editar.txtMontoReserva.Text = DGVBuscar("MontoReserva", DGVBuscar.CurrentCell.RowIndex).Value
                Editar.TxtTotal.Text = DGVBuscar("Total", DGVBuscar.CurrentCell.RowIndex).Value

                KeyBuscar = (DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_Financiamiento()
            End If
        End If
    End Sub
    ''' <summary>
    ''' VELTEVIK_LlaveActual3 to 5 are set to empty strings, so values left by an earlier
    ''' reservation or financing edit do not carry over. KeyBuscar is not set in this method.
    ''' </summary>
    Private Sub Editar_Promesa()
        Dim Editar As New FormVIPromesaE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Promesa"
                VELTEVIK_LlaveActual3 = ""
                VELTEVIK_LlaveActual4 = ""
                VELTEVIK_LlaveActual5 = ""
                VELTEVIK_LlaveActual = DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value

                Editar.ShowDialog()
                Buscar_Promesa()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like the promise edit, this clears VELTEVIK_LlaveActual3 to 5 and leaves KeyBuscar as it
    ''' was.
    ''' </summary>
    Private Sub Editar_Escritura()
        Dim Editar As New FormVIEscrituraE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Escritura"
                VELTEVIK_LlaveActual3 = ""
                VELTEVIK_LlaveActual4 = ""
                VELTEVIK_LlaveActual5 = ""
                VELTEVIK_LlaveActual = DGVBuscar("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value

                Editar.ShowDialog()
                Buscar_Escritura()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Quotes are keyed by the IdCot column, not IdAdmin.
    ''' </summary>
    Private Sub Editar_Cotizacion()
        Dim Editar As New FormVICotizacionE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Cotizacion"
                VELTEVIK_LlaveActual = DGVBuscar("IdCot", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = (DGVBuscar("IdCot", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_Cotizacion()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Projects are keyed by the IdDocumento column.
    ''' </summary>
    Private Sub Editar_Proyecto()
        Dim Editar As New FormVIProyectoE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Proyecto"
                VELTEVIK_LlaveActual = DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = (DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_Proyecto()
            End If
        End If
    End Sub
    Private Sub Editar_Producto()
        ' Products open the project dialog. Only VELTEVIK_LlaveActual2 = "Producto" sets them apart,
        ' and the project list is what gets reloaded.
        Dim Editar As New FormVIProyectoE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = "Producto"
                VELTEVIK_LlaveActual = DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = (DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_Proyecto()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The grid raises this for each cell it formats. Only the listed money and number columns are
    ''' changed; other cells keep the grid's default formatting.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        Dim sColumna As String = DGVBuscar.Columns(e.ColumnIndex).Name

        ' A value that CDbl cannot convert throws into the empty Catch, so that cell shows its raw
        ' value.
        Try
            If sColumna = "Total" Or sColumna = "Pagado" Or sColumna = "TotalReal" Or sColumna = "Numero" Or sColumna = "MontoPie" Or sColumna = "MontoReserva" Or sColumna = "MontoReserva" Then
                If IsDBNull(e.Value) = False Or e.Value.ToString <> "" Then
                    ' This builds a standard numeric format from the currency decimals. With
                    ' VELTEVIK_DecimalesMoneda = 2, 1234.5 becomes "1,234.50" in a culture that uses
                    ' comma grouping.
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    ' Setting FormattingApplied tells the grid to use the string above as it
                    ' stands, with no further formatting.
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This edit sets neither VELTEVIK_LlaveActual2 nor KeyBuscar's companion fields.
    ''' VELTEVIK_LlaveActual2 keeps whatever an earlier action put there. The note is keyed by the
    ''' idadmin column.
    ''' </summary>
    Private Sub Editar_Notaventa()
        Dim Editar As New FormVNotaVentaE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"

                VELTEVIK_LlaveActual = DGVBuscar("idadmin", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = (DGVBuscar("idadmin", DGVBuscar.CurrentCell.RowIndex).Value)
                Editar.ShowDialog()
                Buscar_NV()
            End If
        End If
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

End Class
