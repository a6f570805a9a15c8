' An edit form for one location row under a budget entry. On load it copies shared key and value
' variables into text boxes, so the caller must set those variables before showing it. On save it
' passes the box contents to a stored procedure and closes the form. The help button opens a help
' form.
Imports System.Data.SqlClient
Imports System.Windows.Forms


Public Class FormEPresupuestoUbicacionesEdit

    Private Sub FormEPresupuestoUbicacionesEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoUbicacionesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtObra.Text = VELTEVIK_LlaveActual
        TxtCodigoArea.Text = VELTEVIK_LlaveActual2
        TxtPartida.Text = VELTEVIK_LlaveActual3
        TxtIdDet.Text = VELTEVIK_LlaveActual4

        TxtGrupoUbic.Text = VELTEVIK_varstr1
        TxtUbicacion.Text = VELTEVIK_varstr2
        ' Shown with two decimals and group separators, so 1234.5 appears as 1,234.50 under an
        ' English culture.
        TxtCantidad.Text = VELTEVIK_varnum1.ToString("N2")

        LabelObra.Text = VELTEVIK_NombreCR.Trim

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Try
            Abre_Coneccion(False)

            Dim cm As New SqlCommand

            cm.CommandText = "exec TORVEREX_obrapresupubic_Grabar @Cliente,@Empresa,@Obra,@CodigoArea,@Partida,@IdDet,@GrupoUbic,@Ubicacion,@Cantidad"
            ' A shared value of Nothing is sent as an empty string rather than as a null
            ' parameter.
            cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, String.Empty))
            cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, String.Empty))
            cm.Parameters.AddWithValue("@Obra", TxtObra.Text)
            cm.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            cm.Parameters.AddWithValue("@Partida", TxtPartida.Text)
            ' Val reads only leading digits, so "12abc" gives 12 and text with no leading number
            ' gives 0.
            cm.Parameters.AddWithValue("@IdDet", Val(TxtIdDet.Text))
            cm.Parameters.AddWithValue("@GrupoUbic", TxtGrupoUbic.Text)
            cm.Parameters.AddWithValue("@Ubicacion", TxtUbicacion.Text)
            ' Parsed with the current culture, so separators typed or formatted are read as a number.
            cm.Parameters.AddWithValue("@Cantidad", Decimal.Parse(TxtCantidad.Text))
            cm.Connection = Conn
            cm.ExecuteNonQuery()

            ' Reached only when the command succeeds.
            Cierra_Coneccion()
            Me.Close()

        Catch ex As Exception
            ' Any failure shows the full exception text and leaves the form open for another try.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' This overwrites the shared key that Load read the Obra value from.
        VELTEVIK_LlaveActual = "FormEPresupuestoUbicacionesEdit"
        f.Show()
    End Sub
End Class
