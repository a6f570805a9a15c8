' Edits one line of the distribution. Load takes the caller's values from the shared VELTEVIK_
' globals and derives the unit price wpu and the free balance wsaldo. Llena_Campos then adds the
' stored line's quantity back to that balance before TxtSaldo is shown. Calcula turns the typed
' quantity into the line total with wpu, on focus loss and again before saving. The area/item
' picker and this form exchange data only through the globals, and ButtonGrabar checks the
' quantity against wsaldo before calling the save procedure.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' One line of the area/item distribution of a machinery consumption. The caller passes the line
''' (VELTEVIK_LlaveActual2 = IdMConsumoDet, ignored for "Nuevo"), the header
''' (VELTEVIK_LlaveActual3 = IdMConsumoCab), a quantity and its total (VELTEVIK_LlaveActual4 and 6,
''' whose ratio is the unit price) and the quantity still unassigned (VELTEVIK_LlaveActual5).
''' </summary>
Public Class FormEMaqConsumoDetEdit
    Public MOD_AccionActual As String
    Dim widdet As Long
    Dim widcab As Long
    Dim wpu As Double
    Dim wsaldo As Double

    Private Sub FormEMaqConsumoDetEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Turns any value into a Double, giving 0 for Nothing, empty or non-numeric text, while
    ''' formatted text such as "1,234.50" still counts as a number.
    ''' </summary>
    Private Function Numero(ByVal v As Object) As Double
        If IsNumeric(v) Then Return CDbl(v)
        Return 0
    End Function

    Private Sub FormEMaqConsumoDetEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val of an empty key gives 0, so a missing line id behaves like a new line.
        widdet = IIf(MOD_AccionActual = "Nuevo", 0, Val(VELTEVIK_LlaveActual2 & ""))
        widcab = Val(VELTEVIK_LlaveActual3 & "")
        Dim wcant As Double = Numero(VELTEVIK_LlaveActual4)
        ' IIf evaluates both branches, so the inner IIf keeps the unused division from dividing by
        ' zero; quantity 4 with total 100 gives wpu 25, and quantity 0 gives 0.
        wpu = IIf(wcant <> 0, Numero(VELTEVIK_LlaveActual6) / IIf(wcant = 0, 1, wcant), 0)
        wsaldo = Numero(VELTEVIK_LlaveActual5)
        ' These boxes are filled only by the stored line or the picker, never typed, so area and
        ' item always come from a lookup.
        For Each t As TextBox In New TextBox() {TxtCodigoArea, TxtNombreArea, TxtPartida, TxtNombrePartida, TxtIdDet, TxtSaldo, TxtTotalArea}
            t.ReadOnly = True
        Next
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtNombrePartida.Text = ""
        TxtIdDet.Text = 0
        ' A new line starts by proposing the whole unassigned quantity; Llena_Campos overwrites it
        ' for an existing line.
        TxtCantidad.Text = wsaldo.ToString("N2")
        Llena_Campos()
        ' Set after Llena_Campos so the balance shown already includes the edited line's own
        ' quantity: 6 free plus a stored 4 shows 10.00.
        TxtSaldo.Text = wsaldo.ToString("N2")
        Calcula()
    End Sub

    Private Sub Llena_Campos()
        If widdet = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_MaqConsumodet_editar @IdMConsumoDet", Conn)
        cmd.Parameters.Add("@IdMConsumoDet", SqlDbType.BigInt).Value = widdet
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dr("CodigoArea")), "", dr("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(dr("NombreArea")), "", dr("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(dr("Partida")), "", dr("Partida"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(dr("NombrePartida")), "", dr("NombrePartida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(dr("IdDet")), 0, dr("IdDet"))
            Dim wcant As Double = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
            TxtCantidad.Text = wcant.ToString("N2")
            ' The line's own quantity is free again while it is being edited.
            wsaldo += wcant
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Calcula()
        TxtTotalArea.Text = (Numero(TxtCantidad.Text) * wpu).ToString("N2")
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Returns the work budget id for the current client, company and work, or 0 when no row or a
    ''' null comes back; the picker and both name lookups use it.
    ''' </summary>
    Private Function Busca_IdPpto() As Long
        Dim wppto As Long = 0
        Abre_Coneccion(False)
        Dim cm As New SqlCommand("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra", Conn)
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Dim dr As SqlDataReader = cm.ExecuteReader
        If dr.Read Then wppto = IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
        dr.Close()
        Cierra_Coneccion()
        Return wppto
    End Function

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim f As New FormBAreaPartidaRec3
        Dim wppto As Long = Busca_IdPpto()
        ' Cleared first so that an empty VELTEVIK_varstr1 after the dialog closes means nothing
        ' was chosen and the current area and item are kept.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtIdDet.Text = VELTEVIK_varnum1
            TxtNombreArea.Text = Nombre_de_Area(wppto, TxtCodigoArea.Text)
            TxtNombrePartida.Text = Nombre_de_Partida(wppto, TxtIdDet.Text)
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtCodigoArea.Text = "" Or TxtPartida.Text = "" Then MsgBox("Debe especificar Area y Partida.") : Exit Sub
        Dim wcant As Double = Numero(TxtCantidad.Text)
        If wcant <= 0 Then MsgBox("Debe especificar cantidad.") : Exit Sub
        ' Both sides are rounded to two decimals, so 10.004 against a balance of 10.00 passes
        ' while 10.01 is rejected.
        If Math.Round(wcant, 2) > Math.Round(wsaldo, 2) Then MsgBox("Cantidad supera lo pendiente por asignar.") : Exit Sub
        ' Recomputed here because the total may be stale if the quantity changed without the box
        ' losing focus.
        Calcula()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_MaqConsumodet_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' widdet is 0 when adding a line and the loaded line's id when editing one.
            cmd.Parameters.Add("@IdMConsumoDet", SqlDbType.BigInt).Value = widdet
            cmd.Parameters.Add("@IdMConsumoCab", SqlDbType.BigInt).Value = widcab
            cmd.Parameters.Add("@CodigoArea", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
            cmd.Parameters.Add("@NombreArea", SqlDbType.VarChar, 50).Value = TxtNombreArea.Text
            cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            cmd.Parameters.Add("@NombrePartida", SqlDbType.VarChar, 100).Value = TxtNombrePartida.Text
            cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add("@Cantidad", SqlDbType.Money).Value = wcant
            cmd.Parameters.Add("@TotalArea", SqlDbType.Money).Value = Numero(TxtTotalArea.Text)
            Dim pAct As New SqlParameter("@IdMConsumoDetAct", SqlDbType.BigInt)
            pAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pAct)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes only after the procedure returns without error; on an exception the
            ' full text is shown and the form stays open.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
