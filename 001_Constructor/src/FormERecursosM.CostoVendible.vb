' Handles part of a resource maintenance form: it saves the resource's average cost through a
' stored procedure, checks a typed class code when its box loses focus, and switches the tax-type
' and sellable-product sections. Other dialogs get their context from shared VELTEVIK_ fields set
' just before they open, and the lookup dialogs return their picks through those same fields. Each
' database step opens the shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion.
' Option Compare Text makes the "Si" and "Servicio" string checks below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormERecursosM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends client, company, resource id and the average-cost text to the stored procedure, and
    ''' shows the full exception text if anything fails. The Finally block closes the connection on
    ''' both success and error.
    ''' </summary>
    Private Sub GRABA_COSTO()
        Try

            Call Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_mrecursos_GrabarCosto", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim ParCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ParCliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(ParCliente)

            Dim ParEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            ParEmpresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(ParEmpresa)

            Dim Paridrec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            Paridrec.Value = TxtIdRec.Text
            Cmd.Parameters.Add(Paridrec)

            Dim ParPCostoPromedio As New SqlParameter("@PCostoPromedio", SqlDbType.Money)
            ' The Money parameter is given the raw text, so the value is converted only when the
            ' command runs, and bad input ends up in the Catch.
            ParPCostoPromedio.Value = TxtPCostoPromedio.Text
            Cmd.Parameters.Add(ParPCostoPromedio)

            ' Runs the procedure and closes the reader at once, throwing away any rows it returns.
            Cmd.ExecuteReader().Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Call Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ButtonGrabarCosto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarCosto.Click
        Call GRABA_COSTO()
    End Sub

    Private Sub ButtonVer_His_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVer_His.Click
        ' The history dialog opens modally in "Buscar" mode, keyed by this resource's id.
        Dim NewMDI As New FormBCompraOCVerHist
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = TxtIdRec.Text
        NewMDI.ShowDialog()
    End Sub

    Private Sub TxtClase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClase.LostFocus

        ' An empty class code just clears the name and never queries the database.
        If Not TxtClase.Text = "" Then

            Call Abre_Coneccion(False)
            Dim Cmd As New SqlCommand With {.CommandText = "exec TORVEREX_mrecclases_editar @cliente, @empresa, @clase", .Connection = Conn}
            ' If(x, "") sends an empty string when the shared client or company value is Nothing.
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@clase", TxtClase.Text)
            Dim reader As SqlDataReader = Cmd.ExecuteReader

            If reader.Read Then
                ' A class is accepted only when its Imputable column reads "Si". Any other value
                ' clears both boxes and shows a warning, while an unknown code (no row) clears
                ' them with no message.
                If reader.Item("Imputable") = "Si" Then
                    Me.TxtNombreClase.Text = IIf(DBNull.Value.Equals(reader.Item("Nombre")), "", reader.Item("Nombre"))
                Else
                    TxtClase.Text = ""
                    Me.TxtNombreClase.Text = ""
                    MsgBox("Clase No imputable.")
                End If

            Else
                TxtClase.Text = ""
                Me.TxtNombreClase.Text = ""
            End If
            reader.Close()
            Call Cierra_Coneccion()
        Else
            Me.TxtNombreClase.Text = ""
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim NewMDI As New FormAAyuda
        ' Help is keyed by this form's name and opens modeless, so the user can keep working on
        ' this form.
        VELTEVIK_LlaveActual = "FormERecursosM"
        NewMDI.Show()
    End Sub

    Private Sub ComboBienServ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        ' For "Servicio", the tax type is locked to index 2 of the current items, which is
        ' "Inafecto" once the Else branch has filled the list. Any other choice rebuilds the three
        ' items and selects "Gravado".
        If (ComboBienServ.SelectedItem.ToString() = "Servicio") Then
            ComboTipo.Enabled = False
            ComboTipo.SelectedIndex = 2
        Else
            ComboTipo.Items.Clear()
            ComboTipo.Items.Add("Gravado")
            ComboTipo.Items.Add("Exonerador")
            ComboTipo.Items.Add("Inafecto")
            ComboTipo.SelectedIndex = 0
            ComboTipo.Enabled = True
        End If
    End Sub

    Private Sub CHKVendible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHKVendible.CheckedChanged
        ' Checking the box shows the panel and makes the form 113 px taller (661 to 774). It also
        ' moves TabDetalle down 125 px (215 to 340) and PictureBox4 down 116 px (595 to 711).
        ' Unchecking reverses this and clears the product and unit fields.
        If CHKVendible.Checked Then
            Me.PanelMexico.Visible = True
            Me.Size = New Size(942, 774)
            Me.TabDetalle.Location = New Point(12, 340)
            Me.PictureBox4.Location = New Point(-3, 711)
        Else
            Me.PanelMexico.Visible = False
            Me.Size = New Size(942, 661)
            Me.TabDetalle.Location = New Point(12, 215)
            Me.PictureBox4.Location = New Point(-3, 595)
            txtCodProducto.Text = ""
            txtDesProduto.Text = ""
            txtCodUnidad.Text = ""
            txtDesUnidad.Text = ""
        End If
    End Sub

    Private Sub btnCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodigo.Click
        Dim _FormBProductosMX As FormBProductosMX = New FormBProductosMX()
        ' The same search form is opened with 99 here and 98 for the unit lookup, and each lookup
        ' reads back a different pair of shared fields.
        VELTEVIK_LlaveActual = 99
        _FormBProductosMX.ShowDialog()
        ' The chosen values are read back from the shared VELTEVIK_ fields after the modal search
        ' closes.
        txtCodProducto.Text = VELTEVIK_CodigoProducto
        txtDesProduto.Text = VELTEVIK_DescripProducto
    End Sub

    Private Sub btnUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnidad.Click
        Dim _FormBProductosMX As FormBProductosMX = New FormBProductosMX()
        VELTEVIK_LlaveActual = 98
        _FormBProductosMX.ShowDialog()
        ' Reads the unit picked in the modal search, the same way the product lookup reads its
        ' values.
        txtCodUnidad.Text = VELTEVIK_CodigoUnidad
        txtDesUnidad.Text = VELTEVIK_DescripUnidad
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click

    End Sub
End Class
