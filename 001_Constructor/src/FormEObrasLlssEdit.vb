' Edits one social-law parametrization row of a work, linking an area, partida and resource to a
' percentage. On load, the caller's shared values supply the work code and the row id. The fields
' are cleared, then filled from the database when the row id is nonzero. The lookup buttons open
' modal pickers that pass data through shared VELTEVIK_ variables, and saving sends the codes, ids
' and percentage to a stored procedure and then closes the form. Option Compare Text makes the =
' string tests here compare as text, not binary.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEObrasLlssEdit

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public xSumaProy As Double
    Public xSumaReal As Double
    
    Private Sub FormEObrasLlssEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormEObrasLlssEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEObrasLlssEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller sets these shared values before opening the form. They are copied now because
        ' the lookup buttons later overwrite VELTEVIK_LlaveActual and VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtObra.Text = VELTEVIK_LlaveActual
        TxtIdObraLlss.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub
    Private Sub Inicia_campos()
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = ""
        TxtNombrePartida.Text = ""
        TxtIdRec.Text = ""
        TxtIdAnalisis.Text = ""
        TxtNombreRec.Text = ""
        TxtUnidad.Text = ""
        ' The percentage starts at 0, not blank, so that CDbl in Grabar can parse it when no row
        ' is loaded.
        TxtPorcentaje.Text = 0
        Me.Text = "Parametrizacion de Leyes Sociales de " & VELTEVIK_NombreCR.Trim
    End Sub
    Private Sub Llena_Campos()
        ' Val("") is 0, so a new row (empty id) skips the query and keeps the cleared fields.
        ' Val("12x") would read row 12.
        If Val(TxtIdObraLlss.Text) = 0 Then
            Exit Sub
        End If
        Dim DR As SqlDataReader
        Dim DTS As New DataSet

        Abre_Coneccion(False)

        Dim Comando As New SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_mobrasllss_editar " & Val(TxtIdObraLlss.Text))


        Comando.Connection = Conn
        DR = Comando.ExecuteReader

        ' Only the first row returned is used; with no row, the fields stay as Inicia_campos left
        ' them.
        If DR.Read Then
            ' IIf evaluates both arms, which is harmless here because reading a null column
            ' returns DBNull rather than throwing. The test keeps DBNull out of Text.
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(DR("CodigoArea")), "", DR("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(DR("NombreArea")), "", DR("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(DR("Partida")), "", DR("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(DR("IdDet")), "", DR("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(DR("NombrePartida")), "", DR("NombrePartida"))
            TxtIdRec.Text = IIf(DBNull.Value.Equals(DR("IdRec")), "", DR("IdRec"))
            TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(DR("IdAnalisis")), "", DR("IdAnalisis"))
            TxtNombreRec.Text = IIf(DBNull.Value.Equals(DR("NombreRec")), "", DR("NombreRec"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(DR("Unidad")), "", DR("Unidad"))
            TxtPorcentaje.Text = IIf(DBNull.Value.Equals(DR("Porcentaje")), 0, DR("Porcentaje"))
            ' This reformats the stored value with two decimals in the current culture; for
            ' example, 5 becomes "5.00". Grabar parses it back with CDbl.
            TxtPorcentaje.Text = CDbl(TxtPorcentaje.Text).ToString("N2")
        End If
        DR.Close()

        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        
        ' Or evaluates all three tests, and any blank one blocks the save. TxtIdDet and
        ' TxtIdAnalisis are not required because Val turns blanks into 0.
        If TxtIdRec.Text = "" Or TxtCodigoArea.Text = "" Or TxtPartida.Text = "" Then
            MsgBox("Debe agregar Area/Partida/Recurso Valido.")
            Exit Sub
        End If

        Grabar()

    End Sub
    Private Sub Grabar()

        Try
            Call Abre_Coneccion(False)
            Dim Comando As New SqlCommand("TORVEREX_mobrasllss_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure


            ' An id of 0 goes to the procedure for a new row. The row id it reports comes back
            ' through @IdObraLlssAct.
            Dim pIdObraLlss As New SqlParameter("@IdObraLlss", SqlDbType.BigInt)
            pIdObraLlss.Value = Val(TxtIdObraLlss.Text)
            Comando.Parameters.Add(pIdObraLlss)

            ' When the value is sent, text longer than a VarChar parameter's Size is cut to that
            ' size, so codes are limited to 10, 15 or 20 characters.
            Dim vCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            vCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(vCliente)

            Dim vEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            vEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(vEmpresa)

            Dim vObra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            vObra.Value = TxtObra.Text
            Comando.Parameters.Add(vObra)

            Dim vCodigoArea As New SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            vCodigoArea.Value = TxtCodigoArea.Text
            Comando.Parameters.Add(vCodigoArea)

            Dim vPartida As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            vPartida.Value = TxtPartida.Text
            Comando.Parameters.Add(vPartida)

            Dim vIdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            vIdDet.Value = Val(TxtIdDet.Text)
            Comando.Parameters.Add(vIdDet)

            Dim vIdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            vIdRec.Value = TxtIdRec.Text
            Comando.Parameters.Add(vIdRec)

            Dim vIdAnalisis As New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            vIdAnalisis.Value = Val(TxtIdAnalisis.Text)
            Comando.Parameters.Add(vIdAnalisis)

            Dim vPorcentaje As New SqlParameter("@Porcentaje", SqlDbType.Money)
            vPorcentaje.Value = CDbl(TxtPorcentaje.Text)
            Comando.Parameters.Add(vPorcentaje)

            Dim vNuevo As New SqlParameter("@IdObraLlssAct", SqlDbType.BigInt)
            vNuevo.Direction = ParameterDirection.Output
            Comando.Parameters.Add(vNuevo)


            Comando.ExecuteReader()
            Call Cierra_Coneccion()

            ' The output parameter carries the row id reported by the procedure, and it is stored
            ' before the form closes.
            TxtIdObraLlss.Text = vNuevo.Value

            ' Closing raises FormClosing, which runs ClearMemory. If any step above throws, the
            ' form stays open and shows the exception instead.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub Inicia_Usuario()


    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim Formcontactos As New FormBAreaPartidaRec3
        Dim dr As SqlClient.SqlDataReader

        Dim IdPptoTrabajoAux As Long

        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand
        ' The budget id that the area/partida picker needs is read from the work record, keyed by
        ' client, company and the work code loaded into TxtObra.
        Comando.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Obra", TxtObra.Text)
        Comando.Connection = Conn

        dr = Comando.ExecuteReader()
        If dr.Read Then
            ' A null budget id becomes 0, which is then passed on to the picker and to the name
            ' lookups.
            IdPptoTrabajoAux = IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
            dr.Close()
            Call Cierra_Coneccion()
        Else
            IdPptoTrabajoAux = 0
            dr.Close()
            Call Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' The return slots are reset so that, if the picker sets nothing, the fields below are
        ' filled with blanks and zeros rather than an earlier lookup's results.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' The dialog reads the budget id from VELTEVIK_LlaveActual. The work code was already copied
        ' into TxtObra when the form loaded.
        VELTEVIK_LlaveActual = IdPptoTrabajoAux
        VELTEVIK_AccionActual = "Seleccionar"
        Formcontactos.ShowDialog()

        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3
        TxtIdDet.Text = VELTEVIK_varnum1
        TxtIdAnalisis.Text = VELTEVIK_varnum2

        ' When the check rejects the chosen partida, the whole selection is cleared. TxtIdDet
        ' becomes 0, so the partida name lookup below runs with "0".
        If CHEQUEA_ASIGNA_PARTIDAS(IdPptoTrabajoAux, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
            TxtIdRec.Text = ""
            TxtIdAnalisis.Text = ""
        End If

        ' The names are looked up even after clearing, so they follow whatever codes are now in
        ' the boxes.
        TxtNombreArea.Text = Nombre_de_Area(IdPptoTrabajoAux, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(IdPptoTrabajoAux, TxtIdDet.Text)
        TxtNombreRec.Text = Nombre_de_Recurso(TxtIdRec.Text)

    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim Formcontactos As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        ' The resource picker reads its filters from VELTEVIK_LlaveActual6 and
        ' VELTEVIK_LlaveActual8. Here the usage type is the first entry of aComboTipoUsoRec.
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        Formcontactos.ShowDialog()

        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombreRec.Text = VELTEVIK_varstr2
        ' A resource picked directly replaces any analysis id from an area/partida lookup. Grabar
        ' saves it as 0.
        TxtIdAnalisis.Text = 0
        TxtUnidad.Text = VELTEVIK_varstr3

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Formcontacto As New FormAAyuda
        ' The help form reads this form's name from the shared key. Show is modeless, so editing
        ' can continue while help is open.
        VELTEVIK_LlaveActual = "FormEObrasLlssEdit"
        Formcontacto.Show()

    End Sub
End Class
