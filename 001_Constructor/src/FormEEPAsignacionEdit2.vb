' Edits a free-form assignment line that carries only a description, unit, quantity, price and
' notes. Load reads the keys from the VELTEVIK_ globals, resets the fields and, for a non-zero
' line id, fills them from the stored row. Leaving the quantity or price box recomputes the total.
' Saving sends fixed values for every budget field, the location type "Otro" and a factor of 1,
' then writes back the returned id and closes the form.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Edits one free line of a subcontract assignment, not tied to the site budget (type "Otro"):
''' description, unit, quantity and price.
''' VELTEVIK_LlaveActual is the IdEPAdminDet (0 for a new line), VELTEVIK_LlaveActual2 the IdEPAdmin,
''' VELTEVIK_LlaveActual3 the exchange rate, VELTEVIK_LlaveActual4 the contract mode and
''' VELTEVIK_LlaveActual5 the rate to the company currency. Table EPAdminDetalle.
''' </summary>
Public Class FormEEPAsignacionEdit2
    Public MOD_AccionActual As String
    Public MOD_IdEPAdmin As Long
    Public MOD_Cambio As Double
    Public MOD_Modo As String
    Public MOD_CambioAMonedaEmp As Double

    Private Sub FormEEPAsignacionEdit2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEEPAsignacionEdit2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdEPAdminDet.Text = Val(VELTEVIK_LlaveActual & "")
        MOD_IdEPAdmin = Val(VELTEVIK_LlaveActual2 & "")
        ' Commas are turned into dots because Val stops at a comma: "1,25" would read as 1, but
        ' after the Replace it reads as 1.25.
        MOD_Cambio = Val(Replace(VELTEVIK_LlaveActual3 & "", ",", "."))
        MOD_Modo = VELTEVIK_LlaveActual4 & ""
        MOD_CambioAMonedaEmp = Val(Replace(VELTEVIK_LlaveActual5 & "", ",", "."))
        Inicia_campos()
        ' A zero line id means a new line, which keeps the cleared defaults.
        If Val(TxtIdEPAdminDet.Text) <> 0 Then
            Llena_Campos()
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtIdEPAdminDet.Enabled = False
        ' The id and total boxes are filled only by code.
        TxtTotAsig.Enabled = False
        TxtDescripcion.Text = ""
        TxtUnidadEP.Text = ""
        TxtCantAsig.Text = 0
        TxtPrecio.Text = 0
        TxtTotAsig.Text = 0
        TxtNotas.Text = ""
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_epadmindetalle_editar @IdEPAdminDet", Conn)
        cmd.Parameters.AddWithValue("@IdEPAdminDet", Val(TxtIdEPAdminDet.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' When no row matches, the cleared defaults remain.
        If dr.Read Then
            TxtDescripcion.Text = Campo(dr, "Descripcion")
            TxtUnidadEP.Text = Campo(dr, "UnidadEP")
            TxtCantAsig.Text = Val(Campo(dr, "CantAsig"))
            TxtPrecio.Text = Val(Campo(dr, "Precio"))
            TxtTotAsig.Text = Val(Campo(dr, "TotAsig"))
            TxtNotas.Text = Campo(dr, "Notas")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Calcula_Total()
        ' Total = quantity × price, rounded to 2 decimals, with non-numeric boxes taken as 0. For
        ' example, 4 × 12.345 gives 49.38. No factor applies to free lines.
        TxtTotAsig.Text = Math.Round(CDbl(IIf(IsNumeric(TxtCantAsig.Text), TxtCantAsig.Text, 0)) * CDbl(IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0)), 2)
    End Sub

    Private Sub Montos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantAsig.Leave, TxtPrecio.Leave
        Calcula_Total()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A line needs a saved parent contract; 0 means the contract has no id yet.
        If MOD_IdEPAdmin = 0 Then
            MsgBox("Debe grabar el contrato antes de agregar lineas.")
            Return
        End If
        ' Unlike the budget-linked form, no area or item is required here, because those fields
        ' are sent empty.
        If TxtDescripcion.Text.Trim = "" Then
            MsgBox("Debe ingresar Descripcion.")
            Return
        End If
        ' Recomputed so the saved TotAsig reflects the current quantity and price even without a
        ' preceding Leave event.
        Calcula_Total()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_epadmindetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdEPAdminDet", SqlDbType.BigInt).Value = Val(TxtIdEPAdminDet.Text)
            cmd.Parameters.Add("@IdEPAdmin", SqlDbType.BigInt).Value = MOD_IdEPAdmin
            ' These fixed values mark the line as not tied to the budget: type Otro, empty area,
            ' item and resource, zero ids, and a factor of 1 so the total stays quantity × price.
            cmd.Parameters.Add("@TipoUbicacion", SqlDbType.VarChar, 20).Value = "Otro"
            cmd.Parameters.Add("@CodigoArea", SqlDbType.VarChar, 10).Value = ""
            cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = ""
            cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = 0
            cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = ""
            cmd.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = 0
            cmd.Parameters.Add("@Factor", SqlDbType.Money).Value = 1
            cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text.Trim
            cmd.Parameters.Add("@UnidadEP", SqlDbType.VarChar, 10).Value = TxtUnidadEP.Text
            cmd.Parameters.Add("@CantAsig", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtCantAsig.Text), TxtCantAsig.Text, 0))
            cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0))
            cmd.Parameters.Add("@TotAsig", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtTotAsig.Text), TxtTotAsig.Text, 0))
            ' The line total in the company currency, with the contract's rate.
            cmd.Parameters.Add("@TotAsigMonedaEmp", SqlDbType.Money).Value = Math.Round(CDbl(IIf(IsNumeric(TxtTotAsig.Text), TxtTotAsig.Text, 0)) * IIf(MOD_CambioAMonedaEmp = 0, 1, MOD_CambioAMonedaEmp), 2)
            cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 200).Value = TxtNotas.Text
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdEPAdminDetAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdEPAdminDet.Text = prmAct.Value
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
