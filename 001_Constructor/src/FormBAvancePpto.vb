' Lists the progress reports of a site and opens the matching edit form for a new report or the
' chosen one. Abre_Avance overwrites the shared action and keys for the child form. After
' ShowDialog returns, it restores them from MOD_AccionActual and MOD_Tipo, so this form keeps the
' values it started with. Each return reloads the list through Buscar, which scrolls back to the
' report held in KeyBuscar.
Option Compare Text

''' <summary>
''' Progress reports of a site (table ObraAvance). VELTEVIK_LlaveActual "Avance" opens FormEAvancePpto and
''' "AvanceA" (progress with amounts still to spend) opens FormEAvancePptoA, both with the IdAvance in
''' VELTEVIK_LlaveActual and the site in VELTEVIK_LlaveActual2.
''' </summary>
Public Class FormBAvancePpto
    Public MOD_AccionActual As String
    Public MOD_Tipo As String
    ''' <summary>
    ''' IdAvance of the last edited report. 0 means no row is brought back into view after a reload.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBAvancePpto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBAvancePpto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Read before any child form overwrites VELTEVIK_LlaveActual. Abre_Avance uses it both to
        ' pick the edit form and to restore the key.
        MOD_Tipo = VELTEVIK_LlaveActual & ""
        KeyBuscar = 0
        Me.Text = IIf(MOD_Tipo = "AvanceA", "Avance con Por Gastar", "Avance")
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtObra.Text = VELTEVIK_NombreCR
        TxtObra.Text = VELTEVIK_Obra & ""
        TxtDescripcion.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' When Valida_Usuario rejects "G1" at level 2, only new reports are blocked. Editing stays
        ' available.
        If Not Valida_Usuario("G1", 2) Then
            ButtonNuevo.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Adaptador As New SqlClient.SqlDataAdapter("exec TORVEREX_obraavance_Buscar @cliente,@empresa,@obra,@descripcion", Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' The site filter is read from the text box, not from the shared site value.
        Adaptador.SelectCommand.Parameters.AddWithValue("@obra", TxtObra.Text)
        Adaptador.SelectCommand.Parameters.AddWithValue("@descripcion", TxtDescripcion.Text)
        Dim Temp As New BindingSource
        Dim Tabla As New DataTable
        Try
            Adaptador.Fill(Tabla)
            Temp.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Temp
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the report is no longer listed, and then the position is left
            ' alone.
            Dim pos As Integer = Temp.Find("IdAvance", KeyBuscar)
            If pos >= 0 Then
                Temp.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub Abre_Avance(ByVal Accion As String, ByVal IdAvance As Long)
        Dim P As Form
        If MOD_Tipo = "AvanceA" Then
            P = New FormEAvancePptoA
        Else
            P = New FormEAvancePpto
        End If
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdAvance
        VELTEVIK_LlaveActual2 = TxtObra.Text
        P.ShowDialog()
        ' The child was given IdAvance in VELTEVIK_LlaveActual, while this form keeps its type
        ' there, so both shared values are put back before reloading.
        VELTEVIK_AccionActual = MOD_AccionActual
        VELTEVIK_LlaveActual = MOD_Tipo
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new report needs a site. The message names it with the label text in
        ' VELTEVIK_NombreCR.
        If TxtObra.Text = "" Then
            MsgBox("Debe especificar " & VELTEVIK_NombreCR & ".")
            Return
        End If
        Abre_Avance("Nuevo", 0)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        ' A current cell that is also selected is required. Otherwise the user is asked to pick a
        ' row instead of the editor opening.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' Set before opening, so the reload after the edit returns to this report.
        KeyBuscar = DGVBuscar.Item("IdAvance", DGVBuscar.CurrentCell.RowIndex).Value
        Abre_Avance("Editar", KeyBuscar)
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
