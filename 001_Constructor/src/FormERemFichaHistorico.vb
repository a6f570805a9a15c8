Imports System.Data
Imports System.Windows.Forms.DataGridView
Imports System.Data.SqlClient
Public Class FormERemFichaHistorico
    Public Rut As String
    Public Sub New(ByVal id)
        MyBase.New()
        'Llamada necesaria para el diseñador.
        InitializeComponent()
        ' The untyped id is stored as the @Rut value for both searches.
        Rut = id
    End Sub
    Private Sub FormERemFichaHistorico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Dts As DataTable
            Dim Dta As SqlDataAdapter
            Dim Cmd As SqlCommand

            Abre_Coneccion(False)
            '================================ BUSCA FICHAS POR CAUSALES DE FINIQUITO =============================================
            Cmd = New SqlCommand("TORVEREX_Rem_FiniquitoHistorico", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            '---------------- ASIGNA VALOR A LOS PARAMETROS ---------------
            Cmd.Parameters.AddWithValue("@Rut", Rut).SqlDbType = SqlDbType.VarChar
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            Cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            '---------------- EJECUTA EL COMANDO --------------------------
            Dts = New DataTable
            Dta = New SqlDataAdapter(Cmd)
            Dta.Fill(Dts)
            dgvCausalesFiniquito.DataSource = Dts
            Cierra_Coneccion()

            '------------ DATAGRID HISTORICO -------------------------------

            '------------ ABRE LA CONECCION --------------------------
            Abre_Coneccion(False)
            '------- PREPARA EL COMANDO Y SUS PARAMETROS ---------------
            Cmd = New SqlCommand("TORVEREX_Rem_HistoricoFichas", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            '---------------- ASIGNA VALOR A LOS PARAMETROS ---------------
            Cmd.Parameters.AddWithValue("@Rut", Rut).SqlDbType = SqlDbType.VarChar
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            Cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            '---------------- EJECUTA EL COMANDO --------------------------
            Dts = New DataTable
            Dta = New SqlDataAdapter(Cmd)
            Dta.Fill(Dts)
            dgvHistoricoFichas.DataSource = Dts
            ' IdFicha is hidden but stays in the grid, because the import and view actions read
            ' the record key from it.
            dgvHistoricoFichas.Columns("IdFicha").Visible = False
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MessageBox.Show(ex.Message, "Importante", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This runs after both grids are bound. If anything above throws, the error is shown
        ' and the buttons are set from whatever the grids hold.
        Inicia_Campos()
      
    End Sub

    Private Sub BuscaFicha(ByVal NFicha As String, ByVal Cresultado As String)
        Dim Dts As DataTable = New DataTable

        Try
            Abre_Coneccion(False)
            '------- PREPARA EL COMANDO Y SUS PARAMETROS ---------------
            Dim Cmd As SqlCommand = New SqlCommand("TORVEREX_RemFicha_Buscar_SegunFiniquito", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.AddWithValue("@NumFicha", NFicha).SqlDbType = SqlDbType.VarChar
            Cmd.Parameters.AddWithValue("@CResultados", Cresultado).SqlDbType = SqlDbType.VarChar
            Dim Dta As SqlDataAdapter = New SqlDataAdapter(Cmd)
            Dta.Fill(Dts)
            If Dts.Rows.Count > 0 Then
                ' The first column of the first returned row is taken as the record key. When no
                ' row comes back, VELTEVIK_LlaveActual keeps whatever value it already held.
                VELTEVIK_LlaveActual = Dts.Rows(0)(0)
            End If

        Catch ex As Exception
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub dgvHistoricoFichas_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHistoricoFichas.CellContentDoubleClick
        ' Importing returns the chosen IdFicha through VELTEVIK_LlaveActual and closes with
        ' DialogResult OK. The prompt reads the "NºFicha" column, so the history procedure must
        ' return a column with that exact name.
        If MessageBox.Show("Está seguro de importar la ficha Nº " & dgvHistoricoFichas.CurrentRow.Cells("NºFicha").Value, "Importante", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            VELTEVIK_LlaveActual = dgvHistoricoFichas.CurrentRow.Cells("IdFicha").Value
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
         
        End If
    End Sub

    Private Sub btnSeleccionarFichaHistorica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionarFichaHistorica.Click
        If dgvHistoricoFichas.Rows.Count > 0 Then
            Dim FrmFicha As New FormERemFicha
            ' The key is assigned before ShowDialog so it is already set while the record form is
            ' open.
            VELTEVIK_LlaveActual = dgvHistoricoFichas.CurrentRow.Cells("IdFicha").Value
            FrmFicha.ShowDialog()
        End If
    End Sub

    Private Sub btnSeleccionarFichaCausales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionarFichaCausales.Click
        If dgvCausalesFiniquito.Rows.Count > 0 Then
            ' The finiquito procedure must return columns named Numero_ficha and centro_resultado
            ' for this lookup.
            VELTEVIK_LlaveActual = Nothing
            BuscaFicha(dgvCausalesFiniquito.CurrentRow.Cells("Numero_ficha").Value, dgvCausalesFiniquito.CurrentRow.Cells("centro_resultado").Value)
            If Not String.IsNullOrEmpty(VELTEVIK_LlaveActual) Then
                Dim FrmFicha As New FormERemFicha
                FrmFicha.ShowDialog()
            End If
        End If
    End Sub


    Private Sub Inicia_Campos()
        ' AllowUserToAddRows is False, so Rows.Count counts only data rows and zero means the
        ' search found nothing.
        If dgvHistoricoFichas.Rows.Count > 0 Then
            btnSeleccionarFichaHistorica.Visible = True
        Else
            btnSeleccionarFichaHistorica.Visible = False
        End If
        If dgvCausalesFiniquito.Rows.Count > 0 Then
            btnSeleccionarFichaCausales.Visible = True
        Else
            btnSeleccionarFichaCausales.Visible = False
        End If
    End Sub

End Class
