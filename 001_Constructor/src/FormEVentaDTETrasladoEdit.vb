' Shows the stored total of one detail line, identified by a numeric key, lets the user save it
' back through a stored procedure, and enables saving only for users allowed by a permission code
' picked from the warehouse type. On load, values left in the shared VELTEVIK globals are copied
' into the form's fields, and the first key goes into TxtIdBDetalle, which then drives both the
' read in Llena_Campos and the write in Grabar. Grabar sends the key, the header key, the total
' and the warehouse type, copies the key returned by the procedure into TxtIdBDetalle and closes
' the form. Each close runs ClearMemory.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' Dialog for the transport data of one dispatch document line. Its keys arrive through the
''' VELTEVIK_LlaveActual globals on load.
''' </summary>
Public Class FormEVentaDTETrasladoEdit
    Public INidcabeza As String
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipoBod As String
    Public widrec As String
    Public wbodega As String

    Private Sub FormEBodSalidaVUbicEdit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormEBodSalidaVUbicEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also runs after a successful save, because Grabar ends with Me.Close.
        Call ClearMemory()
    End Sub

    Private Sub FormEBodSalidaVUbicEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The globals are read once at Load, so the caller must set them before showing the form.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipoBod = VELTEVIK_LlaveActual3
        widrec = VELTEVIK_LlaveActual4
        wbodega = VELTEVIK_LlaveActual5

        ' With Option Strict Off the Object key is converted to text implicitly.
        TxtIdBDetalle.Text = VELTEVIK_LlaveActual

        ' Inicia_Usuario must run after wtipoBod is set from VELTEVIK_LlaveActual3 above, because the
        ' permission code is chosen from it.
        Call Inicia_campos()
        Call Inicia_Usuario()
        Call Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtTotal.Text = 0
    End Sub
    Private Sub Llena_Campos()
        Dim wcodigo As String
        Dim ds As New DataSet

        ' Val gives 0 for empty or non-numeric text, so a new line keyed "" or "0" skips the query
        ' and keeps the 0 total; Val("12abc") gives 12 and would be queried.
        If Val(TxtIdBDetalle.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim cms As New SqlCommand
            cms.CommandText = "exec TORVEREX_bodsalidavubicdetalle_editar @IdBDetalle"
            Dim parId As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            parId.Value = Val(TxtIdBDetalle.Text)
            cms.Parameters.Add(parId)
            cms.Connection = Conn
            Dim da As SqlDataReader = cms.ExecuteReader()
            ' Only the first returned row is used, and a NULL Total is shown as 0.
            If da.Read Then
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(da("Total")), 0, da("Total"))
            End If
            da.Close()
            Call Cierra_Coneccion()
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Call Grabar()
    End Sub

    Private Sub Grabar()

        Dim where As String
        Dim wcorrela As Double
        Dim wcorrelaMEM As Double

        ' Any failure while connecting, converting the total or running the procedure lands in the
        ' Catch, which shows the exception text and leaves the form open with TxtIdBDetalle
        ' unchanged.
        Try
            Call Abre_Coneccion(False)

            Dim cms As New SqlCommand("TORVEREX_bodsalidavubicdetalle_Grabar", Conn)
            cms.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            ' Same Val rule as on load: a new line sends 0 as its key.
            par1.Value = Val(TxtIdBDetalle.Text)
            cms.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
            par2.Value = MOD_LlaveActual2
            cms.Parameters.Add(par2)

            Dim par12 As New SqlParameter("@GrupoUbic", SqlDbType.VarChar, 10)
            cms.Parameters.Add(par12)


            Dim par7 As New SqlParameter("@Ubicacion", SqlDbType.VarChar, 20)
            cms.Parameters.Add(par7)

            Dim par8 As New SqlParameter("@cantppto", SqlDbType.Money)
            cms.Parameters.Add(par8)

            Dim par15 As New SqlParameter("@cantentregado", SqlDbType.Money)
            cms.Parameters.Add(par15)

            Dim par9 As New SqlParameter("@cantidad", SqlDbType.Money)
            cms.Parameters.Add(par9)

            Dim par10 As New SqlParameter("@precio", SqlDbType.Money)
            cms.Parameters.Add(par10)

            Dim par11 As New SqlParameter("@total", SqlDbType.Money)
            ' The total is the line's (Llena_Campos), 0 on a new line (Inicia_campos).
            par11.Value = CDbl(TxtTotal.Text)
            ' CDbl throws on non-numeric text such as "", sending control to the Catch.
            cms.Parameters.Add(par11)


            Dim par14 As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            par14.Value = wtipoBod
            cms.Parameters.Add(par14)


            Dim par16 As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            ' The procedure returns the saved line's key here, which is copied back into
            ' TxtIdBDetalle after execution.
            par16.Direction = ParameterDirection.Output
            cms.Parameters.Add(par16)

            cms.ExecuteReader()
            Call Cierra_Coneccion()

            TxtIdBDetalle.Text = par16.Value

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try



    End Sub

    Private Sub Inicia_Usuario()
        Dim wp As String = ""
        ' Each warehouse type matched in aTipoBod maps to one code; two types can share a code,
        ' e.g. a match on aTipoBod(3) or aTipoBod(4) both give "F5". With no match wp stays "" and
        ' is passed on as is.
        If wtipoBod = aTipoBod(0) Then
            wp = "F1"
        ElseIf wtipoBod = aTipoBod(1) Then
            wp = "F2"
        ElseIf wtipoBod = aTipoBod(2) Then
            wp = "F3"
        ElseIf wtipoBod = aTipoBod(3) Then
            wp = "F5"
        ElseIf wtipoBod = aTipoBod(4) Then
            wp = "F5"
        ElseIf wtipoBod = aTipoBod(5) Then
            wp = "F4"
        ElseIf wtipoBod = aTipoBod(6) Then
            wp = "F4"
        ElseIf wtipoBod = aTipoBod(7) Then
            wp = "F6"
        ElseIf wtipoBod = aTipoBod(8) Then
            wp = "F6"
        ElseIf wtipoBod = aTipoBod(9) Then
            wp = "F7"
        ElseIf wtipoBod = aTipoBod(10) Then
            wp = "F8"
        End If
        ' A rejected code only disables saving; the data is still loaded and shown.
        If Not Valida_Usuario(wp, 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Calcula()
    End Sub

	Private Sub Calcula()

		Try

		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try


	End Sub

End Class
