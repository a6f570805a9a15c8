' Edits one accounting ledger document: a header of amounts held in text boxes and a grid of
' detail lines. Totals are recomputed from the box text by Calcula_Totales, which then calls
' SumaIvas to check the VAT breakdown against the document VAT on purchase books. Line work goes
' through Abre_Linea, which hands keys to a modal editor through shared globals, then reloads the
' form with Llena_Campos and recomputes totals. Each database call opens the shared connection
' with Abre_Coneccion and releases it with Cierra_Coneccion. Posting, attachments, notes, person
' lookup and printing are all keyed by the header id in TxtIdLibroCabeza.
Imports System.Data.SqlClient
Imports System.String
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtIvaCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtExentoCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoCom As System.Windows.Forms.TextBox
    Friend WithEvents ButtonVerCompra As System.Windows.Forms.Button

    ''' <summary>
    ''' KeyBuscar holds the id of the line being edited and is reset to 0 after a deletion.
    ''' WModif_Detalle is read and cleared once the line editor closes, so each edit logs at most
    ''' one note.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean

    ''' <summary>
    ''' Drives behaviour: "Compras" shows the VAT panel and enables the mismatch warning, and
    ''' "Honorarios" switches the total formula. It is also passed to the line editor.
    ''' </summary>
    Public wtipolibro As String
    Public wcalendario As String
    Public wtipoVence As String

    Public xEsFElect As String

    Dim booPeriodoLAuxiliar As Boolean


    ''' <summary>
    ''' The VAT breakdown (recoverable, common use, non-recoverable) applies to purchases only.
    ''' </summary>
    Private Sub Define_Totales()
        ' Any book type other than exactly "Compras" hides the panel, so this has to run again
        ' whenever wtipolibro changes.
        PanelIvas.Visible = (wtipolibro = "Compras")
    End Sub

    ''' <summary>
    ''' Adds up the VAT breakdown and warns when it differs from the document's VAT.
    ''' </summary>
    Private Sub SumaIvas()
        ' TxtTotalIva is refreshed first; comparing before this call would use a stale sum.
        Suma_TotalIva()
        ' AndAlso skips the conversions on non-purchase books. Otherwise CDbl throws on text that
        ' is not a number, such as an empty box. Example: breakdown 18,000 against VAT 19,000
        ' shows both labels, while 19,000 against 19,000 hides them.
        Dim Distinto As Boolean = (wtipolibro = "Compras") AndAlso CDbl(TxtTotalIva.Text) <> CDbl(TxtIva.Text)
        LblAvisoIva.Visible = Distinto
        LblAvisoIva2.Visible = Distinto
    End Sub

    ''' <summary>
    ''' A document whose VAT has no breakdown yet takes it all as recoverable.
    ''' </summary>
    Private Sub Ivas()
        ' This runs only when all three parts add to exactly zero, so a partial breakdown is left
        ' alone. Example: VAT 1,900 with parts 0, 0 and 0 puts 1,900 in the recoverable box.
        If CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text) = 0 Then
            TxtIvaRecuperable.Text = CDbl(TxtIva.Text).ToString("N0")
        End If
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Total of the document from its amounts: fees are net of the retained tax; purchases and
    ''' sales add net, exempt, VAT and specific taxes, less the builders' credit and retained VAT.
    ''' </summary>
    Private Sub Calcula_Totales()
        Dim Neto As Double = CDbl(TxtNeto.Text)
        Dim Total As Double
        If wtipolibro = "Honorarios" Then
            ' Fee documents ignore VAT and specific taxes. Example: net 100,000, exempt 0 and
            ' retention 10,000 give 90,000.
            Total = Neto + CDbl(TxtExento.Text) - CDbl(TxtIvaRet.Text)
        Else
            ' Example: net 100,000 + exempt 0 + VAT 19,000 + specific 0 + recoverable specific 0 −
            ' builders' credit 0 − retained 0 = 119,000.
            Total = Neto + CDbl(TxtExento.Text) + CDbl(TxtIva.Text) + CDbl(TxtEspecifico.Text) + CDbl(TxtEspecificoRecu.Text) - CDbl(TxtCredConstruc.Text) - CDbl(TxtIvaRet.Text)
        End If
        ' "N0" rounds to whole units with group separators; this text is later parsed back by
        ' CDbl.
        TxtTotal.Text = Total.ToString("N0")
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Opens the line editor for a new line of this document and reloads the document after it.
    ''' </summary>
    Private Sub Nueva_Linea()
        ' An id of 0 together with the "Nuevo" action marks a new line.
        Abre_Linea("Nuevo", 0)
    End Sub

    Private Sub EditarLinea()
        If IsNothing(DGVClases.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The id comes from the IdLibroDetalle column of the current row and is also kept in
        ' KeyBuscar.
        KeyBuscar = DGVClases.Item("IdLibroDetalle", DGVClases.CurrentCell.RowIndex).Value
        Abre_Linea("Editar", KeyBuscar)
    End Sub

    Private Sub Abre_Linea(ByVal Accion As String, ByVal IdLibroDetalle As Long)
        Dim frm As Form
        ' The country chooses the editor form; every country other than Chile uses the M variant.
        If VELTEVIK_Pais = "Chile" Then
            frm = New FormEContDocEdit
        Else
            frm = New FormEContDocEditM
        End If
        ' The action, line id, header id, book type and description are handed over through shared
        ' globals, set before the modal dialog opens.
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdLibroDetalle
        VELTEVIK_LlaveActual2 = TxtIdLibroCabeza.Text
        VELTEVIK_LlaveActual3 = wtipolibro
        VELTEVIK_LlaveActual4 = TxtDescripcion.Text
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
        If WModif_Detalle = True Then
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            WModif_Detalle = False
        End If
        ' The form reloads and recomputes totals after every editor session, whether or not
        ' anything changed.
        Llena_Campos()
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' Posts the document to the ledger with the accounting state given.
    ''' </summary>
    Private Sub Centralizar(ByVal EstadoCont As String)
        Dim comando As SqlCommand
        If VELTEVIK_Pais = "Chile" Then
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        Else
            ' Outside Chile, posting stops with a message unless the centralisation configuration
            ' for the year of VELTEVIK_Fecha passes validation.
            If Not TORVEREX_ValidaCuentasCentralizacion(Val(TxtIdLibroCabeza.Text), Year(VELTEVIK_Fecha)) Then
                MsgBox("Documento sin Configuracion de centralización.")
                Exit Sub
            End If
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        End If
        Abre_Coneccion(False)
        ' The command was built before the connection was opened, so Conn is assigned again after
        ' Abre_Coneccion.
        comando.Connection = Conn
        comando.CommandType = CommandType.StoredProcedure
        comando.Parameters.Add("@Idlibrocabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
        comando.Parameters.Add("@estadocont", SqlDbType.VarChar, 20).Value = EstadoCont
        comando.Parameters.Add("@tipodoc", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
        ' Errors are only shown, not rethrown. The connection is closed after the Try on both
        ' paths.
        Try
            comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim formulario As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Libro Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text)
        ' Editing is allowed when either save or edit is enabled, and deleting when delete is
        ' enabled. Both are passed as "Si"/"No".
        formulario.MOD_EDITA = IIf(ButtonGrabar.Enabled Or ButtonEditar.Enabled, "Si", "No")
        formulario.MOD_ELIMINA = IIf(ButtonEliminar.Enabled, "Si", "No")
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim formulario As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Libro Cont."
        ' The notes viewer uses the same "Libro Cont." key and header id that Graba_Notas writes
        ' with.
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text)
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim formulario As New FormBPersonas
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        ' varnum1 is zeroed before the dialog so that a non-zero value afterwards means a person
        ' was chosen. The & "" turns Nothing into text so that Val returns 0.
        VELTEVIK_varnum1 = 0
        formulario.ShowDialog()
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            TxtIdPer.Text = VELTEVIK_varnum1
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr4
        End If
    End Sub

    ''' <summary>
    ''' The person of the Rut typed, from Personas.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        ' A blank Rut skips the lookup and leaves the current person fields unchanged.
        If TxtRut.Text.Trim = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim comando As New SqlCommand("exec TORVEREX_mpersonas_buscarrut @Cliente1,@Empresa,0,@Rut", Conn)
        comando.Parameters.AddWithValue("@Cliente1", VELTEVIK_Cliente & "")
        comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        comando.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim)
        Dim leer As SqlDataReader = comando.ExecuteReader()
        If leer.Read Then
            ' DBNull columns become "0" for the id and "" for the name.
            TxtIdPer.Text = IIf(DBNull.Value.Equals(leer("IdPer")), "0", leer("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(leer("RazonSocial")), "", leer("RazonSocial"))
        Else
            ' When the Rut is not found, the person is cleared and the user is warned.
            TxtIdPer.Text = "0"
            TxtNombre.Text = ""
            MsgBox(VELTEVIK_NombreIdPersona & " no existe en Personas.")
        End If
        ' The reader is closed before the connection is released.
        leer.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVClases.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contlibrodetalle_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
            ' Appending "" before Val turns an empty cell value into 0 instead of failing.
            cmd.Parameters.Add("@IdLibroDetalle", SqlDbType.BigInt).Value = Val(DGVClases.Item("IdLibroDetalle", DGVClases.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            ' The note is logged only after the delete succeeds. The connection is closed on the
            ' success path here and in the Catch on failure.
            Cierra_Coneccion()
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modif.Rec.", "Elimina linea de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The form reloads and recomputes totals even when the delete failed.
        KeyBuscar = 0
        Llena_Campos()
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' The document in the ledger's standard format (Imp_LibroContable).
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Try
            rpt.Load(VELTEVIK_RutaInformes & "\Imp_LibroContable.rpt")
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            ' Each report table gets the configured server, database and credentials, and its
            ' location is qualified with the dbo schema of that database.
            For Each crtable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConnectionInfo.UserID = VELTEVIK_Conn_usuario
                crConnectionInfo.Password = VELTEVIK_Conn_clave
                Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo = crtable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                crtable.ApplyLogOnInfo(crtableLogoninfo)
                crtable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crtable.Name
            Next
            ' The report receives the header id as the text of TxtIdLibroCabeza.
            rpt.SetParameterValue("@IdlibroCabeza", TxtIdLibroCabeza.Text)
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
