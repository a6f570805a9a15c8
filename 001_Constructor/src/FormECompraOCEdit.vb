' Loads, edits and saves one purchase-order line in a small dialog. On load the key globals are
' copied into the id boxes, Inicia_campos resets every field and fills the exchange rate, and
' Llena_Campos then reads the saved line when its id is not 0 and recalculates the subtotal.
' Calcula runs after loading, whenever quantity, price or discount lose focus, and just before
' saving, so the subtotal follows the boxes. Saving checks the boxes, writes the line, reads back
' its id and closes the form.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits one line of a purchase order. VELTEVIK_LlaveActual brings the IdODetalle (0 for a new
''' line), VELTEVIK_LlaveActual2 the IdOCabeza and VELTEVIK_LlaveActual5 whether the order keeps
''' area and item per line. Saving goes through TORVEREX_compocdetalle_Grabar.
''' </summary>
Public Class FormECompraOCEdit
    Public MOD_AccionActual As String
    ''' <summary>
    ''' These two ids appear in no box. They are read from the saved line and sent back unchanged on
    ''' save, and they stay 0 for a new line.
    ''' </summary>
    Dim xIdSDetalle As Long
    Dim xIdSCotDetalle As Long

    Private Sub FormECompraOCEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraOCEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" and applying Val turns Nothing or non-numeric text into 0, so a missing key
        ' opens the form for a new line.
        TxtIdODetalle.Text = Val(VELTEVIK_LlaveActual & "")
        TxtIdOCabeza.Text = Val(VELTEVIK_LlaveActual2 & "")
        ' Inicia_campos must run after the ids are set, because it uses both of them, and before
        ' Llena_Campos, which overwrites its defaults with the saved values.
        Inicia_campos()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtIdODetalle.ReadOnly = True
        TxtIdOCabeza.ReadOnly = True
        TxtNombre.ReadOnly = True
        TxtUnidad.ReadOnly = True
        TxtCambio.ReadOnly = True
        TxtSubTot.ReadOnly = True
        TxtEstadoLinea.ReadOnly = True
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = "1"
        ' The value returned here becomes TxtCambio, which is read-only, and saving multiplies it
        ' by the price to get @PrecioPesos.
        TxtCambio.Text = FormECompraOCEditMult.Busca_Cambio(TxtIdOCabeza.Text)
        TxtCantidad.Text = "0"
        TxtPrecio.Text = "0"
        TxtDescDet.Text = "0"
        TxtSubTot.Text = "0"
        TxtNotas.Text = ""
        TxtEstadoLinea.Text = aEstadoLinea(0)
        TxtCodArea.Text = ""
        TxtNomArea.Text = ""
        TxtCodPartida.Text = ""
        TxtNomPartida.Text = ""
        xIdSDetalle = 0
        xIdSCotDetalle = 0
        ' Area and item per line only when the order works that way.
        Dim conDetalle As Boolean = (VELTEVIK_LlaveActual5 & "" = "True")
        ' The key is turned to text first, so a Boolean True and, under Option Compare Text, the
        ' text "true" both match, while Nothing gives "" and hides these fields.
        For Each c As Control In New Control() {TxtCodArea, TxtNomArea, TxtCodPartida, TxtNomPartida, LabelArea, LabelNomArea, LabelPartida, LabelNomPartida}
            c.Visible = conDetalle
        Next
        ' A line already saved keeps its resource.
        TxtIdRec.ReadOnly = True
        ' With TxtIdRec read-only, this button is the only way to set the resource, and it is
        ' offered only while the id is 0.
        ButtonAyudaRecurso.Enabled = (Val(TxtIdODetalle.Text) = 0)
    End Sub

    ''' <summary>
    ''' Returns the fallback when the column is DBNull. The Object result relies on late conversion
    ''' to whatever type the caller assigns it to.
    ''' </summary>
    Private Function Texto(ByVal dr As SqlDataReader, ByVal col As String, ByVal vacio As Object) As Object
        Return IIf(DBNull.Value.Equals(dr(col)), vacio, dr(col))
    End Function

    Private Sub Llena_Campos()
        ' A new line skips loading and keeps its defaults. Calcula is not run, so the subtotal
        ' stays "0".
        If Val(TxtIdODetalle.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_compocdetalle_editar @IdODetalle", Conn)
        cmd.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = Val(TxtIdODetalle.Text)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            ' The header id from the row replaces the one taken from VELTEVIK_LlaveActual2. A null
            ' gives 0, which saving then rejects.
            TxtIdOCabeza.Text = Texto(dr, "IdOCabeza", 0)
            TxtIdRec.Text = Texto(dr, "IdRec", "")
            TxtNombre.Text = Texto(dr, "Nombre", "")
            TxtUnidad.Text = Texto(dr, "Unidad", "")
            TxtUniEmbalaje.Text = Texto(dr, "UniEmbalaje", "")
            TxtFactor.Text = Texto(dr, "Factor", 1)
            ' The fallback 0 keeps CDbl from failing on a null. Quantity and price show four
            ' decimals, so 2.5 becomes "2.5000".
            TxtCantidad.Text = CDbl(Texto(dr, "Cantidad", 0)).ToString("N4")
            TxtPrecio.Text = CDbl(Texto(dr, "Precio", 0)).ToString("N4")
            TxtDescDet.Text = CDbl(Texto(dr, "DescDet", 0)).ToString("N2")
            TxtNotas.Text = Texto(dr, "Notas", "")
            TxtEstadoLinea.Text = Texto(dr, "EstadoLinea", aEstadoLinea(0))
            TxtCodArea.Text = Texto(dr, "CodArea", "")
            TxtNomArea.Text = Texto(dr, "NomArea", "")
            TxtCodPartida.Text = Texto(dr, "CodPartida", "")
            TxtNomPartida.Text = Texto(dr, "NomPartida", "")
            xIdSDetalle = Texto(dr, "IdSDetalle", 0)
            xIdSCotDetalle = Texto(dr, "IdSCotDetalle", 0)
        End If
        dr.Close()
        Cierra_Coneccion()
        ' The subtotal is recomputed from the loaded values, not read from the row.
        Calcula()
    End Sub

    Private Sub Calcula()
        ' Subtotal = quantity x price less the line discount (a percentage).
        Dim cant As Double = IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0)
        Dim prec As Double = IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0)
        Dim desc As Double = IIf(IsNumeric(TxtDescDet.Text), TxtDescDet.Text, 0)
        ' Non-numeric boxes count as 0. For example, 10 × 1500 × (1 − 5/100) = 14250, which shows
        ' as "14,250.00" under a culture with comma grouping.
        TxtSubTot.Text = Math.Round(cant * prec * (1 - desc / 100), 2).ToString("N2")
    End Sub

    Private Sub Campos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus, TxtPrecio.LostFocus, TxtDescDet.LostFocus
        Calcula()
    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim f1 As New FormBRecursos
        ' Clearing varstr1 first makes an empty value after the dialog mean nothing was chosen, so
        ' the fields keep their text. The global action changes to "Seleccionar", while this form
        ' keeps its own copy taken at load.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtIdRec.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
            TxtUnidad.Text = VELTEVIK_varstr3
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The checks run in order and stop at the first failure. The price only has to be numeric,
        ' while a bad discount or factor silently falls back to 0 or 1.
        If Val(TxtIdOCabeza.Text) = 0 Then MsgBox("Debe grabar primero la Orden de Compra.") : Exit Sub
        If TxtIdRec.Text = "" Then MsgBox("Debe seleccionar Recurso.") : Exit Sub
        If Not IsNumeric(TxtCantidad.Text) OrElse CDbl(TxtCantidad.Text) <= 0 Then MsgBox("Cantidad no válida.") : Exit Sub
        If Not IsNumeric(TxtPrecio.Text) Then MsgBox("Precio no válido.") : Exit Sub
        If Not IsNumeric(TxtDescDet.Text) Then TxtDescDet.Text = "0"
        If Not IsNumeric(TxtFactor.Text) Then TxtFactor.Text = "1"
        ' This runs after the fallbacks, so the subtotal sent matches the quantity, price and
        ' discount sent.
        Calcula()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_compocdetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = Val(TxtIdODetalle.Text)
            cmd.Parameters.Add("@idocabeza", SqlDbType.BigInt).Value = Val(TxtIdOCabeza.Text)
            cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            cmd.Parameters.Add("@uniembalaje", SqlDbType.VarChar, 20).Value = TxtUniEmbalaje.Text
            cmd.Parameters.Add("@factor", SqlDbType.Money).Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = CDbl(TxtCantidad.Text)
            ' For a price of 10 and a Cambio of 800, @PrecioPesos is 8000.
            cmd.Parameters.Add("@PrecioPesos", SqlDbType.Money).Value = CDbl(TxtPrecio.Text) * CDbl(TxtCambio.Text)
            cmd.Parameters.Add("@precio", SqlDbType.Money).Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add("@descdet", SqlDbType.Money).Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add("@subtot", SqlDbType.Money).Value = CDbl(TxtSubTot.Text)
            cmd.Parameters.Add("@notas", SqlDbType.VarChar, 60).Value = TxtNotas.Text
            cmd.Parameters.Add("@EstadoLinea", SqlDbType.VarChar, 20).Value = TxtEstadoLinea.Text
            cmd.Parameters.Add("@IdSDetalle", SqlDbType.BigInt).Value = xIdSDetalle
            cmd.Parameters.Add("@IdSCotDetalle", SqlDbType.BigInt).Value = xIdSCotDetalle
            cmd.Parameters.Add("@CodArea", SqlDbType.VarChar, 15).Value = TxtCodArea.Text
            cmd.Parameters.Add("@NomArea", SqlDbType.VarChar, 50).Value = TxtNomArea.Text
            cmd.Parameters.Add("@CodPartida", SqlDbType.VarChar, 20).Value = TxtCodPartida.Text
            cmd.Parameters.Add("@NomPartida", SqlDbType.VarChar, 100).Value = TxtNomPartida.Text
            ' The procedure returns the line's id here. For a new line @IdODetalle goes in as 0.
            Dim pAct As New SqlParameter("@IdODetalleAct", SqlDbType.BigInt)
            pAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pAct)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Appending "" turns a null output into empty text.
            TxtIdODetalle.Text = pAct.Value & ""
            Me.Close()
        Catch ex As Exception
            ' Any failure shows the full exception and leaves the form open with its values.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
