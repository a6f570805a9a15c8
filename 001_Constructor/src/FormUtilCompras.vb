' Takes the site from the shared VELTEVIK_Obra global and fills both resources only through the
' FormBRecursos lookup. The lookup returns its pick in the shared VELTEVIK_varstr globals, so each
' lookup handler resets them, opens the dialog modally and then copies them into the read-only
' boxes. ButtonGrabar1 sends the site, the document type chosen in ComboTipo1 and both resource
' ids to one stored procedure on the shared connection.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Purchase utilities: changes a resource for another in the purchase documents (requests,
''' quotation requests, purchase orders) of the current site, through the same procedure as the
''' other utility screens.
''' </summary>
Public Class FormUtilCompras

    Private Sub FormUtilCompras_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    ''' <summary>
    ''' The text boxes are read-only, so the lookup buttons are the only way to change them.
    ''' </summary>
    Private Sub FormUtilCompras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtObra1.Text = VELTEVIK_Obra
        TxtObra1.ReadOnly = True
        TxtIdRecA1.ReadOnly = True
        TxtNombreA1.ReadOnly = True
        TxtIdRecN1.ReadOnly = True
        TxtNombreN1.ReadOnly = True
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ComboTipo1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboTipo1.Items.Clear()
        ComboTipo1.Items.Add("S.Recursos")
        ComboTipo1.Items.Add("S.Cotizacion")
        ComboTipo1.Items.Add("O.Compra")
        ' Index 2 selects "O.Compra". The combo's text is sent as @Tipo, so renaming an item
        ' changes what the procedure receives.
        ComboTipo1.SelectedIndex = 2
    End Sub

    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click
        ' TxtObra1 is filled only from VELTEVIK_Obra, so this check fails only when that global is
        ' blank.
        If TxtObra1.Text = "" Then MsgBox("Debe seleccionar Obra.") : Exit Sub
        If TxtIdRecA1.Text = "" Then MsgBox("Debe seleccionar Recurso a cambiar.") : Exit Sub
        If TxtIdRecN1.Text = "" Then MsgBox("Debe seleccionar Recurso a agregar.") : Exit Sub
        Try
            Call Abre_Coneccion(False)
            Dim com As New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO_DOCUMENTO", Conn)
            com.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 5000 allows well over an hour.
            com.CommandTimeout = 5000
            com.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            com.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            com.Parameters.Add("@obra", SqlDbType.VarChar, 10).Value = TxtObra1.Text
            com.Parameters.Add("@Tipo", SqlDbType.VarChar, 20).Value = ComboTipo1.Text
            com.Parameters.Add("@modulo", SqlDbType.VarChar, 20).Value = "Compras"
            com.Parameters.Add("@IdRecActual", SqlDbType.VarChar, 20).Value = TxtIdRecA1.Text
            com.Parameters.Add("@IdRecNueva", SqlDbType.VarChar, 20).Value = TxtIdRecN1.Text
            ' Only the new resource's name is sent; the current resource goes by id alone.
            com.Parameters.Add("@NombreNueva", SqlDbType.VarChar, 120).Value = TxtNombreN1.Text
            com.ExecuteNonQuery()
            Call Cierra_Coneccion()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            ' The connection is closed on both the success and the failure path.
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyudaRecursoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA1.Click
        Dim f1 As New FormBRecursos
        ' Reset first so that a cancelled lookup leaves blank boxes, which ButtonGrabar1 then
        ' rejects.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        TxtIdRecA1.Text = VELTEVIK_varstr1
        TxtNombreA1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same lookup as ButtonAyudaRecursoA1, but the pick fills the new resource fields.
    ''' </summary>
    Private Sub ButtonAyudaRecursoN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN1.Click
        Dim f1 As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        TxtIdRecN1.Text = VELTEVIK_varstr1
        TxtNombreN1.Text = VELTEVIK_varstr2
    End Sub
End Class
