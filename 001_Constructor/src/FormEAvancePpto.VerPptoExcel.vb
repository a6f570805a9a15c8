' Runs the button actions of the work-progress form. Two buttons look up the latest budget id of
' the work selected in the shared VELTEVIK_ globals and open FormEPresupuesto in edit mode. Two
' more run stored procedures on the progress id in TxtIdAvance. Export goes from
' CREAR_ARCHIVO_EXCEL through GeneraNominaPagoExcel and GetData: it loads rows filtered by the
' selected partida and area, binds them to Grilla and has Exportador write the grid to the chosen
' file. Each database step opens the shared Conn with Abre_Coneccion and releases it with
' Cierra_Coneccion.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

#Region "Propiedades"

#End Region

#Region "Botones Menu"

    ''' <summary>
    ''' Opens the original budget from the IdPpto column of the first row returned for the current
    ''' client, company and work. A DBNull id becomes 0, and that 0 is still passed to
    ''' Valida_UsuarioObra.
    ''' </summary>
    Private Sub ButtonVerPptoO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoO.Click
        'Busca ultimo presupuesto
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        ' Appending "" turns a Nothing global into an empty string, so AddWithValue always
        ' receives a value.
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Cmm.Connection = Conn
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        'Recupera Llave Maxima
        Dim LlaveMax As Long
        ' Both branches close the reader before closing the connection, so the shared Conn is
        ' released before any message or dialog appears.
        If Rs.Read Then
            LlaveMax = IIf(DBNull.Value.Equals(Rs("IdPpto")), 0, Rs("IdPpto"))  'Recupera Llave Maxima
            Rs.Close()
            Cierra_Coneccion()
        Else
            Rs.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        If Valida_UsuarioObra(LlaveMax) = True Then
            Dim f As New FormEPresupuesto
            ' The action and key are placed in globals before ShowDialog, so they are set for the
            ' whole time the modal budget form runs.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = LlaveMax
            f.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as ButtonVerPptoO_Click, but it takes the key from the IdPptoTrabajo column
    ''' instead of IdPpto.
    ''' </summary>
    Private Sub ButtonVerPptoW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoW.Click
        'Busca ultimo presupuesto
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Cmm.Connection = Conn
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        'Recupera Llave Maxima
        Dim LlaveMax As Long
        If Rs.Read Then
            LlaveMax = IIf(DBNull.Value.Equals(Rs("IdPptoTrabajo")), 0, Rs("IdPptoTrabajo"))  'Recupera Llave Maxima
            Rs.Close()
            Cierra_Coneccion()
        Else
            Rs.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        If Valida_UsuarioObra(LlaveMax) = True Then
            Dim f As New FormEPresupuesto
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = LlaveMax
            f.ShowDialog()
        End If
    End Sub

    Private Sub ButtonCargarAvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCargarAvance.Click
        ' Answering No returns before any connection is opened.
        If MsgBox("¿ Recuperar último avance ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand
            Cmm.CommandText = "exec TORVEREX_obraavancedet_RecuperaAvanceManual @IdAvance"
            Cmm.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
            ' CommandTimeout is in seconds, so 15000 allows about 4.2 hours (15000 / 3600).
            Cmm.CommandTimeout = 15000
            Cmm.Connection = Conn
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            MsgBox(ex.Message)
            Exit Sub
        End Try

        MsgBox("Ultimo Avance Recuperado.")
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        If MsgBox("¿ Duplicar avance actual ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_obraavance_Duplicar @IdAvance"
        Cmm.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
        Cmm.Connection = Conn
        Cmm.CommandTimeout = 15000
        Cmm.ExecuteNonQuery()
        Cierra_Coneccion()

        MsgBox("Avance Duplicado.")
        ' Activa_Campos(2) runs only after the duplicate procedure has returned.
        Activa_Campos(2)
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form gets this form's name through VELTEVIK_LlaveActual, the same global that
        ' carries budget keys above, and it opens without blocking.
        VELTEVIK_LlaveActual = "FormEAvancePpto"
        f.Show()
    End Sub

#End Region

#Region "Exportador"
    Private Sub CREAR_ARCHIVO_EXCEL()
        ' Clearing FileName first means that cancelling the dialog leaves it empty, so no export
        ' runs.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If Not SaveFile.FileName = "" Then
            GeneraNominaPagoExcel()
        End If

    End Sub

    Private Sub GeneraNominaPagoExcel()
        Dim Tabla As New DataTable
        Dim FormRpt As New DocusPrev
        Dim vString As String = String.Empty
        Dim bsSourceNomina As New BindingSource
        Try
            Me.Cursor = Cursors.WaitCursor
            ' GetData handles its own errors, so a failed query yields an empty table and ends at
            ' the no-data message below.
            Tabla = GetData()
            bsSourceNomina.DataSource = Tabla
            ' Exit Sub inside Try still runs Finally, so the cursor is restored.
            If Tabla.Rows.Count = 0 Then
                MessageBox.Show("No existen datos para generar Nomina de pago")
                Exit Sub
            End If

            Grilla.DataSource = bsSourceNomina.DataSource
            Cierra_Coneccion()

            ' Exportador reads from the grid, not the table, which is why Grilla is bound first.
            Exportador.Export(Grilla, SaveFile.FileName)

            MsgBox("Finalizo Generacion de Archivo.")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function GetData() As System.Data.DataTable

        Dim Tabla As New DataTable
        Dim FormRpt As New DocusPrev

        Try
            Me.Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)
            Dim SQL0 As String = "exec TORVEREX_obraavancedet_Excel @IdAvance,@Partida,@Area"

            Dim Adap As New SqlDataAdapter(SQL0, Conn)
            Adap.SelectCommand.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
            ' An empty selection is sent as an empty string rather than Nothing.
            Adap.SelectCommand.Parameters.AddWithValue("@Partida", ListBPartida.SelectedValue & "")
            Adap.SelectCommand.Parameters.AddWithValue("@Area", ListBArea.SelectedValue & "")
            ' Fill opens no connection of its own here, because Abre_Coneccion already opened
            ' Conn.
            Adap.Fill(Tabla)

            Cierra_Coneccion()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Return Tabla
    End Function

    Private Sub btnExportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarExcel.Click
        CREAR_ARCHIVO_EXCEL()
    End Sub

#End Region

End Class
