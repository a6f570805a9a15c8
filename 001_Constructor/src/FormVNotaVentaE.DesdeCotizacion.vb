' Event handlers for a sales-note form that clear the resource grid selection, pick a contact and
' create a sales note from an approved quote. Lookup dialogs return their choice through shared
' VELTEVIK_ variables, which are reset before each dialog opens and read after it closes. Creating
' from a quote first checks that the form holds no note and that the chosen quote has none, then
' saves and reloads the form.
Imports System.Data.SqlClient
Imports System.Data
Imports System
Imports System.Windows.Forms
Imports System.Object
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports Infragistics.Win
Imports rdogen_Module
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form

#Region "Eventos-Compartidos"

    ''' <summary>
    ''' Clears the Sel flag on every grid row and restores the white background, undoing any
    ''' selection highlight.
    ''' </summary>
    Private Sub ButtonDSel_Click(sender As Object, e As EventArgs) Handles ButtonDSel.Click
        Dim i As Integer
        For i = 0 To DGVRecursos.RowCount - 1
            DGVRecursos.Item("Sel", i).Value = False
            DGVRecursos.Rows(i).DefaultCellStyle.BackColor = Color.White
        Next i
    End Sub

    Private Sub ButtonAyudaDP_Click(sender As Object, e As EventArgs) Handles ButtonAyudaDP.Click
        Dim FCelular As New FormBPersonasSucursal
        ' The results are zeroed first so that closing the dialog without a pick copies 0 and an
        ' empty name into the fields.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        FCelular.ShowDialog()
        txtNumDD.Text = VELTEVIK_varnum1
        txtNombreDD.Text = VELTEVIK_varstr3
    End Sub

    Private Sub btndesdecotiza_Click(sender As Object, e As EventArgs) Handles btndesdecotiza.Click
        ' A positive header id means a note is already loaded, so no second one is created.
        If Val(TxtIdOCabeza.Text) > 0 Then
            MsgBox("Nota de Venta ya se encuentra creada.")
            Exit Sub
        End If
        Dim FBProducto As New FormVCotizacionB
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        FBProducto.MOD_AccionActual = "Seleccionar"
        FBProducto.ComboObraEnabled = True
        FBProducto.ShowDialog()
        ' A zero after the dialog means no quote was chosen.
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        If ExisteNV(VELTEVIK_varnum1) <> 0 Then
            MsgBox("La Cotización seleccionada ya tiene Nota de Venta.")
            Exit Sub
        End If

        GrabarDesdeCotizacion(CLng(VELTEVIK_varnum1))
        ' The reset runs before Inicia_campos and Llena_Campos so the reload uses the new values.
        KeyBuscar = 0
        nFlete = 0
        WModif_Detalle = True
        Inicia_campos()
        Llena_Campos()
        LLenarActivos()
    End Sub

#End Region


#Region "Eventos-Funciones"

    ''' <summary>
    ''' Runs the line-state stored procedure for the current client and company, showing any error
    ''' in a message box and closing the connection in every case.
    ''' </summary>
    Private Sub Corrige_EstadoLinea()


        Try
            Abre_Coneccion(False)
            Dim Entrega As New SqlCommand("TORVEREX_Ventaocdetalle_CorrigeEstadoLinea", Conn)
            Entrega.CommandType = CommandType.StoredProcedure
            Entrega.CommandTimeout = 15000

            Dim Parameter As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Parameter.Value = VELTEVIK_Cliente
            Entrega.Parameters.Add(Parameter)

            Parameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Parameter.Value = VELTEVIK_Empresa
            Entrega.Parameters.Add(Parameter)

            ' No rows are read from the reader; the call only runs the procedure.
            Entrega.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub


    ''' <summary>
    ''' Returns idOCabeza of the approved quote with this id, or 0 when no approved row matches or
    ''' the column is null.
    ''' </summary>
    Private Function ExisteNV(ByVal idcotizacion As String) As Long
        Dim idnv As Long = 0
        Abre_Coneccion(False)
        Dim sqlcmd As SqlCommand = New SqlCommand
        sqlcmd.CommandText = "SELECT ISNULL(idOCabeza,0) as idNV FROM VentaCotizacionCab WHERE estadoaprobado='Aprobado' and IdCotizacion=@idcotizacion"
        sqlcmd.Parameters.AddWithValue("@idcotizacion", idcotizacion)
        sqlcmd.Connection = Conn
        Dim dr_nv As SqlDataReader
        dr_nv = sqlcmd.ExecuteReader()
        If dr_nv.Read() Then
            idnv = IIf(DBNull.Value.Equals(dr_nv("idNV")) = True, 0, dr_nv("idNV"))
        End If
        dr_nv.Close()
        Cierra_Coneccion()
        Return idnv
    End Function
#End Region

End Class
