' Shows the header of one sales document and builds its assignment file from assignee and sender
' data that the user types in. Load resets the entry boxes and fills the sender name from the
' current user. It then calls Llena_Campos, which reads the document's type, folio, recipient,
' total and due date into locked boxes. ButtonGenerar checks the required fields and passes
' trimmed values, with the due date as text, to one of two ClaseFacturador calls. ChkRecesion
' chooses which call runs and whether an AEC file is required.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Assignment (cession) of an electronic sales document whose IdDTECabeza arrives in VELTEVIK_LlaveActual.
''' The assignment file is produced by the DTE service (ClaseFacturador.DTE_generararchivocesion), or,
''' for a document received already assigned, from its AEC file (ClaseFacturador.DTE_generararchivorecesion).
''' </summary>
Public Class FormDTEVentaDocECesion
    Public MOD_AccionActual As String

    Private Sub FormDTEVentaDocECesion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormDTEVentaDocECesion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' A key with no leading digits becomes "0". Llena_Campos then finds no header row and
        ' leaves the display boxes unfilled.
        TxtIdDTECabeza.Text = Val(VELTEVIK_LlaveActual & "")
        ' These boxes only show the loaded header. Only the assignee and sender boxes stay
        ' editable.
        For Each Caja As TextBox In New TextBox() {TxtIdDTECabeza, TxtTipoDTE, TxtFolio, TxtRazonSocial, TxtTotal}
            Caja.Enabled = False
        Next
        For Each Caja As TextBox In New TextBox() {TxtRutCesionario, TxtNombreCesionario, TxtDirCesionario, TxtMailCesionario, TxtRutEnvia, TxtNombreEnvia, TxtArchivoAEC}
            Caja.Text = ""
        Next
        TxtNombreEnvia.Text = VELTEVIK_UsuarioNombre & ""
        ChkRecesion.Checked = False
        ' These are set directly because assigning False to an unchecked box does not raise
        ' CheckedChanged. From then on, the handler keeps them in step with the checkbox.
        TxtArchivoAEC.Enabled = False
        ButtonArchivoAEC.Enabled = False
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza", Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@IdDTECabeza", Val(TxtIdDTECabeza.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' Only the first returned row is used.
        If dr.Read Then
            TxtTipoDTE.Text = Campo(dr, "TipoDTE")
            TxtFolio.Text = Campo(dr, "Folio")
            TxtRazonSocial.Text = Campo(dr, "RznSocRecep")
            ' Val stops at the first non-numeric character and expects a period as the decimal
            ' separator: "1500.75" gives 1500.75, and text with no leading number gives 0.
            TxtTotal.Text = Val(Campo(dr, "MntTotal"))
            ' An empty or unparseable FchVenc leaves the picker at its current value.
            If IsDate(Campo(dr, "FchVenc")) Then DtpFechaVence.Value = CDate(Campo(dr, "FchVenc"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ChkRecesion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkRecesion.CheckedChanged
        TxtArchivoAEC.Enabled = ChkRecesion.Checked
        ButtonArchivoAEC.Enabled = ChkRecesion.Checked
    End Sub

    Private Sub ButtonArchivoAEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivoAEC.Click
        OpenFileDialog1.Filter = "Archivo AEC (*.xml)|*.xml|Todos (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TxtArchivoAEC.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub ButtonGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerar.Click
        ' Each check shows one message and returns, so the user is told about one missing item at
        ' a time.
        If TxtRutCesionario.Text.Trim = "" Or TxtNombreCesionario.Text.Trim = "" Then
            MsgBox("Debe ingresar Rut y Nombre del Cesionario.")
            Return
        End If
        If TxtMailCesionario.Text.Trim = "" Then
            MsgBox("Debe ingresar E-Mail del Cesionario.")
            Return
        End If
        If TxtRutEnvia.Text.Trim = "" Or TxtNombreEnvia.Text.Trim = "" Then
            MsgBox("Debe ingresar Rut y Nombre de quien envia.")
            Return
        End If
        ' The file path is checked only when the checkbox is set. OrElse skips File.Exists when
        ' the path is empty.
        If ChkRecesion.Checked AndAlso (TxtArchivoAEC.Text = "" OrElse Not IO.File.Exists(TxtArchivoAEC.Text)) Then
            MsgBox("Debe seleccionar Archivo AEC.")
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The custom pattern fixes the year-month-day order and the hyphens whatever the
            ' current culture.
            Dim FechaVence As String = Format(DtpFechaVence.Value, "yyyy-MM-dd")
            If ChkRecesion.Checked Then
                ClaseFacturador.DTE_generararchivorecesion(TxtTipoDTE.Text, TxtFolio.Text, TxtRutCesionario.Text.Trim, TxtNombreCesionario.Text.Trim, TxtDirCesionario.Text.Trim,
                                                           TxtMailCesionario.Text.Trim, TxtRutEnvia.Text.Trim, TxtNombreEnvia.Text.Trim, FechaVence, TxtArchivoAEC.Text)
            Else
                ClaseFacturador.DTE_generararchivocesion(TxtTipoDTE.Text, TxtFolio.Text, TxtRutCesionario.Text.Trim, TxtNombreCesionario.Text.Trim, TxtDirCesionario.Text.Trim,
                                                         TxtMailCesionario.Text.Trim, TxtRutEnvia.Text.Trim, TxtNombreEnvia.Text.Trim, FechaVence)
            End If
        Catch ex As Exception
            ' Only the exception message is shown. The form stays open so the user can correct the
            ' data and retry.
            MsgBox("No es posible generar Cesion : " & ex.Message)
        Finally
            ' Runs on success and failure, so the wait cursor never remains.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
